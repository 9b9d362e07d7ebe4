' Runs the setup program as an MDI main window that loads the settings, shows the setup form and
' asks on close whether to save. A shared default instance is created on demand, and the closing
' handler lets the window close or not depending on the user's answer and on what SaveSetup
' returns.
Option Strict Off
Option Explicit On
Namespace OISetup
Partial Friend Class MDIForm1

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' The first form constructed, normally the one Main passes to Application.Run, becomes the
        ' default instance, so DefInstance returns the running window rather than a second copy.
        If m_vb6FormDefInstance Is Nothing Then
            m_vb6FormDefInstance = Me
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'This form is an MDI container.
    <System.STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New MDIForm1)
    End Sub
    Private Shared m_vb6FormDefInstance As MDIForm1
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As MDIForm1
        Get
            ' A new form is built only when none exists or the last one was disposed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New MDIForm1
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As MDIForm1)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
	
	
		
	Private Sub MDIForm1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        Call LoadSetup()
        frm_setup.DefInstance.Show()
		
	End Sub
	
	Private Sub MDIForm1_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		
		' Short stores the Boolean as 0 or -1, and any nonzero value keeps the window open.
		Dim Cancel As Short = eventArgs.Cancel
		Dim Answer As MsgBoxResult
		
		Answer = MsgBox("Setup speichern?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Outlook AlroNex")
		
		If Answer = MsgBoxResult.Yes Then
			' The value SaveSetup returns becomes the cancel flag, so a nonzero result keeps the
			' window open.
			Cancel = SaveSetup
		ElseIf Answer = MsgBoxResult.No Then 
			' For No, Cancel keeps the value the event came in with: the main window closes unsaved,
			' and that ends the program.
		ElseIf Answer = MsgBoxResult.Cancel Then 
			Cancel = True
		End If
		
		eventArgs.Cancel = Cancel
		If Cancel = 0 Then
			Me.Dispose(True)
		End If
		
	End Sub
	
    Public Sub mnuSetupExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetupExit.Popup
        ' Opening this menu runs the same close as a click.
        mnuSetupExit_Click(eventSender, eventArgs)
    End Sub


    Public Sub mnuSetupExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetupExit.Click
        Me.Close()
    End Sub
	
    Public Sub mnuSetupSave_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetupSave.Popup
        ' Opening this menu saves at once, as a click does.
        mnuSetupSave_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuSetupSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetupSave.Click
        SaveSetup()
    End Sub

End Class
End Namespace
