Namespace AlroNex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeRootPath
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeRootPath))
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.cmdFolderTask = New DevExpress.XtraEditors.SimpleButton()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.txtOldRoot = New DevExpress.XtraEditors.TextEdit()
        Me.lblHinweise = New DevExpress.XtraEditors.LabelControl()
        Me.cmdOldRoot = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNewRoot = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNewRoot = New DevExpress.XtraEditors.TextEdit()
        Me.lblMin = New DevExpress.XtraEditors.LabelControl()
        Me.lblMax = New DevExpress.XtraEditors.LabelControl()
        Me.cmdSelectedTasks = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOpenedTasks = New DevExpress.XtraEditors.SimpleButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOldRoot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewRoot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFolderTask
        '
        Me.cmdFolderTask.Location = New System.Drawing.Point(118, 197)
        Me.cmdFolderTask.Name = "cmdFolderTask"
        Me.cmdFolderTask.Size = New System.Drawing.Size(322, 23)
        Me.cmdFolderTask.TabIndex = 0
        Me.cmdFolderTask.Text = "Alle Elemente eines Vorgangsordners ändern"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(118, 296)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.PercentView = False
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Properties.Step = 1
        Me.ProgressBarControl1.Size = New System.Drawing.Size(322, 18)
        Me.ProgressBarControl1.TabIndex = 1
        '
        'txtOldRoot
        '
        Me.txtOldRoot.Location = New System.Drawing.Point(118, 136)
        Me.txtOldRoot.Name = "txtOldRoot"
        Me.txtOldRoot.Size = New System.Drawing.Size(322, 20)
        Me.txtOldRoot.TabIndex = 2
        Me.txtOldRoot.ToolTip = "Tragen Sie hier den alten Rootpfad ein." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mehrer Pf" &
    "ade können mit ; Semikolons getrennt angegeben werden."
        '
        'lblHinweise
        '
        Me.lblHinweise.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lblHinweise.LineColor = System.Drawing.Color.Transparent
        Me.lblHinweise.Location = New System.Drawing.Point(12, 12)
        Me.lblHinweise.Name = "lblHinweise"
        Me.lblHinweise.Size = New System.Drawing.Size(455, 112)
        Me.lblHinweise.TabIndex = 4
        Me.lblHinweise.Text = resources.GetString("lblHinweise.Text")
        '
        'cmdOldRoot
        '
        Me.cmdOldRoot.Location = New System.Drawing.Point(11, 133)
        Me.cmdOldRoot.Name = "cmdOldRoot"
        Me.cmdOldRoot.Size = New System.Drawing.Size(101, 23)
        Me.cmdOldRoot.TabIndex = 5
        Me.cmdOldRoot.Text = "Alter Rootpfad:"
        '
        'cmdNewRoot
        '
        Me.cmdNewRoot.Location = New System.Drawing.Point(11, 159)
        Me.cmdNewRoot.Name = "cmdNewRoot"
        Me.cmdNewRoot.Size = New System.Drawing.Size(101, 23)
        Me.cmdNewRoot.TabIndex = 7
        Me.cmdNewRoot.Text = "Neuer Rootpfad:"
        '
        'txtNewRoot
        '
        Me.txtNewRoot.Location = New System.Drawing.Point(118, 162)
        Me.txtNewRoot.Name = "txtNewRoot"
        Me.txtNewRoot.Size = New System.Drawing.Size(322, 20)
        Me.txtNewRoot.TabIndex = 6
        '
        'lblMin
        '
        Me.lblMin.Location = New System.Drawing.Point(106, 298)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(6, 13)
        Me.lblMin.TabIndex = 8
        Me.lblMin.Text = "0"
        Me.lblMin.Visible = False
        '
        'lblMax
        '
        Me.lblMax.Location = New System.Drawing.Point(446, 298)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(6, 13)
        Me.lblMax.TabIndex = 9
        Me.lblMax.Text = "0"
        Me.lblMax.Visible = False
        '
        'cmdSelectedTasks
        '
        Me.cmdSelectedTasks.Location = New System.Drawing.Point(118, 226)
        Me.cmdSelectedTasks.Name = "cmdSelectedTasks"
        Me.cmdSelectedTasks.Size = New System.Drawing.Size(322, 23)
        Me.cmdSelectedTasks.TabIndex = 10
        Me.cmdSelectedTasks.Text = "Alle markierten Elemente eines Vorgangsordners ändern"
        Me.cmdSelectedTasks.Visible = False
        '
        'cmdOpenedTasks
        '
        Me.cmdOpenedTasks.Location = New System.Drawing.Point(118, 255)
        Me.cmdOpenedTasks.Name = "cmdOpenedTasks"
        Me.cmdOpenedTasks.Size = New System.Drawing.Size(322, 23)
        Me.cmdOpenedTasks.TabIndex = 11
        Me.cmdOpenedTasks.Text = "Alle geöffneten Vorgänge ändern"
        Me.cmdOpenedTasks.Visible = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "C:\"
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'frmChangeRootPath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 343)
        Me.Controls.Add(Me.cmdOpenedTasks)
        Me.Controls.Add(Me.cmdSelectedTasks)
        Me.Controls.Add(Me.lblMax)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.cmdNewRoot)
        Me.Controls.Add(Me.txtNewRoot)
        Me.Controls.Add(Me.cmdOldRoot)
        Me.Controls.Add(Me.lblHinweise)
        Me.Controls.Add(Me.txtOldRoot)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.cmdFolderTask)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChangeRootPath"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Root-Pfad ändern"
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldRoot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewRoot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents cmdFolderTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents txtOldRoot As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblHinweise As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdOldRoot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdNewRoot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtNewRoot As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMax As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdSelectedTasks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOpenedTasks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
End Namespace
