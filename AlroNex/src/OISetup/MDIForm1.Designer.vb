Namespace OISetup
Partial Friend Class MDIForm1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuSetupSave As System.Windows.Forms.MenuItem
    Public WithEvents mnuSetupStrich As System.Windows.Forms.MenuItem
    Public WithEvents mnuSetupExit As System.Windows.Forms.MenuItem
    Public WithEvents mnuSetup As System.Windows.Forms.MenuItem
    Public MainMenu1 As System.Windows.Forms.MainMenu
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MDIForm1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuSetup = New System.Windows.Forms.MenuItem
        Me.mnuSetupSave = New System.Windows.Forms.MenuItem
        Me.mnuSetupStrich = New System.Windows.Forms.MenuItem
        Me.mnuSetupExit = New System.Windows.Forms.MenuItem
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetup})
        '
        'mnuSetup
        '
        Me.mnuSetup.Index = 0
        Me.mnuSetup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetupSave, Me.mnuSetupStrich, Me.mnuSetupExit})
        Me.mnuSetup.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuSetup.Text = "&Setup"
        '
        'mnuSetupSave
        '
        Me.mnuSetupSave.Index = 0
        Me.mnuSetupSave.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuSetupSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSetupSave.Text = "Setup &speichern"
        '
        'mnuSetupStrich
        '
        Me.mnuSetupStrich.Index = 1
        Me.mnuSetupStrich.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuSetupStrich.Text = "-"
        '
        'mnuSetupExit
        '
        Me.mnuSetupExit.Index = 2
        Me.mnuSetupExit.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuSetupExit.Text = "&Beenden"
        '
        'MDIForm1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1016, 722)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(11, 30)
        Me.Menu = Me.MainMenu1
        Me.Name = "MDIForm1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Outlook Infodesk Setup"

    End Sub

End Class
End Namespace
