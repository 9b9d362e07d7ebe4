' Stand-in for the DevExpress editor settings and item types (DevExpress.XtraEditors.Repository,
' DevExpress.XtraEditors.Controls, DevExpress.XtraEditors.Mask): plain classes whose changes the
' Windows Forms based editors pick up (at once for lists and ReadOnly, otherwise at EndInit).

Namespace DevExpress.XtraEditors.Controls
Public Enum CheckStyles
	Standard
	Radio
	UserDefined
End Enum

''' <summary>
''' Three of the DevExpress BorderStyles values. The library enum also has Simple, Flat, HotFlat,
''' UltraFlat and Style3D, and none of these can be set here.
''' </summary>
Public Enum BorderStyles
	[Default]
	NoBorder
	Office2003
End Enum

''' <summary>
''' The DevExpress enum also has HideTextEditor, which this one lacks.
''' </summary>
Public Enum TextEditStyles
	Standard
	DisableTextEditor
End Enum

''' <summary>
''' Only four button kinds. The DevExpress ButtonPredefines also has Close, Up, Down, OK, Plus,
''' Minus, Search and others, and none of them exist here.
''' </summary>
Public Enum ButtonPredefines
	Glyph
	Ellipsis
	Combo
	Delete
End Enum

''' <summary>A list that tells its owner editor when it changes (once per AddRange).</summary>
Public Class NotifyingCollection(Of T)
	Inherits Collection(Of T)
	Private _lock As Integer
	Friend Changed As Action

	Public Sub AddRange(items As IEnumerable)
		_lock += 1
		Try
			For Each o In items
				Add(CType(o, T))
			Next
		Finally
			_lock -= 1
			Notify()
		End Try
	End Sub

	Friend Sub Notify()
		If _lock = 0 Then Changed?.Invoke()
	End Sub

	Protected Overridable Sub Attach(item As T)
	End Sub

	Protected Overrides Sub InsertItem(index As Integer, item As T)
		MyBase.InsertItem(index, item)
		Attach(item)
		Notify()
	End Sub

	Protected Overrides Sub SetItem(index As Integer, item As T)
		MyBase.SetItem(index, item)
		Attach(item)
		Notify()
	End Sub

	Protected Overrides Sub RemoveItem(index As Integer)
		MyBase.RemoveItem(index)
		Notify()
	End Sub

	Protected Overrides Sub ClearItems()
		MyBase.ClearItems()
		Notify()
	End Sub
End Class

Public Class ComboBoxItemCollection
	Inherits NotifyingCollection(Of Object)
End Class

Public Class EditorButton
	Public Sub New()
		Me.New(ButtonPredefines.Ellipsis)
	End Sub

	Public Sub New(kind As ButtonPredefines)
		Me.Kind = kind
	End Sub

	Public Property Kind As ButtonPredefines
End Class

Public Class EditorButtonCollection
	Inherits NotifyingCollection(Of EditorButton)
End Class

Public Class ButtonPressedEventArgs
	Inherits EventArgs

	Public Sub New(button As EditorButton)
		Me.Button = button
	End Sub

	Public ReadOnly Property Button As EditorButton
End Class

Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

Public Class ImageComboBoxItem
	Public Sub New(description As String, value As Object, imageIndex As Integer)
		Me.Description = description
		Me.Value = value
		Me.ImageIndex = imageIndex
	End Sub

	Public Property Description As String
	Public Property Value As Object
	Public Property ImageIndex As Integer

	Public Overrides Function ToString() As String
		Return Description
	End Function
End Class

Public Class ImageComboBoxItemCollection
	Inherits NotifyingCollection(Of ImageComboBoxItem)
End Class

Public Class RadioGroupItem
	Public Sub New(value As Object, description As String)
		Me.Value = value
		Me.Description = description
	End Sub

	Public Property Value As Object
	Public Property Description As String
End Class

Public Class RadioGroupItemCollection
	Inherits NotifyingCollection(Of RadioGroupItem)
End Class

