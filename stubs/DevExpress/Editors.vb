' Stand-in for DevExpress WinForms editors (DevExpress.XtraEditors), each built on the Windows Forms
' control it resembles: ComboBox, CheckBox, NumericUpDown, DateTimePicker, CheckedListBox, Panel,
' Label, Button, GroupBox, ProgressBar, Form and UserControl. TextEdit and the editors derived from it
' are, as in DevExpress, no TextBox: a Control that hosts one.

Namespace DevExpress.XtraEditors
Public Enum LabelAutoSizeMode
	[Default]
	None
	Horizontal
	Vertical
End Enum

Public Class XtraForm
	Inherits Form

	Public ReadOnly Property Appearance As AppearanceObject = New AppearanceObject()
End Class

Public Class XtraUserControl
	Inherits UserControl
End Class

''' <summary>
''' A control around a docked TextBox (as DevExpress' own editors, it is no TextBox itself) whose
''' EditValue is the value shown: Nothing at first, the text after typing, or the object code
''' assigns. EditValueChanged follows each change of it. Text, keys, clicks and focus pass between
''' it and the inner box, which has no name.
''' </summary>
Public Class TextEdit
	Inherits Control
	Implements IEditValue

	Private ReadOnly _props As RepositoryItemTextEdit
	Private _value As Object
	Private _setting As Boolean
	Private _tip As String
	Protected ReadOnly Box As New TextBox With {.Dock = DockStyle.Fill}
	Public Event EditValueChanged As EventHandler

	Public Sub New()
		SetStyle(ControlStyles.Selectable, False)
		Controls.Add(Box)
		AddHandler Box.TextChanged, Sub(s, e) OnTextChanged(e)
		AddHandler Box.KeyDown, Sub(s, e) OnKeyDown(e)
		AddHandler Box.KeyPress, Sub(s, e) OnKeyPress(e)
		AddHandler Box.KeyUp, Sub(s, e) OnKeyUp(e)
		AddHandler Box.Click, Sub(s, e) OnClick(e)
		AddHandler Box.DoubleClick, Sub(s, e) OnDoubleClick(e)
		_props = CreateProperties()
		_props.Owner = Me
		_props.Changed = AddressOf ApplyProperties
		ApplyProperties()
	End Sub

	Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
		Return New RepositoryItemTextEdit()
	End Function

	Public ReadOnly Property Properties As RepositoryItemTextEdit
		Get
			Return _props
		End Get
	End Property

	Protected Overrides ReadOnly Property DefaultSize As Size
		Get
			Return New Size(100, 20)
		End Get
	End Property

	''' <summary>
	''' The icon type is stored but never read here, whereas DevExpress shows the chosen icon in the
	''' editor's tooltip.
	''' </summary>
	Public Property ToolTipIconType As ToolTipIconType

	Public Property ToolTip As String
		Get
			Return _tip
		End Get
		Set(v As String)
			_tip = v
			SetTip(Me, v)
			SetTip(Box, v)
		End Set
	End Property

	Public Overrides Property Text As String
		Get
			Return If(Box Is Nothing, "", Box.Text)
		End Get
		Set(v As String)
			If Box IsNot Nothing Then Box.Text = v
		End Set
	End Property

	Public Property SelectionStart As Integer
		Get
			Return Box.SelectionStart
		End Get
		Set(v As Integer)
			Box.SelectionStart = v
		End Set
	End Property

	Public Sub SelectAll()
		Box.SelectAll()
	End Sub

	Public Sub ScrollToCaret()
		Box.ScrollToCaret()
	End Sub

	Public Overridable Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return _value
		End Get
		Set(v As Object)
			If v Is DBNull.Value Then v = Nothing
			Dim old = _value
			_value = v
			_setting = True
			Try
				Text = FormatValue(v)
			Finally
				_setting = False
			End Try
			If Not Equals(old, v) Then RaiseEditValueChanged()
		End Set
	End Property

	''' <summary>
	''' The value is shown with Convert.ToString alone, so no display format or mask is applied to
	''' it. DevExpress text editors format the shown text from their properties.
	''' </summary>
	Protected Overridable Function FormatValue(v As Object) As String
		Return Convert.ToString(v)
	End Function

	Protected Overridable Function ParseText(t As String) As Object
		Return t
	End Function

	Protected Overridable Sub ApplyProperties()
		Box.ReadOnly = _props.ReadOnly
	End Sub

	Protected Overrides Sub OnCreateControl()
		ApplyProperties()
		MyBase.OnCreateControl()
		PerformLayout() ' Mono shrinks a multi-line box to one line when it makes its handle
	End Sub

	''' <summary>Focus and Select go to the inner box.</summary>
	Protected Overrides Sub OnGotFocus(e As EventArgs)
		MyBase.OnGotFocus(e)
		Box.Focus()
	End Sub

	Protected Overrides Sub [Select](directed As Boolean, forward As Boolean)
		Box.Select()
	End Sub

	Protected Sub RaiseEditValueChanged()
		If Not _props.EventsLocked Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
	End Sub

	Protected Overrides Sub OnTextChanged(e As EventArgs)
		If Not _setting Then
			Dim v = ParseText(Text)
			If Not Equals(v, _value) Then
				_value = v
				RaiseEditValueChanged()
			End If
		End If
		MyBase.OnTextChanged(e)
	End Sub
End Class

Public Class MemoEdit
	Inherits TextEdit

	Public Sub New()
		Box.Multiline = True
		Box.AcceptsReturn = True
		ApplyProperties()
	End Sub

	Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
		Return New RepositoryItemMemoEdit()
	End Function

	Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
		Get
			Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
		End Get
	End Property

	Protected Overrides Sub ApplyProperties()
		MyBase.ApplyProperties()
		Box.ScrollBars = Properties.ScrollBars
	End Sub
End Class

''' <summary>A button drawn inside a ButtonEdit for one EditorButton.</summary>
Friend Class EditorButtonControl
	Inherits Control

	Private _pressed As Boolean
	Friend Kind As ButtonPredefines

	Public Sub New()
		SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
		SetStyle(ControlStyles.Selectable, False)
		Cursor = Cursors.Default
	End Sub

	Protected Overrides Sub OnPaint(e As PaintEventArgs)
		Dim state = If(_pressed, ButtonState.Pushed, If(Enabled, ButtonState.Normal, ButtonState.Inactive))
		If Kind = ButtonPredefines.Combo Then
			ControlPaint.DrawComboButton(e.Graphics, ClientRectangle, state)
			Return
		End If
		ControlPaint.DrawButton(e.Graphics, ClientRectangle, state)
		' Any kind other than Combo and Delete is drawn as a "..." button, whereas DevExpress
		' draws each predefined kind with its own glyph.
		TextRenderer.DrawText(e.Graphics, If(Kind = ButtonPredefines.Delete, "x", "..."), Font, ClientRectangle, ForeColor,
							  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
	End Sub

	Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
		_pressed = True
		Invalidate()
		MyBase.OnMouseDown(e)
	End Sub

	Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
		_pressed = False
		Invalidate()
		MyBase.OnMouseUp(e)
	End Sub
End Class

''' <summary>
''' A TextEdit with its Properties.Buttons at its right. Pressing one raises ButtonPressed,
''' releasing it ButtonClick, both with the button in e.Button; typing raises neither.
''' </summary>
Public Class ButtonEdit
	Inherits TextEdit

	Private _buttons As List(Of EditorButtonControl)
	Public Event ButtonClick As ButtonPressedEventHandler
	Public Event ButtonPressed As ButtonPressedEventHandler

	Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
		Return New RepositoryItemButtonEdit()
	End Function

	Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
		Get
			Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
		End Get
	End Property

	Protected Overrides Sub ApplyProperties()
		MyBase.ApplyProperties()
		Dim p = Properties
		If p.TextEditStyle <> TextEditStyles.Standard Then
			Box.ReadOnly = True
			Box.BackColor = SystemColors.Window
		End If
		If _buttons IsNot Nothing AndAlso Not p.ButtonsChanged Then Return
		p.ButtonsChanged = False
		If _buttons Is Nothing Then _buttons = New List(Of EditorButtonControl)
		For Each b In _buttons
			Controls.Remove(b)
			b.Dispose()
		Next
		_buttons.Clear()
		For Each eb In p.Buttons
			Dim editorButton = eb
			Dim b As New EditorButtonControl With {.Kind = eb.Kind, .Width = 18, .Dock = DockStyle.Right}
			AddHandler b.MouseDown, Sub(s, e) If e.Button = System.Windows.Forms.MouseButtons.Left Then OnButtonPressed(New ButtonPressedEventArgs(editorButton))
			AddHandler b.Click, Sub(s, e) OnButtonClick(New ButtonPressedEventArgs(editorButton))
			_buttons.Add(b)
			Controls.Add(b)
		Next
	End Sub

	Protected Overridable Sub OnButtonPressed(e As ButtonPressedEventArgs)
		If Not Properties.ReadOnly Then RaiseEvent ButtonPressed(Me, e)
	End Sub

	Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
		If Not Properties.ReadOnly Then RaiseEvent ButtonClick(Me, e)
	End Sub
End Class

''' <summary>A borderless window under an editor that hides again on Escape or when it loses focus.</summary>
Friend Class PopupForm
	Inherits Form

	Public Sub New(content As Control)
		FormBorderStyle = FormBorderStyle.None
		ShowInTaskbar = False
		StartPosition = FormStartPosition.Manual
		KeyPreview = True
		Controls.Add(content)
	End Sub

	Public Sub ShowBelow(owner As Control, size As Size)
		ClientSize = size
		Location = owner.PointToScreen(New Point(0, owner.Height))
		If Not Visible Then Show(owner.FindForm())
		Activate()
	End Sub

	Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
		MyBase.OnKeyDown(e)
		If e.KeyCode = Keys.Escape Then Hide()
	End Sub

	Protected Overrides Sub OnDeactivate(e As EventArgs)
		MyBase.OnDeactivate(e)
		Hide()
	End Sub
End Class

''' <summary>EditValue is Nothing until a date is picked in the drop-down calendar or typed.</summary>
Public Class DateEdit
	Inherits ButtonEdit

	Private _popup As PopupForm
	Private _calendar As MonthCalendar

	Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
		Return New RepositoryItemDateEdit()
	End Function

	Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
		Get
			Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
		End Get
	End Property

	Protected Overrides Function FormatValue(v As Object) As String
		Return If(TypeOf v Is Date, CDate(v).ToShortDateString(), MyBase.FormatValue(v))
	End Function

	''' <summary>Typed text counts once it is a date not before MinValue.</summary>
	Protected Overrides Function ParseText(t As String) As Object
		If String.IsNullOrWhiteSpace(t) Then Return Nothing
		Dim d As Date
		If Date.TryParse(t, d) AndAlso d >= Properties.MinValue.Date Then Return d
		Return EditValue
	End Function

	Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
		MyBase.OnButtonClick(e)
		If Not Properties.ReadOnly Then ShowPopup()
	End Sub

	Public Sub ShowPopup()
		If _popup Is Nothing Then
			' At small font sizes Mono's MonthCalendar leaves out the day numbers.
			_calendar = New MonthCalendar With {.MaxSelectionCount = 1, .Font = New Font(Font.FontFamily, Math.Max(Font.SizeInPoints, 11.0F))}
			AddHandler _calendar.DateSelected, Sub(s, e)
												   EditValue = e.Start.Date
												   _popup.Hide()
											   End Sub
			_popup = New PopupForm(_calendar)
		End If
		Dim lowest As New Date(1753, 1, 1)
		_calendar.MinDate = If(Properties.MinValue > lowest, Properties.MinValue.Date, lowest)
		If TypeOf EditValue Is Date AndAlso CDate(EditValue) >= _calendar.MinDate Then _calendar.SetDate(CDate(EditValue))
		_calendar.Size = _calendar.SingleMonthSize
		_popup.ShowBelow(Me, _calendar.Size)
	End Sub
End Class

''' <summary>A time picker (HH:mm or Properties.Mask.EditMask); EditValue is Nothing until a time is set.</summary>
Public Class TimeEdit
	Inherits DateTimePicker
	Implements IEditValue

	Private _value As Object
	Private _setting As Boolean

	Public Sub New()
		Format = DateTimePickerFormat.Custom
		CustomFormat = "HH:mm"
		ShowUpDown = True
		Properties = New RepositoryItemTimeEdit With {.Owner = Me}
		Properties.Changed = Sub() CustomFormat = If(Properties.Mask.EditMask = "", "HH:mm", Properties.Mask.EditMask)
	End Sub

	Public ReadOnly Property Properties As RepositoryItemTimeEdit

	''' <summary>
	''' Unlike the DevExpress TimeEdit, this class raises no EditValueChanged. Assigning Nothing or
	''' DBNull also leaves the picker showing its last time, where DevExpress would show an empty
	''' editor.
	''' </summary>
	Public Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return _value
		End Get
		Set(v As Object)
			_value = If(v Is DBNull.Value, Nothing, v)
			If _value Is Nothing Then Return
			_setting = True
			Try
				MyBase.Value = CDate(_value)
			Finally
				_setting = False
			End Try
		End Set
	End Property

	Protected Overrides Sub OnValueChanged(e As EventArgs)
		If Not _setting Then _value = MyBase.Value
		MyBase.OnValueChanged(e)
	End Sub
End Class

''' <summary>A NumericUpDown; Value and EditValue are Decimal.</summary>
Public Class SpinEdit
	Inherits NumericUpDown
	Implements IEditValue

	Public Event EditValueChanged As EventHandler

	Public Sub New()
		Properties = New RepositoryItemSpinEdit With {.Owner = Me}
		Properties.Changed = AddressOf ApplyProperties
		ApplyProperties()
	End Sub

	Public ReadOnly Property Properties As RepositoryItemSpinEdit

	''' <summary>
	''' In DevExpress, MinValue and MaxValue both 0 mean no limit. A NumericUpDown needs bounds, so
	''' here that case becomes -10^12 to 10^12. A MaxValue below MinValue is likewise replaced, so
	''' MinValue 5 with MaxValue 0 gives the range 5 to 10^12.
	''' </summary>
	Private Sub ApplyProperties()
		Dim p = Properties
		Dim limited = p.MinValue <> 0D OrElse p.MaxValue <> 0D
		Minimum = If(limited, p.MinValue, -1000000000000D)
		Maximum = If(limited AndAlso p.MaxValue >= p.MinValue, p.MaxValue, 1000000000000D)
		Value = Math.Min(Maximum, Math.Max(Minimum, Value))
		MyBase.ReadOnly = p.ReadOnly
	End Sub

	Public Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return Value
		End Get
		Set(v As Object)
			Value = Math.Min(Maximum, Math.Max(Minimum, If(v Is Nothing OrElse v Is DBNull.Value, 0D, Convert.ToDecimal(v))))
		End Set
	End Property

	Protected Overrides Sub OnValueChanged(e As EventArgs)
		MyBase.OnValueChanged(e)
		If Not Properties.EventsLocked Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
	End Sub
End Class

''' <summary>
''' A ComboBox filled from Properties.Items (a drop-down list when the text editor is disabled).
''' EditValue is the chosen item or the typed text; setting it selects the matching item.
''' </summary>
Public Class ComboBoxEdit
	Inherits ComboBox
	Implements IEditValue

	Private ReadOnly _props As RepositoryItemComboBox
	Private _value As Object
	Private _sync As Boolean
	Private _setting As Boolean
	Public Event EditValueChanged As EventHandler

	Public Sub New()
		_props = CreateProperties()
		_props.Owner = Me
		_props.Changed = AddressOf ApplyProperties
		ApplyProperties()
	End Sub

	Protected Overridable Function CreateProperties() As RepositoryItemComboBox
		Return New RepositoryItemComboBox()
	End Function

	Public ReadOnly Property Properties As RepositoryItemComboBox
		Get
			Return _props
		End Get
	End Property

	Public Property ToolTipIconType As ToolTipIconType

	Protected Overridable Function ItemList() As IList
		Return _props.Items
	End Function

	Protected Overridable Function ItemValue(item As Object) As Object
		Return item
	End Function

	Private Sub ApplyProperties()
		_sync = True
		Try
			Dim style = If(_props.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
			If DropDownStyle <> style Then DropDownStyle = style
			MaxDropDownItems = Math.Max(1, Math.Min(100, _props.DropDownRows))
			Dim list = ItemList().Cast(Of Object)().ToList()
			If _props.Sorted Then list = list.OrderBy(Function(o) Convert.ToString(o)).ToList()
			BeginUpdate()
			Items.Clear()
			Items.AddRange(list.ToArray())
			EndUpdate()
			ShowValue(_value)
		Finally
			_sync = False
		End Try
	End Sub

	Protected Overrides Sub OnCreateControl()
		ApplyProperties()
		MyBase.OnCreateControl()
	End Sub

	Private Sub ShowValue(v As Object)
		Dim index = -1
		For i = 0 To Items.Count - 1
			If v IsNot Nothing AndAlso ValuesEqual(ItemValue(Items(i)), v) Then
				index = i
				Exit For
			End If
		Next
		SelectedIndex = index
		If index < 0 AndAlso DropDownStyle = ComboBoxStyle.DropDown Then MyBase.Text = Convert.ToString(v)
	End Sub

	Public Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return _value
		End Get
		Set(v As Object)
			If v Is DBNull.Value Then v = Nothing
			Dim old = _value
			_value = v
			_setting = True
			Try
				ShowValue(v)
			Finally
				_setting = False
			End Try
			If Not Equals(old, v) AndAlso Not _props.EventsLocked Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
		End Set
	End Property

	Private Sub SetValue(v As Object)
		If Equals(v, _value) Then Return
		_value = v
		If Not _props.EventsLocked Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
	End Sub

	Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
		If _sync Then Return
		If Not _setting AndAlso SelectedIndex >= 0 Then SetValue(ItemValue(SelectedItem))
		If Not _props.EventsLocked Then MyBase.OnSelectedIndexChanged(e)
	End Sub

	Protected Overrides Sub OnSelectedValueChanged(e As EventArgs)
		' Mono raises this before SelectedIndexChanged: EditValue follows the selection first.
		If Not _sync AndAlso Not _setting AndAlso SelectedIndex >= 0 Then SetValue(ItemValue(SelectedItem))
		If Not _sync AndAlso Not _props.EventsLocked Then MyBase.OnSelectedValueChanged(e)
	End Sub

	Protected Overrides Sub OnTextChanged(e As EventArgs)
		If _sync Then Return
		If Not _setting AndAlso DropDownStyle = ComboBoxStyle.DropDown Then
			If SelectedIndex >= 0 AndAlso GetItemText(SelectedItem) = Text Then
				SetValue(ItemValue(SelectedItem))
			ElseIf Not (Text = "" AndAlso _value Is Nothing) Then
				SetValue(Text)
			End If
		End If
		If Not _props.EventsLocked Then MyBase.OnTextChanged(e)
	End Sub
End Class

''' <summary>A drop-down list of ImageComboBoxItem: it shows the Description, EditValue is the Value.</summary>
Public Class ImageComboBoxEdit
	Inherits ComboBoxEdit

	Protected Overrides Function CreateProperties() As RepositoryItemComboBox
		Return New RepositoryItemImageComboBox()
	End Function

	Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
		Get
			Return DirectCast(MyBase.Properties, RepositoryItemImageComboBox)
		End Get
	End Property

	Protected Overrides Function ItemList() As IList
		Return Properties.Items
	End Function

	Protected Overrides Function ItemValue(item As Object) As Object
		Return DirectCast(item, ImageComboBoxItem).Value
	End Function

	''' <summary>Setting the text selects the item with that description.</summary>
	Public Overrides Property Text As String
		Get
			Return MyBase.Text
		End Get
		Set(v As String)
			Dim index = Items.Cast(Of ImageComboBoxItem)().ToList().FindIndex(Function(i) i.Description = v)
			If index >= 0 Then SelectedIndex = index Else MyBase.Text = v
		End Set
	End Property
End Class

''' <summary>
''' A read-only text with a drop-down of check boxes. Text lists the checked items joined by
''' Properties.SeparatorChar and a space; EditValue lists their values the same way.
''' </summary>
Public Class CheckedComboBoxEdit
	Inherits ButtonEdit

	Private _popup As PopupForm
	Private _list As CheckedListBox
	Private _filling As Boolean

	Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
		Return New RepositoryItemCheckedComboBoxEdit()
	End Function

	Public Shadows ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
		Get
			Return DirectCast(MyBase.Properties, RepositoryItemCheckedComboBoxEdit)
		End Get
	End Property

	Private Function Joined(part As Func(Of CheckedListBoxItem, String)) As String
		Return String.Join(Properties.SeparatorChar & " ", Properties.Items.Where(Function(i) i.CheckState = CheckState.Checked).Select(part))
	End Function

	Protected Overrides Sub ApplyProperties()
		MyBase.ApplyProperties()
		Box.ReadOnly = True
		Box.BackColor = SystemColors.Window
		EditValue = Joined(Function(i) Convert.ToString(i.Value))
	End Sub

	''' <summary>
	''' The text always lists the checked items, whatever value is assigned. Setting EditValue here
	''' checks no items, while DevExpress checks the items whose values the assigned string lists.
	''' </summary>
	Protected Overrides Function FormatValue(v As Object) As String
		Return Joined(Function(i) i.ToString())
	End Function

	Protected Overrides Sub OnButtonClick(e As ButtonPressedEventArgs)
		MyBase.OnButtonClick(e)
		ShowPopup()
	End Sub

	Protected Overrides Sub OnClick(e As EventArgs)
		MyBase.OnClick(e)
		ShowPopup()
	End Sub

	Public Sub ShowPopup()
		If Properties.ReadOnly Then Return
		If _popup Is Nothing Then
			_list = New CheckedListBox With {.CheckOnClick = True, .BorderStyle = BorderStyle.FixedSingle, .IntegralHeight = False, .Dock = DockStyle.Fill}
			AddHandler _list.ItemCheck, Sub(s, e)
											If Not _filling Then DirectCast(_list.Items(e.Index), CheckedListBoxItem).CheckState = e.NewValue
										End Sub
			_popup = New PopupForm(_list)
		End If
		_filling = True
		_list.Items.Clear()
		For Each i In Properties.Items
			_list.Items.Add(i, i.CheckState)
		Next
		_filling = False
		_popup.ShowBelow(Me, New Size(Math.Max(Width, 120), Math.Max(1, Math.Min(Properties.Items.Count, 12)) * _list.ItemHeight + 4))
	End Sub
End Class

''' <summary>A CheckBox; with Properties.RadioGroupIndex of 0 or more it acts as a radio button among its siblings.</summary>
Public Class CheckEdit
	Inherits CheckBox
	Implements IEditValue

	Public Event EditValueChanged As EventHandler

	Public Sub New()
		Properties = New RepositoryItemCheckEdit With {.Owner = Me}
		Properties.Changed = AddressOf ApplyProperties
	End Sub

	Public ReadOnly Property Properties As RepositoryItemCheckEdit
	Public Property StyleController As Object

	Private Sub ApplyProperties()
		Text = Properties.Caption
		AutoCheck = Properties.RadioGroupIndex < 0 AndAlso Not Properties.ReadOnly
	End Sub

	Protected Overrides Sub OnCreateControl()
		ApplyProperties()
		MyBase.OnCreateControl()
	End Sub

	Public Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return Checked
		End Get
		Set(v As Object)
			Checked = v IsNot Nothing AndAlso v IsNot DBNull.Value AndAlso CBool(v)
		End Set
	End Property

	Protected Overrides Sub OnClick(e As EventArgs)
		If Properties.RadioGroupIndex >= 0 AndAlso Not Properties.ReadOnly Then Checked = True
		MyBase.OnClick(e)
	End Sub

	Protected Overrides Sub OnCheckedChanged(e As EventArgs)
		If Checked AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
			For Each c In Parent.Controls.OfType(Of CheckEdit)()
				If c IsNot Me AndAlso c.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then c.Checked = False
			Next
		End If
		If Properties.EventsLocked Then Return
		MyBase.OnCheckedChanged(e)
		RaiseEvent EditValueChanged(Me, EventArgs.Empty)
	End Sub
End Class

''' <summary>Radio buttons for Properties.Items, in as many columns as the height needs; EditValue is the chosen item's Value.</summary>
Public Class RadioGroup
	Inherits Panel
	Implements IEditValue

	Private ReadOnly _buttons As New List(Of RadioButton)
	Private _index As Integer = -1
	Private _value As Object
	Private _settingValue As Boolean
	Public Event SelectedIndexChanged As EventHandler
	Public Event EditValueChanged As EventHandler

	Public Sub New()
		BorderStyle = BorderStyle.FixedSingle
		Properties = New RepositoryItemRadioGroup With {.Owner = Me}
		Properties.Changed = AddressOf Rebuild
	End Sub

	Public ReadOnly Property Properties As RepositoryItemRadioGroup

	Private Sub Rebuild()
		For Each b In _buttons
			Controls.Remove(b)
			b.Dispose()
		Next
		_buttons.Clear()
		For i = 0 To Properties.Items.Count - 1
			Dim index = i
			Dim b As New RadioButton With {.Text = Properties.Items(i).Description, .AutoCheck = Not Properties.ReadOnly}
			AddHandler b.CheckedChanged, Sub(s, e) If DirectCast(s, RadioButton).Checked Then SelectedIndex = index
			_buttons.Add(b)
			Controls.Add(b)
		Next
		_index = -1
		EditValue = _value
		PerformLayout()
	End Sub

	Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
		MyBase.OnLayout(levent)
		Dim count = _buttons.Count
		If count = 0 Then Return
		Dim area = ClientRectangle
		area.Inflate(-3, -2)
		Dim itemHeight = Font.Height + 8
		Dim rows = Math.Min(count, Math.Max(1, area.Height \ itemHeight))
		Dim cols = CInt(Math.Ceiling(count / rows))
		Dim w = Math.Max(1, area.Width \ cols), h = Math.Max(itemHeight, area.Height \ rows)
		For i = 0 To count - 1
			_buttons(i).SetBounds(area.X + (i \ rows) * w, area.Y + (i Mod rows) * h + (h - itemHeight) \ 2, w, itemHeight)
		Next
	End Sub

	Public Property SelectedIndex As Integer
		Get
			Return _index
		End Get
		Set(v As Integer)
			If v < -1 OrElse v >= _buttons.Count Then v = -1
			If v = _index Then Return
			_index = v
			For i = 0 To _buttons.Count - 1
				_buttons(i).Checked = (i = v)
			Next
			Dim value = If(v >= 0, Properties.Items(v).Value, Nothing)
			If Not _settingValue AndAlso Not Equals(_value, value) Then
				_value = value
				If Not Properties.EventsLocked Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
			End If
			If Not Properties.EventsLocked Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
		End Set
	End Property

	Public Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return _value
		End Get
		Set(v As Object)
			If v Is DBNull.Value Then v = Nothing
			Dim old = _value
			_value = v
			_settingValue = True
			Try
				SelectedIndex = Properties.Items.ToList().FindIndex(Function(it) ValuesEqual(it.Value, v))
			Finally
				_settingValue = False
			End Try
			If Not Equals(old, v) AndAlso Not Properties.EventsLocked Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
		End Set
	End Property
End Class

''' <summary>A CheckedListBox of CheckedListBoxItem; Items and the check boxes stay in step both ways.</summary>
Public Class CheckedListBoxControl
	Inherits CheckedListBox

	Private _sync As Boolean

	Public Sub New()
		CheckOnClick = True
		IntegralHeight = False
		Items = New CheckedListBoxItemCollection With {.Changed = AddressOf Rebuild, .ItemCheckChanged = AddressOf ItemStateChanged}
	End Sub

	Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection

	Public ReadOnly Property ItemCount As Integer
		Get
			Return Items.Count
		End Get
	End Property

	Private Sub Rebuild()
		_sync = True
		Try
			BeginUpdate()
			MyBase.Items.Clear()
			For Each i In Items
				MyBase.Items.Add(i, i.CheckState)
			Next
			EndUpdate()
		Finally
			_sync = False
		End Try
	End Sub

	Private Sub ItemStateChanged(item As CheckedListBoxItem)
		Dim index = Items.IndexOf(item)
		If _sync OrElse index < 0 OrElse index >= MyBase.Items.Count Then Return
		_sync = True
		SetItemCheckState(index, item.CheckState)
		_sync = False
	End Sub

	Protected Overrides Sub OnItemCheck(ice As ItemCheckEventArgs)
		If Not _sync Then
			_sync = True
			DirectCast(MyBase.Items(ice.Index), CheckedListBoxItem).CheckState = ice.NewValue
			_sync = False
		End If
		MyBase.OnItemCheck(ice)
	End Sub
End Class

''' <summary>A Label; AutoSizeMode Vertical keeps the width and fits the height to the wrapped text.</summary>
Public Class LabelControl
	Inherits Label

	Private _mode As LabelAutoSizeMode

	Public Sub New()
		Appearance = New AppearanceObject With {.Owner = Me}
		AutoSize = True
	End Sub

	Public ReadOnly Property Appearance As AppearanceObject
	''' <summary>
	''' The style controller is stored and never applied, unlike DevExpress, where it supplies the
	''' control's appearance.
	''' </summary>
	Public Property StyleController As Object
	''' <summary>
	''' The color is kept but nothing is drawn with it, whereas the DevExpress LabelControl can draw
	''' a line in this color.
	''' </summary>
	Public Property LineColor As Color

	Public Property AutoSizeMode As LabelAutoSizeMode
		Get
			Return _mode
		End Get
		Set(v As LabelAutoSizeMode)
			_mode = v
			AutoSize = v = LabelAutoSizeMode.Default OrElse v = LabelAutoSizeMode.Horizontal
			FitHeight()
		End Set
	End Property

	Private Sub FitHeight()
		If _mode <> LabelAutoSizeMode.Vertical OrElse Width <= 0 Then Return
		Height = TextRenderer.MeasureText(Text, Font, New Size(Math.Max(1, Width - Padding.Horizontal), Integer.MaxValue), TextFormatFlags.WordBreak).Height + Padding.Vertical
	End Sub

	Protected Overrides Sub OnTextChanged(e As EventArgs)
		MyBase.OnTextChanged(e)
		FitHeight()
	End Sub

	Protected Overrides Sub OnResize(e As EventArgs)
		MyBase.OnResize(e)
		FitHeight()
	End Sub
End Class

Public Class SimpleButton
	Inherits Button

	Private _tip As String

	Public Sub New()
		Appearance = New AppearanceObject With {.Owner = Me}
	End Sub

	Public ReadOnly Property Appearance As AppearanceObject
	''' <summary>
	''' As on LabelControl, the style controller is only stored and gives the button no appearance.
	''' </summary>
	Public Property StyleController As Object

	Public Property ToolTip As String
		Get
			Return _tip
		End Get
		Set(v As String)
			_tip = v
			SetTip(Me, v)
		End Set
	End Property
End Class

Public Class GroupControl
	Inherits GroupBox
End Class

Public Class PanelControl
	Inherits Panel
End Class

''' <summary>A ProgressBar; EditValue is its position, Properties give maximum and step.</summary>
Public Class ProgressBarControl
	Inherits ProgressBar
	Implements IEditValue

	Public Sub New()
		Properties = New RepositoryItemProgressBar With {.Owner = Me}
		' Only Maximum and Step reach the bar, and a Maximum below the bar's Minimum is raised to
		' that Minimum. Other progress bar settings have no effect here.
		Properties.Changed = Sub()
								 Maximum = Math.Max(Properties.Maximum, Minimum)
								 MyBase.Step = Properties.Step
							 End Sub
	End Sub

	Public ReadOnly Property Properties As RepositoryItemProgressBar

	''' <summary>
	''' Unlike the DevExpress ProgressBarControl, this class raises no EditValueChanged when the
	''' position changes. A value with a fraction is cut to an Integer by CInt before it is clamped
	''' to the bar's range.
	''' </summary>
	Public Property EditValue As Object Implements IEditValue.EditValue
		Get
			Return Value
		End Get
		Set(v As Object)
			Value = Math.Min(Maximum, Math.Max(Minimum, If(v Is Nothing OrElse v Is DBNull.Value, 0, CInt(Convert.ToDecimal(v)))))
		End Set
	End Property
End Class

Public Class MarqueeProgressBarControl
	Inherits ProgressBar

	Public Sub New()
		Style = ProgressBarStyle.Marquee
	End Sub

	Public ReadOnly Property Properties As RepositoryItemMarqueeProgressBar = New RepositoryItemMarqueeProgressBar()
	''' <summary>The title text; it is kept, not drawn.</summary>
	Public Property EditValue As Object
End Class
End Namespace
