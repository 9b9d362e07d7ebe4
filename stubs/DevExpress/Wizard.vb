' Stand-in for the DevExpress wizard (DevExpress.XtraWizard): a Windows Forms control that shows one
' page (a Panel) at a time under its title, with Back, Next/Finish and Cancel buttons below.

Namespace DevExpress.XtraWizard
Public Enum Direction
	Forward
	Backward
End Enum

Public Enum NavigationMode
	Sequential
	Stacked
End Enum

Public Enum WizardStyle
	Wizard97
	WizardAero
End Enum

''' <summary>A page; its Allow* settings enable the wizard's buttons while it is shown.</summary>
Public Class BaseWizardPage
	Inherits Panel

	Private _allowNext As Boolean = True
	Private _allowBack As Boolean = True
	Private _allowCancel As Boolean = True

	Private Sub Changed()
		TryCast(Parent, WizardControl)?.UpdateView()
	End Sub

	Public Property AllowNext As Boolean
		Get
			Return _allowNext
		End Get
		Set(v As Boolean)
			_allowNext = v
			Changed()
		End Set
	End Property

	Public Property AllowBack As Boolean
		Get
			Return _allowBack
		End Get
		Set(v As Boolean)
			_allowBack = v
			Changed()
		End Set
	End Property

	Public Property AllowCancel As Boolean
		Get
			Return _allowCancel
		End Get
		Set(v As Boolean)
			_allowCancel = v
			Changed()
		End Set
	End Property

	Protected Overrides Sub OnTextChanged(e As EventArgs)
		MyBase.OnTextChanged(e)
		Changed()
	End Sub
End Class

Public Class WizardPage
	Inherits BaseWizardPage
End Class

Public Class WelcomeWizardPage
	Inherits BaseWizardPage
End Class

Public Class CompletionWizardPage
	Inherits BaseWizardPage
End Class

Public Class WizardPageCollection
	Inherits NotifyingCollection(Of BaseWizardPage)

	Friend Owner As WizardControl

	Protected Overrides Sub Attach(item As BaseWizardPage)
		Owner.PageAdded(item)
	End Sub
End Class

''' <summary>Page is where the wizard goes; a handler may set it to another page, or to PrevPage to stay.</summary>
Public Class WizardPageChangingEventArgs
	Inherits CancelEventArgs

	Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
		Me.PrevPage = prevPage
		Me.Page = page
		Me.Direction = direction
	End Sub

	Public ReadOnly Property PrevPage As BaseWizardPage
	Public Property Page As BaseWizardPage
	Public ReadOnly Property Direction As Direction
End Class

Public Delegate Sub WizardPageChangingEventHandler(sender As Object, e As WizardPageChangingEventArgs)

