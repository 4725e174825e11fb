' Stand-in for the DevExpress XtraGrid (not served by any registry): GridControl, GridView, grid
' columns, summaries, hit info and the grid event args. A GridControl hosts a docked DataGridView in
' virtual mode; its GridView holds the bound DataTable (through a DataView that does the sorting) and
' maps row handles, columns (FieldName <-> DataTable column), cell values, focus, selection and
' events onto that DataGridView. Grouping and footers are not drawn; the filter editor sets a row
' filter on the DataView. The auto filter row is a strip of text boxes above the column headers,
' one over each visible column: the text typed in one keeps the rows whose column contains it.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const AutoFilterRowHandle As Integer = -2147483646
        Public Const NewItemRowHandle As Integer = -2147483647
        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Friend ReadOnly Grid As New InnerGrid
        ''' <summary>The auto filter row (GridOptionsView.ShowAutoFilterRow): its boxes are the GridView's.</summary>
        Friend ReadOnly FilterRow As New Panel With {.Dock = DockStyle.Top, .Visible = False}
        Private _mainView As BaseView
        Private _dataSource As Object

        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator

        Public Sub New()
            Size = New Size(400, 200)
            Grid.Dock = DockStyle.Fill
            Controls.Add(Grid)
            Controls.Add(FilterRow)
            AddHandler Grid.ColumnWidthChanged, Sub(s, e) View?.LayoutFilterRow()
            AddHandler Grid.Scroll, Sub(s, e) View?.LayoutFilterRow()
            AddHandler Grid.SizeChanged, Sub(s, e) View?.LayoutFilterRow()
            AddHandler Grid.CellValueNeeded, Sub(s, e) View?.OnCellValueNeeded(e)
            AddHandler Grid.CellValuePushed, Sub(s, e) View?.OnCellValuePushed(e)
            AddHandler Grid.CellFormatting, Sub(s, e) View?.OnCellFormatting(e)
            AddHandler Grid.CellBeginEdit, Sub(s, e) View?.OnCellBeginEdit(e)
            AddHandler Grid.CellEndEdit, Sub(s, e) View?.OnCellEndEdit(e)
            AddHandler Grid.EditingControlShowing, Sub(s, e) View?.OnEditingControlShowing(e)
            AddHandler Grid.CellValidating, Sub(s, e) View?.OnCellValidating(e)
            AddHandler Grid.CellClick, Sub(s, e) View?.OnCellClick(e)
            AddHandler Grid.CellMouseDown, Sub(s, e) View?.OnCellMouseDown(e)
            AddHandler Grid.CurrentCellChanged, Sub(s, e) View?.OnCurrentCellChanged()
            AddHandler Grid.SelectionChanged, Sub(s, e) View?.OnSelectionChanged()
            AddHandler Grid.ColumnHeaderMouseClick, Sub(s, e) View?.OnColumnHeaderClick(e)
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            ' leaving the grid posts the focused row (ValidateRow), as a change of row does
            AddHandler Grid.Leave, Sub(s, e) View?.UpdateCurrentRow()
            AddHandler Grid.MouseClick, Sub(s, e) OnMouseClick(e)
            AddHandler Grid.Click, Sub(s, e) OnClick(e)
            AddHandler Grid.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Grid.KeyUp, Sub(s, e)
                                       OnKeyUp(e)
                                       View?.RaiseKeyUp(e)
                                   End Sub
            AddHandler Grid.DoubleClick, Sub(s, e)
                                             Dim m = TryCast(e, MouseEventArgs)
                                             If m Is Nothing Then m = New MouseEventArgs(MouseButtons.Left, 2, PointToClient(MousePosition).X, PointToClient(MousePosition).Y, 0)
                                             View?.RaiseDoubleClick(m)
                                             OnDoubleClick(m)
                                         End Sub
        End Sub

        Private ReadOnly Property View As GridView
            Get
                Return TryCast(_mainView, GridView)
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If value Is _mainView Then Return
                _mainView = value
                Dim v = View
                If v IsNot Nothing Then
                    v.GridControl = Me
                    v.Bind(_dataSource)
                End If
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                View?.Bind(value)
            End Set
        End Property

        ''' <summary>Binding is done when DataSource is set; nothing is left to do.</summary>
        Public Sub ForceInitialize()
        End Sub

        ''' <summary>
        ''' Every point gives the main view here, whereas DevExpress returns the view under the
        ''' point, which can be a detail view.
        ''' </summary>
        Public Function GetViewAt(pt As Point) As BaseView
            Return _mainView
        End Function

        ''' <summary>Focus goes to the inner DataGridView; True when it has it.</summary>
        Public Shadows Function Focus() As Boolean
            Return Grid.Focus()
        End Function

        ''' <summary>"XLS" export: tab-separated text of the visible columns as shown.</summary>
        Public Sub ExportToXls(filePath As String)
            If View Is Nothing Then Return
            ' DevExpress writes an Excel workbook in the XLS format here, not tab-separated text.
            StubExport.WriteTsv(filePath, View.ExportHeaders, View.ExportRows)
        End Sub

        ''' <summary>A workbook (ClosedXML) of the visible columns: numbers and dates as values in
        ''' their column's display format, the other cells as shown.</summary>
        Public Sub ExportToXlsx(filePath As String)
            If View Is Nothing Then Return
            StubExport.WriteXlsx(filePath, View.ExportHeaders, View.ExportCells, View.ExportFormats)
        End Sub

        ''' <summary>
        ''' Writes the caption line and each data row's shown texts as plain lines joined by " | ".
        ''' DevExpress prints the grid's drawn layout into the PDF.
        ''' </summary>
        Public Sub ExportToPdf(filePath As String)
            If View Is Nothing Then Return
            Dim lines As New List(Of String)
            lines.Add(String.Join(" | ", View.ExportHeaders))
            For Each r In View.ExportRows
                lines.Add(String.Join(" | ", r))
            Next
            StubExport.WritePdf(filePath, lines)
        End Sub

        ''' <summary>Enter in the auto filter row reaches the grid's KeyDown, as a key in its cells does.</summary>
        Friend Sub FilterKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The DataGridView inside a GridControl; Enter is reported as KeyDown instead of moving down.</summary>
    Friend Class InnerGrid
        Inherits DataGridView

        Public Sub New()
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            RowHeadersWidth = 24
            BackgroundColor = Color.White
        End Sub

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            If (keyData And Keys.KeyCode) = Keys.Enter AndAlso Not IsCurrentCellInEditMode Then
                OnKeyDown(New KeyEventArgs(keyData))
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        ''' <summary>Mono's own KeyDown handling also moves down on Enter: there it stays.</summary>
        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter AndAlso Not IsCurrentCellInEditMode Then Return True
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

    Public Class GridSummaryItem
        Public Property SummaryType As SummaryItemType
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Public Property ShowInGroupColumnFooter As GridColumn

        Public Sub New()
        End Sub

        Public Sub New(summaryType As SummaryItemType, fieldName As String, showInGroupColumnFooter As GridColumn, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.ShowInGroupColumnFooter = showInGroupColumnFooter
        End Sub
    End Class

    Public Class ViewRepositoryCollection
        Inherits List(Of BaseView)
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits List(Of GridSummaryItem)
    End Class

    Public Class ControlNavigator
        Public Property Margin As Padding
    End Class

    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits Component
    End Class

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object, displayText As String)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
        End Sub
    End Class
    Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property IsGetData As Boolean
        Public ReadOnly Property IsSetData As Boolean
        ''' <summary>The row's DataRowView.</summary>
        Public ReadOnly Property Row As Object
        Public Property Value As Object

        Public Sub New(column As GridColumn, row As Object, value As Object, isGetData As Boolean)
            Me.Column = column
            Me.Row = row
            Me.Value = value
            Me.IsGetData = isGetData
            Me.IsSetData = Not isGetData
        End Sub
    End Class
    Public Delegate Sub CustomColumnDataEventHandler(sender As Object, e As CustomColumnDataEventArgs)

    Public Class RowCellAlignmentEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public Property HorzAlignment As HorzAlignment

        Public Sub New(rowHandle As Integer, column As GridColumn, horzAlignment As HorzAlignment)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.HorzAlignment = horzAlignment
        End Sub
    End Class
    Public Delegate Sub RowCellAlignmentEventHandler(sender As Object, e As RowCellAlignmentEventArgs)

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer

        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class ValidateRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""

        Public Sub New(rowHandle As Integer, row As Object)
            Me.RowHandle = rowHandle
            Me.Row = row
        End Sub
    End Class
    Public Delegate Sub ValidateRowEventHandler(sender As Object, e As ValidateRowEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' The grid's view. Row handles: data rows 0..DataRowCount-1 in view (sorted) order; a row started
    ''' by AddNewRow and not yet committed has GridControl.NewItemRowHandle (DataRowCount also reaches it).
    ''' </summary>
    <System.Reflection.DefaultMember("Self")>
    Public Class GridView
        Inherits BaseView
        Implements ISupportInitialize

        Private _grid As GridControl
        Private _table As DataTable
        Private _dv As DataView
        Private _newRow As DataRow
        Private _rowModified As Boolean
        Private _focused As Integer = GridControl.InvalidRowHandle
        Private _focusedColumn As GridColumn
        Private ReadOnly _selected As New List(Of Integer)
        Private ReadOnly _visibleOrder As New List(Of GridColumn)
        Private _hasSelector As Boolean
        Private _syncing As Boolean
        Private _inDgvEvent As Boolean
        Private _editRow As Integer = -1
        Private _editCol As Integer = -1
        Private _validatedValue As Object
        Private _hasValidated As Boolean
        Private _editStartText As String
        Private _sortSeq As Integer
        Private _filtro As String = ""

        Public Property Name As String = ""
        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection
        Public Property FocusRectStyle As DrawFocusRectStyle

        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event ShowingEditor As CancelEventHandler
        Public Event ValidatingEditor As BaseContainerValidateEditorEventHandler
        Public Event ValidateRow As ValidateRowEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event CustomUnboundColumnData As CustomColumnDataEventHandler
        Public Event RowStyle As RowStyleEventHandler
        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event RowCellDefaultAlignment As RowCellAlignmentEventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyUp As KeyEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            OptionsBehavior.Owner = Me
            OptionsView.Owner = Me
            OptionsSelection.Owner = Me
        End Sub

        ''' <summary>Lets callers write view().Member (default member with no arguments).</summary>
        Public ReadOnly Property Self(ParamArray a() As Object) As GridView
            Get
                Return Me
            End Get
        End Property

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                If value Is _grid Then Return
                _grid = value
                If _grid IsNot Nothing Then
                    _grid.MainView = Me
                    ApplyOptions()
                    RebuildColumns()
                End If
            End Set
        End Property

        Private ReadOnly Property Dgv As InnerGrid
            Get
                Return _grid?.Grid
            End Get
        End Property

