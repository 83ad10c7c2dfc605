' Drives a utilities form where each command button highlights itself and switches TabControl1 to
' its page. Load decides whether the data-update button is shown and how it is labelled, from the
' stored CMPath default and the bKamar flag. When bLoadnewstandards is set, activation runs
' check_latest_file and then import_standards and hides the form. The end-of-year button checks
' whether next year's database already exists.
Option Strict Off
Option Explicit On
Namespace gw
Partial Public Class frmGWUtilities
	Inherits System.Windows.Forms.Form

	Private Sub frmGWUtilities_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires on every activation, so this branch runs again whenever the form regains
        ' focus while the flag stays set.
        If bLoadnewstandards Then
            grpDone.Visible = False
            TabControl1.Visible = True
            cmdNZQA.BackColor = System.Drawing.Color.Moccasin
            cmdNZQA.ForeColor = System.Drawing.Color.Black
            TabControl1.SelectedIndex = 5
            ' Repaints the form so the tab change shows before the import work starts.
            Me.Refresh()
            check_latest_file()
            import_standards()
            Me.Hide()
        End If
    End Sub
    Private Sub frmGWUtilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bSetting = True

        sCMPath = basGW.get_default("CMPath")
        ' VB's Or and And evaluate both sides; either a real CM path or bKamar makes the button
        ' visible.
        If (sCMPath <> "" And sCMPath <> "Not using CM") Or bKamar = True Then
            cmdUpdate.Visible = True
            ' Any other non-empty path leaves the button's designer text as it is.
            If sCMPath = "The Edge" Then
                cmdUpdate.Text = "Update Data from The Edge"
                Label71.Text = "Update from The Edge (selbetor.csv)"
            ElseIf bKamar Then
                cmdUpdate.Text = "Update Data from Kamar"
                Label71.Text = "Update from Kamar (selbetor.csv)"
            End If
        Else
            cmdUpdate.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Resets all twelve command buttons to white on black, so each click handler highlights only
    ''' its own button in Moccasin.
    ''' </summary>
    Private Sub clear_buttons()
        cmdEOY.BackColor = System.Drawing.Color.White
        cmdEmails.BackColor = System.Drawing.Color.White
        cmdCopyDatabase.BackColor = System.Drawing.Color.White
        cmdDataExport.BackColor = System.Drawing.Color.White
        cmdNZQA.BackColor = System.Drawing.Color.White
        cmdNotes.BackColor = System.Drawing.Color.White
        cmdUpdate.BackColor = System.Drawing.Color.White
        cmdAudit.BackColor = System.Drawing.Color.White
        cmdTEC1.BackColor = System.Drawing.Color.White
        cmdTEC2.BackColor = System.Drawing.Color.White
        cmdEmployers.BackColor = System.Drawing.Color.White
        cmdCompact.BackColor = System.Drawing.Color.White

        cmdEOY.ForeColor = System.Drawing.Color.Black
        cmdEmails.ForeColor = System.Drawing.Color.Black
        cmdCopyDatabase.ForeColor = System.Drawing.Color.Black
        cmdDataExport.ForeColor = System.Drawing.Color.Black
        cmdNZQA.ForeColor = System.Drawing.Color.Black
        cmdNotes.ForeColor = System.Drawing.Color.Black
        cmdUpdate.ForeColor = System.Drawing.Color.Black
        cmdAudit.ForeColor = System.Drawing.Color.Black
        cmdTEC1.ForeColor = System.Drawing.Color.Black
        cmdTEC2.ForeColor = System.Drawing.Color.Black
        cmdEmployers.ForeColor = System.Drawing.Color.Black
        cmdCompact.ForeColor = System.Drawing.Color.Black

    End Sub
    Private Sub cmdEOY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEOY.Click
        clear_buttons()
        cmdEOY.BackColor = System.Drawing.Color.Moccasin
        cmdEOY.ForeColor = System.Drawing.Color.Black
        TabControl1.SelectedIndex = 1

        Label40.Visible = False
        Label41.Visible = False
        Label42.Visible = False
        Label43.Visible = False
        Label44.Visible = False
        Label45.Visible = False
        Label46.Visible = False
        Label47.Visible = False
        bAlreadycopied = False
        ' + binds tighter than &, so a year of 2023 gives sApppath\gw2024.mdb.
        If Dir(sApppath & "\gw" & Val(sRight(frmGWMain.lblYear.Text, 4)) + 1 & ".mdb") <> "" Then
            Label6.Visible = True
            bAlreadycopied = True
        Else
            Label6.Visible = False
            ' Keeps the next year as a string, such as "2024", for the copy step.
            sEOYyr = "" & Val(sRight(frmGWMain.lblYear.Text, 4)) + 1
        End If
	End Sub

End Class
End Namespace
