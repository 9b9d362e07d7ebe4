' Stand-in for the DevExpress grid (DevExpress.XtraGrid and its Views and Columns namespaces): the
' GridControl is a Windows Forms DataGridView bound to the DataSource, its columns taken from the
' GridView's visible GridColumns; a combo box column editor is shown as a ComboBox over the cell.

Namespace DevExpress.XtraGrid.Columns
Public Class OptionsColumn
	Public Property AllowEdit As Boolean = True
End Class

''' <summary>A column: FieldName is the bound property; only Visible columns show, ordered by VisibleIndex.</summary>
Public Class GridColumn
	Inherits Component

	Private _visible As Boolean
	Private _visibleIndex As Integer = -1
	Friend View As Views.Grid.GridView

	Public Property Name As String
	Public Property FieldName As String = ""
	Public Property Caption As String = ""
	Public Property Width As Integer = 75
	Public Property MinWidth As Integer
	''' <summary>
	''' MaxWidth is kept but never read in this stub, unlike DevExpress, which limits the column's
	''' width to it.
	''' </summary>
	Public Property MaxWidth As Integer
	Public Property ToolTip As String = ""
	''' <summary>
	''' SyncColumns and OnCellBeginEdit act on this only when it is a RepositoryItemComboBox,
	''' whereas DevExpress edits the cell with any repository item as its in-place editor.
	''' </summary>
	Public Property ColumnEdit As RepositoryItem
	Public ReadOnly Property OptionsColumn As OptionsColumn = New OptionsColumn()
	''' <summary>
	''' SyncColumns takes only a Center HAlignment from this appearance for the header cell, whereas
	''' DevExpress also draws the header with the appearance's other settings.
	''' </summary>
	Public ReadOnly Property AppearanceHeader As AppearanceObject = New AppearanceObject()

	Public Property Visible As Boolean
		Get
			Return _visible
		End Get
		Set(v As Boolean)
			_visible = v
			_visibleIndex = If(Not v, -1, If(_visibleIndex < 0, Integer.MaxValue, _visibleIndex))
			View?.GridControl?.SyncColumns()
		End Set
	End Property

	Public Property VisibleIndex As Integer
		Get
			Return _visibleIndex
		End Get
		Set(v As Integer)
			_visibleIndex = v
			_visible = v >= 0
			View?.GridControl?.SyncColumns()
		End Set
	End Property
End Class

Public Class GridColumnCollection
	Inherits NotifyingCollection(Of GridColumn)

	Friend View As Views.Grid.GridView

	Protected Overrides Sub Attach(item As GridColumn)
		item.View = View
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
Public MustInherit Class BaseView
	Inherits Component
	Implements ISupportInitialize

	Public Property Name As String
	Public MustOverride Property GridControl As GridControl

	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
		GridControl?.SyncColumns()
	End Sub
End Class

Public Class ViewCollection
	Inherits NotifyingCollection(Of BaseView)
End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
Public Class GridOptionsCustomization
	''' <summary>
	''' This is kept but never read in this stub, so rows cannot be grouped at all, unlike
	''' DevExpress, where column headers can be dragged to group rows.
	''' </summary>
	Public Property AllowGroup As Boolean = True
End Class

Public Class GridOptionsMenu
	''' <summary>
	''' The three menu options are kept but never read in this stub, which shows none of the column,
	''' footer or group panel menus that DevExpress offers.
	''' </summary>
	Public Property EnableColumnMenu As Boolean = True
	Public Property EnableFooterMenu As Boolean = True
	Public Property EnableGroupPanelMenu As Boolean = True
End Class

Public Class GridOptionsSelection
	Public Property MultiSelect As Boolean
End Class

Public Class GridOptionsView
	''' <summary>
	''' This is kept but never read, and no group panel is drawn in this stub, unlike DevExpress,
	''' which shows one above the rows when this is True.
	''' </summary>
	Public Property ShowGroupPanel As Boolean = True
End Class

''' <summary>The rows and columns of its GridControl. A row handle is the row's index; no row is GridControl.InvalidRowHandle.</summary>
Public Class GridView
	Inherits Base.BaseView

	Private _grid As GridControl
	Public Event SelectionChanged As DevExpress.Data.SelectionChangedEventHandler

	Public Sub New()
		Columns = New Global.DevExpress.XtraGrid.Columns.GridColumnCollection With {.View = Me, .Changed = Sub() _grid?.SyncColumns()}
	End Sub

	Public ReadOnly Property Columns As Global.DevExpress.XtraGrid.Columns.GridColumnCollection
	Public ReadOnly Property OptionsCustomization As GridOptionsCustomization = New GridOptionsCustomization()
	Public ReadOnly Property OptionsMenu As GridOptionsMenu = New GridOptionsMenu()
	Public ReadOnly Property OptionsSelection As GridOptionsSelection = New GridOptionsSelection()
	Public ReadOnly Property OptionsView As GridOptionsView = New GridOptionsView()

	Public Overrides Property GridControl As GridControl
		Get
			Return _grid
		End Get
		Set(v As GridControl)
			If _grid Is v Then Return
			_grid = v
			If v IsNot Nothing AndAlso v.MainView IsNot Me Then v.MainView = Me
		End Set
	End Property

	''' <summary>
	''' This is raised on every DataGridView selection change, always with the Refresh action and
	''' the focused row, whereas DevExpress also reports single added or removed rows with Add or
	''' Remove.
	''' </summary>
	Friend Sub OnSelectionChanged()
		RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(CollectionChangeAction.Refresh, FocusedRowHandle))
	End Sub

	Public Property FocusedRowHandle As Integer
		Get
			If _grid?.CurrentCell Is Nothing Then Return Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
			Return _grid.CurrentCell.RowIndex
		End Get
		Set(v As Integer)
			If _grid Is Nothing OrElse v < 0 OrElse v >= _grid.RowCount OrElse _grid.ColumnCount = 0 Then Return
			_grid.CurrentCell = _grid.Rows(v).Cells(If(_grid.CurrentCell?.ColumnIndex, 0))
		End Set
	End Property

	''' <summary>The bound object of the row, or Nothing for a handle that names no row.</summary>
	Public Function GetRow(rowHandle As Integer) As Object
		If _grid Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= _grid.RowCount Then Return Nothing
		Return _grid.Rows(rowHandle).DataBoundItem
	End Function

	''' <summary>Removes the objects of the selected rows (else of the focused row) from the data source.</summary>
	Public Sub DeleteSelectedRows()
		If _grid?.DataSource Is Nothing Then Return
		_grid.CloseEditor()
		Dim picked As New SortedSet(Of Integer)
		For Each c As DataGridViewCell In _grid.SelectedCells
			picked.Add(c.RowIndex)
		Next
		For Each r As DataGridViewRow In _grid.SelectedRows
			picked.Add(r.Index)
		Next
		If picked.Count = 0 AndAlso _grid.CurrentCell IsNot Nothing Then picked.Add(_grid.CurrentCell.RowIndex)
		Dim source = TryCast(_grid.DataSource, BindingSource)
		Dim list = TryCast(_grid.DataSource, IList)
		For Each o In picked.Select(Function(h) GetRow(h)).Where(Function(x) x IsNot Nothing).ToList()
			If source IsNot Nothing Then
				source.Remove(o)
			ElseIf list IsNot Nothing AndAlso Not list.IsFixedSize Then
				list.Remove(o)
			End If
		Next
		If source Is Nothing Then RefreshData()
	End Sub

	''' <summary>Shows the data source's current content again.</summary>
	Public Sub RefreshData()
		If _grid?.DataSource Is Nothing Then Return
		_grid.CloseEditor()
		Dim source = TryCast(_grid.DataSource, BindingSource)
		If source IsNot Nothing Then
			source.ResetBindings(False)
		Else
			Dim data = _grid.DataSource
			_grid.DataSource = Nothing
			_grid.DataSource = data
		End If
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraGrid
''' <summary>
''' A DataGridView bound to DataSource (a list or a BindingSource); cell edits are written to the
''' bound objects. A column whose ColumnEdit is a RepositoryItemComboBox is edited in a ComboBox
''' filled from its Items when the cell is entered.
''' </summary>
Public Class GridControl
	Inherits DataGridView
	Implements ISupportInitialize

	Public Const InvalidRowHandle As Integer = Integer.MinValue
	Private _view As Views.Grid.GridView
	Private _combo As ComboBox
	Private _comboCell As Point

	Public Sub New()
		AutoGenerateColumns = False
		AllowUserToAddRows = False
		AllowUserToDeleteRows = False
		EditMode = DataGridViewEditMode.EditOnEnter
		AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
		RowHeadersWidth = 24
		BackgroundColor = SystemColors.Window
	End Sub

	Public ReadOnly Property ViewCollection As Views.Base.ViewCollection = New Views.Base.ViewCollection()

	Public Property MainView As Views.Base.BaseView
		Get
			Return _view
		End Get
		Set(v As Views.Base.BaseView)
			_view = TryCast(v, Views.Grid.GridView)
			If v IsNot Nothing AndAlso v.GridControl IsNot Me Then v.GridControl = Me
			SyncColumns()
		End Set
	End Property

	Friend Sub SyncColumns()
		If _view Is Nothing Then Return
		CloseEditor()
		MultiSelect = _view.OptionsSelection.MultiSelect
		Columns.Clear()
		Dim props = If(DataSource Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(DataSource))
		For Each gc In _view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex)
			Dim pd = props?.Find(gc.FieldName, False)
			Dim col As DataGridViewColumn = New DataGridViewTextBoxColumn()
			If pd IsNot Nothing AndAlso (pd.PropertyType Is GetType(Boolean) OrElse pd.PropertyType Is GetType(Boolean?)) Then col = New DataGridViewCheckBoxColumn()
			col.DataPropertyName = gc.FieldName
			col.Name = gc.FieldName
			col.HeaderText = If(gc.Caption <> "", gc.Caption, System.Text.RegularExpressions.Regex.Replace(gc.FieldName, "(?<=[a-z])(?=[A-Z])", " "))
			col.ReadOnly = Not gc.OptionsColumn.AllowEdit OrElse (pd IsNot Nothing AndAlso pd.IsReadOnly)
			col.FillWeight = Math.Max(1, Math.Min(gc.Width, 1000))
			If gc.MinWidth > 1 Then col.MinimumWidth = gc.MinWidth
			col.ToolTipText = gc.ToolTip
			If gc.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center Then col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			col.Tag = gc
			Columns.Add(col)
		Next
	End Sub

	Protected Overrides Sub OnHandleCreated(e As EventArgs)
		MyBase.OnHandleCreated(e)
		SyncColumns()
	End Sub

	Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
		CloseEditor()
		MyBase.OnDataSourceChanged(e)
		SyncColumns()
	End Sub

	Protected Overrides Sub OnSelectionChanged(e As EventArgs)
		MyBase.OnSelectionChanged(e)
		_view?.OnSelectionChanged()
	End Sub

	Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
		MyBase.OnCellBeginEdit(e)
		Dim column = TryCast(Columns(e.ColumnIndex).Tag, Global.DevExpress.XtraGrid.Columns.GridColumn)
		Dim repository = TryCast(column?.ColumnEdit, RepositoryItemComboBox)
		If e.Cancel OrElse e.RowIndex < 0 OrElse repository Is Nothing Then Return
		e.Cancel = True
		ShowCombo(e.ColumnIndex, e.RowIndex, repository)
	End Sub

	Private Sub ShowCombo(column As Integer, row As Integer, repository As RepositoryItemComboBox)
		If _combo Is Nothing Then
			_combo = New ComboBox With {.Visible = False}
			Controls.Add(_combo)
			AddHandler _combo.SelectionChangeCommitted, Sub() CloseEditor()
			AddHandler _combo.Leave, Sub() CloseEditor()
			AddHandler _combo.KeyDown, Sub(s, k)
										   If k.KeyCode = Keys.Enter Then CloseEditor()
										   If k.KeyCode = Keys.Escape Then _combo.Visible = False
									   End Sub
		End If
		_combo.DropDownStyle = If(repository.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
		_combo.Items.Clear()
		_combo.Items.AddRange(repository.Items.Cast(Of Object)().ToArray())
		_combo.MaxDropDownItems = Math.Max(1, Math.Min(100, repository.DropDownRows))
		Dim value = Rows(row).Cells(column).Value
		_combo.SelectedIndex = If(value Is Nothing, -1, _combo.Items.IndexOf(value))
		If _combo.SelectedIndex < 0 AndAlso _combo.DropDownStyle = ComboBoxStyle.DropDown Then _combo.Text = Convert.ToString(value)
		_comboCell = New Point(column, row)
		_combo.Bounds = GetCellDisplayRectangle(column, row, False)
		_combo.Visible = True
		_combo.BringToFront()
		_combo.Focus()
	End Sub

	''' <summary>Writes the open ComboBox's choice into the bound object's property and hides it.</summary>
	Friend Sub CloseEditor()
		If _combo Is Nothing OrElse Not _combo.Visible Then Return
		_combo.Visible = False
		Dim p = _comboCell
		If p.Y >= RowCount OrElse p.X >= ColumnCount Then Return
		Dim value As Object = If(_combo.SelectedIndex >= 0, _combo.SelectedItem, _combo.Text)
		Dim item = Rows(p.Y).DataBoundItem
		Dim pd = If(item Is Nothing, Nothing, TypeDescriptor.GetProperties(item).Find(Columns(p.X).DataPropertyName, False))
		If pd Is Nothing OrElse pd.IsReadOnly Then Return
		Try
			If value IsNot Nothing AndAlso Not pd.PropertyType.IsInstanceOfType(value) Then value = pd.Converter.ConvertFrom(value)
			pd.SetValue(item, value)
		Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is NotSupportedException OrElse TypeOf ex Is ArgumentException
			Return
		End Try
		InvalidateRow(p.Y)
	End Sub

	Protected Overrides Sub OnScroll(e As ScrollEventArgs)
		CloseEditor()
		MyBase.OnScroll(e)
	End Sub

	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
		SyncColumns()
	End Sub
End Class
End Namespace