#Region "Rows and handles"

        Private ReadOnly Property DataCount As Integer
            Get
                Return If(_dv Is Nothing, 0, _dv.Count)
            End Get
        End Property

        ''' <summary>Data rows in the view (the pending new row is not counted).</summary>
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return DataCount
            End Get
        End Property

        ''' <summary>Rows in the view, a pending new row included.</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return DataCount + If(_newRow IsNot Nothing, 1, 0)
            End Get
        End Property

        Private Function RowOf(rowHandle As Integer) As DataRow
            If _newRow IsNot Nothing AndAlso (rowHandle = GridControl.NewItemRowHandle OrElse rowHandle = DataCount) Then Return _newRow
            If rowHandle >= 0 AndAlso rowHandle < DataCount Then Return _dv(rowHandle).Row
            Return Nothing
        End Function

        Private Function HandleOfIndex(index As Integer) As Integer
            If index >= 0 AndAlso index < DataCount Then Return index
            If index = DataCount AndAlso _newRow IsNot Nothing Then Return GridControl.NewItemRowHandle
            Return GridControl.InvalidRowHandle
        End Function

        Private Function IndexOfHandle(rowHandle As Integer) As Integer
            If rowHandle = GridControl.NewItemRowHandle Then Return If(_newRow IsNot Nothing, DataCount, -1)
            If rowHandle >= 0 AndAlso rowHandle < RowCount Then Return rowHandle
            Return -1
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Return RowOf(rowHandle)
        End Function

        ''' <summary>Handle of the row at a data source index; DataRowCount gives the pending new row.</summary>
        Public Function GetRowHandle(dataSourceIndex As Integer) As Integer
            If dataSourceIndex = DataCount AndAlso _newRow IsNot Nothing Then Return GridControl.NewItemRowHandle
            If _dv Is Nothing OrElse dataSourceIndex < 0 OrElse dataSourceIndex >= DataCount Then Return GridControl.InvalidRowHandle
            If _dv.Sort = "" Then Return dataSourceIndex
            Dim row = _table.DefaultView(dataSourceIndex).Row
            For i = 0 To _dv.Count - 1
                If _dv(i).Row Is row Then Return i
            Next
            Return GridControl.InvalidRowHandle
        End Function

        Public Function IsNewItemRow(rowHandle As Integer) As Boolean
            Return rowHandle = GridControl.NewItemRowHandle
        End Function

        Public Function IsDataRow(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < RowCount
        End Function

        Friend Sub Bind(source As Object)
            If Dgv IsNot Nothing AndAlso Dgv.IsCurrentCellInEditMode Then Dgv.CancelEdit()
            If _dv IsNot Nothing Then RemoveHandler _dv.ListChanged, AddressOf OnListChanged
            _newRow = Nothing
            _rowModified = False
            _selected.Clear()
            _focused = GridControl.InvalidRowHandle
            ' Only a DataTable or a DataView binds here. Any other source, such as a list, leaves
            ' the view with no rows, while DevExpress binds any IList or IListSource. A DataView
            ' gives only its Table, so the DataView's own Sort and RowFilter are dropped, while
            ' DevExpress shows the rows as that DataView orders and filters them.
            _table = TryCast(source, DataTable)
            If TypeOf source Is DataView Then _table = DirectCast(source, DataView).Table
            _dv = Nothing
            If _table IsNot Nothing Then
                _dv = New DataView(_table)
                _dv.Sort = SortString()
                ApplicaFiltro()
                AddHandler _dv.ListChanged, AddressOf OnListChanged
                If Columns.Count = 0 Then
                    For Each dc As DataColumn In _table.Columns
                        Columns.AddColumn(New GridColumn With {.FieldName = dc.ColumnName, .Caption = dc.ColumnName, .Name = "col" & dc.ColumnName}, True)
                    Next
                End If
            End If
            RebuildColumns()
            If DataCount > 0 Then ChangeFocus(0)
            MoveDgvCurrent()
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged Then
                If Dgv IsNot Nothing AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < Dgv.RowCount Then Dgv.InvalidateRow(e.NewIndex)
            Else
                SyncRows()
            End If
        End Sub

        ''' <summary>Re-reads the row count into the DataGridView and keeps the focus on a valid row.</summary>
        Private Sub SyncRows()
            If _focused >= DataCount Then _focused = If(DataCount > 0, DataCount - 1, GridControl.InvalidRowHandle)
            _selected.RemoveAll(Function(h) h >= DataCount)
            If Dgv Is Nothing Then Return
            Dim n = If(Dgv.ColumnCount = 0, 0, RowCount)
            _syncing = True
            Try
                If Dgv.RowCount <> n Then Dgv.RowCount = n
            Finally
                _syncing = False
            End Try
            Dgv.Invalidate()
            MoveDgvCurrent()
        End Sub

        Public Sub RefreshData()
            SyncRows()
        End Sub

