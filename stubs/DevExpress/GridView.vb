' Stand-in for the DevExpress grid/tab controls (a small replacement on Windows Forms
' DataGridView/TabControl): the grid view (columns, rows, selection, row styles, events).
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        RowSelect
        CheckBoxRowSelect
    End Enum

    Public Enum GridFindPanelLocation
        [Default]
        GroupPanel
    End Enum

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsFind
        Public Property FindPanelLocation As GridFindPanelLocation
    End Class

    Public Class GridOptionsMenu
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
        ''' <summary>
        ''' Only stored: CheckBoxRowSelect adds no check box column in this stub, unlike DevExpress,
        ''' where that mode shows one for selecting rows.
        ''' </summary>
        Public Property MultiSelectMode As GridMultiSelectMode
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean
        ''' <summary>
        ''' Only stored: this stub never shows a group panel, while DevExpress shows one by default
        ''' when this is True.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property HighPriority As Boolean

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Class RowClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    ' Row handles are positions in the bound DataView. Selection is the view's own set of
    ' handles (a click toggles a row when MultiSelect is on). Unbound cells and row colours
    ' are asked for while cells are formatted for painting.
    Public Class GridView
        Inherits BaseView
        Implements ISupportInitialize

        Private mGrid As GridControl, mInit As Boolean
        Private ReadOnly mSel As New SortedSet(Of Integer)

        Public Event CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs)
        Public Event RowStyle(sender As Object, e As RowStyleEventArgs)
        Public Event RowClick(sender As Object, e As RowClickEventArgs)

        Public Property Name As String
        Public Property RowHeight As Integer = -1
        Public Property HorzScrollVisibility As ScrollVisibility
        Public ReadOnly Property Columns As New GridColumnCollection With {.View = Me}
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsFind As New GridOptionsFind
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView

        Public Property GridControl As GridControl
            Get
                Return mGrid
            End Get
            Set(value As GridControl)
                If value Is mGrid Then Return
                mGrid = value
                AddHandler value.Grid.CellFormatting, AddressOf FormatCell
                AddHandler value.Grid.CellMouseClick, AddressOf CellClick
                AddHandler value.Grid.CellMouseDoubleClick, AddressOf CellClick
                LayoutColumns()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            LayoutColumns()
        End Sub

        ' Makes the DataGridView's columns from the visible columns, in VisibleIndex order.
        Friend Sub LayoutColumns()
            If mInit OrElse mGrid Is Nothing Then Return
            Dim g As DataGridView = mGrid.Grid
            Dim table As DataTable = If(mGrid.List Is Nothing, Nothing, mGrid.List.Table)
            g.Columns.Clear()
            g.ReadOnly = Not OptionsBehavior.Editable
            If RowHeight > 0 Then g.RowTemplate.Height = RowHeight
            g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            Dim headerFont As Font = Appearance.HeaderPanel.Font
            If headerFont IsNot Nothing Then g.ColumnHeadersDefaultCellStyle.Font = headerFont
            For Each c In Columns.Where(Function(x) x.Visible).OrderBy(Function(x) x.VisibleIndex).ToList()
                Dim dc As DataGridViewColumn
                If c.ColumnEdit IsNot Nothing Then
                    dc = New DataGridViewImageColumn With {.ImageLayout = If(c.ColumnEdit.SizeMode = PictureSizeMode.Zoom,
                        DataGridViewImageCellLayout.Zoom, DataGridViewImageCellLayout.Normal)}
                    dc.DefaultCellStyle.NullValue = Nothing
                Else
                    dc = New DataGridViewTextBoxColumn
                End If
                If c.UnboundType = UnboundColumnType.Bound AndAlso table IsNot Nothing AndAlso table.Columns.Contains(c.FieldName) Then dc.DataPropertyName = c.FieldName
                dc.Tag = c
                dc.HeaderText = If(c.Caption = "", c.FieldName, c.Caption)
                dc.Width = c.Width
                dc.FillWeight = c.Width
                dc.SortMode = If(c.OptionsColumn.AllowSort = DefaultBoolean.False, DataGridViewColumnSortMode.NotSortable, DataGridViewColumnSortMode.Automatic)
                dc.DefaultCellStyle.Font = c.AppearanceCell.GetFont(g.Font)
                ' Rows grow to their cell font, as the grid's rows do; Mono draws no text that does not fit.
                If RowHeight <= 0 Then g.RowTemplate.Height = Math.Max(g.RowTemplate.Height, dc.DefaultCellStyle.Font.Height + 8)
                If c.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                dc.HeaderCell.Style.Font = c.AppearanceHeader.GetFont(If(headerFont, g.Font))
                g.Columns.Add(dc)
            Next
        End Sub

        ' Keeps selected handles on their rows when rows are added or deleted.
        Friend Sub DataChanged(e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.Reset
                    mSel.RemoveWhere(Function(h) h >= RowCount)
                Case ListChangedType.ItemAdded
                    ShiftSelection(e.NewIndex, 1)
                Case ListChangedType.ItemDeleted
                    mSel.Remove(e.NewIndex)
                    ShiftSelection(e.NewIndex, -1)
            End Select
        End Sub

        Private Sub ShiftSelection(from As Integer, by As Integer)
            Dim moved = mSel.Where(Function(h) h >= from).ToList()
            mSel.ExceptWith(moved)
            mSel.UnionWith(moved.Select(Function(h) h + by))
        End Sub

        Private Function UnboundValue(c As GridColumn, row As Integer) As Object
            Dim e As New CustomColumnDataEventArgs(c, row)
            RaiseEvent CustomUnboundColumnData(Me, e)
            Return e.Value
        End Function

        Private Function UnboundColumn(fieldName As String) As GridColumn
            Return Columns.FirstOrDefault(Function(c) c.FieldName = fieldName AndAlso c.UnboundType <> UnboundColumnType.Bound)
        End Function

        ' Per-paint cell values and colours: unbound values, then the row's RowStyle colour
        ' (also on selected rows when HighPriority), else the selection colour.
        Private Sub FormatCell(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= RowCount Then Return
            Dim c As GridColumn = mGrid.Grid.Columns(e.ColumnIndex).Tag
            ' A handler that throws while painting would leave the grid drawn as a red cross
            ' under Mono; such a cell stays empty / uncoloured instead.
            If c.UnboundType <> UnboundColumnType.Bound Then
                Try
                    e.Value = UnboundValue(c, e.RowIndex)
                Catch ex As Exception
                    e.Value = Nothing
                End Try
            End If
            Dim st As New RowStyleEventArgs(e.RowIndex)
            Try
                ' Raised for every painted cell with that cell's row, not once per row as in
                ' DevExpress, so a handler runs once per visible column of the row.
                RaiseEvent RowStyle(Me, st)
            Catch ex As Exception
            End Try
            Dim selected As Boolean = mSel.Contains(e.RowIndex)
            Dim back As Color = If(selected, SystemColors.Highlight, e.CellStyle.BackColor)
            Dim fore As Color = If(selected, SystemColors.HighlightText, e.CellStyle.ForeColor)
            ' Of the handler's Appearance only a fully opaque BackColor is used; its ForeColor and
            ' font are ignored here, whereas DevExpress applies them to the row.
            If st.Appearance.BackColor.A = 255 AndAlso (st.HighPriority OrElse Not selected) Then
                back = st.Appearance.BackColor
                fore = e.CellStyle.ForeColor
            End If
            e.CellStyle.BackColor = back
            e.CellStyle.SelectionBackColor = back
            e.CellStyle.ForeColor = fore
            e.CellStyle.SelectionForeColor = fore
        End Sub

        Private Sub CellClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 Then Return
            ' With MultiSelect on, a plain click toggles the row in this stub; in DevExpress a
            ' plain click selects only that row and Ctrl+click toggles it.
            If Not OptionsSelection.MultiSelect Then
                mSel.Clear()
                mSel.Add(e.RowIndex)
            ElseIf Not mSel.Remove(e.RowIndex) Then
                mSel.Add(e.RowIndex)
            End If
            RefreshData()
            RaiseEvent RowClick(Me, New RowClickEventArgs(e.RowIndex))
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mGrid Is Nothing OrElse mGrid.List Is Nothing, 0, mGrid.List.Count)
            End Get
        End Property

        ' The DataRowView at the handle, or Nothing.
        Public Function GetRow(rowHandle As Integer) As Object
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return mGrid.List(rowHandle)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim r As DataRowView = GetRow(rowHandle)
            If r Is Nothing Then Return Nothing
            If r.Row.Table.Columns.Contains(fieldName) Then Return r(fieldName)
            Dim c = UnboundColumn(fieldName)
            Return If(c Is Nothing, Nothing, UnboundValue(c, rowHandle))
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim r As DataRowView = GetRow(rowHandle)
            ' Fields outside the bound table are ignored, so unbound columns can't be set here,
            ' unlike DevExpress, which raises CustomUnboundColumnData to store the value.
            If r IsNot Nothing AndAlso r.Row.Table.Columns.Contains(fieldName) Then r.Row(fieldName) = If(value, DBNull.Value)
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If rowHandle >= 0 AndAlso rowHandle < RowCount Then mGrid.List.Delete(rowHandle)
        End Sub

        Public Function GetSelectedRows() As Integer()
            Return mSel.Where(Function(h) h < RowCount).ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub SelectAll()
            If OptionsSelection.MultiSelect Then mSel.UnionWith(Enumerable.Range(0, RowCount))
            RefreshData()
        End Sub

        Public Sub UnselectRow(rowHandle As Integer)
            mSel.Remove(rowHandle)
            RefreshData()
        End Sub

        Public Sub MoveFirst()
            FocusRow(0)
        End Sub

        Public Sub MoveLast()
            FocusRow(RowCount - 1)
        End Sub

        Private Sub FocusRow(rowHandle As Integer)
            Dim g As DataGridView = If(mGrid Is Nothing, Nothing, mGrid.Grid)
            If g Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= g.Rows.Count OrElse g.ColumnCount = 0 Then Return
            g.CurrentCell = g(0, rowHandle)
        End Sub

        ' Repaints, so unbound cells and row styles are asked for again.
        Public Sub RefreshData()
            If mGrid IsNot Nothing Then mGrid.Grid.Invalidate()
        End Sub
    End Class
End Namespace
