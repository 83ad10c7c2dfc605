' Stands in for the ComponentOne print preview control (C1.Win.C1PrintPreview): shows the pages that a
' C1PrintDocument recorded, one page at a time, with a toolbar for printing, paging and zooming.
Imports System.Drawing
Imports System.Windows.Forms
Imports Doc = C1.C1PrintDocument.C1PrintDocument
Imports C1.C1PrintDocument

Namespace C1.Win.C1PrintPreview

    Public Enum ToolBarButtonActionEnum
        None = 0
        Print
        ShowPageSetup
        Cancel
        MouseZoom
        MouseZoomIn
        MouseZoomOut
        MousePointerZoom
        ZoomIn
        ZoomOut
        GoFirst
        GoPrevious
        GoNext
        GoLast
        GoToFirstPage
        GoToPreviousPage
        GoToNextPage
        GoToLastPage
    End Enum

    Public Enum ZoomModeEnum
        Custom = 0
        ActualSize = 1
        PageWidth = 2
        WholePage = 6
    End Enum

    Public Class PreviewToolBarButton
        Inherits ToolBarButton
        Public Property Action As ToolBarButtonActionEnum
    End Class

    ' The navigation bar, splitter and status bar only keep what the designer sets.
    Public Class PreviewPart
        Public Cursor As Cursor
        Public Font As Font
        Public Visible As Boolean = True
        Public TabIndex As Integer
        Public Width As Integer
        Public BackColor As Color
        Public Padding As Point
        Public Indent As Integer
        Public ItemHeight As Integer
        Public AutoArrange As Boolean
    End Class

    Public Class NavBar
        Inherits PreviewPart
        Public OutlineView As New PreviewPart
        Public ThumbnailsView As New PreviewPart
    End Class

    Public Class PreviewPaneView
        Inherits Panel
        Public ZoomFactor As Single = 1
        Public ZoomMode As ZoomModeEnum = ZoomModeEnum.PageWidth
        Friend oDoc As Doc
        Friend iPage As Integer

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            BackColor = Color.Gray
        End Sub

        ' Screen pixels for one point of the page.
        Friend Function PxPerPt() As Single
            Select Case ZoomMode
                Case ZoomModeEnum.PageWidth
                    Return Math.Max(0.1F, (ClientSize.Width - 24) / oDoc.PageW)
                Case ZoomModeEnum.WholePage
                    Return Math.Max(0.1F, Math.Min((ClientSize.Width - 24) / oDoc.PageW, (ClientSize.Height - 24) / oDoc.PageH))
                Case Else
                    Return ZoomFactor * 96 / 72
            End Select
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If oDoc Is Nothing OrElse oDoc.Pages.Count = 0 Then Return
            iPage = Math.Max(0, Math.Min(iPage, oDoc.Pages.Count - 1))
            Dim s As Single = PxPerPt(), g As Graphics = e.Graphics
            Dim sz As New Size(CInt(oDoc.PageW * s) + 24, CInt(oDoc.PageH * s) + 24)
            If AutoScrollMinSize <> sz Then AutoScrollMinSize = sz
            g.TranslateTransform(AutoScrollPosition.X + 12, AutoScrollPosition.Y + 12)
            g.ScaleTransform(s, s)
            g.FillRectangle(Brushes.White, 0, 0, oDoc.PageW, oDoc.PageH)
            For Each it As PrintItem In oDoc.Pages(iPage)
                Dim r As New RectangleF(it.X, it.Y, it.W, it.H)
                If it.Kind <> "L"c AndAlso it.Kind <> "I"c AndAlso Not it.Back.IsEmpty Then
                    Using b As New SolidBrush(it.Back)
                        If it.Kind = "E"c Then g.FillEllipse(b, r) Else g.FillRectangle(b, r)
                    End Using
                End If
                Using p As New Pen(it.Fore, it.LineWidth)
                    Select Case it.Kind
                        Case "L"c : g.DrawLine(p, it.X, it.Y, it.X + it.W, it.Y + it.H)
                        Case "R"c : If it.LineWidth > 0 Then g.DrawRectangle(p, it.X, it.Y, it.W, it.H)
                        Case "E"c : If it.LineWidth > 0 Then g.DrawEllipse(p, r)
                        Case "I"c : g.DrawImage(it.Image, r)
                        Case "T"c : DrawText(g, it, r)
                    End Select
                End Using
            Next
        End Sub

        Private Sub DrawText(ByVal g As Graphics, ByVal it As PrintItem, ByVal r As RectangleF)
            Using f As Font = Doc.PtFont(it.Font), b As New SolidBrush(it.Fore), sf As New StringFormat
                sf.Alignment = CType(it.AlignH, StringAlignment)
                sf.LineAlignment = CType(it.AlignV, StringAlignment)
                Dim st As System.Drawing.Drawing2D.GraphicsState = g.Save()
                If it.Angle <> 0 Then
                    g.TranslateTransform(it.X, it.Y + it.H)
                    g.RotateTransform(-it.Angle)
                    r = New RectangleF(0, 0, it.H, it.W)
                End If
                g.DrawString(it.Text, f, b, r, sf)
                g.Restore(st)
            End Using
        End Sub
    End Class

    Public Class C1PrintPreview
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public C1DPageSettings As String = ""
        Public ReadOnly NavigationBar As New NavBar
        Public ReadOnly Splitter As New PreviewPart
        Public ReadOnly StatusBar As New PreviewPart
        Public ReadOnly ToolBar As New ToolBar
        Public ReadOnly PreviewPane As New PreviewPaneView
        Private oDocument As Object

        Public Sub New()
            PreviewPane.Dock = DockStyle.Fill
            ToolBar.Dock = DockStyle.Top
            ToolBar.Appearance = ToolBarAppearance.Flat
            ToolBar.TextAlign = ToolBarTextAlign.Right
            Controls.Add(PreviewPane)
            Controls.Add(ToolBar)
            AddHandler ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
        End Sub

        ' A C1PrintDocument, whose pages are shown, or a designer-made C1DocEngine (shows nothing).
        Public Property Document As Object
            Get
                Return oDocument
            End Get
            Set(ByVal value As Object)
                If PreviewPane.oDoc IsNot Nothing Then RemoveHandler PreviewPane.oDoc.Changed, AddressOf Document_Changed
                oDocument = value
                PreviewPane.oDoc = TryCast(value, Doc)
                If PreviewPane.oDoc IsNot Nothing Then AddHandler PreviewPane.oDoc.Changed, AddressOf Document_Changed
                Document_Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Document_Changed(ByVal sender As Object, ByVal e As EventArgs)
            PreviewPane.iPage = 0
            PreviewPane.Invalidate()
        End Sub

        Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
            Dim btn As PreviewToolBarButton = TryCast(e.Button, PreviewToolBarButton)
            If btn Is Nothing OrElse PreviewPane.oDoc Is Nothing Then Return
            With PreviewPane
                ' ShowPageSetup, Cancel and None have no case below, so in this stub those buttons
                ' only repaint the pane, whereas the ComponentOne control's page setup button
                ' opens a page setup dialog.
                Select Case btn.Action
                    Case ToolBarButtonActionEnum.Print : .oDoc.Print(False)
                    Case ToolBarButtonActionEnum.GoFirst, ToolBarButtonActionEnum.GoToFirstPage : .iPage = 0
                    Case ToolBarButtonActionEnum.GoPrevious, ToolBarButtonActionEnum.GoToPreviousPage : .iPage = Math.Max(0, .iPage - 1)
                    Case ToolBarButtonActionEnum.GoNext, ToolBarButtonActionEnum.GoToNextPage : .iPage += 1
                    Case ToolBarButtonActionEnum.GoLast, ToolBarButtonActionEnum.GoToLastPage : .iPage = .oDoc.Pages.Count - 1
                    Case ToolBarButtonActionEnum.ZoomIn, ToolBarButtonActionEnum.MouseZoom, ToolBarButtonActionEnum.MouseZoomIn, ToolBarButtonActionEnum.MousePointerZoom
                        .ZoomFactor = .PxPerPt() * 0.75F * 1.25F : .ZoomMode = ZoomModeEnum.Custom
                    Case ToolBarButtonActionEnum.ZoomOut, ToolBarButtonActionEnum.MouseZoomOut
                        .ZoomFactor = .PxPerPt() * 0.75F / 1.25F : .ZoomMode = ZoomModeEnum.Custom
                End Select
                .Invalidate()
            End With
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        ' Buttons come without pictures here, so they show their tool tips as captions.
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            For Each b As ToolBarButton In ToolBar.Buttons
                If b.Text = "" AndAlso b.Style <> ToolBarButtonStyle.Separator Then b.Text = b.ToolTipText
            Next
        End Sub
    End Class

End Namespace