#End Region

#Region "Cell values"

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim col = Columns(fieldName)
            If col IsNot Nothing Then Return GetRowCellValue(rowHandle, col)
            Return GetFieldValue(rowHandle, fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            If column.IsUnbound Then
                Dim rv = If(rowHandle >= 0 AndAlso rowHandle < DataCount, _dv(rowHandle), Nothing)
                If rv Is Nothing Then Return Nothing
                Dim e As New CustomColumnDataEventArgs(column, rv, Nothing, True)
                RaiseEvent CustomUnboundColumnData(Me, e)
                Return e.Value
            End If
            Return GetFieldValue(rowHandle, column.FieldName)
        End Function

        Private Function GetFieldValue(rowHandle As Integer, fieldName As String) As Object
            Dim r = RowOf(rowHandle)
            If r Is Nothing OrElse fieldName Is Nothing OrElse Not r.Table.Columns.Contains(fieldName) Then Return Nothing
            Return r(fieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim col = Columns(fieldName)
            If col IsNot Nothing Then
                SetRowCellValue(rowHandle, col, value)
            Else
                SetFieldValue(rowHandle, fieldName, value)
            End If
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing Then Return
            If Not StoreValue(rowHandle, column, value) Then Return
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Private Function StoreValue(rowHandle As Integer, column As GridColumn, value As Object) As Boolean
            If column.IsUnbound Then
                Dim rv = If(rowHandle >= 0 AndAlso rowHandle < DataCount, _dv(rowHandle), Nothing)
                If rv Is Nothing Then Return False
                RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(column, rv, value, False))
                InvalidateHandle(rowHandle)
                Return True
            End If
            Return SetFieldValue(rowHandle, column.FieldName, value)
        End Function

        ''' <summary>Writes a DataRow cell (Nothing / "" in a non-text column = DBNull); False if the value does not fit.</summary>
        Private Function SetFieldValue(rowHandle As Integer, fieldName As String, value As Object) As Boolean
            Dim r = RowOf(rowHandle)
            If r Is Nothing OrElse fieldName Is Nothing OrElse Not r.Table.Columns.Contains(fieldName) Then Return False
            Dim v = value
            If v Is Nothing OrElse (TypeOf v Is String AndAlso CStr(v) = "" AndAlso r.Table.Columns(fieldName).DataType IsNot GetType(String)) Then v = DBNull.Value
            Try
                r(fieldName) = v
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return False
            End Try
            If rowHandle = _focused OrElse r Is _newRow Then _rowModified = True
            InvalidateHandle(rowHandle)
            Return True
        End Function

        ''' <summary>A value entered by the user: CellValueChanging, store, CellValueChanged.</summary>
        Private Sub UserSetValue(rowHandle As Integer, column As GridColumn, value As Object)
            ' Raised once per posted value, just before it is stored, with the value to be stored.
            ' DevExpress raises CellValueChanging while the user is changing the editor's value,
            ' before that value is posted.
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(rowHandle, column, value))
            If Not StoreValue(rowHandle, column, value) Then Return
            _rowModified = True
            If Not column.IsUnbound Then value = GetFieldValue(rowHandle, column.FieldName)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Dim col = Columns(fieldName)
            If col Is Nothing Then Return FormatValue(Nothing, GetFieldValue(rowHandle, fieldName))
            Return GetRowCellDisplayText(rowHandle, col)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            If column Is Nothing Then Return ""
            Return DisplayText(rowHandle, column, GetRowCellValue(rowHandle, column))
        End Function

        Private Function DisplayText(rowHandle As Integer, column As GridColumn, value As Object) As String
            Dim e As New CustomColumnDisplayTextEventArgs(rowHandle, column, value, FormatValue(column, value))
            RaiseEvent CustomColumnDisplayText(Me, e)
            Return e.DisplayText
        End Function

        Private Shared Function FormatValue(column As GridColumn, value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If column IsNot Nothing AndAlso column.DisplayFormat.FormatType <> FormatType.None AndAlso column.DisplayFormat.FormatString <> "" Then
                Dim fs = column.DisplayFormat.FormatString
                If fs.Contains("{0") Then Return String.Format(fs, value)
                If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(fs, Nothing)
            End If
            If TypeOf value Is Date Then
                Dim d = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString, d.ToString("g"))
            End If
            Return value.ToString
        End Function

#End Region

#Region "Editing"

        ''' <summary>Starts a new, uncommitted row (committing a pending one first) and focuses it.</summary>
        Public Sub AddNewRow()
            UpdateCurrentRow()
            If _table Is Nothing Then Return
            _newRow = _table.NewRow()
            SyncRows()
            ChangeFocus(GridControl.NewItemRowHandle, False)
            MoveDgvCurrent()
        End Sub

        ''' <summary>Posts the editor, raises ValidateRow for a modified or new row and commits it to the DataTable.</summary>
        Public Sub UpdateCurrentRow()
            CloseEditor()
            CommitRow()
        End Sub

        Private Function CommitRow() As Boolean
            If _newRow Is Nothing AndAlso Not _rowModified Then Return True
            Dim e As New ValidateRowEventArgs(_focused, RowOf(_focused))
            RaiseEvent ValidateRow(Me, e)
            If Not e.Valid Then Return False
            _rowModified = False
            If _newRow IsNot Nothing Then
                Dim r = _newRow
                _newRow = Nothing
                _table.Rows.Add(r)
                If _focused = GridControl.NewItemRowHandle Then
                    _focused = GridControl.InvalidRowHandle
                    For i = _dv.Count - 1 To 0 Step -1
                        If _dv(i).Row Is r Then _focused = i : Exit For
                    Next
                End If
                SyncRows()
            End If
            Return True
        End Function

        ''' <summary>Drops the pending new row started by AddNewRow, uncommitted.</summary>
        Public Sub CancelUpdateCurrentRow()
            If Dgv IsNot Nothing AndAlso Dgv.IsCurrentCellInEditMode Then Dgv.CancelEdit()
            DeleteRow(GridControl.NewItemRowHandle)
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If _newRow IsNot Nothing AndAlso RowOf(rowHandle) Is _newRow Then
                _newRow = Nothing
                _rowModified = False
                SyncRows()
                Return
            End If
            Dim r = RowOf(rowHandle)
            If r IsNot Nothing Then r.Delete()
        End Sub

        Public ReadOnly Property IsEditing As Boolean
            Get
                Return Dgv IsNot Nothing AndAlso Dgv.IsCurrentCellInEditMode
            End Get
        End Property

        Public ReadOnly Property FocusedRowModified As Boolean
            Get
                Return _rowModified OrElse (_newRow IsNot Nothing AndAlso _focused = GridControl.NewItemRowHandle)
            End Get
        End Property

        ''' <summary>On the auto filter row: its box of the focused column takes the focus (once the form shows).</summary>
        Public Sub ShowEditor()
            If _focused = GridControl.AutoFilterRowHandle AndAlso _grid IsNot Nothing Then
                Dim tb = If(FilterBoxes.FirstOrDefault(Function(x) x.Tag Is _focusedColumn), FilterBoxes.FirstOrDefault)
                If tb IsNot Nothing AndAlso tb.FindForm IsNot Nothing Then tb.FindForm.ActiveControl = tb
                Return
            End If
            If Dgv Is Nothing OrElse IndexOfHandle(_focused) < 0 Then Return
            MoveDgvCurrent()
            If Dgv.CurrentCell IsNot Nothing Then Dgv.BeginEdit(True)
        End Sub

        ''' <summary>Posts the value of the open cell editor (stays open if ValidatingEditor rejects it).</summary>
        Public Sub CloseEditor()
            If IsEditing Then Dgv.EndEdit()
        End Sub

        ''' <summary>Raises ValidatingEditor for the open editor; False when the value is rejected.</summary>
        Public Function ValidateEditor() As Boolean
            If Not IsEditing OrElse Dgv.EditingControl Is Nothing OrElse Dgv.EditingControl.Text = If(_editStartText, "") Then Return True
            Return Validate(Dgv.CurrentCell.RowIndex, Dgv.CurrentCell.ColumnIndex, Dgv.EditingControl.Text)
        End Function

        Private Function Validate(rowIndex As Integer, colIndex As Integer, value As Object) As Boolean
            Dim e As New BaseContainerValidateEditorEventArgs(value)
            RaiseEvent ValidatingEditor(Me, e)
            Dim cell = Dgv.Rows(rowIndex).Cells(colIndex)
            If Not e.Valid Then
                cell.ErrorText = If(e.ErrorText = "", "Invalid value", e.ErrorText)
                Return False
            End If
            cell.ErrorText = ""
            _validatedValue = e.Value
            _hasValidated = True
            Return True
        End Function

