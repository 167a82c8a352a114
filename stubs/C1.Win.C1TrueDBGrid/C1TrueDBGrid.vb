' Stands in for ComponentOne True DBGrid (C1.Win.C1TrueDBGrid): the grid control, built on a WinForms DataGridView.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace C1.Win.C1TrueDBGrid

    Public Class C1TrueDBGrid
        Inherits DataGridView

        Public Event FetchCellStyle(sender As Object, e As FetchCellStyleEventArgs)
        Public Event AfterFilter(sender As Object, e As FilterEventArgs)
        Public Event ColResize(sender As Object, e As ColResizeEventArgs)
        Public Event ColEdit(sender As Object, e As ColEventArgs)
        Public Event SelChange(sender As Object, e As CancelEventArgs)

        ' The layout saved with the form, lines of Setting=Value; DisplayColumns.FetchStyle=True makes the
        ' display columns built from the bound data raise FetchCellStyle.
        Public Property PropBag As String
        ' Set in InitializeComponent; they only describe the original layout or printing.
        Public Property GroupByCaption As String
        ' When the grid loses the focus, an edited row is written to the bound data.
        Public Property AllowUpdateOnBlur As Boolean = True
        Public Property EditDropDown As Boolean
        Public Property AllowArrows As Boolean = True
        Public Property CaptionHeight As Integer
        Public Property FetchRowStyles As Boolean
        Public Property EmptyRows As Boolean
        Public Property DataView As DataViewEnum
        Public ReadOnly Property Images As New GridImages
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public ReadOnly Property PreviewInfo As New PrintPreviewWinSettings

        Public Property DefColWidth As Integer
        Public ReadOnly Property DestinationRow As Integer
        Public Shadows ReadOnly Property Columns As C1DataColumnCollection
        Public ReadOnly Property Splits As SplitCollection
        Public Shadows ReadOnly Property SelectedRows As SelectedRowCollection

        Private mSource As Object
        Private mMember As String = ""
        Private mView As System.Data.DataView
        Private mFilterBar As Boolean
        Private mResized As DataGridViewColumn
        Private mMouseDown As Boolean
        Private mDownAt As Integer
        Private mEditValue As Object
        Private ReadOnly mCols As New Dictionary(Of DataGridViewColumn, C1DataColumn)
        Private ReadOnly mBoxes As New Dictionary(Of DataGridViewColumn, TextBox)

        Friend ReadOnly Property LayoutFetchStyle As Boolean
            Get
                Return If(PropBag, "").Split(ControlChars.Cr, ControlChars.Lf).Any(Function(l) l.Trim() = "DisplayColumns.FetchStyle=True")
            End Get
        End Property

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            Columns = New C1DataColumnCollection(Me)
            Splits = New SplitCollection(Me)
            SelectedRows = New SelectedRowCollection(Me)
        End Sub

        Public Property AllowUpdate As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        Public Shadows Property MultiSelect As MultiSelectEnum
            Get
                Return If(MyBase.MultiSelect, MultiSelectEnum.Simple, MultiSelectEnum.None)
            End Get
            Set(value As MultiSelectEnum)
                MyBase.MultiSelect = value <> MultiSelectEnum.None
            End Set
        End Property

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(value As Integer)
                ' Never lower than the text: Mono draws no text in a cell that is too low for it.
                RowTemplate.Height = Math.Max(value, Font.Height + 5)
                For Each r As DataGridViewRow In Rows
                    r.Height = RowTemplate.Height
                Next
            End Set
        End Property

        ' What was bound: the DataSet of SetDataBinding(ds, member), or the table given to DataSource.
        Public Shadows Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                SetDataBinding(value, "")
            End Set
        End Property

        Public Sub SetDataBinding()
            SetDataBinding(mSource, mMember)
        End Sub

        ' The columns are always built anew from the data; holdFields is accepted as given.
        Public Sub SetDataBinding(dataSource As Object, dataMember As String, Optional holdFields As Boolean = False)
            mSource = dataSource
            mMember = If(dataMember, "")
            Dim table = TryCast(dataSource, System.Data.DataTable)
            Dim ds = TryCast(dataSource, System.Data.DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Contains(mMember) Then table = ds.Tables(mMember)
            If mView IsNot Nothing Then RemoveHandler mView.ListChanged, AddressOf ViewChanged
            mView = TryCast(dataSource, System.Data.DataView)
            If table IsNot Nothing Then mView = New System.Data.DataView(table)
            If mView IsNot Nothing Then AddHandler mView.ListChanged, AddressOf ViewChanged
            ' The grid builds its columns from every column of the table: one whose ColumnMapping is
            ' Hidden still has its grid column, not shown (OnColumnAdded), which the screens read by name.
            If table IsNot Nothing Then
                For Each c As System.Data.DataColumn In table.Columns
                    If c.ColumnMapping = System.Data.MappingType.Hidden Then c.ColumnMapping = System.Data.MappingType.Element : c.ExtendedProperties("Hidden") = True
                Next
            End If
            MyBase.DataSource = Nothing
            MyBase.DataMember = If(mView Is Nothing, mMember, "")
            MyBase.DataSource = If(mView, dataSource)
        End Sub

        ' The rows are replaced (a new query into the same table) while a cell is open: the edit is
        ' dropped first, as Mono's grid loses all its rows otherwise.
        Private Sub ViewChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs)
            If e.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso IsCurrentCellInEditMode Then CancelEdit()
        End Sub

        ' Removes the columns; the grid stays attached to its DataSource but shows nothing.
        Public Sub ClearFields()
            MyBase.DataSource = Nothing
            MyBase.Columns.Clear()
        End Sub

        Public Shadows ReadOnly Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ' The current row; the first one until the user moves.
        Public Property Row As Integer
            Get
                If CurrentCellAddress.Y >= 0 Then Return CurrentCellAddress.Y
                Return If(Rows.Count > 0, 0, -1)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows.Count Then Return
                Dim c = CurrentCellAddress.X
                If c < 0 OrElse Not MyBase.Columns(c).Visible Then
                    Dim first = MyBase.Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).OrderBy(Function(x) x.DisplayIndex).FirstOrDefault() ' Mono's GetFirstColumn finds none here
                    If first Is Nothing Then Return
                    c = first.Index
                End If
                CurrentCell = Rows(value).Cells(c)
            End Set
        End Property

        ' grid(row, col): the value of a cell; col is an index or a column name.
        Default Public Shadows ReadOnly Property Item(row As Integer, col As Object) As Object
            Get
                Return Columns(col).CellValue(row)
            End Get
        End Property

        ' grid(row): the bound item of a row (a DataRowView for tables).
        Default Public Shadows ReadOnly Property Item(row As Integer) As Object
            Get
                Return Rows(row).DataBoundItem
            End Get
        End Property

        Friend Function DataColumnOf(index As Object) As C1DataColumn
            Dim c As DataGridViewColumn = Nothing
            If TypeOf index Is String Then
                Dim name = CStr(index)
                For Each x As DataGridViewColumn In MyBase.Columns
                    If String.Equals(x.DataPropertyName, name, StringComparison.OrdinalIgnoreCase) OrElse
                       String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase) OrElse
                       String.Equals(x.HeaderText, name, StringComparison.OrdinalIgnoreCase) Then
                        c = x
                        Exit For
                    End If
                Next
                If c Is Nothing Then Throw New ArgumentException("No existe la columna '" & name & "'.")
            Else
                c = MyBase.Columns(CInt(index))
            End If
            Dim dc As C1DataColumn = Nothing
            If Not mCols.TryGetValue(c, dc) Then
                dc = New C1DataColumn(Me, c)
                mCols(c) = dc
            End If
            Return dc
        End Function

        Public Property FilterBar As Boolean
            Get
                Return mFilterBar
            End Get
            Set(value As Boolean)
                If value = mFilterBar Then Return
                mFilterBar = value
                Dim h = Font.Height + 8
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                ColumnHeadersHeight += If(value, h, -h)
                For Each b In mBoxes.Values
                    b.Visible = False
                Next
                Invalidate()
            End Set
        End Property

        ' Filter boxes sit in the lower part of the column headers and follow them.
        Private Sub PlaceFilterBoxes()
            For Each c As DataGridViewColumn In MyBase.Columns
                Dim box As TextBox = Nothing
                If Not mBoxes.TryGetValue(c, box) Then
                    If Not mFilterBar Then Continue For
                    Dim dc = DataColumnOf(c.Index)
                    box = New TextBox With {.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, .Text = dc.FilterText}
                    AddHandler box.TextChanged, Sub() dc.FilterText = box.Text
                    mBoxes(c) = box
                    Controls.Add(box)
                End If
                Dim r = GetCellDisplayRectangle(c.Index, -1, True)
                Dim show = mFilterBar AndAlso c.Visible AndAlso r.Width > 4
                Dim at As New Point(r.X + 1, r.Bottom - box.Height - 2)
                If show AndAlso (box.Location <> at OrElse box.Width <> r.Width - 3) Then box.SetBounds(at.X, at.Y, r.Width - 3, 0, BoundsSpecified.Location Or BoundsSpecified.Width)
                If box.Visible <> show Then box.Visible = show
            Next
        End Sub

        Friend Sub FilterChanged(dc As C1DataColumn)
            Dim box As TextBox = Nothing
            If mBoxes.TryGetValue(dc.Col, box) AndAlso box.Text <> dc.FilterText Then box.Text = dc.FilterText
            If mView Is Nothing Then Return
            Dim parts As New List(Of String)
            For Each x In mCols.Values
                If x.FilterText = "" OrElse x.Col.DataPropertyName = "" Then Continue For
                Dim pattern As New StringBuilder
                For Each ch In x.FilterText
                    pattern.Append(If("*%[]".IndexOf(ch) >= 0, "[" & ch & "]", If(ch = "'"c, "''", CStr(ch))))
                Next
                parts.Add("CONVERT([" & x.Col.DataPropertyName.Replace("]", "\]") & "], 'System.String') LIKE '*" & pattern.ToString() & "*'")
            Next
            Dim typing = box IsNot Nothing AndAlso box.Focused
            CurrentCell = Nothing ' Mono keeps a current row that the filter removed
            mView.RowFilter = String.Join(" AND ", parts)
            If typing AndAlso Not box.Focused Then box.Focus()
            RaiseEvent AfterFilter(Me, New FilterEventArgs)
        End Sub

        ' Writes the visible columns of the rows, one line each, as formatted text.
        Public Sub ExportToDelimitedFile(file As String, selector As RowSelectorEnum, delim As String,
                                         Optional prefix As String = "", Optional suffix As String = "",
                                         Optional headers As Boolean = False, Optional encodingName As String = Nothing)
            Dim cols = MyBase.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).
                OrderBy(Function(c) c.DisplayIndex).Select(Function(c) DataColumnOf(c.Index)).ToList()
            Dim enc = If(String.IsNullOrEmpty(encodingName), Encoding.Default, Encoding.GetEncoding(encodingName))
            Using w As New StreamWriter(file, False, enc)
                If headers Then w.WriteLine(String.Join(delim, cols.Select(Function(c) prefix & c.Col.HeaderText & suffix)))
                For Each r As DataGridViewRow In Rows
                    If selector = RowSelectorEnum.SelectedRows AndAlso Not r.Selected Then Continue For
                    w.WriteLine(String.Join(delim, cols.Select(Function(c) prefix & c.Format(c.CellValue(r.Index)) & suffix)))
                Next
            End Using
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim dc = DataColumnOf(e.ColumnIndex)
            If dc.NumberFormat <> "" AndAlso TypeOf dc.Col Is DataGridViewTextBoxColumn Then
                e.Value = dc.Format(e.Value)
                e.FormattingApplied = True
            End If
            If dc.Display.FetchStyle Then
                RaiseEvent FetchCellStyle(Me, New FetchCellStyleEventArgs(e.RowIndex, e.ColumnIndex, New Style(e.CellStyle)))
            End If
        End Sub

        ' With the filter bar, captions are drawn in the upper part of the headers.
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If Not mFilterBar OrElse e.RowIndex <> -1 OrElse e.ColumnIndex < 0 OrElse e.Handled Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim r As New Rectangle(e.CellBounds.X + 2, e.CellBounds.Y + 2, e.CellBounds.Width - 4, e.CellBounds.Height - Font.Height - 10)
            TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font, r, e.CellStyle.ForeColor,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Handled = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mFilterBar OrElse mBoxes.Count > 0 Then PlaceFilterBoxes()
        End Sub

        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            e.Column.SortMode = DataGridViewColumnSortMode.NotSortable ' as in the original, a header click does not sort
            If DefColWidth > 0 Then e.Column.Width = DefColWidth
            Dim t = mView?.Table
            If t IsNot Nothing AndAlso t.Columns.Contains(e.Column.DataPropertyName) AndAlso t.Columns(e.Column.DataPropertyName).ExtendedProperties.ContainsKey("Hidden") Then e.Column.Visible = False
        End Sub

        ' Mono's grid builds its bound columns anew when its window is made (a grid bound while
        ' hidden): the new columns take over what the screen set on the old ones.
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            Dim old = mCols.Values.ToList()
            MyBase.OnHandleCreated(e)
            For Each dc In old
                If MyBase.Columns.Contains(dc.Col) OrElse dc.Col.DataPropertyName = "" Then Continue For
                Dim n = MyBase.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.DataPropertyName = dc.Col.DataPropertyName AndAlso Not mCols.ContainsKey(c))
                If n Is Nothing Then Continue For
                n.Visible = dc.Col.Visible
                n.Width = dc.Col.Width
                n.ReadOnly = dc.Col.ReadOnly
                n.DefaultCellStyle = dc.Col.DefaultCellStyle
                dc.Col = n
                mCols(n) = dc
            Next
        End Sub

        Protected Overrides Sub OnColumnRemoved(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnRemoved(e)
            mCols.Remove(e.Column)
            Dim box As TextBox = Nothing
            If mBoxes.TryGetValue(e.Column, box) Then
                mBoxes.Remove(e.Column)
                box.Dispose()
            End If
        End Sub

        ' ColResize is raised once, when the user lets go of a column border.
        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            If mMouseDown Then mResized = e.Column
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If AllowUpdateOnBlur AndAlso MyBase.DataSource IsNot Nothing AndAlso EndEdit() Then BindingContext(MyBase.DataSource, MyBase.DataMember).EndCurrentEdit()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim c = mResized
            mResized = Nothing
            mMouseDown = False
            If c IsNot Nothing AndAlso c.Index >= 0 Then RaiseEvent ColResize(Me, New ColResizeEventArgs(c.Index))
        End Sub

        ' SelChange: the user is about to select a row through its row header.
        ' A right click moves the current row to the cell clicked, as a left click does.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim hit = HitTest(e.X, e.Y)
            mMouseDown = True
            mDownAt = Environment.TickCount
            If e.Button = System.Windows.Forms.MouseButtons.Right AndAlso hit.Type = DataGridViewHitTestType.Cell Then
                CurrentCell = Rows(hit.RowIndex).Cells(hit.ColumnIndex)
            End If
            If hit.Type = DataGridViewHitTestType.RowHeader AndAlso hit.RowIndex >= 0 Then
                _DestinationRow = hit.RowIndex
                Dim a As New CancelEventArgs
                RaiseEvent SelChange(Me, a)
                If a.Cancel Then Return
            End If
            MyBase.OnMouseDown(e)
            ' A click on a row header makes that row the current one, as the real grid does.
            If hit.Type = DataGridViewHitTestType.RowHeader AndAlso hit.RowIndex >= 0 AndAlso CurrentCellAddress.Y <> hit.RowIndex Then
                Row = hit.RowIndex
                Rows(hit.RowIndex).Selected = True
            End If
        End Sub

        ' A double-click on a cell is the grid's double-click, as in the real grid, also in a cell being
        ' edited, or when its first click opened the cell for editing and the second lands in the editor.
        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            RemoveHandler e.Control.MouseDown, AddressOf EditorMouseDown
            AddHandler e.Control.MouseDown, AddressOf EditorMouseDown
        End Sub

        Private Sub EditorMouseDown(sender As Object, e As MouseEventArgs)
            If e.Clicks > 1 OrElse Environment.TickCount - mDownAt <= SystemInformation.DoubleClickTime Then OnDoubleClick(EventArgs.Empty)
        End Sub

        ' ColEdit: a cell was changed by the user (check boxes at once, other cells when left).
        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If IsCurrentCellDirty AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell Then CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        ' Mono toggles a check box on its click without marking the cell dirty: the click ends the edit, as in the real grid.
        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If IsCurrentCellInEditMode AndAlso TypeOf CurrentCell Is DataGridViewCheckBoxCell Then EndEdit()
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If mMouseDown AndAlso e.RowIndex >= 0 AndAlso TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                RaiseEvent ColEdit(Me, New ColEventArgs(DataColumnOf(e.ColumnIndex).Display))
            End If
        End Sub

        ' A column being filtered is not edited: the row would leave the view while its cell is
        ' open, which Mono's grid does not survive.
        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If DataColumnOf(e.ColumnIndex).FilterText <> "" Then e.Cancel = True
            mEditValue = Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            If TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn OrElse
               Equals(mEditValue, Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then Return
            RaiseEvent ColEdit(Me, New ColEventArgs(DataColumnOf(e.ColumnIndex).Display))
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            BackgroundColor = BackColor
        End Sub

        ' Bad cell values show as blank instead of a dialog.
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            MyBase.OnDataError(False, e)
        End Sub
    End Class

End Namespace
