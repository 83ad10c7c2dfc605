' Stands in for the FlexCell grid control (FlexCell.Grid): a cell store (text and colour per cell,
' row 0 the header) shown through a DataGridView docked inside.
Imports System.Linq

Namespace FlexCell

    Public Enum ScrollBarsEnum
        None = 0
        Vertical = 2
    End Enum

    Public Enum SelectionModeEnum
        FreeSelection = 0
        ByRow = 1
        CellRange = 2
        Row = 3
    End Enum

    Public Enum SortEnum
        Ascending = 0
    End Enum

    Public Class Grid
        Inherits UserControl

        Public Class GridEventArgs
            Inherits EventArgs
            Friend iR, iC As Integer
            Public ReadOnly Property Row As Integer
                Get
                    Return iR
                End Get
            End Property
            Public ReadOnly Property Col As Integer
                Get
                    Return iC
                End Get
            End Property
        End Class
        Public Class CellChangeEventArgs : Inherits GridEventArgs : End Class
        Public Class CellChangingEventArgs : Inherits GridEventArgs : End Class
        Public Class ComboClickEventArgs : Inherits GridEventArgs : End Class
        Public Class EnterRowEventArgs : Inherits GridEventArgs : End Class
        Public Class LeaveCellEventArgs : Inherits GridEventArgs : End Class
        Public Class RowColChangeEventArgs : Inherits GridEventArgs : End Class

        Public Event CellChange(ByVal Sender As Object, ByVal e As CellChangeEventArgs)
        Public Event CellChanging(ByVal Sender As Object, ByVal e As CellChangingEventArgs)
        Public Event ComboClick(ByVal Sender As Object, ByVal e As ComboClickEventArgs)
        Public Event EnterRow(ByVal Sender As Object, ByVal e As EnterRowEventArgs)
        Public Event LeaveCell(ByVal Sender As Object, ByVal e As LeaveCellEventArgs)
        Public Event RowColChange(ByVal Sender As Object, ByVal e As RowColChangeEventArgs)

        Friend Class RowData
            Public sText() As String
            Public cBack() As Color
            Public iHeight As Integer = 20
            Public Sub New(ByVal iCols As Integer)
                ReDim sText(iCols - 1)
                ReDim cBack(iCols - 1)
            End Sub
        End Class

        ' The view: mouse handling goes to the grid before the DataGridView's own.
        Private Class View
            Inherits DataGridView
            Friend oGrid As Grid, bKey As Boolean
            Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
                bKey = True
                MyBase.OnKeyDown(e)
                bKey = False
            End Sub
            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                bKey = True
                ProcessDialogKey = MyBase.ProcessDialogKey(keyData)
                bKey = False
            End Function
            Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
                oGrid.HitMouse(e.X, e.Y)
                If e.Button = MouseButtons.Left AndAlso oGrid.MouseRow > 0 Then oGrid.MoveTo(oGrid.MouseRow, oGrid.MouseCol)
                oGrid.OnMouseDown(e)
                If Not IsDisposed Then MyBase.OnMouseDown(e)
            End Sub
            Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
                oGrid.HitMouse(e.X, e.Y)
                MyBase.OnMouseMove(e)
            End Sub
            Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
                oGrid.HitMouse(e.X, e.Y)
                MyBase.OnMouseUp(e)
                oGrid.OnMouseUp(e)
            End Sub
            Protected Overrides Sub OnClick(ByVal e As EventArgs)
                MyBase.OnClick(e)
                oGrid.OnClick(e)
            End Sub
        End Class

        Private WithEvents oView As View
        Private oRows As New List(Of RowData)
        Private oColumns As New List(Of Column)
        Private iCols As Integer
        Private iCurRow, iCurCol As Integer
        Private iMouseRow, iMouseCol As Integer
        Private bExtendLastCol As Boolean

        ''' <summary>
        ''' Only stored, so every change still repaints the view at once, unlike FlexCell, where
        ''' setting AutoRedraw to False holds repainting until it is set back to True.
        ''' </summary>
        Public Property AutoRedraw As Boolean = True
        Public Property CheckedImage As Image
        Public Property UncheckedImage As Image
        Public Property DisplayFocusRect As Boolean = True
        Public Property DisplayRowArrow As Boolean

        Public Sub New()
            oView = New View
            oView.oGrid = Me
            With oView
                .Dock = DockStyle.Fill
                .VirtualMode = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .RowHeadersVisible = False
                .BackgroundColor = SystemColors.Window
                .MultiSelect = True
            End With
            Controls.Add(oView)
            Cols = 5
            Rows = 10
        End Sub

        ' ---- size ----

        Public Property Rows As Integer
            Get
                Return oRows.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                Do While oRows.Count < value
                    oRows.Add(New RowData(iCols))
                Loop
                If oRows.Count > value Then oRows.RemoveRange(value, oRows.Count - value)
                If iCurRow >= value Then iCurRow = Math.Max(value - 1, 0)
                ApplyRows()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return iCols
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                iCols = value
                For Each oRow As RowData In oRows
                    ReDim Preserve oRow.sText(value - 1)
                    ReDim Preserve oRow.cBack(value - 1)
                Next
                Do While oColumns.Count < value
                    oColumns.Add(New Column(Me, oColumns.Count))
                Loop
                If oColumns.Count > value Then oColumns.RemoveRange(value, oColumns.Count - value)
                If iCurCol >= value Then iCurCol = Math.Max(value - 1, 0)
                oView.ColumnCount = value
                For Each oCol As DataGridViewColumn In oView.Columns
                    oCol.SortMode = DataGridViewColumnSortMode.NotSortable
                    oCol.MinimumWidth = 2
                    oCol.HeaderText = If(oRows.Count > 0, oRows(0).sText(oCol.Index), "")
                Next
                ApplyWidths()
                ApplyRows()
            End Set
        End Property

        ' ---- parts ----

        Public Function Cell(ByVal iRow As Integer, ByVal iCol As Integer) As Cell
            CheckCell(iRow, iCol)
            Return New Cell(Me, iRow, iCol)
        End Function

        Public Function Column(ByVal iCol As Integer) As Column
            If iCol < 0 OrElse iCol >= iCols Then Throw New ArgumentOutOfRangeException("Col")
            Return oColumns(iCol)
        End Function

        Public Function Row(ByVal iRow As Integer) As Row
            If iRow < 0 OrElse iRow >= oRows.Count Then Throw New ArgumentOutOfRangeException("Row")
            Return New Row(Me, iRow)
        End Function

        Public Function Range(ByVal iRow1 As Integer, ByVal iCol1 As Integer, ByVal iRow2 As Integer, ByVal iCol2 As Integer) As Range
            Return New Range(Me, Math.Min(iRow1, iRow2), Math.Min(iCol1, iCol2), Math.Max(iRow1, iRow2), Math.Max(iCol1, iCol2))
        End Function

        Public Sub RemoveItem(ByVal iRow As Integer)
            If iRow < 0 OrElse iRow >= oRows.Count Then Throw New ArgumentOutOfRangeException("Row")
            oRows.RemoveAt(iRow)
            If iRow = 0 Then
                Reload()
            Else
                If iRow - 1 < oView.RowCount Then oView.Rows.RemoveAt(iRow - 1)
            End If
            If iCurRow >= oRows.Count Then iCurRow = Math.Max(oRows.Count - 1, 0)
        End Sub

        Public ReadOnly Property MouseRow As Integer
            Get
                Return iMouseRow
            End Get
        End Property

        Public ReadOnly Property MouseCol As Integer
            Get
                Return iMouseCol
            End Get
        End Property

        Public WriteOnly Property TopRow As Integer
            Set(ByVal value As Integer)
                Try
                    If value >= 1 AndAlso value - 1 < oView.RowCount Then oView.FirstDisplayedScrollingRowIndex = value - 1
                Catch ex As Exception
                End Try
            End Set
        End Property

        ' ---- look ----

        Public WriteOnly Property BackColorSel As Color
            Set(ByVal value As Color)
                oView.DefaultCellStyle.SelectionBackColor = value
            End Set
        End Property

        Public WriteOnly Property GridColor As Color
            Set(ByVal value As Color)
                oView.GridColor = value
            End Set
        End Property

        Public Shadows WriteOnly Property DefaultFont As Font
            Set(ByVal value As Font)
                oView.Font = value
            End Set
        End Property

        Public WriteOnly Property ExtendLastCol As Boolean
            Set(ByVal value As Boolean)
                bExtendLastCol = value
                ApplyWidths()
            End Set
        End Property

        Public WriteOnly Property ScrollBars As ScrollBarsEnum
            Set(ByVal value As ScrollBarsEnum)
                oView.ScrollBars = CType(value, System.Windows.Forms.ScrollBars)
            End Set
        End Property

        Public WriteOnly Property SelectionMode As SelectionModeEnum
            Set(ByVal value As SelectionModeEnum)
                If value = SelectionModeEnum.ByRow OrElse value = SelectionModeEnum.Row Then
                    oView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Else
                    oView.SelectionMode = DataGridViewSelectionMode.CellSelect
                End If
            End Set
        End Property

        ' ---- store and view ----

        Friend Sub CheckCell(ByVal iRow As Integer, ByVal iCol As Integer)
            If iRow < 0 OrElse iRow >= oRows.Count Then Throw New ArgumentOutOfRangeException("Row")
            If iCol < 0 OrElse iCol >= iCols Then Throw New ArgumentOutOfRangeException("Col")
        End Sub

        Friend Function GetText(ByVal iRow As Integer, ByVal iCol As Integer) As String
            CheckCell(iRow, iCol)
            Return If(oRows(iRow).sText(iCol), "")
        End Function

        Friend Sub SetText(ByVal iRow As Integer, ByVal iCol As Integer, ByVal sText As String)
            CheckCell(iRow, iCol)
            If sText Is Nothing Then sText = ""
            If If(oRows(iRow).sText(iCol), "") = sText Then Exit Sub
            oRows(iRow).sText(iCol) = sText
            ShowCell(iRow, iCol)
            RaiseEvent CellChanging(Me, New CellChangingEventArgs With {.iR = iRow, .iC = iCol})
            RaiseEvent CellChange(Me, New CellChangeEventArgs With {.iR = iRow, .iC = iCol})
        End Sub

        Friend Function GetBack(ByVal iRow As Integer, ByVal iCol As Integer) As Color
            CheckCell(iRow, iCol)
            Return oRows(iRow).cBack(iCol)
        End Function

        Friend Sub SetBack(ByVal iRow As Integer, ByVal iCol As Integer, ByVal cBack As Color)
            CheckCell(iRow, iCol)
            oRows(iRow).cBack(iCol) = cBack
            ShowCell(iRow, iCol)
        End Sub

        Friend Sub ClearCells(ByVal iRow1 As Integer, ByVal iCol1 As Integer, ByVal iRow2 As Integer, ByVal iCol2 As Integer)
            Dim r, c As Integer
            For r = Math.Max(iRow1, 0) To Math.Min(iRow2, oRows.Count - 1)
                For c = Math.Max(iCol1, 0) To Math.Min(iCol2, iCols - 1)
                    oRows(r).sText(c) = Nothing
                    oRows(r).cBack(c) = Color.Empty
                    ShowCell(r, c)
                Next
            Next
        End Sub

        Friend Sub SelectCells(ByVal iRow1 As Integer, ByVal iCol1 As Integer, ByVal iRow2 As Integer, ByVal iCol2 As Integer)
            Dim r, c As Integer
            Try
                If iRow1 >= 1 AndAlso iRow1 < oRows.Count AndAlso iCol1 >= 0 AndAlso iCol1 < iCols Then
                    iCurRow = iRow1
                    iCurCol = iCol1
                    For c = iCol1 To Math.Min(iCol2, iCols - 1)
                        If oView.Columns(c).Visible Then
                            oView.CurrentCell = oView.Rows(iRow1 - 1).Cells(c)
                            Exit For
                        End If
                    Next
                End If
                oView.ClearSelection()
                For r = Math.Max(iRow1, 1) To Math.Min(iRow2, oRows.Count - 1)
                    For c = Math.Max(iCol1, 0) To Math.Min(iCol2, iCols - 1)
                        oView.Rows(r - 1).Cells(c).Selected = True
                    Next
                Next
            Catch ex As Exception
            End Try
        End Sub

        Friend Sub SortBy(ByVal iCol As Integer)
            If oRows.Count < 3 Then Exit Sub
            Dim oData As List(Of RowData) = oRows.Skip(1).OrderBy(Function(x) If(x.sText(iCol), ""), StringComparer.CurrentCultureIgnoreCase).ToList()
            oRows.RemoveRange(1, oRows.Count - 1)
            oRows.AddRange(oData)
            Reload()
        End Sub

        Friend Function GetHeight(ByVal iRow As Integer) As Integer
            Return oRows(iRow).iHeight
        End Function

        Friend Sub SetHeight(ByVal iRow As Integer, ByVal iHeight As Integer)
            oRows(iRow).iHeight = iHeight
            ShowHeight(iRow)
        End Sub

        Private Sub ShowHeight(ByVal iRow As Integer)
            Try
                If iRow = 0 Then
                    If oView.ColumnHeadersVisible <> oRows(0).iHeight > 0 Then oView.ColumnHeadersVisible = oRows(0).iHeight > 0
                ElseIf iRow - 1 < oView.RowCount Then
                    With oView.Rows(iRow - 1)
                        .Visible = oRows(iRow).iHeight > 0
                        If oRows(iRow).iHeight > 0 Then .Height = oRows(iRow).iHeight
                    End With
                End If
            Catch ex As Exception
            End Try
        End Sub

        ' The view reads its cells from the store when it paints (row 0 is the header).
        Private Sub ShowCell(ByVal iRow As Integer, ByVal iCol As Integer)
            If iRow > 0 Then
                oView.Invalidate()
            ElseIf iCol < oView.ColumnCount Then
                oView.Columns(iCol).HeaderText = If(oRows(0).sText(iCol), "")
            End If
        End Sub

        Private Sub oView_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles oView.CellValueNeeded
            If e.RowIndex + 1 < oRows.Count AndAlso e.ColumnIndex < iCols Then e.Value = oRows(e.RowIndex + 1).sText(e.ColumnIndex)
        End Sub

        Private Sub oView_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles oView.CellFormatting
            If e.RowIndex >= 0 AndAlso e.RowIndex + 1 < oRows.Count AndAlso e.ColumnIndex >= 0 AndAlso e.ColumnIndex < iCols Then
                If Not oRows(e.RowIndex + 1).cBack(e.ColumnIndex).IsEmpty Then e.CellStyle.BackColor = oRows(e.RowIndex + 1).cBack(e.ColumnIndex)
            End If
        End Sub

        Private Sub ApplyRows()
            oView.RowCount = If(iCols > 0, Math.Max(oRows.Count - 1, 0), 0)
            If oRows.Count > 0 Then ShowHeight(0)
        End Sub

        Private Sub ApplyWidths()
            Dim iLast As Integer = -1
            For Each oCol As Column In oColumns
                If oCol.Width > 0 Then iLast = oCol.Index
            Next
            For Each oCol As Column In oColumns
                With oView.Columns(oCol.Index)
                    .Visible = oCol.Width > 0
                    If oCol.Width > 0 Then .Width = Math.Max(oCol.Width, 2)
                    .AutoSizeMode = If(bExtendLastCol AndAlso oCol.Index = iLast, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                End With
            Next
        End Sub

        Friend Sub ApplyWidth()
            If oView.ColumnCount = iCols Then ApplyWidths()
        End Sub

        ' Brings the whole view up to the store after rows moved.
        Private Sub Reload()
            Dim r, c As Integer
            ApplyRows()
            For c = 0 To iCols - 1
                ShowCell(0, c)
            Next
            For r = 1 To oView.RowCount
                If oRows(r).iHeight <> 20 OrElse Not oView.Rows(r - 1).Visible Then ShowHeight(r)
            Next
            oView.Invalidate()
        End Sub

        ' ---- mouse and moves ----

        Friend Sub HitMouse(ByVal x As Integer, ByVal y As Integer)
            Dim oHit As DataGridView.HitTestInfo = oView.HitTest(x, y)
            If oHit.Type = DataGridViewHitTestType.Cell Then
                iMouseRow = oHit.RowIndex + 1
                iMouseCol = oHit.ColumnIndex
            ElseIf oHit.Type = DataGridViewHitTestType.ColumnHeader Then
                iMouseRow = 0
                iMouseCol = oHit.ColumnIndex
            End If
        End Sub

        Friend Sub MoveTo(ByVal iRow As Integer, ByVal iCol As Integer)
            If iRow = iCurRow AndAlso iCol = iCurCol Then Exit Sub
            If iRow < 0 OrElse iRow >= oRows.Count OrElse iCol < 0 OrElse iCol >= iCols Then Exit Sub
            RaiseEvent LeaveCell(Me, New LeaveCellEventArgs With {.iR = iCurRow, .iC = iCurCol})
            Dim bNewRow As Boolean = iRow <> iCurRow
            iCurRow = iRow
            iCurCol = iCol
            RaiseEvent RowColChange(Me, New RowColChangeEventArgs With {.iR = iRow, .iC = iCol})
            If bNewRow Then RaiseEvent EnterRow(Me, New EnterRowEventArgs With {.iR = iRow})
        End Sub

        ' Keyboard moves in the view reach the grid once the view has finished its own work.
        Private Sub oView_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles oView.CurrentCellChanged
            If Not oView.bKey OrElse oView.CurrentCell Is Nothing Then Exit Sub
            Dim iRow As Integer = oView.CurrentCell.RowIndex + 1, iCol As Integer = oView.CurrentCell.ColumnIndex
            BeginInvoke(New MethodInvoker(Sub() MoveTo(iRow, iCol)))
        End Sub

        ' Typing into a cell stores the text; the change events follow once the view has finished.
        Private Sub oView_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles oView.CellValuePushed
            Dim iRow As Integer = e.RowIndex + 1, iCol As Integer = e.ColumnIndex
            If iRow >= oRows.Count OrElse iCol >= iCols Then Exit Sub
            Dim sText As String = "" & Convert.ToString(e.Value)
            If If(oRows(iRow).sText(iCol), "") = sText Then Exit Sub
            oRows(iRow).sText(iCol) = sText
            BeginInvoke(New MethodInvoker(Sub()
                                              RaiseEvent CellChanging(Me, New CellChangingEventArgs With {.iR = iRow, .iC = iCol})
                                              RaiseEvent CellChange(Me, New CellChangeEventArgs With {.iR = iRow, .iC = iCol})
                                          End Sub))
        End Sub

    End Class

    Public Class Cell
        Private ReadOnly oGrid As Grid, iRow, iCol As Integer
        Friend Sub New(ByVal oOwner As Grid, ByVal r As Integer, ByVal c As Integer)
            oGrid = oOwner
            iRow = r
            iCol = c
        End Sub
        Public Property Text As String
            Get
                Return oGrid.GetText(iRow, iCol)
            End Get
            Set(ByVal value As String)
                oGrid.SetText(iRow, iCol, value)
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return oGrid.GetBack(iRow, iCol)
            End Get
            Set(ByVal value As Color)
                oGrid.SetBack(iRow, iCol, value)
            End Set
        End Property
    End Class

    Public Class Column
        Private ReadOnly oGrid As Grid
        Friend ReadOnly Index As Integer
        Private iWidth As Integer = 64
        ''' <summary>
        ''' Only stored and never applied to the view, unlike FlexCell, where a column's Alignment
        ''' sets how its cells' text is aligned.
        ''' </summary>
        Public Property Alignment As Integer
        Friend Sub New(ByVal oOwner As Grid, ByVal i As Integer)
            oGrid = oOwner
            Index = i
        End Sub
        Public Property Width As Integer
            Get
                Return iWidth
            End Get
            Set(ByVal value As Integer)
                iWidth = Math.Max(value, 0)
                oGrid.ApplyWidth()
            End Set
        End Property
        ''' <summary>
        ''' iOrder is ignored, so rows below the header are always sorted ascending by text,
        ''' ignoring case, unlike FlexCell, which sorts in the order asked for.
        ''' </summary>
        Public Sub Sort(ByVal iOrder As SortEnum)
            oGrid.SortBy(Index)
        End Sub
    End Class

    Public Class Row
        Private ReadOnly oGrid As Grid, iRow As Integer
        Friend Sub New(ByVal oOwner As Grid, ByVal r As Integer)
            oGrid = oOwner
            iRow = r
        End Sub
        Public Property Height As Integer
            Get
                Return oGrid.GetHeight(iRow)
            End Get
            Set(ByVal value As Integer)
                oGrid.SetHeight(iRow, Math.Max(value, 0))
            End Set
        End Property
    End Class

    Public Class Range
        Private ReadOnly oGrid As Grid, iRow1, iCol1, iRow2, iCol2 As Integer
        Friend Sub New(ByVal oOwner As Grid, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            oGrid = oOwner
            iRow1 = r1
            iCol1 = c1
            iRow2 = r2
            iCol2 = c2
        End Sub
        Public Sub ClearAll()
            oGrid.ClearCells(iRow1, iCol1, iRow2, iCol2)
        End Sub
        Public Sub SelectCells()
            oGrid.SelectCells(iRow1, iCol1, iRow2, iCol2)
        End Sub
    End Class

End Namespace
