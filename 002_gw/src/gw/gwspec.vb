Option Strict Off
Option Explicit On

Namespace gw
''' <summary>
''' The merge fields of one student, placement, employer and course, by the numbers the document
''' templates (\{Spec.col(n)\}) and the printed forms use. Rows are read from dbname on first use.
'''   1-16, 21-47 student column n (1 family name, 2 first names, 4 year, 5 NSN, 6-10 address,
'''        11 postcode, 12 home phone, 13 cell phone, 14 email, 15 gender, 16 ethnicity)
'''   17 notes, 18 number of placements, 19 number of courses, 20 date of birth
'''   101 placement title, 102 pathway, 103 area of study (industry), 105 start date, 106 end date,
'''        107 duration (weeks), 108 hours per week
'''   104 employer, 114 contact, 115-118 address 1-4, 119 phone, 120 cell, 121 email,
'''        128-131 second address 1-4, 153 category, 156 web site, 157 students placed,
'''        158 placements, 160 current, 161 greeting; 6xx the same as 1xx (604 employer, 661 greeting)
'''   159 year, 201-212 course column n - 200
'''   301-304 caregiver 1 name, relationship, email, phones; 313-316 caregiver 2 the same;
'''        305-307 doctor name, address, phone; 308 and 319 medical, 309 medications, 310 tetanus,
'''        311 tetanus date, 312 other medical, 317 salutation, 318 TEC number
'''   401 school, 402 programme number, 403 school number, 417 today's date
''' </summary>
Public Class gwspec
    ' 0 student, 1 placement, 2 employer (else the placement's), 3 course, 4 doctor (the student's)
    Private sTables() As String = {"Students", "Placements", "Employers", "Courses", "Doctors"}
    Private lIDs(4) As Long
    Private drRows(4) As DataRow
    Private bRead(4) As Boolean
    Private sYr As String = ""

    Private Sub set_key(ByVal i As Integer, ByVal lID As Long)
        lIDs(i) = lID
        ReDim bRead(4)
    End Sub

    Public Sub setID(ByVal lID As Long)
        set_key(0, lID)
    End Sub

    Public Sub setplacementID(ByVal lID As Long)
        set_key(1, lID)
    End Sub

    Public Sub setEmployerID(ByVal lID As Long)
        set_key(2, lID)
    End Sub

    Public Sub setcourseID(ByVal lID As Long)
        set_key(3, lID)
    End Sub

    Public Sub setYear(ByVal sYear As String)
        sYr = sYear
    End Sub

    Public Function sPec(ByVal n As Integer) As String
        Select Case n
            Case 17 : Return v(0, 18)
            Case 18 : Return count("Placements", "Student ID", lIDs(0))
            Case 19 : Return count("Student courses", "Student ID", lIDs(0))
            Case 20 : Return v(0, 29)
            Case 1 To 47 : Return v(0, n)
            Case 101 : Return v(1, 3)
            Case 102 : Return v(1, "Pathway")
            Case 103 : Return v(1, 4)
            Case 105 To 107 : Return v(1, n - 100)
            Case 108 : Return v(1, "Hours")
            Case 159 : Return sYr
            Case 100 To 199 : Return emp(n)
            Case 201 To 212 : Return v(3, n - 200)
            Case 301 : Return v(0, 19)
            Case 302 : Return v(0, 20)
            Case 303 : Return v(0, 41)
            Case 304 : Return phones(21)
            Case 305 To 307 : Return v(4, n - 304)
            Case 308 To 312 : Return v(0, n - 284)
            Case 313 To 314 : Return v(0, n - 282)
            Case 315 : Return v(0, 42)
            Case 316 : Return phones(33)
            Case 317 : Return v(0, 36)
            Case 318 : Return v(0, 35)
            Case 319 : Return v(0, 24)
            Case 401
                If bMulti And sSchool <> "All students" Then Return sSchool
                Return sSitename
            Case 402 : Return get_default("Programme Number")
            Case 403 : Return get_default("Schoolnumber")
            Case 417 : Return Format(Today, "d MMMM yyyy")
            Case 600 To 699 : Return emp(n - 500)
        End Select
        Return ""
    End Function

    Private Function emp(ByVal n As Integer) As String
        Select Case n
            Case 104 : Return v(2, 1)
            Case 114 To 121 : Return v(2, n - 112)
            Case 128 To 131 : Return v(2, n - 117)
            Case 153 : Return v(2, 17)
            Case 156 : Return v(2, 15)
            Case 157 : Return table("Select Distinct [Student ID] from [Placements] where [Employer ID] = " & Val(v(2, 0))).Rows.Count.ToString
            Case 158 : Return count("Placements", "Employer ID", Val(v(2, 0)))
            Case 160 : Return v(2, 16)
            Case 161 : Return v(2, "Greet")
        End Select
        Return ""
    End Function

    ' A caregiver's phone and cell, joined with " / " when both are there.
    Private Function phones(ByVal iCol As Integer) As String
        phones = v(0, iCol)
        If phones <> "" And v(0, iCol + 1) <> "" Then phones = phones & " / "
        phones = phones & v(0, iCol + 1)
    End Function

    ' The text of column oCol (a position or a name) of row i; "" when there is none.
    Private Function v(ByVal i As Integer, ByVal oCol As Object) As String
        Dim dr As DataRow = row(i)
        If dr Is Nothing Then Return ""
        If TypeOf oCol Is String Then
            If Not dr.Table.Columns.Contains(oCol) Then Return ""
        ElseIf oCol >= dr.Table.Columns.Count Then
            Return ""
        End If
        If TypeOf dr(oCol) Is Date Then Return Format(dr(oCol), "dd/MM/yyyy")
        Return "" & dr(oCol)
    End Function

    Private Function row(ByVal i As Integer) As DataRow
        Dim lID As Long
        Dim dt As DataTable
        If Not bRead(i) Then
            bRead(i) = True
            drRows(i) = Nothing
            lID = lIDs(i)
            If i = 2 And lID <= 0 Then lID = Val(v(1, 2))
            If i = 4 Then lID = Val(v(0, 23))
            If lID > 0 Then
                dt = table("Select * from [" & sTables(i) & "] where [ID] = " & lID)
                If dt.Rows.Count > 0 Then drRows(i) = dt.Rows(0)
            End If
        End If
        Return drRows(i)
    End Function

    Private Function count(ByVal sTable As String, ByVal sField As String, ByVal lID As Long) As String
        Return table("Select [ID] from [" & sTable & "] where [" & sField & "] = " & lID).Rows.Count.ToString
    End Function

    Private Function table(ByVal sSQL As String) As DataTable
        table = New DataTable
        With New WDABase
            .OpenConnection("")
            .SQL = sSQL
            .InitialiseCommand()
            .InitialiseDataAdapter()
            .FillDataTable(table)
            .Dispose()
        End With
    End Function
End Class
End Namespace
