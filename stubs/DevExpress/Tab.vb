' Stand-in for the DevExpress tab control (DevExpress.XtraTab), built on the Windows Forms TabControl.

Namespace DevExpress.XtraTab
''' <summary>
''' Unlike the DevExpress page, this one is a Windows Forms TabPage, so TabControl members such as
''' TabPages also reach it.
''' </summary>
Public Class XtraTabPage
	Inherits TabPage
End Class

Public Class TabPageChangedEventArgs
	Inherits EventArgs

	Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
		Me.PrevPage = prevPage
		Me.Page = page
	End Sub

	Public ReadOnly Property PrevPage As XtraTabPage
	Public ReadOnly Property Page As XtraTabPage
End Class

Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

''' <summary>A TabControl that raises SelectedPageChanged with the previous and the new page.</summary>
Public Class XtraTabControl
	Inherits TabControl

	Private _previous As XtraTabPage
	Public Event SelectedPageChanged As TabPageChangedEventHandler

	Public Property SelectedTabPage As XtraTabPage
		Get
			Return TryCast(SelectedTab, XtraTabPage)
		End Get
		Set(v As XtraTabPage)
			SelectedTab = v
		End Set
	End Property

	Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
		MyBase.OnControlAdded(e)
		If _previous Is Nothing Then _previous = If(SelectedTabPage, TryCast(e.Control, XtraTabPage))
	End Sub

	Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
		MyBase.OnSelectedIndexChanged(e)
		Dim current = SelectedTabPage
		If current Is _previous Then Return
		Dim previous = _previous
		_previous = current
		RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(previous, current))
	End Sub
End Class
End Namespace
