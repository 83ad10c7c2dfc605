Namespace gw
Partial Module GWPrints
    ''' <summary>
    ''' Merges raw RTF with staff, placement and employer data. Fragments go into basGW.sRTFs from
    ''' index 1, since index 0 is left unused. Each page break and each session-count field becomes
    ''' its own entry, after the merged text before it. The return value holds only the text after
    ''' the last such split.
    ''' </summary>
    Public Function RTFMailMerge(ByVal raw As String, ByVal sText As String, ByVal Staffid As Long, ByVal placementID As Long, ByVal CourseID As Long) As String

        Dim mLen As Integer     'length of raw rtf
        Dim I As Integer        'position of a space in sField
        Dim p1 As Integer       'Start of Place holder
        Dim p2 As Integer       'End of Place holder
        Dim V As Integer        'pointer in sField
        Dim sField As String    'place holder string
        Dim y As Integer        'pointer in raw
        Dim skip As Boolean
        Dim frag() As String
        Dim line As Integer     'line current
        Dim styles(100) As Boolean 'Store and compare character styles
        Dim xstyles(100) As Boolean 'Store and compare character styles
        Dim nf As String        'new formatting string
        Dim lCount As Integer   'Count numbers of lines created
        Dim splitlist As Integer    'A commalist is generated when a spec or placement is being used
        Dim lStaff, lEmp As Long    'value of sField
        Dim sRef As Integer
        Dim vsp, vyear As Long
        Dim sString As String
        Dim sHdr, txt As String
        Dim Staff As gwspec, estaff As sEmp
        basGW.iRtfcount = 0
        ReDim basGW.sRTFs(0)
        sString = ""
        Staff = New gwspec
        'set the spec module to the appropriate staff member
        'The Spec object gets the data
        estaff = New sEmp
        Staff.setID(Staffid)
        Staff.setplacementID(placementID)
        Staff.setEmployerID(CourseID)
        ' The last four characters of the year label must be numeric, or CLng throws.
        Staff.setYear(CLng(sRight(frmGWMain.lblYear.Text, 4)))
        line = 1
        mLen = Len(raw)
        y = 0
        sField = ""
        ' Finds the template body by the longest prefix of sText, up to 20 characters, that occurs
        ' in raw. Everything before it becomes the header reused for later fragments.
        For p2 = 20 To 1 Step -1
            y = InStr(raw, Left(sText, p2))
            If y > 0 Then
                Exit For
            End If
        Next
        If y > 0 Then
            sHdr = Left(raw, y - 1) + "\ql"
        Else
            ' Default header, used when no prefix of sText occurs in raw.
            sHdr = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Arial;}}" + "\viewkind4\uc1\pard\fs20\ql"
        End If

        ' Placeholders are written with escaped braces, "\{...\}", so they show as literal braces
        ' in the letter text.
        p1 = InStr(raw, "\{", CompareMethod.Binary)   'Start of identifier
        If p1 > 0 Then
            Do
                p2 = InStr(p1 + 1, raw, "\}")           'End of identifier
                If p2 > 0 Then
                    mLen = p1 - 1
                    If Not skip Then
                        ' Copies the template text between the previous placeholder and this one.
                        sString = sString & Mid(raw, line, mLen - line + 1)
                    End If
                    sField = Mid(raw, p1 + 2, p2 - p1 - 2)

                    'reformat field to remove internal formatting
                    V = 1
                    ' Strips each control word up to and including the next space, e.g. "\b
                    ' gw.spec(5)" becomes "gw.spec(5)".
                    Do
                        V = InStr(V, sField, "\")
                        If V > 0 Then
                            I = InStr(V, sField, " ")
                            If I = 0 Then I = Len(sField)
                            sField = Left(sField, V - 1) + Right(sField, Len(sField) - I)
                        End If
                    Loop While V
                    'Check for page break and process the placeholder. This routine does not
                    'process a single placeholder ie works with field groups
                    If sField = "Page---Break" Then
                        basGW.iRtfcount = basGW.iRtfcount + 1
                        ' The first fragment already starts with raw's own header, so it only gets
                        ' the closing brace. Later fragments get sHdr through Join.
                        If basGW.iRtfcount = 1 Then
                            ReDim Preserve basGW.sRTFs(basGW.iRtfcount)
                            basGW.sRTFs(basGW.iRtfcount) = sString & "}"
                        Else
                            ReDim Preserve basGW.sRTFs(basGW.iRtfcount)

                            basGW.sRTFs(basGW.iRtfcount) = Join(sHdr, sString) & "}"
                        End If
                        sString = ""
                        basGW.iRtfcount = basGW.iRtfcount + 1
                        ReDim Preserve basGW.sRTFs(basGW.iRtfcount)
                        basGW.sRTFs(basGW.iRtfcount) = "Page break"
                    Else
                        'This might be a session count
                        If Left(sField, 12) = "gw.spec(132)" Or Left(sField, 12) = "gw.spec(133)" Or Left(sField, 12) = "gw.spec(134)" Or Left(sField, 12) = "gw.spec(135)" Or Left(sField, 12) = "gw.spec(136)" Or _
                            Left(sField, 12) = "gw.spec(406)" Or Left(sField, 12) = "gw.spec(407)" Or Left(sField, 12) = "gw.spec(408)" Or Left(sField, 12) = "gw.spec(409)" Or Left(sField, 12) = "gw.spec(410)" Or _
                            Left(sField, 12) = "gw.spec(411)" Or Left(sField, 12) = "gw.spec(412)" Or Left(sField, 12) = "gw.spec(413)" Or Left(sField, 12) = "gw.spec(414)" Or Left(sField, 12) = "gw.spec(415)" Or _
                            Left(sField, 12) = "gw.spec(416)" Or Left(sField, 11) = "gw.spec(81)" Or Left(sField, 11) = "gw.spec(82)" Or Left(sField, 11) = "gw.spec(83)" Or _
                            Left(sField, 11) = "gw.spec(99)" Or Left(sField, 11) = "gw.spec(98)" Or Left(sField, 11) = "gw.spec(97)" Or _
                            Left(sField, 12) = "gw.spec(146)" Or Left(sField, 12) = "gw.spec(147)" Or Left(sField, 12) = "gw.spec(148)" Or Left(sField, 12) = "gw.spec(149)" Or Left(sField, 12) = "gw.spec(151)" Or Left(sField, 12) = "gw.spec(152)" Then
                            ' Session-count fields split the output like page breaks, but the
                            ' field text itself is stored so it can be expanded separately.
                            ' Two-digit numbers are compared on 11 characters, the length of
                            ' "gw.spec(81)".
                            basGW.iRtfcount = basGW.iRtfcount + 1
                            If basGW.iRtfcount = 1 Then
                                ReDim Preserve basGW.sRTFs(basGW.iRtfcount)
                                basGW.sRTFs(basGW.iRtfcount) = sString & "}"
                            Else
                                ReDim Preserve basGW.sRTFs(basGW.iRtfcount)

                                basGW.sRTFs(basGW.iRtfcount) = Join(sHdr, sString) & "}"
                            End If
                            sString = ""
                            basGW.iRtfcount = basGW.iRtfcount + 1
                            ReDim Preserve basGW.sRTFs(basGW.iRtfcount)
                            basGW.sRTFs(basGW.iRtfcount) = sField 'MID is not an issue here
                        Else
                            y = InStr(sField, "(")
                            If y > 0 Then
                                ' Keeps the text after "(" and drops the last character, e.g.
                                ' "gw.spec(104)" gives "104)" and then 104.
                                sField = Right(sField, Len(sField) - y)
                                lStaff = Val(Left(sField, Len(sField) - 1))
                                ' Numbers 104 and 114-121 come from the employer record when
                                ' lEmployer is positive; all others come from the spec.
                                If lEmployer > 0 And (lStaff = 104 Or (lStaff > 113 And lStaff < 122)) Then
                                    txt = estaff.m(CInt(lStaff))
                                Else
                                    txt = Staff.sPec(CInt(lStaff))
                                End If
                                ' Replaces carriage returns with ", ", e.g. "Main
                                ' Road"+vbCr+"Leeds" becomes "Main Road, Leeds".
                                y = InStr(txt, vbCr)
                                Do While y > 0
                                    txt = Left(txt, y - 1) & ", " & Right(txt, Len(txt) - y)   'Safer to put ", " in case there's no space
                                    y = InStr(txt, vbCr)
                                Loop

                            Else
                                txt = sField
                            End If
                            sString = Join(sString, txt)
                        End If
                    End If
                End If
                ' Moves past the two characters of "\}".
                If p2 > 0 Then line = p2 + 2
                ' Reset so that the tail copy after the loop takes everything to the end of raw.
                mLen = Len(raw)
                p1 = InStr(p1 + 1, raw, "\{", CompareMethod.Binary)  'Next start of identifier
            Loop While p1
        End If
        sString = sString & Mid(raw, line, mLen - line + 1)
        ' The remaining text becomes the last fragment. It gets no header when nothing was
        ' replaced or when it is the only fragment.
        If Not sString = "" Then
            basGW.iRtfcount = basGW.iRtfcount + 1
            ReDim Preserve basGW.sRTFs(basGW.iRtfcount)
            If raw = sString Then
                basGW.sRTFs(basGW.iRtfcount) = sString
            ElseIf basGW.iRtfcount = 1 Then
                basGW.sRTFs(basGW.iRtfcount) = sString
            Else
                basGW.sRTFs(basGW.iRtfcount) = Join(sHdr, sString)
            End If
        End If
        txt = sString
        Staff = Nothing
        Return txt
    End Function
    ''' <summary>
    ''' Joins two RTF strings. When only one is a full document ("{\rtf1"), they are joined with a
    ''' line break. When neither is, they are concatenated directly. When both are, s2's fonts are
    ''' merged into s1's table and s2's body is appended.
    ''' </summary>
    Private Function Join(ByVal s1 As String, ByVal s2 As String) As String
        'joins the header of a separate rtf with s2
        Dim s3 As String
        Dim y, y2 As Integer
        Dim skip As Boolean
        Dim pointer, p1, p2 As Integer  'pointer into table{pointer!= y} of strings
        Dim I As Integer                'loop counter
        'Check that s2 is not a full rtf
        If InStr(s1, "{\rtf1") > 0 And InStr(s2, "{\rtf1") = 0 Then
            s3 = s1 & vbCrLf & s2
        ElseIf InStr(s1, "{\rtf1") = 0 And InStr(s2, "{\rtf1") > 0 Then
            s3 = s1 & vbCrLf & s2
        ElseIf InStr(s1, "{\rtf1") = 0 And InStr(s2, "{\rtf1") = 0 Then
            s3 = s1 & s2
        Else
            'Combine font tables with S2 = new text
            'Copy font table from s1 to new table and convert s2 fonts to correspond with
            'new table
            Dim s1i, s2i, s1j, s2j As Integer
            Dim Fonts1(), Fonts2(), Overides() As String
            Dim Fonts As String
            Dim map() As Integer    'Used to track the changes in pointers between s2 and the new table
            Dim skip2, match As Boolean

            'parse fonttbl(s) in s1 to array s1()
            y = InStr(s1, "{\fonttbl")
            If y > 0 Then
                s1i = y
                s1j = -1 'Counts the number of arrays of fonts in s1  
                p1 = TableToArray(s1, s1j, Fonts1)
            End If
            y = InStr(s2, "{\fonttbl")
            If y > 0 Then
                s2i = y
                s2j = -1 'Counts the number of arrays of fonts in s2  
                p2 = TableToArray(s2, s2j, Fonts2)
            End If
            ReDim map(s2j)

            ' Each s2 font reuses the index of an identical s1 entry, or is appended to the table.
            ' map(y) holds the new index for s2's font y.
            For y = 0 To (s2j)   'For each font specified in s2 fonts
                'Map current value
                skip = False
                For pointer = 0 To s1j
                    If Fonts1(pointer) = Fonts2(y) Then
                        skip = True
                        Exit For
                    End If
                Next
                If skip Then
                    map(y) = pointer
                Else
                    s1j = s1j + 1
                    ReDim Preserve Fonts1(s1j)
                    Fonts1(s1j) = Fonts2(y)
                    map(y) = s1j
                End If
            Next
            Fonts = "\fonttbl"
            For y = 0 To (s1j)
                ' Entries were stored without their leading "\", so it is added back:
                ' "fnil\fcharset0 Arial;" at index 0 becomes "{\f0\fnil\fcharset0 Arial;}".
                Fonts = Fonts & "{\f" & y & "\" & Fonts1(y) & "}"
            Next
            'Remove fonttbl(s) from RTF2
            s1 = Left(s1, (s1i)) & Fonts & Right(s1, Len(s1) - p1)
            s2 = Right(s2, Len(s2) - p2 - 1) 'drops {\fonttbl
            y = InStr(s2, "{\colortbl")
            If y > 0 Then
                pointer = InStr(y + 1, s2, "}")
                If pointer > 0 Then
                    ' Removes s2's colour table group.
                    s2 = Left(s2, (y - 1)) & Right(s2, Len(s2) - pointer)
                End If
            End If
            pointer = InStrRev(s2, "}")
            ' Drops s2's final brace, which closes its document group.
            If pointer > 0 Then s2 = Left(s2, pointer - 1)
            'iterate thru map and replace \f3 with new number etc
            For y = s2j To 0 Step -1
                s2 = Replace(s2, "\f" & CStr(y), "\f" & ChrW(1) & map(y))
            Next
            s2 = Replace(s2, ChrW(1), "")


            s3 = s1 & s2
        End If
        Return s3
    End Function
    'new 22.04.08
    Public Function TableToArray(ByVal Src As String, ByRef n As Integer, ByRef Arr() As String) As Long
        ' \f  FontTable Number 
        'requires a value to start the loop
        Static t As Integer
        ' t and t2 are Static and shared by every recursion level. The final failed lookup
        ' therefore returns t2 from the last entry found, the position of its closing "}".
        Static t2 As Integer
        ' Collects \f0, \f1, ... recursively until the next number is not found anywhere in Src.
        t = InStr(Src, "\f" & CStr(n + 1))
        If t > 0 Then
            n += 1
            ReDim Preserve Arr(n)
            ' Skips "{\fN" plus one more character, the "\" of the next control word, so "\f0\fnil
            ' Arial;}" stores "fnil Arial;".
            t = t + Len("{\f" & CStr(n))
            t2 = InStr(t + 1, Src, "}")
            Arr(n) = Mid(Src, t, t2 - t)
            t = TableToArray(Src, n, Arr)
        End If
        Return t2
    End Function
    ''' <summary>
    ''' Scans placeholders like RTFMailMerge but looks up no data. sRefs needs at least two
    ''' characters. The first is set to "1" when a field number 101-199 is used, the second for
    ''' 201-299. Page-break placeholders are dropped, and fields with a number become "Tested".
    ''' </summary>
    Public Function RTFMailMergecheck(ByVal raw As String, ByVal sText As String, ByRef sRefs As String) As String
        'this routine simply scans the rtf for place holders. 
        '*Simplified from original 
        Dim n As Long, p1 As Integer, p2 As Integer 'n=length of raw rtf p1, p2=start of Place holder
        Dim I As Integer, V As Integer 'i position of a space in sField, v pointer in sField
        Dim sField As String 'place holder string
        Dim y As Integer        'pointer in raw
        Dim skip As Boolean
        Dim frag() As String
        Dim line As Long 'line    'current
        Dim styles(100) As Boolean 'Store and compare character styles
        Dim xstyles(100) As Boolean 'Store and compare character styles
        Dim p As Integer    '
        Dim nf As String        'new formatting string
        Dim lCount As Integer   'Count numbers of lines created
        Dim splitlist As Integer    'A commalist is generated when a spec or placement is being used
        Dim lStaff As Long   'value of sField
        Dim sHdr As String
        Dim sString As String
        sString = ""

        line = 1
        n = Len(raw)
        y = 0
        sField = ""
        For p2 = 20 To 1 Step -1
            y = InStr(raw, sLeft(sText, p2))
            If y > 0 Then
                Exit For
            End If
        Next
        If y > 0 Then sHdr = sLeft(raw, y - 1) + "\ql"
        p1 = InStr(raw, "\{", CompareMethod.Binary)   'Start of identifier
        If p1 > 0 Then
            Do
                p2 = InStr(p1 + 1, raw, "\}")           'End of identifier
                If p2 > 0 Then
                    n = p1 - 1
                    If Not skip Then
                        sString = sString & Mid(raw, line, n - line + 1)
                    End If
                    sField = Mid(raw, p1 + 2, p2 - p1 - 2)

                    'reformat field to remove internal formatting
                    V = 1
                    Do
                        V = InStr(V, sField, "\")
                        If V > 0 Then
                            I = InStr(V, sField, " ")
                            If I = 0 Then I = Len(sField)
                            sField = sLeft(sField, V - 1) + sRight(sField, Len(sField) - I)
                        End If
                    Loop While V
                    'Check for page break
                    If Not sField = "Page---Break" Then
                        '
                        'This might be a session count
                        y = InStr(sField, "(")
                        If y > 0 Then
                            sField = sRight(sField, Len(sField) - y)
                            lStaff = Val(sLeft(sField, Len(sField) - 1))
                            ' 100, 200 and numbers from 300 up set no flag.
                            If lStaff > 100 And lStaff < 200 Then '101 update to be numeric 101-199 These are the only numeric field for staff
                                Mid(sRefs, 1, 1) = "1"
                            ElseIf lStaff > 200 And lStaff < 300 Then
                                Mid(sRefs, 2, 1) = "1"
                            End If
                            sField = "Tested"
                        End If
                        '
                        sString = Join(sString, sField)
                    End If
                End If
                ' Moves past the two characters of "\}".
                If p2 > 0 Then line = p2 + 2
                n = Len(raw)
                p1 = InStr(p1 + 1, raw, "\{", CompareMethod.Binary)  'Next start of identifier
            Loop While p1
        End If
        sString = sString & Mid(raw, line, n - line + 1)
        Return sString
    End Function
End Module
End Namespace