#End Region

#Region "Focus and selection"

        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                Dim h = value
                If h >= 0 AndAlso h >= DataCount Then
                    If _newRow IsNot Nothing Then
                        h = GridControl.NewItemRowHandle
                    Else
                        h = If(DataCount > 0, DataCount - 1, GridControl.InvalidRowHandle)
                    End If
                End If
                ChangeFocus(h)
                MoveDgvCurrent()
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                Return _focusedColumn
            End Get
            Set(value As GridColumn)
                _focusedColumn = value
                MoveDgvCurrent()
            End Set
        End Property

        ''' <summary>Leaving a modified or new row validates and commits it; then FocusedRowChanged.</summary>
        Private Sub ChangeFocus(rowHandle As Integer, Optional commit As Boolean = True)
            If rowHandle = _focused Then Return
            Dim prev = _focused
            Dim target = If(rowHandle = GridControl.NewItemRowHandle, Nothing, RowOf(rowHandle))
            If commit Then CommitRow()
            If target IsNot Nothing Then
                For i = 0 To DataCount - 1
                    If _dv(i).Row Is target Then rowHandle = i : Exit For
                Next
            End If
            _focused = rowHandle
            If _focused <> prev Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, _focused))
        End Sub

        ''' <summary>Puts the DataGridView's current cell on the focused row and column.</summary>
        Private Sub MoveDgvCurrent()
            If Dgv Is Nothing OrElse Dgv.ColumnCount = 0 OrElse _inDgvEvent Then Return
            Dim idx = IndexOfHandle(_focused)
            _syncing = True
            Try
                If idx < 0 OrElse idx >= Dgv.RowCount Then
                    If Dgv.CurrentCell IsNot Nothing Then Dgv.CurrentCell = Nothing
                    Return
                End If
                Dim c = -1
                If _focusedColumn IsNot Nothing AndAlso _focusedColumn.DgvColumn IsNot Nothing AndAlso _focusedColumn.DgvColumn.Visible AndAlso _focusedColumn.DgvColumn.DataGridView Is Dgv Then
                    c = _focusedColumn.DgvColumn.Index
                Else
                    Dim first = Dgv.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.Visible)
                    If first IsNot Nothing Then c = first.Index
                End If
                If c < 0 Then Return
                If Dgv.CurrentCell Is Nothing OrElse Dgv.CurrentCell.RowIndex <> idx OrElse Dgv.CurrentCell.ColumnIndex <> c Then Dgv.CurrentCell = Dgv(c, idx)
            Finally
                _syncing = False
            End Try
        End Sub

        ''' <summary>Selected rows; without multi-select, the focused row.</summary>
        Public Function GetSelectedRows() As Integer()
            If OptionsSelection.MultiSelect AndAlso (_selected.Count > 0 OrElse OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect) Then
                Return _selected.OrderBy(Function(h) h).ToArray
            End If
            If _focused >= 0 OrElse (_focused = GridControl.NewItemRowHandle AndAlso _newRow IsNot Nothing) Then Return New Integer() {_focused}
            Return New Integer() {}
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub SelectRow(rowHandle As Integer)
            If IndexOfHandle(rowHandle) < 0 Then Return
            If Not OptionsSelection.MultiSelect Then
                FocusedRowHandle = rowHandle
                Return
            End If
            If Not _selected.Contains(rowHandle) Then _selected.Add(rowHandle)
            If Dgv IsNot Nothing AndAlso OptionsSelection.MultiSelectMode <> GridMultiSelectMode.CheckBoxRowSelect AndAlso IndexOfHandle(rowHandle) < Dgv.RowCount Then
                Dgv.Rows(IndexOfHandle(rowHandle)).Selected = True
            End If
            InvalidateHandle(rowHandle)
        End Sub

        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim info As New GridHitInfo
            If Dgv Is Nothing Then Return info
            Dim ht = Dgv.HitTest(pt.X, pt.Y)
            If ht.RowIndex >= 0 Then
                info.RowHandle = HandleOfIndex(ht.RowIndex)
                info.InRow = True
            End If
            If ht.Type = DataGridViewHitTestType.Cell Then
                info.InRowCell = True
                info.Column = ColumnOfDgv(ht.ColumnIndex)
            End If
            Return info
        End Function

        Public Function Focus() As Boolean
            Return _grid IsNot Nothing AndAlso _grid.Focus()
        End Function

#End Region

#Region "Columns and layout"

        Friend Function IsCheckColumn(col As GridColumn) As Boolean
            If col.UnboundType = UnboundColumnType.Boolean Then Return True
            Return Not col.IsUnbound AndAlso _table IsNot Nothing AndAlso _table.Columns.Contains(col.FieldName) AndAlso _table.Columns(col.FieldName).DataType Is GetType(Boolean)
        End Function

        Private Function ColumnOfDgv(index As Integer) As GridColumn
            If Dgv Is Nothing OrElse index < 0 OrElse index >= Dgv.ColumnCount Then Return Nothing
            Return TryCast(Dgv.Columns(index).Tag, GridColumn)
        End Function

        ''' <summary>Recreates the DataGridView columns from Columns (and the check-box selector column).</summary>
        Friend Sub RebuildColumns()
            If Dgv Is Nothing Then Return
            _syncing = True
            Try
                If Dgv.IsCurrentCellInEditMode Then Dgv.CancelEdit()
                Dgv.RowCount = 0
                Dgv.Columns.Clear()
                _hasSelector = OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
                If _hasSelector Then
                    Dgv.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "", .ReadOnly = True, .Width = 30, .AutoSizeMode = DataGridViewAutoSizeColumnMode.None, .SortMode = DataGridViewColumnSortMode.NotSortable})
                End If
                ' added in display order (DisplayIndex is not relied on)
                For Each col In _visibleOrder.Concat(Columns.List.Where(Function(x) Not _visibleOrder.Contains(x))).ToList
                    Dim dc As DataGridViewColumn = If(IsCheckColumn(col), New DataGridViewCheckBoxColumn, New DataGridViewTextBoxColumn)
                    dc.Tag = col
                    dc.Name = col.Name
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    col.DgvColumn = dc
                    Dgv.Columns.Add(dc)
                    SyncColumn(col)
                Next
            Finally
                _syncing = False
            End Try
            SyncLayout()
            ApplySortGlyphs()
            SyncRows()
        End Sub

        ''' <summary>Caption, width and read-only state of one column.</summary>
        Friend Sub SyncColumn(col As GridColumn)
            Dim dc = col.DgvColumn
            If dc Is Nothing OrElse dc.DataGridView Is Nothing Then Return
            dc.HeaderText = col.Caption
            dc.ReadOnly = TypeOf dc Is DataGridViewCheckBoxColumn OrElse Not col.OptionsColumn.AllowEdit OrElse Not OptionsBehavior.Editable
            If col.OptionsColumn.FixedWidth Then
                dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                dc.Width = Math.Max(col.Width, 5)
            Else
                dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                dc.FillWeight = Math.Max(col.Width, 1)
            End If
        End Sub

        ''' <summary>Shows the visible columns; rebuilds when their order is no longer the VisibleIndex order.</summary>
        Friend Sub SyncLayout()
            If Dgv Is Nothing Then Return
            _syncing = True
            Try
                For Each col In Columns.List
                    If col.DgvColumn IsNot Nothing AndAlso col.DgvColumn.DataGridView Is Dgv AndAlso col.DgvColumn.Visible <> _visibleOrder.Contains(col) Then col.DgvColumn.Visible = Not col.DgvColumn.Visible
                Next
            Finally
                _syncing = False
            End Try
            Dim shown = Dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(x) x.Visible AndAlso x.Tag IsNot Nothing).Select(Function(x) x.Tag)
            If Not shown.SequenceEqual(_visibleOrder) Then RebuildColumns() Else BuildFilterRow()
        End Sub

        ''' <summary>The auto filter row's boxes, one a visible column (made again, keeping their texts,
        ''' when the visible columns change). Typing filters; Down goes into the rows; Enter is the grid's.</summary>
        Friend Sub BuildFilterRow()
            If _grid Is Nothing Then Return
            Dim p = _grid.FilterRow
            p.Visible = OptionsView.ShowAutoFilterRow
            Dim cols = If(OptionsView.ShowAutoFilterRow, _visibleOrder, New List(Of GridColumn))
            Dim old = FilterBoxes
            If old.Select(Function(x) x.Tag).SequenceEqual(cols) Then
                LayoutFilterRow()
                Return
            End If
            For Each col In cols
                Dim tb As New TextBox With {.Tag = col, .Text = If(old.FirstOrDefault(Function(x) x.Tag Is col)?.Text, "")}
                AddHandler tb.TextChanged, Sub(s, e)
                                               ApplicaFiltro()
                                               SyncRows()
                                               RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
                                           End Sub
                AddHandler tb.KeyDown, Sub(s, e)
                                           If e.KeyCode = Keys.Down AndAlso DataCount > 0 Then
                                               FocusedRowHandle = Math.Max(_focused, 0)
                                               _grid.Focus()
                                           ElseIf e.KeyCode = Keys.Enter Then
                                               _grid.FilterKeyDown(e)
                                           End If
                                       End Sub
                p.Controls.Add(tb)
                p.Height = tb.Height
            Next
            For Each x In old
                x.Dispose()
            Next
            LayoutFilterRow()
        End Sub

        Private ReadOnly Property FilterBoxes As List(Of Control)
            Get
                Return If(_grid Is Nothing, New List(Of Control), _grid.FilterRow.Controls.Cast(Of Control).ToList)
            End Get
        End Property

        ''' <summary>Puts each filter box over its column, as the DataGridView is scrolled.</summary>
        Friend Sub LayoutFilterRow()
            If Dgv Is Nothing OrElse Not OptionsView.ShowAutoFilterRow Then Return
            Dim boxes = FilterBoxes
            Dim x = If(Dgv.RowHeadersVisible, Dgv.RowHeadersWidth, 0) - Dgv.HorizontalScrollingOffset
            For Each dc In Dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex)
                boxes.FirstOrDefault(Function(b) b.Tag Is dc.Tag AndAlso dc.Tag IsNot Nothing)?.SetBounds(x, 0, dc.Width, 0, BoundsSpecified.X Or BoundsSpecified.Width)
                x += dc.Width
            Next
        End Sub

        Friend Function GetVisibleIndex(col As GridColumn) As Integer
            Return _visibleOrder.IndexOf(col)
        End Function

        Friend Sub SetVisibleIndex(col As GridColumn, index As Integer, Optional sync As Boolean = True)
            _visibleOrder.Remove(col)
            If index >= 0 Then _visibleOrder.Insert(Math.Min(index, _visibleOrder.Count), col)
            If sync Then SyncLayout()
        End Sub

        Friend Sub SetColumnVisible(col As GridColumn, visible As Boolean)
            If visible = _visibleOrder.Contains(col) Then Return
            If visible Then _visibleOrder.Add(col) Else _visibleOrder.Remove(col)
            SyncLayout()
        End Sub

        Friend Sub ColumnsCleared()
            _filtro = ""
            _visibleOrder.Clear()
            _focusedColumn = Nothing
            RebuildColumns()
        End Sub

        Friend Function NextSortSeq() As Integer
            _sortSeq += 1
            Return _sortSeq
        End Function

        Private Function SortString() As String
            If _table Is Nothing Then Return ""
            Dim parts = From c In Columns.List
                        Where c.SortOrder <> ColumnSortOrder.None AndAlso Not c.IsUnbound AndAlso _table.Columns.Contains(c.FieldName)
                        Order By If(c.Grouped, 0, 1), c.SortSeq
                        Select "[" & c.FieldName.Replace("]", "\]") & "]" & If(c.SortOrder = ColumnSortOrder.Descending, " DESC", " ASC")
            Return String.Join(", ", parts)
        End Function

        ''' <summary>Sorting reorders the row handles.</summary>
        Friend Sub ApplySort()
            If _dv IsNot Nothing Then
                Dim s = SortString()
                If _dv.Sort <> s Then _dv.Sort = s
            End If
            ApplySortGlyphs()
        End Sub

        Private Sub ApplySortGlyphs()
            For Each c In Columns.List
                If c.DgvColumn Is Nothing OrElse c.DgvColumn.DataGridView Is Nothing Then Continue For
                c.DgvColumn.HeaderCell.SortGlyphDirection = If(c.SortOrder = ColumnSortOrder.Ascending, SortOrder.Ascending, If(c.SortOrder = ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.None))
            Next
        End Sub

        Private Sub InvalidateHandle(rowHandle As Integer)
            Dim idx = IndexOfHandle(rowHandle)
            If Dgv IsNot Nothing AndAlso idx >= 0 AndAlso idx < Dgv.RowCount Then Dgv.InvalidateRow(idx)
        End Sub

        Friend Sub ApplyOptions()
            If Dgv Is Nothing Then Return
            Dgv.ReadOnly = Not OptionsBehavior.Editable
            Dgv.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
            Dgv.MultiSelect = OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode <> GridMultiSelectMode.CheckBoxRowSelect
            If Not OptionsSelection.MultiSelect Then _selected.Clear()
            Dim wantSelector = OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            If wantSelector <> _hasSelector Then
                RebuildColumns()
            Else
                For Each c In Columns.List
                    SyncColumn(c)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Reads and writes the DataGridView row template, or reports 22 when there is no control.
        ''' Values of zero or below are ignored, whereas in DevExpress -1 is the default and means
        ''' the height is computed automatically.
        ''' </summary>
        Public Property RowHeight As Integer
            Get
                Return If(Dgv Is Nothing, 22, Dgv.RowTemplate.Height)
            End Get
            Set(value As Integer)
                If Dgv IsNot Nothing AndAlso value > 0 Then Dgv.RowTemplate.Height = value
            End Set
        End Property

        ''' <summary>
        ''' Does nothing here, since no group rows exist. DevExpress expands every group row.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub
        ''' <summary>
        ''' Does nothing here, so column widths stay as they are. DevExpress resizes each column to
        ''' fit its content.
        ''' </summary>
        Public Sub BestFitColumns()
        End Sub
        ''' <summary>The filter editor: a small dialog whose text (DataView.RowFilter syntax, e.g.
        ''' [Cliente] LIKE 'ROSSI*') filters the rows; the caption names the column it opens on.
        ''' OK applies it and raises ColumnFilterChanged; an empty text removes it.</summary>
        Public Sub ShowFilterEditor(column As GridColumn)
            Using f As New Form With {.Text = "Filtro" & If(column Is Nothing, "", ": " & column.FieldName), .Name = "FilterEditor", .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False, .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(420, 70)}
                Dim txt As New TextBox With {.Text = _filtro, .Location = New Point(8, 8), .Width = 404}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(256, 38)}
                Dim annulla As New Button With {.Text = "Annulla", .DialogResult = DialogResult.Cancel, .Location = New Point(337, 38)}
                f.Controls.AddRange({txt, ok, annulla})
                f.AcceptButton = ok
                f.CancelButton = annulla
                If f.ShowDialog() <> DialogResult.OK Then Return
                _filtro = txt.Text.Trim
            End Using
            ApplicaFiltro()
            SyncRows()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub ClearColumnsFilter()
            _filtro = ""
            For Each tb In FilterBoxes
                tb.Text = ""
            Next
            ApplicaFiltro()
            SyncRows()
        End Sub

        ''' <summary>Sets the row filter on the view's DataView: the filter editor's (dropped if it names
        ''' columns the data lacks) and the auto filter row's, a column's text containing the box's.</summary>
        Private Sub ApplicaFiltro()
            If _dv Is Nothing Then Return
            Dim righe = From tb In FilterBoxes Let c = DirectCast(tb.Tag, GridColumn)
                        Where tb.Text <> "" AndAlso Not c.IsUnbound AndAlso _table.Columns.Contains(c.FieldName)
                        Select "CONVERT([" & c.FieldName.Replace("]", "\]") & "], 'System.String') LIKE '*" &
                            String.Concat(tb.Text.Select(Function(ch) If("*%[]".Contains(ch), "[" & ch & "]", If(ch = "'"c, "''", CStr(ch))))) & "*'"
            Dim colonne = String.Join(" AND ", righe)
            Try
                _dv.RowFilter = If(_filtro = "" OrElse colonne = "", _filtro & colonne, "(" & _filtro & ") AND " & colonne)
            Catch ex As Exception When TypeOf ex Is EvaluateException OrElse TypeOf ex Is SyntaxErrorException
                _filtro = ""
                _dv.RowFilter = colonne
            End Try
        End Sub