''' <summary>
''' Shows Pages one at a time. Next and Back go one page on or back in Pages order after
''' SelectedPageChanging, which may redirect or cancel the move. On the completion (or last) page
''' Next becomes Finish. Finish and Cancel only raise FinishClick and CancelClick: closing the form
''' is left to their handlers.
''' </summary>
Public Class WizardControl
	Inherits Control
	Implements ISupportInitialize

	Private ReadOnly _title As New Label With {.BackColor = SystemColors.Window, .Padding = New Padding(14, 0, 8, 0), .TextAlign = ContentAlignment.MiddleLeft}
	Private ReadOnly _back As New Button With {.Size = New Size(85, 25)}
	Private ReadOnly _next As New Button With {.Size = New Size(85, 25)}
	Private ReadOnly _cancel As New Button With {.Size = New Size(85, 25)}
	Private ReadOnly _german As Boolean = Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "de"
	Private _selected As BaseWizardPage
	Private Const HeaderHeight As Integer = 56, FooterHeight As Integer = 44

	Public Event SelectedPageChanging As WizardPageChangingEventHandler
	Public Event CancelClick As CancelEventHandler
	Public Event FinishClick As CancelEventHandler

	Public Sub New()
		Pages = New WizardPageCollection With {.Owner = Me}
		_title.Font = New Font(Font, FontStyle.Bold)
		Controls.AddRange({_title, _back, _next, _cancel})
		_back.Text = If(_german, "< Zurück", "< Back")
		_cancel.Text = If(_german, "Abbrechen", "Cancel")
		AddHandler _back.Click, Sub() Navigate(Direction.Backward)
		AddHandler _next.Click, Sub() NextClicked()
		AddHandler _cancel.Click, Sub() RaiseCancelClick()
		UpdateView()
	End Sub

	Public ReadOnly Property Pages As WizardPageCollection
	''' <summary>
	''' Image and ShowHeaderImage are only stored, and nothing here draws an image. The DevExpress
	''' wizard can show one in its page headers.
	''' </summary>
	Public Property Image As Image
	Public Property ShowHeaderImage As Boolean
	''' <summary>
	''' NavigationMode is ignored. Back always goes to the previous page in Pages order, even in
	''' Stacked mode, where DevExpress returns to the page shown before.
	''' </summary>
	Public Property NavigationMode As NavigationMode
	''' <summary>
	''' WizardStyle is stored only, so the header and buttons look the same for Wizard97 and
	''' WizardAero, unlike in DevExpress.
	''' </summary>
	Public Property WizardStyle As WizardStyle
	''' <summary>
	''' UseAcceptButton is stored only. Whatever its value, no wizard button becomes the form's
	''' AcceptButton here.
	''' </summary>
	Public Property UseAcceptButton As Boolean

	Friend Sub PageAdded(page As BaseWizardPage)
		If page.Parent IsNot Me Then Controls.Add(page)
		If _selected Is Nothing Then _selected = page
		page.Visible = page Is _selected
		UpdateView()
	End Sub

	Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
		MyBase.OnControlAdded(e)
		If TypeOf e.Control Is BaseWizardPage AndAlso e.Control IsNot _selected Then e.Control.Visible = False
	End Sub

	Private Function IsLast(page As BaseWizardPage) As Boolean
		Return TypeOf page Is CompletionWizardPage OrElse Pages.IndexOf(page) = Pages.Count - 1
	End Function

	Private Sub NextClicked()
		If _selected IsNot Nothing AndAlso IsLast(_selected) Then
			RaiseEvent FinishClick(Me, New CancelEventArgs())
		Else
			Navigate(Direction.Forward)
		End If
	End Sub

	Private Sub RaiseCancelClick()
		RaiseEvent CancelClick(Me, New CancelEventArgs())
	End Sub

	Private Sub Navigate(direction As Direction)
		If _selected Is Nothing Then Return
		Dim index = Pages.IndexOf(_selected) + If(direction = Direction.Forward, 1, -1)
		If index < 0 OrElse index >= Pages.Count Then Return
		Dim e As New WizardPageChangingEventArgs(_selected, Pages(index), direction)
		RaiseEvent SelectedPageChanging(Me, e)
		If IsDisposed OrElse e.Cancel OrElse e.Page Is Nothing Then Return
		ShowPage(e.Page)
	End Sub

	Private Sub ShowPage(page As BaseWizardPage)
		If page.Parent IsNot Me Then Controls.Add(page)
		_selected = page
		For Each p In Controls.OfType(Of BaseWizardPage)()
			p.Visible = p Is page
		Next
		UpdateView()
		PerformLayout()
	End Sub

	Friend Sub UpdateView()
		Dim p = _selected
		_title.Text = If(p?.Text, "")
		Dim last = p IsNot Nothing AndAlso IsLast(p)
		_next.Text = If(last, If(_german, "Fertig stellen", "Finish"), If(_german, "Weiter >", "Next >"))
		_back.Enabled = p IsNot Nothing AndAlso p.AllowBack AndAlso Pages.IndexOf(p) > 0
		_next.Enabled = p IsNot Nothing AndAlso (last OrElse p.AllowNext)
		_cancel.Enabled = p Is Nothing OrElse p.AllowCancel
	End Sub

	Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
		MyBase.OnLayout(levent)
		Dim w = ClientSize.Width, h = ClientSize.Height
		_title.SetBounds(0, 0, w, HeaderHeight)
		_cancel.Location = New Point(w - 12 - _cancel.Width, h - FooterHeight + 10)
		_next.Location = New Point(_cancel.Left - 12 - _next.Width, _cancel.Top)
		_back.Location = New Point(_next.Left - 4 - _back.Width, _cancel.Top)
		For Each p In Controls.OfType(Of BaseWizardPage)()
			p.SetBounds(24, HeaderHeight + 8, Math.Max(0, w - 48), Math.Max(0, h - HeaderHeight - FooterHeight - 16))
		Next
	End Sub

	Protected Overrides Sub OnPaint(e As PaintEventArgs)
		MyBase.OnPaint(e)
		e.Graphics.DrawLine(SystemPens.ControlDark, 0, HeaderHeight, Width, HeaderHeight)
		e.Graphics.DrawLine(SystemPens.ControlDark, 0, Height - FooterHeight, Width, Height - FooterHeight)
	End Sub

	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
		If _selected Is Nothing AndAlso Pages.Count > 0 Then ShowPage(Pages(0))
	End Sub
End Class
End Namespace
