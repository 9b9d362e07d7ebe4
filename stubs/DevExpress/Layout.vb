' Stand-in for the DevExpress layout controls (DevExpress.XtraLayout, DevExpress.XtraDataLayout): a
' Windows Forms Panel that places the controls of its layout items row by row, each item's caption
' as a Label left of its control.

Namespace DevExpress.XtraLayout
Public Class OptionsCustomizationForm
	Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle?
End Class

Public Class OptionsView
	Public Property UseDefaultDragAndDropRendering As Boolean = True
End Class

Public MustInherit Class BaseLayoutItem
	Inherits Component
	Implements ISupportInitialize

	Public Property Name As String
	Public Property Text As String = ""
	Public Property Location As Point
	Public Property Size As Size
	Public Property TextSize As Size
	Public Property TextVisible As Boolean = True
	Public Property AllowHotTrack As Boolean = True

	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
	End Sub
End Class

Public Class LayoutControlItem
	Inherits BaseLayoutItem

	Public Property Control As Control
End Class

Public Class EmptySpaceItem
	Inherits BaseLayoutItem

	Public Sub New()
		TextVisible = False
	End Sub
End Class

Public Class LayoutGroupItemCollection
	Inherits NotifyingCollection(Of BaseLayoutItem)
End Class

Public Class LayoutControlGroup
	Inherits BaseLayoutItem

	Public ReadOnly Property Items As LayoutGroupItemCollection = New LayoutGroupItemCollection()
	Public Property GroupBordersVisible As Boolean = True
	Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default
End Class

