Option Strict Off
Option Explicit On

Namespace gw
''' <summary>
''' The merge fields of the employer lEmployer (104 employer, 114 contact, 115-118 address,
''' 119 phone, 120 cell, 121 email; the numbers of gwspec).
''' </summary>
Public Class sEmp
    Private gwEmp As gwspec
    Private lHeld As Long = -1

    Public Function m(ByVal n As Integer) As String
        If gwEmp Is Nothing Or lHeld <> lEmployer Then
            gwEmp = New gwspec
            gwEmp.setEmployerID(lEmployer)
            lHeld = lEmployer
        End If
        Return gwEmp.sPec(n)
    End Function
End Class
End Namespace