#End Region

#Region "Export"

        Private Function ExportColumns() As List(Of GridColumn)
            Return _visibleOrder.ToList
        End Function

        Friend Function ExportHeaders() As List(Of String)
            Return ExportColumns().Select(Function(c) c.Caption).ToList
        End Function

        Friend Function ExportRows() As List(Of IList(Of String))
            Dim cols = ExportColumns()
            Dim rows As New List(Of IList(Of String))
            For h = 0 To DataCount - 1
                Dim hh = h
                rows.Add(cols.Select(Function(c) GetRowCellDisplayText(hh, c)).ToList)
            Next
            Return rows
        End Function

        ''' <summary>The rows for a workbook: a number or a date as its value, any other cell (or one
        ''' whose text CustomColumnDisplayText changed) as shown.</summary>
        Friend Function ExportCells() As List(Of IList(Of Object))
            Dim cols = ExportColumns()
            Dim rows As New List(Of IList(Of Object))
            For h = 0 To DataCount - 1
                Dim hh = h
                rows.Add(cols.Select(Function(c)
                                         Dim v = GetRowCellValue(hh, c)
                                         Dim testo = DisplayText(hh, c, v)
                                         If v Is Nothing OrElse testo <> FormatValue(c, v) Then Return testo
                                         Dim tipo = Type.GetTypeCode(v.GetType)
                                         Return If(tipo >= TypeCode.SByte AndAlso tipo <= TypeCode.DateTime, v, testo)
                                     End Function).ToList)
            Next
            Return rows
        End Function

        ''' <summary>Each column's display format as an Excel number format: C and N with their
        ''' decimals, d as the short date pattern, a custom pattern as it is; "" for none.</summary>
        Friend Function ExportFormats() As List(Of String)
            Return ExportColumns().Select(
                Function(c)
                    Dim fs = c.DisplayFormat.FormatString
                    If c.DisplayFormat.FormatType = FormatType.None Then Return ""
                    If fs.StartsWith("{0:") AndAlso fs.EndsWith("}") Then fs = fs.Substring(3, fs.Length - 4)
                    If fs = "d" Then Return Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern
                    If fs = "" OrElse "CcNn".IndexOf(fs(0)) < 0 OrElse Not fs.Substring(1).All(AddressOf Char.IsDigit) Then Return fs
                    Dim nf = Globalization.NumberFormatInfo.CurrentInfo
                    Dim cifre = If(fs.Length > 1, CInt(fs.Substring(1)), If(Char.ToUpper(fs(0)) = "C"c, nf.CurrencyDecimalDigits, nf.NumberDecimalDigits))
                    Dim numero = "#,##0" & If(cifre > 0, "." & New String("0"c, cifre), "")
                    If Char.ToUpper(fs(0)) = "N"c Then Return numero
                    Dim simbolo = """" & nf.CurrencySymbol & """"
                    Select Case nf.CurrencyPositivePattern
                        Case 0 : Return simbolo & numero
                        Case 1 : Return numero & simbolo
                        Case 2 : Return simbolo & " " & numero
                        Case Else : Return numero & " " & simbolo
                    End Select
                End Function).ToList
        End Function

