Option Strict Off
Option Explicit On
Imports JRO

Namespace gw
Partial Module basGW
    ''' <summary>
    ''' Scratch positions shared by the recursive TableToArray calls; finish carries the
    ''' closing-brace position of the last font entry found back out to Join.
    ''' </summary>
    Private start As Integer
    Private finish As Integer
    '   Ethnicity standardising function
    Public Function get_ethnicity(ByVal sTest As String) As String

        ' Maps a detailed ethnicity label onto one of five groups by exact text match. Any label
        ' not listed, including "Unknown" from the default combo list, falls through to "Other".
        get_ethnicity = ""
        Select Case sTest

            Case "Maori", "New Zealand Maori"
                get_ethnicity = "Maori"

            Case "European", "NZ European", "NZ European/Pakeha", "Australian", "British/Irish", "German", "Dutch", "Greek", "Other European", "Italian", "Polish", "South Slav Gps", "South Slav", "New Zealand European"
                get_ethnicity = "European"

            Case "Pasifika", "Niue", "Niuean", "Tongan", "Tokelauan", "Samoan", "Fijian", "Pacific Isl.", "Other Pacific Island Groups", "Cook Isl Maori", "Cook Island Maori", "Other Pacific Peoples", "Other Pasifika", "Other Pacific", "Pacific Peoples"
                get_ethnicity = "Pasifika"

            Case "Asian", "Chinese", "Indian", "Japanese", "SE Asian Other", "Other South East Asian", "Sri Lankan", "Vietnamese", "Taiwanese", "Other Asian", "Filipino", "Khymer", "Khymer/Kampuchean/Cambodian", "Korean", "Sth East Asian", "Khmer,Kamp/Cam", "Cambodian", "Other Southeast Asian", "Khmer"
                get_ethnicity = "Asian"

            Case "Other", "Middle Eastern", "Latin American/Hispanic", "African/African origins", "Other groups", "African origin", "Latin Am/Hisp.", "Latin American", "African", "Other Ethnicity", "Other Ethnic.", "Not Stated"
                get_ethnicity = "Other"
            Case Else
                get_ethnicity = "Other"

        End Select
    End Function

    ''' <summary>
    ''' Fills the combo from the pipe-delimited "Ethnicities" default, or from the built-in list
    ''' when that default is empty.
    ''' </summary>
    Public Sub load_ethnicities(ByVal cmbeth As ComboBox)
        Dim i As Integer
        Dim s As String

        s = get_default("Ethnicities")
        If s = "" Then
            s = "Maori|New Zealand Maori|NZ European|NZ European/Pakeha|Australian|British/Irish|German|Dutch|Greek|Other European|Italian|Polish|South Slav Gps|South Slav|Niuean|Tongan|Tokelauan|Samoan|Fijian|Pacific Isl.|Other Pacific Island Groups|Cook Isl Maori|Cook Island Maori|" _
                & "Other Pacific Peoples|Other Pasifika|Pacific Peoples|Other Pacific|Chinese|Indian|Japanese|SE Asian Other|Other South East Asian|Other Southeast Asian|Sri Lankan|Vietnamese|Taiwanese|Other Asian|Filipino|Khymer|Khymer/Kampuchean/Cambodian|" _
                & "Korean|Sth East Asian|Khmer|Cambodian|Middle Eastern|Latin American/Hispanic|African/African origins|Other groups|African origin|Latin Am/Hisp.|Latin American|African|Other|Unknown|"
        End If
        cmbeth.Items.Clear()
        ' Each item must be followed by a "|": text after the last pipe is never added, so the
        ' built-in list ends with one.
        i = InStr(s, "|")
        Do While i > 0
            cmbeth.Items.Add(sLeft(s, i - 1))
            s = sRight(s, Len(s) - i)
            i = InStr(s, "|")
        Loop
    End Sub

    ''' <summary>
    ''' Returns the date as dd/MM/yyyy, "" for empty input, or "" after a message box when IsDate
    ''' rejects the text.
    ''' </summary>
    Function check_date(ByVal sText As String) As String
        Dim s As String

        s = ""
        check_date = ""
        If sText <> "" Then
            If IsDate(sText) Then
                ' IsDate is tested on the original text, but CDate gets the version with dots and
                ' dashes turned into slashes, e.g. "3.4.2020" is parsed as "3/4/2020".
                s = nodots(sText)
                s = Format$(CDate(s), "dd/MM/yyyy")
            Else
                MsgBox("Invalid date format - please use dd/mm/yyyy")
                s = ""
            End If
            check_date = s
        End If

    End Function

    Function nodots(ByVal sText As String) As String
        Dim i As Integer
        'replace dots and dashes with slashes
        If sText <> "" Then
            For i = 1 To Len(sText)
                If Mid(sText, i, 1) = "." Then
                    Mid(sText, i, 1) = "/"
                End If
                If Mid(sText, i, 1) = "-" Then
                    Mid(sText, i, 1) = "/"
                End If
            Next
        End If

        'rtn the date string
        nodots = sText

    End Function


    ''' <summary>
    ''' Produces a 10-character scrambled form of the password and sets bBad when the result holds
    ''' characters that would break storage in a text field.
    ''' </summary>
    Sub encode_password(ByVal passin As String, ByRef encoded As String, ByRef bBad As Boolean)
        Dim cx1 As Integer

        ' Pads with underscores and cuts to exactly 10 characters, so longer passwords are
        ' truncated and spaces also become underscores.
        passin = sLeft(passin & "__________", 10)
        For cx1 = 1 To 10
            If Mid(passin, cx1, 1) = " " Then
                Mid(passin, cx1, 1) = "_"
            End If
        Next

        Dim c1, c2, c99, sChr, iHalf As Integer
        Dim codex As Integer
        Dim temp As String
        Dim pass10 As String

        pass10 = ""
        For c1 = 1 To 10
            ' Each character code is raised by three times its position, and only the low 8 bits
            ' survive the binary loop below.
            c99 = Asc(Mid(passin, c1, 1)) + (3 * c1) ' adjusts letter by adding with a value
            temp = "" ' clear the binary string for each passin
            For c2 = 1 To 8 ' Convert decimal to binary
                iHalf = c99 \ 2
                sChr = c99 - 2 * iHalf
                temp = temp & RTrim(LTrim(Str(sChr))) ' make binary string
                c99 = iHalf
            Next

            ' Codebook
            ' binary translation: 1=0, 0=1
            ' here we basically subtract the Binary value from 1
            ' to get the opposite. So, 0001110 becomes 1110001
            Dim temp1 As String
            temp1 = ""
            ' Bits in temp run least significant first; inverting them into temp1 and then reading
            ' temp1 most significant first both flips and reverses the byte. Example: "a" at
            ' position 1 gives 97+3=100, low bits 0,0,1,0,0,1,1,0, inverted 11011001, so Chr(217).
            For c2 = 8 To 1 Step -1
                codex = Val(Mid(temp, c2, 1))
                codex = 1 - codex
                temp1 = RTrim(LTrim(Str(codex))) & temp1
            Next
            Dim p0, p1, p2 As Integer

            p0 = 0
            For p2 = 1 To 8
                p1 = Val(Mid(temp1, p2, 1))
                p0 = (2 * p0) + p1
            Next p2
            pass10 = pass10 + Chr(p0)
        Next c1

        bBad = False
        ' Only the first six scrambled characters are checked for line feed, carriage return or
        ' zero; on any of them encoded is cleared and bBad set.
        For c1 = 1 To 6
            cx1 = Asc(Mid(pass10, c1, 1))
            If cx1 = 10 Or cx1 = 13 Or cx1 = 0 Then
                encoded = ""
                bBad = True
                Exit Sub
            End If
        Next

        ' return the modified password
        encoded = pass10

    End Sub

    ''' <summary>
    ''' Removes the leading field up to the first "*" from the caller's string and returns it.
    ''' Example: "ab*cd" returns "ab" and leaves sTemp as "cd"; with no "*" it returns "" and sTemp
    ''' is unchanged.
    ''' </summary>
    Function sChop(ByRef sTemp As String) As String

        Dim lStar As Integer
        Dim sOut As String

        sOut = ""

        ' chop the bit up to the first * character and assign it to sOut string
        If Trim(sTemp) <> "" Then
            lStar = InStr(sTemp, "*")
            If lStar > 0 Then
                sOut = sLeft(sTemp, lStar - 1)
                sTemp = sRight(sTemp, Len(sTemp) - InStr(sTemp, "*"))
            End If
        End If
        sChop = sOut

    End Function
    Function choppit(ByVal stext As String, ByVal iLen As Integer) As String
        Dim iPos As Integer

        ' Pads with spaces before cutting so short text still yields iLen characters, then trims
        ' and removes every double quote.
        choppit = Trim(sLeft(stext & Space(iLen), iLen))
        iPos = InStr(choppit, """")
        Do While iPos > 0
            choppit = sLeft(choppit, iPos - 1) + sRight(choppit, Len(choppit) - iPos)
            iPos = InStr(choppit, """")
        Loop
    End Function
    ''' <summary>
    ''' Scans RTF text for fields written as escaped braces \{...\} and fills the shared sRTFs array
    ''' (from index 1) with RTF segments, separator entries ("Page break" or a Spec.Table field) and
    ''' merged spec values. Returns only the last segment built.
    ''' </summary>
    Public Function SplitandMerge(ByVal raw As String, ByVal lRec As Long, ByVal lCourseid As Long, ByVal lPlacementid As Long, ByVal lEmployerID As Long) As String
        Dim i As Integer
        Dim iend As Long
        Dim m As Integer
        Dim n As Integer
        Dim iSpace As Integer
        Dim bSkip As Boolean
        Dim lSpecid As Long
        Dim istart As Long
        Dim s As String
        Dim spec As Object
        Dim rtn As String
        Dim sh As String
        Dim gwsp As New gwspec
        ReDim sRTFs(0)
        iRtfcount = 0

        gwsp.setID(lRec)
        gwsp.setcourseID(lCourseid)
        gwsp.setEmployerID(lEmployerID)
        gwsp.setplacementID(lPlacementid)

        istart = 1
        iend = Len(raw)
        s = ""

        ' The header sh is everything before the first \par, or a default RTF header; it is joined
        ' onto each segment after the first so every segment is a complete RTF document.
        m = InStr(raw, "\par")
        If m > 0 Then
            sh = sLeft(raw, m - 1)
        Else
            sh = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset0 Microsoft Sans Serif;}}\viewkind4\uc1\pard\lang1033\f0\fs17 "
        End If

        m = InStr(raw, "\{")
        If m > 0 Then
            ' When a \{ has no matching \}, n is 0, the text is not split and istart stays put, so
            ' that text is carried into the next segment unchanged.
            Do While m > 0
                n = InStr(m + 1, raw, "\}")
                If n > 0 Then
                    iend = m - 1
                    ' Copies the plain text between the previous field end and this \{ into the
                    ' current segment.
                    If Not bSkip Then s = s & Mid(raw, istart, iend - istart + 1)

                    Dim sf As String = Mid(raw, m + 2, n - m - 2)  ' catch this code
                    i = 1
                    ' Strips RTF control words inside the field: each backslash through the next
                    ' space is removed, or through the end when no space follows, so "\b Spec(12)"
                    ' becomes "Spec(12)".
                    Do
                        i = InStr(i, sf, "\")
                        If i > 0 Then
                            iSpace = InStr(i, sf, " ")
                            If iSpace = 0 Then iSpace = Len(sf)
                            sf = sLeft(sf, i - 1) & sRight(sf, Len(sf) - iSpace)
                        End If
                    Loop Until i = 0

                    ' A Spec.Table field closes the current segment; only the first segment is
                    ' stored without the header, and Spec.Table(999) is recorded as a page break
                    ' marker rather than the field text.
                    If Left(sf, 10) = "Spec.Table" Then
                        If sf = "Spec.Table(999)" Then
                            iRtfcount = iRtfcount + 1
                            If iRtfcount = 1 Then
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = s & "}"
                            Else
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = Join(sh, s) & "}"
                            End If
                            s = ""
                            iRtfcount = iRtfcount + 1
                            ReDim Preserve sRTFs(iRtfcount)
                            sRTFs(iRtfcount) = "Page break"
                        Else
                            iRtfcount = iRtfcount + 1
                            If iRtfcount = 1 Then
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = s & "}"
                            Else
                                ReDim Preserve sRTFs(iRtfcount)
                                sRTFs(iRtfcount) = Join(sh, s) & "}"
                            End If
                            s = ""
                            iRtfcount = iRtfcount + 1
                            ReDim Preserve sRTFs(iRtfcount)
                            sRTFs(iRtfcount) = sf
                        End If
                    Else
                        ' For a field like "Spec(12)" the number between "(" and the final
                        ' character is the spec id; carriage returns in the looked-up value become
                        ' ", " so it stays on one line.
                        i = InStr(sf, "(")
                        If i > 0 Then
                            sf = sRight(sf, Len(sf) - i)
                            lSpecid = Val(sLeft(sf, Len(sf) - 1))
                            spec = gwsp.sPec(lSpecid)
                            i = InStr(spec, Chr(13))
                            Do While (i > 0)
                                spec = Left(spec, i - 1) & ", " & Right(spec, Len(spec) - i)
                                i = InStr(spec, Chr(13))
                            Loop
                        Else
                            spec = sf
                        End If
                        s = Join(s, spec)
                    End If
                End If
                ' Moves past the two characters of "\}" so the next copy starts after the field.
                If n > 0 Then istart = n + 2
                iend = Len(raw)
                m = InStr(m + 1, raw, "\{")
            Loop
        End If

        s = s & Mid(raw, istart, iend - istart + 1)
        If s <> "" Then
            iRtfcount = iRtfcount + 1
            ReDim Preserve sRTFs(iRtfcount)
            ' When no field was found the text is stored as given, without re-adding the header.
            If raw = s Then
                sRTFs(iRtfcount) = s
            Else
                If iRtfcount = 1 Then
                    sRTFs(iRtfcount) = s
                Else
                    sRTFs(iRtfcount) = Join(sh, s)
                End If
            End If
        End If
        rtn = s
        gwsp = Nothing
        SplitandMerge = rtn
    End Function
    ''' <summary>
    ''' Concatenates two strings that may each be RTF. A space is added after RTF s1 before plain
    ''' s2, or after a trailing "\tab" in plain s1, so the control word is not run into the
    ''' following text. When both are RTF the font tables are merged and s2's font numbers
    ''' rewritten.
    ''' </summary>
    Public Function Join(ByVal s1 As String, ByVal s2 As String) As String
        Dim i As Integer
        Dim start1 As Long
        Dim start2 As Long
        Dim size1 As Integer
        Dim size2 As Integer
        Dim i1 As Integer
        Dim i2 As Integer
        Dim diplicate As Boolean
        Dim s As String
        Dim pos1 As Long
        Dim pos2 As Long
        Dim map() As Integer
        Dim array1() As String = Nothing
        Dim array2() As String = Nothing

        If InStr(s1, "{\rtf1") > 0 And InStr(s2, "{\rtf1") = 0 Then
            s = s1 & " " & s2
        ElseIf InStr(s1, "{\rtf1") = 0 And InStr(s2, "{\rtf1") > 0 Then
            s = s1 & "" & s2
        ElseIf InStr(s1, "{\rtf1") = 0 And InStr(s2, "{\rtf1") = 0 Then
            If sRight("    " & s1, 4) = "\tab" Then
                s = s1 & " " & s2
            Else
                s = s1 & s2
            End If
        Else
            i = InStr(s1, "{\fonttbl")
            If i > 0 Then
                'extract the font table leaving s1
                start1 = i
                size1 = -1
                ' size starts at -1 so TableToArray begins looking for "\f0"; afterwards it holds
                ' the highest entry index found.
                pos1 = TableToArray(s1, size1, array1)
            End If
            i = InStr(s2, "{\fonttbl")
            If i > 0 Then
                start2 = i
                size2 = -1
                pos2 = TableToArray(s2, size2, array2)
            End If
            ReDim map(size2)
            ' Builds map from each s2 font number to its number in the merged table, reusing
            ' identical entries. Example: s1 has Arial as f0 and s2 has Times as f0 and Arial as
            ' f1, so map(0)=1 after Times is appended and map(1)=0.
            For i2 = 0 To size2
                'see if the font entry is in font table 1
                diplicate = False

                For i1 = 0 To size1

                    If array1(i1) = array2(i2) Then
                        'yes - record its location in the map
                        diplicate = True
                        Exit For
                    End If
                Next
                If diplicate = True Then
                    map(i2) = i1

                Else
                    'no put the string onto the end of array 1 and record its new location in the map
                    size1 = size1 + 1
                    ReDim Preserve array1(size1)
                    array1(size1) = array2(i2)
                    map(i2) = size1
                End If
            Next
            'make up the new font table string
            s = "\fonttbl"
            For i1 = 0 To size1
                s = s & "{\f" & i1 & "\" & array1(i1) & "}"
            Next
            'add the new font table to the end of the front string
            s1 = Left(s1, start1) & s & Right(s1, Len(s1) - pos1)
            'strip the font table's from the rear string
            s2 = Right(s2, Len(s2) - pos2 - 1)
            'then strip out the embedded colour table (if there is one)
            i = InStr(s2, "{\colortbl")
            If i > 0 Then
                i1 = InStr(i + 1, s2, "}")
                If i1 > 0 Then
                    s2 = Left(s2, i - 1) & Right(s2, Len(s2) - i1)
                End If
            End If

            'next strip the end curly braces
            i = InStrRev(s2, "}")
            If i > 0 Then
                s2 = Left(s2, i - 1)
            End If

            'change font table references from s2
            For i = size2 To 0 Step -1
                s2 = Replace(s2, "\f" & i, "\f" & ChrW(1) & map(i))
            Next
            s2 = Replace(s2, ChrW(1), "")
            'then append and join them all together
            s = s1 & s2
        End If
        Join = s

    End Function
    ''' <summary>
    ''' Recursively reads font entries \f0, \f1, ... in order, stopping at the first missing number.
    ''' Each entry is the text after "\fN" and its following backslash up to the next "}". Returns
    ''' the module-level finish.
    ''' </summary>
    Public Function TableToArray(ByVal Src As String, ByRef n As Integer, ByRef Arr() As String) As Long

        start = InStr(Src, "\f" & n + 1)
        If start > 0 Then
            n = n + 1
            ReDim Preserve Arr(n)
            start = start + Len("{\f" & n)
            finish = InStr(start + 1, Src, "}")
            Arr(n) = Mid(Src, start, finish - start)
            start = TableToArray(Src, n, Arr)
        End If
        TableToArray = finish
    End Function
    ''' <summary>
    ''' Turns each "" pair into a single quote, then for each remaining pair of quotes removes both
    ''' and replaces the first comma between them with a space. Example: a,"b,c",d becomes a,b c,d.
    ''' </summary>
    Public Function sTidy(ByVal sTest As String) As String
        Dim pos1 As Integer
        Dim pos2 As Integer
        Dim pos3 As Integer

        'translate all the pairs of double quotes to single quotes
        pos1 = InStr(sTest, """""")
        Do While pos1 > 0
            sTest = Left(sTest, pos1 - 1) & "'" & sRight(sTest, Len(sTest) - pos1 - 1)
            pos1 = InStr(sTest, """""")
        Loop
        'find any single double quote
        pos1 = InStr(sTest, """")
        Do While pos1 > 0
            If pos1 > 0 Then
                ' and if so find the next double quote
                pos2 = InStr(pos1 + 1, sTest, """")
                'find the next comma
                pos3 = InStr(pos1 + 1, sTest, ",")
                'if the comma come before the nex t double quote replace it with a space
                If pos3 > 0 And pos3 < pos2 Then
                    ' Only the first comma after the opening quote is replaced, and only when it
                    ' comes before the closing quote.
                    Mid(sTest, pos3, 1) = " "
                End If
                'delete the frst double qoute
                sTest = sLeft(sTest, pos1 - 1) & sRight(sTest, Len(sTest) - pos1)
                'and the next one
                pos1 = InStr(sTest, """")
                sTest = sLeft(sTest, pos1 - 1) & sRight(sTest, Len(sTest) - pos1)
            End If
            pos1 = InStr(sTest, """")
        Loop
        sTidy = sTest
    End Function

End Module
End Namespace
