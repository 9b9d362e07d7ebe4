' Stand-in for DevExpress helper types: appearance and enums (DevExpress.Utils), skins
' (DevExpress.LookAndFeel), grid selection arguments (DevExpress.Data), zip archives
' (DevExpress.Compression, handed on to System.IO.Compression), wait forms
' (DevExpress.XtraSplashScreen, DevExpress.XtraWaitForm) and input validation
' (DevExpress.XtraEditors.DXErrorProvider, built on an ErrorProvider).

Namespace DevExpress
''' <summary>Helpers shared by the stand-in controls.</summary>
Friend Module StubHelpers
	Private _tips As ToolTip

	Friend Sub SetTip(c As Control, text As String)
		If _tips Is Nothing Then _tips = New ToolTip()
		_tips.SetToolTip(c, text)
	End Sub

	''' <summary>Compares editor values loosely: 1, 1D, "1" and an enum member of value 1 match.</summary>
	Friend Function ValuesEqual(a As Object, b As Object) As Boolean
		If a Is Nothing OrElse b Is Nothing Then Return a Is b
		If a.Equals(b) Then Return True
		If TypeOf a IsNot String AndAlso TypeOf b IsNot String Then
			Try
				Return Convert.ToDecimal(a) = Convert.ToDecimal(b)
			Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
			End Try
		End If
		Return a.ToString() = b.ToString()
	End Function
End Module

''' <summary>Editors whose value a validation rule checks.</summary>
Friend Interface IEditValue
	Property EditValue As Object
End Interface
End Namespace

Namespace DevExpress.Utils
Public Enum WordWrap
	[Default]
	Wrap
	NoWrap
End Enum

Public Enum HorzAlignment
	[Default]
	Near
	Center
	Far
End Enum

Public Enum DefaultBoolean
	[True]
	[False]
	[Default]
End Enum

Public Enum ToolTipIconType
	None
	Information
End Enum

Public Class AppearanceOptions
	Public Property UseFont As Boolean
	Public Property UseForeColor As Boolean
	Public Property UseTextOptions As Boolean
End Class

Public Class TextOptions
	Public Property WordWrap As WordWrap
	Public Property HAlignment As HorzAlignment
End Class

''' <summary>Font and fore colour go on to the owning control; the other settings are only kept.</summary>
Public Class AppearanceObject
	Private _font As Font
	Private _fore As Color
	Friend Owner As Control

	Public ReadOnly Property Options As AppearanceOptions = New AppearanceOptions()
	Public ReadOnly Property TextOptions As TextOptions = New TextOptions()

	Public Property Font As Font
		Get
			Return _font
		End Get
		Set(v As Font)
			_font = v
			If Owner IsNot Nothing AndAlso v IsNot Nothing Then Owner.Font = v
		End Set
	End Property

	Public Property ForeColor As Color
		Get
			Return _fore
		End Get
		Set(v As Color)
			_fore = v
			If Owner IsNot Nothing AndAlso Not v.IsEmpty Then Owner.ForeColor = v
		End Set
	End Property
End Class
End Namespace