''' <summary>
''' Places the controls of the items under Root. Items of a group with the same Location.Y form a
''' row (items that all sit at 0,0 get a row each, in list order); their widths follow
''' Size.Width, their heights Size.Height or the control's own. Captions of one group share a
''' width; a group with borders is framed under its Text.
''' </summary>
Public Class LayoutControl
	Inherits Panel
	Implements ISupportInitialize

	''' <summary>
	''' This is Nothing until Root is set, and OnLayout places nothing until then, whereas a
	''' DevExpress LayoutControl creates its root group itself.
	''' </summary>
	Private _root As LayoutControlGroup
	Private ReadOnly _captions As New Dictionary(Of BaseLayoutItem, Label)
	Private ReadOnly _frames As New List(Of Rectangle)
	Private _busy As Boolean

	Public Sub New()
		AutoScroll = True
	End Sub

	''' <summary>
	''' Both option objects are only kept, and this stub offers no run-time customization, unlike
	''' DevExpress, which lets the user rearrange items.
	''' </summary>
	Public ReadOnly Property OptionsCustomizationForm As OptionsCustomizationForm = New OptionsCustomizationForm()
	Public ReadOnly Property OptionsView As OptionsView = New OptionsView()

	Public Property Root As LayoutControlGroup
		Get
			Return _root
		End Get
		Set(v As LayoutControlGroup)
			_root = v
			PerformLayout()
		End Set
	End Property

	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
		PerformLayout()
	End Sub

	Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
		MyBase.OnLayout(levent)
		If _busy OrElse _root Is Nothing Then Return
		_busy = True
		Try
			For Each l In _captions.Values
				l.Visible = False
			Next
			_frames.Clear()
			Dim origin = AutoScrollPosition
			Dim h = Arrange(_root, origin.X, origin.Y, ClientSize.Width, True)
			AutoScrollMinSize = New Size(0, h)
			Invalidate()
		Finally
			_busy = False
		End Try
	End Sub

	''' <summary>Lays out (or only measures) a group; returns its height.</summary>
	Private Function Arrange(g As LayoutControlGroup, x As Integer, y As Integer, w As Integer, place As Boolean) As Integer
		Dim top = y
		Dim framed = g IsNot _root AndAlso g.GroupBordersVisible
		Dim indent As Integer
		If framed Then
			indent = 8
		ElseIf g Is _root Then
			indent = If(g.EnableIndentsWithoutBorders = DefaultBoolean.False, 0, 10)
		Else
			indent = If(g.EnableIndentsWithoutBorders = DefaultBoolean.True, 10, 0)
		End If
		If framed AndAlso g.TextVisible AndAlso g.Text <> "" Then
			If place Then
				Dim cap = CaptionLabel(g, True)
				cap.Text = g.Text
				cap.SetBounds(x + 6, y + 3, Math.Max(1, w - 12), Font.Height + 4)
				cap.Visible = True
			End If
			y += Font.Height + 8
		Else
			y += indent
		End If
		x += indent
		w -= 2 * indent

		Dim items = g.Items.ToList()
		Dim textWidth = 0
		For Each it In items.OfType(Of LayoutControlItem)()
			If HasCaption(it) Then textWidth = Math.Max(textWidth, If(it.TextSize.Width > 0, it.TextSize.Width, TextRenderer.MeasureText(it.Text, Font).Width))
		Next

		Dim rows As List(Of List(Of BaseLayoutItem))
		If items.All(Function(i) i.Location = Point.Empty) Then
			rows = items.Select(Function(i) New List(Of BaseLayoutItem) From {i}).ToList()
		Else
			rows = items.OrderBy(Function(i) i.Location.Y).ThenBy(Function(i) i.Location.X).
				GroupBy(Function(i) i.Location.Y).Select(Function(r) r.ToList()).ToList()
		End If

		For Each row In rows
			Dim total = row.Sum(Function(i) Math.Max(1, i.Size.Width))
			Dim widths = row.Select(Function(i) CInt(Math.Floor(w * Math.Max(1, i.Size.Width) / total))).ToList()
			Dim heights = row.Select(Function(i, k) ItemHeight(i, widths(k))).ToList()
			If place Then
				Dim cx = x
				For k = 0 To row.Count - 1
					PlaceItem(row(k), cx, y, widths(k), heights(k), textWidth)
					cx += widths(k)
				Next
			End If
			y += heights.Max()
		Next
		y += indent
		If framed AndAlso place Then _frames.Add(New Rectangle(x - indent + 1, top + 1, w + 2 * indent - 2, y - top - 2))
		Return y - top
	End Function

	Private Shared Function HasCaption(item As BaseLayoutItem) As Boolean
		Return item.TextVisible AndAlso Not String.IsNullOrEmpty(item.Text)
	End Function

	Private Function ItemHeight(item As BaseLayoutItem, width As Integer) As Integer
		Dim g = TryCast(item, LayoutControlGroup)
		If g IsNot Nothing Then Return Arrange(g, 0, 0, width, False)
		Dim c = TryCast(item, LayoutControlItem)?.Control
		' An item without a control, such as an EmptySpaceItem, is at most 10 pixels tall here
		' whatever its Size.Height, whereas DevExpress gives it its own size.
		If c Is Nothing Then Return Math.Min(If(item.Size.Height > 0, item.Size.Height, 10), 10)
		Return Math.Max(item.Size.Height, c.Height + 4)
	End Function

	Private Sub PlaceItem(item As BaseLayoutItem, x As Integer, y As Integer, w As Integer, h As Integer, textWidth As Integer)
		Dim g = TryCast(item, LayoutControlGroup)
		If g IsNot Nothing Then
			Arrange(g, x, y, w, True)
			Return
		End If
		Dim c = TryCast(item, LayoutControlItem)?.Control
		If c Is Nothing Then Return
		If c.Parent IsNot Me Then Controls.Add(c)
		Dim tw = 0
		If HasCaption(item) Then
			tw = textWidth + 6
			Dim cap = CaptionLabel(item, False)
			cap.Text = item.Text
			cap.SetBounds(x + 2, y + 5, textWidth + 4, Font.Height + 2)
			cap.Visible = True
		End If
		c.SetBounds(x + 2 + tw, y + 2, Math.Max(1, w - 4 - tw), Math.Max(1, h - 4))
	End Sub

	Private Function CaptionLabel(item As BaseLayoutItem, bold As Boolean) As Label
		Dim l As Label = Nothing
		If Not _captions.TryGetValue(item, l) Then
			l = New Label With {.AutoSize = False, .AutoEllipsis = True}
			If bold Then l.Font = New Font(Font, FontStyle.Bold)
			_captions(item) = l
			Controls.Add(l)
		End If
		Return l
	End Function

	Protected Overrides Sub OnPaint(e As PaintEventArgs)
		MyBase.OnPaint(e)
		For Each r In _frames
			e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
		Next
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraDataLayout
''' <summary>A LayoutControl; its editors are bound to the data by the form's own bindings.</summary>
Public Class DataLayoutControl
	Inherits XtraLayout.LayoutControl
End Class
End Namespace
