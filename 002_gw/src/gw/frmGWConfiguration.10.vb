Namespace gw
Partial Public Class frmGWConfiguration

    ''' <summary>
    ''' Puts every section button back to white on black, so the section just chosen can then
    ''' highlight only its own button.
    ''' </summary>
    Private Sub clear_buttons()
        For Each oButton As Button In {cmdLinks, CmdDefaults, cmdEmailsettings, cmdPopups, cmdExpenditure, cmdUsers}
            oButton.BackColor = Color.White
            oButton.ForeColor = Color.Black
        Next
    End Sub

End Class
End Namespace