Namespace DevExpress.LookAndFeel
''' <summary>Skins are not drawn here.</summary>
Public Class UserLookAndFeel
	Public Shared ReadOnly Property [Default] As UserLookAndFeel = New UserLookAndFeel()

	Public Sub SetSkinStyle(skinName As String, paletteName As String)
	End Sub
End Class

Public Class DefaultLookAndFeel
	Inherits Component

	Public Sub New()
	End Sub

	Public Sub New(container As IContainer)
		container?.Add(Me)
	End Sub
End Class
End Namespace

Namespace DevExpress.Data
Public Class SelectionChangedEventArgs
	Inherits EventArgs

	Public Sub New(action As CollectionChangeAction, controllerRow As Integer)
		Me.Action = action
		Me.ControllerRow = controllerRow
	End Sub

	Public ReadOnly Property Action As CollectionChangeAction
	Public ReadOnly Property ControllerRow As Integer
End Class

Public Delegate Sub SelectionChangedEventHandler(sender As Object, e As SelectionChangedEventArgs)
End Namespace

Namespace DevExpress.Compression
Public Enum AllowFileOverwriteMode
	Custom
	Allow
	Forbidden
End Enum

''' <summary>
''' A zip file read or written through System.IO.Compression. Extract with Forbidden (or Custom)
''' keeps files that already exist. AddDirectory lists the folder's files at once, to go with
''' their paths below it to the root of the archive that Save writes.
''' </summary>
Public Class ZipArchive
	Implements IDisposable

	Private _source As System.IO.Compression.ZipArchive
	Private ReadOnly _pending As New List(Of KeyValuePair(Of String, String))

	Public Shared Function Read(fileName As String) As ZipArchive
		Return New ZipArchive With {._source = System.IO.Compression.ZipFile.OpenRead(fileName)}
	End Function

	Public Sub Extract(path As String, mode As AllowFileOverwriteMode)
		Dim root = IO.Path.GetFullPath(path).TrimEnd(IO.Path.DirectorySeparatorChar)
		IO.Directory.CreateDirectory(root)
		For Each entry In _source.Entries
			Dim name = entry.FullName.Replace("\"c, "/"c).TrimStart("/"c)
			Dim target = IO.Path.GetFullPath(IO.Path.Combine(root, name.Replace("/"c, IO.Path.DirectorySeparatorChar)))
			If Not target.StartsWith(root & IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then Continue For
			If name.EndsWith("/") Then
				IO.Directory.CreateDirectory(target)
				Continue For
			End If
			IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
			If IO.File.Exists(target) AndAlso mode <> AllowFileOverwriteMode.Allow Then Continue For
			Using input = entry.Open(), output = IO.File.Create(target)
				input.CopyTo(output)
			End Using
			IO.File.SetLastWriteTime(target, entry.LastWriteTime.DateTime)
		Next
	End Sub

	Public Sub AddDirectory(sourceDirectory As String)
		Dim root = IO.Path.GetFullPath(sourceDirectory).TrimEnd(IO.Path.DirectorySeparatorChar)
		For Each f In IO.Directory.GetFiles(root, "*", IO.SearchOption.AllDirectories)
			_pending.Add(New KeyValuePair(Of String, String)(f.Substring(root.Length + 1).Replace(IO.Path.DirectorySeparatorChar, "/"c), f))
		Next
	End Sub

	Public Sub Save(fileName As String)
		Using stream = New IO.FileStream(fileName, IO.FileMode.Create),
			  zip = New System.IO.Compression.ZipArchive(stream, System.IO.Compression.ZipArchiveMode.Create)
			For Each p In _pending
				Dim entry = zip.CreateEntry(p.Key)
				entry.LastWriteTime = IO.File.GetLastWriteTime(p.Value)
				Using input = IO.File.OpenRead(p.Value), output = entry.Open()
					input.CopyTo(output)
				End Using
			Next
		End Using
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		_source?.Dispose()
		_source = Nothing
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraWaitForm
''' <summary>Base of wait forms: SplashScreenManager hands descriptions and commands to these members.</summary>
Public Class WaitForm
	Inherits DevExpress.XtraEditors.XtraForm

	Public Overridable Sub SetDescription(description As String)
	End Sub

	Public Overridable Sub ProcessCommand(cmd As [Enum], arg As Object)
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraSplashScreen
''' <summary>
''' Shows one wait form at a time, modeless over its parent on the calling (UI) thread; each
''' command repaints it at once. Without an open form, Default is a manager that does nothing.
''' </summary>
Public Class SplashScreenManager
	Private Shared _current As SplashScreenManager
	Private Shared ReadOnly _none As New SplashScreenManager(Nothing)
	Private ReadOnly _form As Form

	Private Sub New(form As Form)
		_form = form
	End Sub

	Public Shared ReadOnly Property [Default] As SplashScreenManager
		Get
			Return If(_current, _none)
		End Get
	End Property

	Public Shared Sub ShowForm(parentForm As Form, formType As Type, useFadeIn As Boolean, useFadeOut As Boolean, throwExceptionIfAlreadyOpened As Boolean)
		If _current IsNot Nothing Then
			If throwExceptionIfAlreadyOpened Then Throw New InvalidOperationException("The wait form is already open.")
			Return
		End If
		Dim f = DirectCast(Activator.CreateInstance(formType), Form)
		f.ShowInTaskbar = False
		If parentForm IsNot Nothing Then
			f.StartPosition = FormStartPosition.Manual
			f.Location = New Point(parentForm.Left + (parentForm.Width - f.Width) \ 2, parentForm.Top + (parentForm.Height - f.Height) \ 2)
			f.Show(parentForm)
		Else
			f.StartPosition = FormStartPosition.CenterScreen
			f.Show()
		End If
		f.Refresh()
		_current = New SplashScreenManager(f)
	End Sub

	Public Shared Sub CloseForm(throwExceptionIfAlreadyClosed As Boolean)
		If _current Is Nothing Then
			If throwExceptionIfAlreadyClosed Then Throw New InvalidOperationException("No wait form is open.")
			Return
		End If
		Dim f = _current._form
		_current = Nothing
		f.Close()
		f.Dispose()
	End Sub

	Public Sub SendCommand(cmd As [Enum], arg As Object)
		Dim w = TryCast(_form, XtraWaitForm.WaitForm)
		w?.ProcessCommand(cmd, arg)
		w?.Refresh()
	End Sub

	Public Sub SetWaitFormDescription(description As String)
		Dim w = TryCast(_form, XtraWaitForm.WaitForm)
		w?.SetDescription(description)
		w?.Refresh()
	End Sub
End Class
End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider
Public Enum ConditionOperator
	None
	IsNotBlank
End Enum

Public MustInherit Class ValidationRule
	Public Property ErrorText As String = ""
	Public MustOverride Function Validate(control As Control, value As Object) As Boolean
End Class

''' <summary>IsNotBlank fails for Nothing, DBNull and text of only white space.</summary>
Public Class ConditionValidationRule
	Inherits ValidationRule

	Public Property ConditionOperator As ConditionOperator

	Public Overrides Function Validate(control As Control, value As Object) As Boolean
		If ConditionOperator <> ConditionOperator.IsNotBlank Then Return True
		Return value IsNot Nothing AndAlso value IsNot DBNull.Value AndAlso Not String.IsNullOrWhiteSpace(value.ToString())
	End Function
End Class

''' <summary>Validate checks each control that has a rule and marks the failing ones with the rule's ErrorText.</summary>
Public Class DXValidationProvider
	Inherits Component
	Implements ISupportInitialize

	Private ReadOnly _rules As New Dictionary(Of Control, ValidationRule)
	Private ReadOnly _errors As New ErrorProvider() With {.BlinkStyle = ErrorBlinkStyle.NeverBlink}

	Public Sub New(container As IContainer)
		container?.Add(Me)
	End Sub

	Public Sub SetValidationRule(control As Control, rule As ValidationRule)
		_rules(control) = rule
	End Sub

	Public Function Validate() As Boolean
		Dim ok = True
		For Each kv In _rules
			Dim edit = TryCast(kv.Key, IEditValue)
			Dim valid = kv.Value Is Nothing OrElse kv.Value.Validate(kv.Key, If(edit IsNot Nothing, edit.EditValue, kv.Key.Text))
			_errors.SetError(kv.Key, If(valid, "", kv.Value.ErrorText))
			ok = ok AndAlso valid
		Next
		Return ok
	End Function

	Public Sub BeginInit() Implements ISupportInitialize.BeginInit
	End Sub

	Public Sub EndInit() Implements ISupportInitialize.EndInit
	End Sub

	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then _errors.Dispose()
		MyBase.Dispose(disposing)
	End Sub
End Class
End Namespace