Public Class CheckedListBoxItem
	Private _state As CheckState
	Friend Owner As CheckedListBoxItemCollection

	Public Sub New(value As Object, description As String, checkState As CheckState, enabled As Boolean)
		Me.Value = value
		Me.Description = description
		_state = checkState
		Me.Enabled = enabled
	End Sub

	Public Property Value As Object
	Public Property Description As String
	Public Property Enabled As Boolean

	Public Property CheckState As CheckState
		Get
			Return _state
		End Get
		Set(v As CheckState)
			If _state = v Then Return
			_state = v
			Owner?.OnItemCheck(Me)
		End Set
	End Property

	Public Overrides Function ToString() As String
		Return If(String.IsNullOrEmpty(Description), Convert.ToString(Value), Description)
	End Function
End Class

Public Class CheckedListBoxItemCollection
	Inherits NotifyingCollection(Of CheckedListBoxItem)

	''' <summary>Called when one item's check changes; without it the whole list counts as changed.</summary>
	Friend ItemCheckChanged As Action(Of CheckedListBoxItem)

	Public Overloads Sub Add(value As Object, isChecked As Boolean)
		Add(New CheckedListBoxItem(value, Nothing, If(isChecked, CheckState.Checked, CheckState.Unchecked), True))
	End Sub

	Public Overloads Sub Add(value As Object, description As String, checkState As CheckState, enabled As Boolean)
		Add(New CheckedListBoxItem(value, description, checkState, enabled))
	End Sub

	Protected Overrides Sub Attach(item As CheckedListBoxItem)
		item.Owner = Me
	End Sub

	Friend Sub OnItemCheck(item As CheckedListBoxItem)
		If ItemCheckChanged IsNot Nothing Then ItemCheckChanged(item) Else Notify()
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
''' <summary>
''' Only the edit mask is kept. The DevExpress MaskProperties also carries MaskType and
''' UseMaskAsDisplayFormat, and neither exists in this class.
''' </summary>
Public Class MaskProperties
	Public Property EditMask As String = ""
End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
''' <summary>Settings of an editor; the editor that owns them applies them when told.</summary>
Public Class RepositoryItem
	Inherits Component
	Implements ISupportInitialize

	Private _owner As Control
	Private _lockEvents As Integer
	Private _readOnly As Boolean
	Friend Changed As Action

	Public ReadOnly Property Appearance As AppearanceObject = New AppearanceObject()
	Public ReadOnly Property AppearanceDisabled As AppearanceObject = New AppearanceObject()
	Public Property NullText As String = ""

	Friend Property Owner As Control
		Get
			Return _owner
		End Get
		Set(v As Control)
			_owner = v
			Appearance.Owner = v
		End Set
	End Property

	Public Property [ReadOnly] As Boolean
		Get
			Return _readOnly
		End Get
		Set(v As Boolean)
			_readOnly = v
			Notify()
		End Set
	End Property

	''' <summary>While locked, the owner raises no change events; those of the locked time are dropped.</summary>
	Public Sub LockEvents()
		_lockEvents += 1
	End Sub

	Public Sub UnLockEvents()
		_lockEvents = Math.Max(0, _lockEvents - 1)
	End Sub

	Friend ReadOnly Property EventsLocked As Boolean
		Get
			Return _lockEvents > 0
		End Get
	End Property

	Protected Sub Notify()
		Changed?.Invoke()
	End Sub

	Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
		Notify()
	End Sub
End Class

Public Class RepositoryItemTextEdit
	Inherits RepositoryItem

	Public ReadOnly Property Mask As Global.DevExpress.XtraEditors.Mask.MaskProperties = New Global.DevExpress.XtraEditors.Mask.MaskProperties()
End Class

Public Class RepositoryItemMemoEdit
	Inherits RepositoryItemTextEdit

	Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
End Class

''' <summary>Starts with one default button; buttons that designer code adds replace it.</summary>
Public Class RepositoryItemButtonEdit
	Inherits RepositoryItemTextEdit

	Friend ButtonsChanged As Boolean = True

	Public Sub New()
		Buttons.Add(New EditorButton(DefaultButtonKind))
		Buttons.Changed = Sub()
							  ButtonsChanged = True
							  Notify()
						  End Sub
	End Sub

	Public ReadOnly Property Buttons As EditorButtonCollection = New EditorButtonCollection()
	Public Property ButtonsStyle As BorderStyles
	Public Property TextEditStyle As TextEditStyles

	Protected Overridable ReadOnly Property DefaultButtonKind As ButtonPredefines
		Get
			Return ButtonPredefines.Ellipsis
		End Get
	End Property

	Public Overrides Sub BeginInit()
		If Buttons.Count = 1 AndAlso Buttons(0).Kind = DefaultButtonKind Then Buttons.Clear()
	End Sub

	Public Overrides Sub EndInit()
		If Buttons.Count = 0 Then Buttons.Add(New EditorButton(DefaultButtonKind))
		MyBase.EndInit()
	End Sub
