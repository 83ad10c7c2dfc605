' Stands in for the ComponentOne print library (C1.C1PrintDocument): the document records what is
' rendered, page by page, in points from the page corner, writes it to PDF and to a stand-in printer.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Globalization

Namespace C1.C1PrintDocument

    Public Enum UnitTypeEnum
        Character = 1
        Cm = 2
        Centimeter = 2
        Inch = 3
        Mm = 4
        Pixel = 6
        Point = 7
        Twip = 8
        Twips = 8
    End Enum

    Public Enum AlignHorzEnum
        Left = 0
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum AlignVertEnum
        Top = 0
        Center = 1
    End Enum

    Public Class LineDef
        Public WidthPt As Single = 0.5F
    End Class

    Public Class UnitBase
        Public DefaultType As Boolean
        Public UnitValue As String = ""
    End Class

    Public Class Unit
        Inherits UnitBase
        Public Shared Widening Operator CType(ByVal s As String) As Unit
            Return New Unit With {.UnitValue = s}
        End Operator
    End Class

    Public Class UnitRectangle
        Public LeftUnit As Unit
    End Class

    Public Class ImageAlignDef
        Public StretchHorz As Boolean
        Public StretchVert As Boolean
    End Class

    Public Class C1DocStyle
        Public BackColor As Color = Color.Empty
        Public Font As Font
        Public ImageAlign As New ImageAlignDef
        Public Padding As New UnitRectangle
        Public ShapeFillColor As Color = Color.Empty
        Public ShapeLine As New LineDef
        Public TextAlignHorz As AlignHorzEnum
        Public TextAlignVert As AlignVertEnum
        Public TextAngle As Single
        Public TextColor As Color = Color.Black
        Public WordWrap As Boolean = True
        Public Sub New(ByVal doc As C1PrintDocument)
        End Sub
        Friend Sub New()
        End Sub
    End Class

    Public Class RenderText
        Public Text As String = ""
        Public Style As New C1DocStyle
    End Class

    Public Class DocumentElementWithRO
        Public RenderText As New RenderText
    End Class

    Public Class TableCell
        Inherits DocumentElementWithRO
        Public StyleTableCell As New C1DocStyle
    End Class

    ' A table column (WidthStr) or body row (HeightStr), sizes such as "1.4in" or "3.0cm".
    Public Class TablePart
        Public WidthStr As String = ""
        Public HeightStr As String = ""
    End Class

    Public Class PartList
        Private lItems As New List(Of TablePart)
        Public Sub AddSome(ByVal n As Integer)
            For i As Integer = 1 To n : lItems.Add(New TablePart) : Next
        End Sub
        Default Public ReadOnly Property Item(ByVal i As Integer) As TablePart
            Get
                While lItems.Count <= i : lItems.Add(New TablePart) : End While
                Return lItems(i)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return lItems.Count
            End Get
        End Property
    End Class

    Public Class TableBody
        Public Rows As New PartList
        Public Style As New C1DocStyle
        Public StyleTableCell As New C1DocStyle
        Friend Cells As New Dictionary(Of Point, TableCell)
        Public Function Cell(ByVal r As Integer, ByVal c As Integer) As TableCell
            Dim p As New Point(c, r)
            If Not Cells.ContainsKey(p) Then Cells(p) = New TableCell
            Return Cells(p)
        End Function
    End Class

    Public Class RenderTable
        Implements IDisposable
        Public Columns As New PartList
        Public Body As New TableBody
        Public StyleTableCell As New C1DocStyle
        Public Sub New(ByVal doc As C1PrintDocument)
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class RenderImage
        Public Style As New C1DocStyle
        Public Height As Double
        Public Sub New(ByVal doc As C1PrintDocument)
        End Sub
    End Class

    ' Page header or footer; Height is read in the unit in force when it is set.
    Public Class PageBand
        Private oDoc As C1PrintDocument
        Private oHeight As Object = 0
        Friend HeightPt As Single
        Public RenderText As New RenderText
        Friend Sub New(ByVal doc As C1PrintDocument)
            oDoc = doc
        End Sub
        Public Property Height As Object
            Get
                Return oHeight
            End Get
            Set(ByVal value As Object)
                oHeight = value
                HeightPt = oDoc.ToPt(value)
            End Set
        End Property
    End Class

    ' Margins and paper size in hundredths of an inch, as the page settings dialog gives them.
    Public Class DocPageSettings
        Public Landscape As Boolean
        Public Margins As New System.Drawing.Printing.Margins(100, 100, 100, 100)
        Public PaperSize As New System.Drawing.Printing.PaperSize("A4", 827, 1169)
    End Class

    Public Class RenderedInfo
        Public RenderedArea As RectangleF
    End Class

    ' One recorded drawing: T text, L line (W/H run to the end point), R rectangle, E ellipse, I image.
    Public Class PrintItem
        Public Kind As Char
        Public X, Y, W, H As Single
        Public Text As String = ""
        Public Font As Font
        Public Fore As Color = Color.Black, Back As Color = Color.Empty
        Public LineWidth As Single
        Public AlignH As AlignHorzEnum, AlignV As AlignVertEnum
        Public Angle As Single
        Public Image As Image
    End Class

    Public Class C1PrintDocument
        Inherits System.ComponentModel.Component

        Public C1DPageSettings As String = ""
        Public ColumnSpacingStr As String = ""
        Public ColumnSpacingUnit As New Unit
        Public DocumentName As String = ""
        Public DefaultUnit As UnitTypeEnum = UnitTypeEnum.Point
        Public PageSettings As New DocPageSettings
        Public ReadOnly PageHeader As PageBand
        Public ReadOnly PageFooter As PageBand
        Friend Pages As New List(Of List(Of PrintItem))
        Friend Event Changed As EventHandler
        Private fFlow As Single, fTop As Single, fBottom As Single
        Private rLast As RectangleF
        Private Shared oDefFont As New Font("Arial", 10)
        Private Shared gMeasure As Graphics = Graphics.FromImage(New Bitmap(1, 1))

        Public Sub New()
            PageHeader = New PageBand(Me)
            PageFooter = New PageBand(Me)
        End Sub

        '--- units: everything is kept in points (1/72 inch)
        Private Shared Function Factor(ByVal eUnit As UnitTypeEnum) As Single
            Select Case eUnit
                Case UnitTypeEnum.Inch : Return 72
                Case UnitTypeEnum.Mm : Return 72 / 25.4F
                Case UnitTypeEnum.Cm : Return 72 / 2.54F
                Case UnitTypeEnum.Pixel : Return 0.75F
                Case UnitTypeEnum.Twip : Return 0.05F
                Case UnitTypeEnum.Character : Return 7.2F
                Case Else : Return 1
            End Select
        End Function

        ' A number in DefaultUnit, or a string such as "3mm", "0.8in", "1.5cm", "48pix", "10pt".
        Friend Function ToPt(ByVal v As Object) As Single
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            If Not TypeOf v Is String Then Return CSng(v) * Factor(DefaultUnit)
            Dim s As String = LCase(Trim(CStr(v)))
            Dim eUnit As UnitTypeEnum = DefaultUnit
            Select Case s.TrimStart("0123456789.-+ ".ToCharArray())
                Case "in" : eUnit = UnitTypeEnum.Inch
                Case "mm" : eUnit = UnitTypeEnum.Mm
                Case "cm" : eUnit = UnitTypeEnum.Cm
                Case "pt" : eUnit = UnitTypeEnum.Point
                Case "pix", "px" : eUnit = UnitTypeEnum.Pixel
                Case "tw", "twip", "twips" : eUnit = UnitTypeEnum.Twip
            End Select
            Return CSng(Val(s)) * Factor(eUnit)
        End Function

        Friend ReadOnly Property PageW As Single
            Get
                Return If(PageSettings.Landscape, PageSettings.PaperSize.Height, PageSettings.PaperSize.Width) * 0.72F
            End Get
        End Property

        Friend ReadOnly Property PageH As Single
            Get
                Return If(PageSettings.Landscape, PageSettings.PaperSize.Width, PageSettings.PaperSize.Height) * 0.72F
            End Get
        End Property

        Private ReadOnly Property BodyWidth As Single
            Get
                Return PageW - (PageSettings.Margins.Left + PageSettings.Margins.Right) * 0.72F
            End Get
        End Property

        ' Block flow limits, in points below the top margin.
        Private ReadOnly Property BodyTop As Single
            Get
                Return BandHeight(PageHeader)
            End Get
        End Property

        Private ReadOnly Property BodyBottom As Single
            Get
                Return PageH - (PageSettings.Margins.Top + PageSettings.Margins.Bottom) * 0.72F - BandHeight(PageFooter)
            End Get
        End Property

        Private Function BandHeight(ByVal b As PageBand) As Single
            If b.RenderText.Text = "" Then Return b.HeightPt
            Return Math.Max(b.HeightPt, Measure(b.RenderText.Text, StyleFont(b.RenderText.Style), BodyWidth).Height)
        End Function

        Private Shared Function StyleFont(ByVal st As C1DocStyle) As Font
            If st Is Nothing OrElse st.Font Is Nothing Then Return oDefFont
            Return st.Font
        End Function

        ' The font with its size in points given as pixels, so one drawing unit is one point.
        Friend Shared Function PtFont(ByVal f As Font) As Font
            Return New Font(f.FontFamily, f.SizeInPoints, f.Style, GraphicsUnit.Pixel)
        End Function

        Friend Shared Function Measure(ByVal sText As String, ByVal f As Font, ByVal fWidth As Single) As SizeF
            If sText = "" Then sText = " "
            Using pf As Font = PtFont(f)
                SyncLock gMeasure
                    If fWidth > 1 Then Return gMeasure.MeasureString(sText, pf, CInt(fWidth))
                    Return gMeasure.MeasureString(sText, pf)
                End SyncLock
            End Using
        End Function

        Private Function Norm(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return CStr(v).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        End Function

        '--- pages
        Public Sub StartDoc()
            Pages.Clear()
            NewPage()
        End Sub

        Public Sub NewPage()
            Pages.Add(New List(Of PrintItem))
            fTop = BodyTop
            fBottom = BodyBottom
            fFlow = fTop
            rLast = New RectangleF(0, fFlow, BodyWidth, 0)
        End Sub

        Public Sub EndDoc()
            Dim ml As Single = PageSettings.Margins.Left * 0.72F, mt As Single = PageSettings.Margins.Top * 0.72F
            For i As Integer = 0 To Pages.Count - 1
                For Each b As PageBand In New PageBand() {PageHeader, PageFooter}
                    If b.RenderText.Text <> "" Then
                        Dim it As PrintItem = TextItem(b.RenderText.Text.Replace("[@@PageNo@@]", CStr(i + 1)).Replace("[@@PageCount@@]", CStr(Pages.Count)), BodyWidth, 0, b.RenderText.Style)
                        it.X = ml
                        it.Y = mt + If(b Is PageHeader, 0, fBottom)
                        Pages(i).Insert(If(b Is PageHeader, 0, Pages(i).Count), it)
                    End If
                Next
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub KillDoc()
            Pages.Clear()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub Put(ByVal it As PrintItem)
            If Pages.Count = 0 Then NewPage()
            it.X += PageSettings.Margins.Left * 0.72F
            it.Y += PageSettings.Margins.Top * 0.72F
            Pages(Pages.Count - 1).Add(it)
        End Sub

        Private Function TextItem(ByVal sText As String, ByVal w As Single, ByVal h As Single, ByVal st As C1DocStyle) As PrintItem
            Dim it As New PrintItem With {.Kind = "T"c, .Text = Norm(sText), .Font = StyleFont(st), .W = w, .H = h}
            If h <= 0 Then it.H = Measure(it.Text, it.Font, w).Height
            If st IsNot Nothing Then
                it.Fore = st.TextColor : it.Back = st.BackColor : it.Angle = st.TextAngle
                it.AlignH = st.TextAlignHorz : it.AlignV = st.TextAlignVert
            End If
            Return it
        End Function

        '--- direct rendering: positions from the top-left margin corner, in DefaultUnit
        Public Sub RenderDirectText(ByVal x As Object, ByVal y As Object, ByVal text As Object, Optional ByVal w As Object = Nothing, Optional ByVal h As Object = Nothing, Optional ByVal style As C1DocStyle = Nothing)
            Dim fX As Single = ToPt(x), fW As Single = ToPt(w)
            If fW <= 0 Then fW = BodyWidth - fX
            Dim it As PrintItem = TextItem(Norm(text), fW, ToPt(h), style)
            it.X = fX : it.Y = ToPt(y)
            rLast = New RectangleF(it.X, it.Y, fW, Math.Min(it.H, Measure(it.Text, it.Font, fW).Height))
            Put(it)
        End Sub

        Private Sub Shape(ByVal k As Char, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal a As Object, ByVal b As Object, ByVal c As Object)
            Dim it As New PrintItem With {.Kind = k, .X = x, .Y = y, .W = w, .H = h, .LineWidth = 0.5F}
            If k <> "L"c Then
                it.X = Math.Min(x, x + w) : it.W = Math.Abs(w)
                it.Y = Math.Min(y, y + h) : it.H = Math.Abs(h)
            End If
            If TypeOf a Is C1DocStyle Then
                Dim st As C1DocStyle = CType(a, C1DocStyle)
                it.LineWidth = st.ShapeLine.WidthPt
                it.Back = If(st.ShapeFillColor.IsEmpty, st.BackColor, st.ShapeFillColor)
            ElseIf TypeOf a Is Color Then
                it.Fore = CType(a, Color)
                it.LineWidth = CSng(If(b, 1))
                If TypeOf c Is Color Then it.Back = CType(c, Color)
            End If
            rLast = New RectangleF(it.X, it.Y, it.W, it.H)
            Put(it)
        End Sub

        Public Sub RenderDirectLine(ByVal x1 As Object, ByVal y1 As Object, ByVal x2 As Object, ByVal y2 As Object, Optional ByVal a As Object = Nothing, Optional ByVal b As Object = Nothing)
            Shape("L"c, ToPt(x1), ToPt(y1), ToPt(x2) - ToPt(x1), ToPt(y2) - ToPt(y1), a, b, Nothing)
        End Sub

        ' The corners (x1, y1) and (x2, y2); then a style, or line colour, line width and fill colour.
        Public Sub RenderDirectRectangle(ByVal x1 As Object, ByVal y1 As Object, ByVal x2 As Object, ByVal y2 As Object, Optional ByVal a As Object = Nothing, Optional ByVal b As Object = Nothing, Optional ByVal c As Object = Nothing)
            Shape("R"c, ToPt(x1), ToPt(y1), ToPt(x2) - ToPt(x1), ToPt(y2) - ToPt(y1), a, b, c)
        End Sub

        Public Sub RenderDirectEllipse(ByVal x As Object, ByVal y As Object, ByVal w As Object, ByVal h As Object, Optional ByVal a As Object = Nothing, Optional ByVal b As Object = Nothing, Optional ByVal c As Object = Nothing)
            Shape("E"c, ToPt(x), ToPt(y), ToPt(w), ToPt(h), a, b, c)
        End Sub

        Public Sub RenderDirectImage(ByVal x As Object, ByVal y As Object, ByVal img As Image, Optional ByVal w As Object = Nothing, Optional ByVal h As Object = Nothing, Optional ByVal style As C1DocStyle = Nothing)
            If img Is Nothing Then Return
            Dim it As New PrintItem With {.Kind = "I"c, .Image = img, .X = ToPt(x), .Y = ToPt(y), .W = ToPt(w), .H = ToPt(h)}
            If it.W <= 0 Then it.W = img.Width * 0.75F
            If it.H <= 0 Then it.H = img.Height * 0.75F
            rLast = New RectangleF(it.X, it.Y, it.W, it.H)
            Put(it)
        End Sub

        '--- block flow: one item after another down the page, a new page when full
        Private Function Room(ByVal h As Single) As Single
            If fFlow + h > fBottom AndAlso fFlow > fTop Then NewPage()
            Return fFlow
        End Function

        Public Sub RenderBlockText(ByVal text As Object, Optional ByVal style As C1DocStyle = Nothing)
            Dim sLines() As String = Norm(text).Split(ControlChars.Lf)
            Dim n As Integer = sLines.Length
            If n > 1 AndAlso sLines(n - 1) = "" Then n -= 1
            For i As Integer = 0 To n - 1
                Dim it As PrintItem = TextItem(sLines(i), BodyWidth, 0, style)
                it.Y = Room(it.H)
                If sLines(i) <> "" Then Put(it)
                rLast = New RectangleF(0, fFlow, BodyWidth, it.H)
                fFlow += it.H
            Next
        End Sub

        ''' <summary>
        ''' Only the plain text of the RTF is kept, so its fonts, colours and other formatting are
        ''' lost, unlike ComponentOne, which renders the formatted text. If the string is not valid
        ''' RTF, the exception is swallowed and s keeps the raw string, which is then rendered as
        ''' ordinary text.
        ''' </summary>
        Public Sub RenderBlockRichText(ByVal rtf As Object, Optional ByVal style As C1DocStyle = Nothing)
            Dim s As String = Norm(rtf)
            Try
                Using rtb As New System.Windows.Forms.RichTextBox
                    rtb.Rtf = s
                    s = rtb.Text
                End Using
            Catch
            End Try
            RenderBlockText(s, style)
        End Sub

        Public Sub RenderBlock(ByVal tbl As RenderTable)
            Dim nCols As Integer = tbl.Columns.Count, nRows As Integer = tbl.Body.Rows.Count
            For Each p As Point In tbl.Body.Cells.Keys
                nCols = Math.Max(nCols, p.X + 1) : nRows = Math.Max(nRows, p.Y + 1)
            Next
            If nCols = 0 Then Return
            Dim f As Font = StyleFont(tbl.Body.StyleTableCell), fTop As Single = fFlow
            For r As Integer = 0 To nRows - 1
                Dim fW(nCols - 1) As Single, fH As Single = ToPt(tbl.Body.Rows(r).HeightStr)
                For c As Integer = 0 To nCols - 1
                    fW(c) = If(tbl.Columns(c).WidthStr = "", BodyWidth / nCols, ToPt(tbl.Columns(c).WidthStr))
                    fH = Math.Max(fH, Measure(Norm(tbl.Body.Cell(r, c).RenderText.Text), f, fW(c) - 4).Height + 4)
                Next
                Dim fY As Single = Room(fH), fX As Single = 0
                If r = 0 OrElse fY < fTop Then fTop = fY
                For c As Integer = 0 To nCols - 1
                    Dim oCell As TableCell = tbl.Body.Cell(r, c)
                    Dim cBack As Color = oCell.StyleTableCell.BackColor
                    If cBack.IsEmpty Then cBack = tbl.Body.StyleTableCell.BackColor
                    If cBack.IsEmpty Then cBack = tbl.StyleTableCell.BackColor
                    Shape("R"c, fX, fY, fW(c), fH, Color.Gray, 0.5F, cBack)
                    Dim st As New C1DocStyle With {.Font = f, .TextAlignHorz = oCell.StyleTableCell.TextAlignHorz, .TextAlignVert = tbl.Body.Style.TextAlignVert}
                    Dim it As PrintItem = TextItem(oCell.RenderText.Text, fW(c) - 4, fH - 4, st)
                    it.X = fX + 2 : it.Y = fY + 2
                    Put(it)
                    fX += fW(c)
                Next
                fFlow = fY + fH
            Next
            rLast = New RectangleF(0, fTop, BodyWidth, fFlow - fTop)
        End Sub

        Public Sub AdvanceBlockFlow(ByVal n As Object)
            fFlow += ToPt(n)
            If fFlow > fBottom Then NewPage()
        End Sub

        Public ReadOnly Property AvailableBlockFlowHeight As Double
            Get
                Return (fBottom - fFlow) / Factor(DefaultUnit)
            End Get
        End Property

        ' The area last rendered, in DefaultUnit from the top-left margin corner.
        Public ReadOnly Property LastRenderedInfo As RenderedInfo
            Get
                Dim k As Single = Factor(DefaultUnit)
                Return New RenderedInfo With {.RenderedArea = New RectangleF(rLast.X / k, rLast.Y / k, rLast.Width / k, rLast.Height / k)}
            End Get
        End Property

        '--- reading back
        Public ReadOnly Property PageCount As Integer
            Get
                Return Pages.Count
            End Get
        End Property

        ' The text rendered on page i (from 0), one rendered text a line, header and footer included.
        Public Function PageText(ByVal i As Integer) As String
            Dim sb As New StringBuilder
            For Each it As PrintItem In Pages(i)
                If it.Kind = "T"c Then sb.Append(it.Text.Replace(vbLf, vbCrLf)).Append(vbCrLf)
            Next
            Return sb.ToString
        End Function

        ' The text of the whole document, pages parted by a form feed.
        Public ReadOnly Property Text As String
            Get
                Dim s(Pages.Count - 1) As String
                For i As Integer = 0 To Pages.Count - 1 : s(i) = PageText(i) : Next
                Return Join(s, vbFormFeed)
            End Get
        End Property

        ' The stand-in printer: a text file in the temporary folder collects what is printed.
        Public Sub Print(Optional ByVal bShowDialog As Boolean = False)
            ' Nothing reaches a printer in this stub, and bShowDialog is ignored, so no print
            ' dialog ever appears; the ComponentOne document sends its pages to a printer instead.
            ' Each call appends one heading line (name, time, page count) and the whole document
            ' text to the same file, so output from earlier calls stays in it.
            File.AppendAllText(Path.Combine(Path.GetTempPath(), "gwprinter.txt"), "----- " & DocumentName & " " & Format(Now, "yyyy-MM-dd HH:mm:ss") & " (" & Pages.Count & " pages)" & vbCrLf & Text & vbCrLf)
        End Sub

        '--- PDF: one page per recorded page; text in Helvetica, lines and boxes
        Private Shared Function N(ByVal f As Single) As String
            Return f.ToString("0.##", CultureInfo.InvariantCulture) & " "
        End Function

        Private Shared Function Rgb(ByVal c As Color, ByVal sOp As String) As String
            Return N(c.R / 255.0F) & N(c.G / 255.0F) & N(c.B / 255.0F) & sOp & vbLf
        End Function

        ''' <summary>
        ''' Unlike the ComponentOne PDF export, this stub writes text only in Helvetica or
        ''' Helvetica-Bold, whatever the style's font. It ignores text angle and vertical alignment,
        ''' leaves images out, and draws ellipses as rectangles. Wrapping and centring use an
        ''' estimate of half the font size per character rather than measured widths. For example,
        ''' 10pt text in a 200pt-wide item breaks at iMax = 200 / 5 = 40 characters.
        ''' </summary>
        Private Function PdfPage(ByVal lst As List(Of PrintItem)) As String
            Dim sb As New StringBuilder, fPH As Single = PageH
            For Each it As PrintItem In lst
                Dim sBox As String = N(it.X) & N(fPH - it.Y - it.H) & N(it.W) & N(it.H) & "re "
                If it.Kind <> "L"c AndAlso it.Kind <> "I"c AndAlso Not it.Back.IsEmpty Then sb.Append(Rgb(it.Back, "rg")).Append(sBox).Append("f" & vbLf)
                If it.Kind = "L"c AndAlso it.LineWidth > 0 Then
                    sb.Append(Rgb(it.Fore, "RG")).Append(N(it.LineWidth) & "w " & N(it.X) & N(fPH - it.Y) & "m " & N(it.X + it.W) & N(fPH - it.Y - it.H) & "l S" & vbLf)
                ElseIf (it.Kind = "R"c OrElse it.Kind = "E"c) AndAlso it.LineWidth > 0 Then
                    sb.Append(Rgb(it.Fore, "RG")).Append(N(it.LineWidth) & "w ").Append(sBox).Append("S" & vbLf)
                ElseIf it.Kind = "T"c Then
                    Dim fS As Single = it.Font.SizeInPoints, fY As Single = fPH - it.Y - fS
                    Dim iMax As Integer = CInt(Math.Max(1, it.W / (fS * 0.5F)))
                    sb.Append(Rgb(it.Fore, "rg"))
                    For Each sPara As String In it.Text.Split(ControlChars.Lf)
                        Do
                            Dim sLine As String = sPara
                            If sLine.Length > iMax Then
                                Dim k As Integer = sLine.LastIndexOf(" "c, iMax)
                                sLine = sLine.Substring(0, If(k > 0, k, iMax))
                            End If
                            sPara = sPara.Substring(sLine.Length).TrimStart()
                            Dim fX As Single = it.X + (it.W - sLine.Length * fS * 0.5F) * CInt(it.AlignH) / 2
                            sb.Append("BT /F" & If(it.Font.Bold, "2 ", "1 ") & N(fS) & "Tf " & N(Math.Max(fX, it.X)) & N(fY) & "Td (")
                            sb.Append(sLine.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj ET" & vbLf)
                            fY -= fS * 1.15F
                        Loop While sPara <> ""
                    Next
                End If
            Next
            Return sb.ToString
        End Function

        Public Sub ExportToPDF(ByVal sFile As String, Optional ByVal bShowOptions As Boolean = False)
            Dim enc As Encoding = Encoding.GetEncoding(28591)
            Dim sb As New StringBuilder("%PDF-1.4" & vbLf), lOffs As New List(Of Integer)
            Dim nPages As Integer = Math.Max(Pages.Count, 1), sKids As String = ""
            For i As Integer = 0 To nPages - 1 : sKids &= (5 + 2 * i) & " 0 R " : Next
            Dim sObjs As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [" & sKids & "] /Count " & nPages & " >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>"}
            For i As Integer = 0 To nPages - 1
                Dim sContent As String = If(i < Pages.Count, PdfPage(Pages(i)), "")
                sObjs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & N(PageW) & N(PageH) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + 2 * i) & " 0 R >>")
                sObjs.Add("<< /Length " & enc.GetByteCount(sContent) & " >>" & vbLf & "stream" & vbLf & sContent & "endstream")
            Next
            For i As Integer = 0 To sObjs.Count - 1
                lOffs.Add(enc.GetByteCount(sb.ToString))
                sb.Append(i + 1 & " 0 obj" & vbLf & sObjs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim iXref As Integer = enc.GetByteCount(sb.ToString)
            sb.Append("xref" & vbLf & "0 " & sObjs.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
            For Each iOff As Integer In lOffs : sb.Append(iOff.ToString("0000000000") & " 00000 n " & vbLf) : Next
            sb.Append("trailer << /Size " & sObjs.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & iXref & vbLf & "%%EOF" & vbLf)
            File.WriteAllBytes(sFile, enc.GetBytes(sb.ToString))
        End Sub

    End Class

End Namespace