#End Region

#Region "DataGridView events"

        Friend Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            Dim h = HandleOfIndex(e.RowIndex)
            Dim col = ColumnOfDgv(e.ColumnIndex)
            If col Is Nothing Then
                e.Value = _selected.Contains(h)
                Return
            End If
            Dim v = GetRowCellValue(h, col)
            If IsCheckColumn(col) Then
                e.Value = ToBool(v)
            Else
                e.Value = v
            End If
        End Sub

        Private Shared Function ToBool(v As Object) As Boolean
            Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
        End Function

        Friend Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 Then Return
            Dim col = ColumnOfDgv(e.ColumnIndex)
            If col Is Nothing Then Return
            Dim h = HandleOfIndex(e.RowIndex)
            Dim ac = col.AppearanceCell
            If ac.BackColor <> Color.Empty Then e.CellStyle.BackColor = ac.BackColor
            If ac.ForeColor <> Color.Empty Then e.CellStyle.ForeColor = ac.ForeColor
            If ac.Options.UseFont OrElse Not ac.Font.Equals(Control.DefaultFont) Then e.CellStyle.Font = ac.Font
            Dim al As New RowCellAlignmentEventArgs(h, col, ac.TextOptions.HAlignment)
            RaiseEvent RowCellDefaultAlignment(Me, al)
            Select Case al.HorzAlignment
                Case HorzAlignment.Near : e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
            Dim rs As New RowStyleEventArgs(h)
            RaiseEvent RowStyle(Me, rs)
            Dim cs As New RowCellStyleEventArgs(h, col, e.Value)
            RaiseEvent RowCellStyle(Me, cs)
            For Each a In {rs.Appearance, cs.Appearance}
                If a.BackColor <> Color.Empty Then e.CellStyle.BackColor = a.BackColor
                If a.ForeColor <> Color.Empty Then e.CellStyle.ForeColor = a.ForeColor
            Next
            If TypeOf Dgv.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Return
            If e.RowIndex = _editRow AndAlso e.ColumnIndex = _editCol Then
                e.Value = FormatValue(Nothing, e.Value)
            Else
                e.Value = DisplayText(h, col, e.Value)
            End If
            e.FormattingApplied = True
        End Sub

        Friend Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim col = ColumnOfDgv(e.ColumnIndex)
            If col Is Nothing OrElse Not OptionsBehavior.Editable OrElse Not col.OptionsColumn.AllowEdit Then
                e.Cancel = True
                Return
            End If
            Dim c As New CancelEventArgs
            RaiseEvent ShowingEditor(Me, c)
            If c.Cancel Then
                e.Cancel = True
                Return
            End If
            _hasValidated = False
            _editRow = e.RowIndex
            _editCol = e.ColumnIndex
        End Sub

        Friend Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            _editStartText = e.Control.Text
        End Sub

        Friend Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            _editRow = -1
            _editCol = -1
            _hasValidated = False
            If e.RowIndex >= 0 AndAlso e.RowIndex < Dgv.RowCount Then Dgv.InvalidateRow(e.RowIndex)
        End Sub

        Friend Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            If Not Dgv.IsCurrentCellInEditMode OrElse e.RowIndex <> _editRow OrElse e.ColumnIndex <> _editCol OrElse Convert.ToString(e.FormattedValue) = If(_editStartText, "") Then Return
            If Not Validate(e.RowIndex, e.ColumnIndex, e.FormattedValue) Then e.Cancel = True
        End Sub

        Friend Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            Dim col = ColumnOfDgv(e.ColumnIndex)
            If col Is Nothing Then Return
            If Not _hasValidated AndAlso Convert.ToString(e.Value) = If(_editStartText, "") Then Return
            Dim v = If(_hasValidated, _validatedValue, e.Value)
            _hasValidated = False
            UserSetValue(HandleOfIndex(e.RowIndex), col, v)
        End Sub

        ''' <summary>Check-box cells toggle on click (through ShowingEditor, CellValueChanging and the value store).</summary>
        Friend Sub OnCellClick(e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim h = HandleOfIndex(e.RowIndex)
            Dim col = ColumnOfDgv(e.ColumnIndex)
            If col Is Nothing Then
                If _hasSelector Then
                    If _selected.Contains(h) Then _selected.Remove(h) Else _selected.Add(h)
                    Dgv.InvalidateRow(e.RowIndex)
                End If
                Return
            End If
            If Not OptionsBehavior.Editable OrElse Not col.OptionsColumn.AllowEdit Then Return
            If IsCheckColumn(col) Then
                ' the clicked cell is focused before its editor is asked for
                _focusedColumn = col
                ChangeFocus(h)
                Dim c As New CancelEventArgs
                RaiseEvent ShowingEditor(Me, c)
                If c.Cancel Then Return
                UserSetValue(h, col, Not ToBool(GetRowCellValue(h, col)))
                Dgv.InvalidateRow(e.RowIndex)
            ElseIf Not Dgv.IsCurrentCellInEditMode Then
                Dgv.BeginEdit(True)
            End If
        End Sub

        ''' <summary>A right click focuses the row under the mouse (before MouseClick opens a popup menu).</summary>
        Friend Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Right OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If Dgv.Columns(e.ColumnIndex).Visible AndAlso Not Dgv.IsCurrentCellInEditMode Then Dgv.CurrentCell = Dgv(e.ColumnIndex, e.RowIndex)
        End Sub

        Friend Sub OnCurrentCellChanged()
            If _syncing OrElse Dgv.CurrentCell Is Nothing Then Return
            Dim col = ColumnOfDgv(Dgv.CurrentCell.ColumnIndex)
            If col IsNot Nothing Then _focusedColumn = col
            _inDgvEvent = True
            Try
                ChangeFocus(HandleOfIndex(Dgv.CurrentCell.RowIndex))
            Finally
                _inDgvEvent = False
            End Try
        End Sub

        Friend Sub OnSelectionChanged()
            If Not OptionsSelection.MultiSelect OrElse _hasSelector Then Return
            _selected.Clear()
            For Each r As DataGridViewRow In Dgv.SelectedRows
                _selected.Add(HandleOfIndex(r.Index))
            Next
        End Sub

        ''' <summary>A header click sorts by that column alone (grouped columns keep their order).</summary>
        Friend Sub OnColumnHeaderClick(e As DataGridViewCellMouseEventArgs)
            Dim col = ColumnOfDgv(e.ColumnIndex)
            If col Is Nothing OrElse col.IsUnbound OrElse e.Button <> MouseButtons.Left Then Return
            Dim order = If(col.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending)
            For Each c In Columns.List
                If c IsNot col AndAlso Not c.Grouped Then c.SortOrder = ColumnSortOrder.None
            Next
            col.SortOrder = order
        End Sub

        Friend Sub RaiseDoubleClick(e As MouseEventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Friend Sub RaiseKeyUp(e As KeyEventArgs)
            RaiseEvent KeyUp(Me, e)
        End Sub

#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GridOptionsBehavior
        Friend Owner As GridView
        Private _editable As Boolean = True
        ''' <summary>
        ''' Stored but never read here, so they allow or forbid nothing. Rows are added only through
        ''' AddNewRow and deleted only through DeleteRow. In DevExpress these settings govern
        ''' whether the user may add and delete rows.
        ''' </summary>
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                Owner?.ApplyOptions()
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Friend Owner As GridView
        Private _showColumnHeaders As Boolean = True
        Private _showAutoFilterRow As Boolean
        ''' <summary>
        ''' ShowGroupPanel, ShowFooter, ShowFilterPanelMode and ShowGroupedColumns are stored only,
        ''' so no value of theirs changes what is drawn here.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowGroupedColumns As Boolean
        ''' <summary>
        ''' Not applied: every row keeps the template height, whereas DevExpress sizes each row to
        ''' its cells' content when this is True.
        ''' </summary>
        Public Property RowAutoHeight As Boolean

        Public Property ShowColumnHeaders As Boolean
            Get
                Return _showColumnHeaders
            End Get
            Set(value As Boolean)
                _showColumnHeaders = value
                Owner?.ApplyOptions()
            End Set
        End Property

        Public Property ShowAutoFilterRow As Boolean
            Get
                Return _showAutoFilterRow
            End Get
            Set(value As Boolean)
                _showAutoFilterRow = value
                Owner?.BuildFilterRow()
            End Set
        End Property
    End Class

    Public Class GridOptionsSelection
        Friend Owner As GridView
        Private _multiSelect As Boolean
        Private _multiSelectMode As GridMultiSelectMode = GridMultiSelectMode.RowSelect
        Public Property ShowCheckBoxSelectorInGroupRow As DefaultBoolean = DefaultBoolean.Default
        ''' <summary>
        ''' These selection appearance flags are stored only; the DataGridView's own focus and
        ''' selection colours apply whatever their values.
        ''' </summary>
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
        Public Property UseIndicatorForSelection As Boolean = True

        Public Property MultiSelect As Boolean
            Get
                Return _multiSelect
            End Get
            Set(value As Boolean)
                _multiSelect = value
                Owner?.ApplyOptions()
            End Set
        End Property

        Public Property MultiSelectMode As GridMultiSelectMode
            Get
                Return _multiSelectMode
            End Get
            Set(value As GridMultiSelectMode)
                _multiSelectMode = value
                Owner?.ApplyOptions()
            End Set
        End Property
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        ''' <summary>
        ''' Row is never read. Cell colours come only from the column's AppearanceCell and from the
        ''' RowStyle and RowCellStyle handlers, whereas DevExpress paints rows with this appearance.
        ''' </summary>
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class
    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
        End Sub
    End Class
    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
        CheckBoxRowSelect
    End Enum

    Public Enum DrawFocusRectStyle
        [Default]
        None
        CellFocus
        RowFocus
    End Enum

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Class GridHitInfo
        Public Property InRowCell As Boolean
        Public Property InRow As Boolean
        Public Property RowHandle As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Public Property Column As GridColumn
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Friend View As GridView
        Friend DgvColumn As DataGridViewColumn
        Friend Grouped As Boolean
        Friend SortSeq As Integer
        Private _caption As String = ""
        Private _width As Integer = 75
        Private _sortOrder As ColumnSortOrder
        Private _unboundType As UnboundColumnType
        Private _visibleIndex As Integer = -1

        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property MaxWidth As Integer
        ''' <summary>
        ''' Stored only. The auto filter row always matches the field's value converted to a string,
        ''' even when this is DisplayText, while DevExpress filters by the shown text in that mode.
        ''' </summary>
        Public Property FilterMode As ColumnFilterMode
        ''' <summary>
        ''' Stored but never read. Cells are edited in a text box, or in a check box for Boolean
        ''' fields, whatever repository item is set, while DevExpress edits the cells with this
        ''' item's editor.
        ''' </summary>
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property OptionsColumn As OptionsColumn
        Public ReadOnly Property Summary As New GridColumnSummaryItemCollection

        Public Sub New()
            OptionsColumn = New OptionsColumn(Me)
        End Sub

        Friend ReadOnly Property IsUnbound As Boolean
            Get
                Return _unboundType <> UnboundColumnType.Bound
            End Get
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                View?.SyncColumn(Me)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                View?.SyncColumn(Me)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return VisibleIndex >= 0
            End Get
            Set(value As Boolean)
                If View Is Nothing Then
                    _visibleIndex = If(value, 0, -1)
                Else
                    View.SetColumnVisible(Me, value)
                End If
            End Set
        End Property

        ''' <summary>Position among the visible columns; -1 when hidden.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return If(View Is Nothing, _visibleIndex, View.GetVisibleIndex(Me))
            End Get
            Set(value As Integer)
                If View Is Nothing Then
                    _visibleIndex = value
                Else
                    View.SetVisibleIndex(Me, value)
                End If
            End Set
        End Property

        Public Property SortOrder As ColumnSortOrder
            Get
                Return _sortOrder
            End Get
            Set(value As ColumnSortOrder)
                If value = _sortOrder Then Return
                _sortOrder = value
                If value <> ColumnSortOrder.None AndAlso View IsNot Nothing Then SortSeq = View.NextSortSeq()
                View?.ApplySort()
            End Set
        End Property

        ''' <summary>Groups by this column; shown as a sort on it (groups are not drawn).</summary>
        Public Sub Group()
            Grouped = True
            If _sortOrder = ColumnSortOrder.None Then SortOrder = ColumnSortOrder.Ascending Else View?.ApplySort()
        End Sub

        Public Property UnboundType As UnboundColumnType
            Get
                Return _unboundType
            End Get
            Set(value As UnboundColumnType)
                If value = _unboundType Then Return
                _unboundType = value
                View?.RebuildColumns()
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Private ReadOnly _view As GridView
        Friend ReadOnly List As New List(Of GridColumn)

        Friend Sub New(view As GridView)
            _view = view
        End Sub

        ''' <summary>The column with that FieldName (exact, else ignoring case); Nothing when absent.</summary>
        Default Public ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                If fieldName Is Nothing Then Return Nothing
                Dim c = List.FirstOrDefault(Function(x) x.FieldName = fieldName)
                If c Is Nothing Then c = List.FirstOrDefault(Function(x) String.Equals(x.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
                Return c
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Sub Clear()
            For Each c In List
                c.View = Nothing
            Next
            List.Clear()
            _view.ColumnsCleared()
        End Sub

        ''' <summary>Adds a visible column (unbound unless the data has that field).</summary>
        Public Function AddVisible(fieldName As String, caption As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName, .Caption = caption, .Name = "col" & fieldName}
            AddColumn(c, True)
            _view.RebuildColumns()
            Return c
        End Function

        Friend Sub AddColumn(c As GridColumn, visible As Boolean)
            c.View = _view
            List.Add(c)
            If visible Then _view.SetVisibleIndex(c, Integer.MaxValue, False)
        End Sub
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits List(Of GridSummaryItem)

        Public Overloads Function Add(summaryType As SummaryItemType, fieldName As String, displayFormat As String) As GridSummaryItem
            Dim s As New GridSummaryItem(summaryType, fieldName, displayFormat)
            Add(s)
            Return s
        End Function
    End Class

    Public Class OptionsColumn
        Private ReadOnly _col As GridColumn
        Private _allowEdit As Boolean = True
        Private _fixedWidth As Boolean

        Friend Sub New(col As GridColumn)
            _col = col
        End Sub

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                _col.View?.SyncColumn(_col)
            End Set
        End Property

        Public Property FixedWidth As Boolean
            Get
                Return _fixedWidth
            End Get
            Set(value As Boolean)
                _fixedWidth = value
                _col.View?.SyncColumn(_col)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>GridView.ValidatingEditor: the value typed in the active cell; Valid = False rejects it.</summary>
    Public Class BaseContainerValidateEditorEventArgs
        Inherits CancelEventArgs
        Public Property Value As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""

        Public Sub New(value As Object)
            Me.Value = value
        End Sub
    End Class
    Public Delegate Sub BaseContainerValidateEditorEventHandler(sender As Object, e As BaseContainerValidateEditorEventArgs)

End Namespace