End Class

Public Class RepositoryItemComboBox
	Inherits RepositoryItemButtonEdit

	Public Sub New()
		Items.Changed = AddressOf Notify
	End Sub

	Public ReadOnly Property Items As ComboBoxItemCollection = New ComboBoxItemCollection()
	Public Property DropDownRows As Integer = 7
	Public Property Sorted As Boolean

	Protected Overrides ReadOnly Property DefaultButtonKind As ButtonPredefines
		Get
			Return ButtonPredefines.Combo
		End Get
	End Property
End Class

Public Class RepositoryItemImageComboBox
	Inherits RepositoryItemComboBox

	Public Sub New()
		Items.Changed = AddressOf Notify
		TextEditStyle = TextEditStyles.DisableTextEditor
	End Sub

	Public Shadows ReadOnly Property Items As ImageComboBoxItemCollection = New ImageComboBoxItemCollection()
End Class

''' <summary>
''' These settings derive from the combo box settings here, so they start with a Combo default
''' button. The DevExpress RepositoryItemCheckedComboBoxEdit derives from the popup container edit
''' settings instead.
''' </summary>
Public Class RepositoryItemCheckedComboBoxEdit
	Inherits RepositoryItemComboBox

	Public Sub New()
		Items.Changed = AddressOf Notify
	End Sub

	Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection = New CheckedListBoxItemCollection()
	Public Property SeparatorChar As Char = ","c
End Class

Public Class RepositoryItemTimeEdit
	Inherits RepositoryItemButtonEdit
End Class

''' <summary>
''' These settings derive from the combo box settings here. The DevExpress RepositoryItemDateEdit
''' derives from the popup edit settings and has a MaxValue next to MinValue, which is missing here.
''' </summary>
Public Class RepositoryItemDateEdit
	Inherits RepositoryItemComboBox

	Public Property MinValue As Date
	Public ReadOnly Property CalendarTimeProperties As RepositoryItemTimeEdit = New RepositoryItemTimeEdit()
End Class

''' <summary>MinValue and MaxValue both 0 mean no limits.</summary>
Public Class RepositoryItemSpinEdit
	Inherits RepositoryItemButtonEdit

	''' <summary>
	''' Because the base is the button edit, this spin edit starts with an Ellipsis default button,
	''' not the up and down spin buttons that the DevExpress spin edit shows.
	''' </summary>
	Public Property MinValue As Decimal
	Public Property MaxValue As Decimal
End Class

Public Class RepositoryItemCheckEdit
	Inherits RepositoryItem

	Public Property Caption As String = ""
	Public Property CheckStyle As CheckStyles
	''' <summary>Check edits of one parent that share an index of 0 or more act as radio buttons.</summary>
	Public Property RadioGroupIndex As Integer = -1
End Class

Public Class RepositoryItemRadioGroup
	Inherits RepositoryItem

	Public Sub New()
		Items.Changed = AddressOf Notify
	End Sub

	Public ReadOnly Property Items As RadioGroupItemCollection = New RadioGroupItemCollection()
End Class

Public Class RepositoryItemProgressBar
	Inherits RepositoryItem

	Private _max As Integer = 100

	Public Property PercentView As Boolean = True
	Public Property ShowTitle As Boolean
	Public Property [Step] As Integer = 10

	Public Property Maximum As Integer
		Get
			Return _max
		End Get
		Set(v As Integer)
			_max = v
			Notify()
		End Set
	End Property
End Class

Public Class RepositoryItemMarqueeProgressBar
	Inherits RepositoryItem

	Public Property ShowTitle As Boolean
End Class
End Namespace
