Namespace AlroNex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeOIUser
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeOIUser))
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.cmdFolderTask = New DevExpress.XtraEditors.SimpleButton()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lblHinweise = New DevExpress.XtraEditors.LabelControl()
        Me.lblMin = New DevExpress.XtraEditors.LabelControl()
        Me.lblMax = New DevExpress.XtraEditors.LabelControl()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOldValue = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdFolderTaskAll = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControlFolderPath = New DevExpress.XtraEditors.LabelControl()
        Me.txtNewValue = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOldValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdFolderTask
        '
        Me.cmdFolderTask.Location = New System.Drawing.Point(139, 197)
        Me.cmdFolderTask.Name = "cmdFolderTask"
        Me.cmdFolderTask.Size = New System.Drawing.Size(301, 23)
        Me.cmdFolderTask.TabIndex = 0
        Me.cmdFolderTask.Text = "Alle Elemente eines Vorgangsordners ändern"
        Me.cmdFolderTask.ToolTip = "Bei alle Vorgängen Zuständigkeit ändern"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(138, 259)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.PercentView = False
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Properties.Step = 1
        Me.ProgressBarControl1.Size = New System.Drawing.Size(300, 25)
        Me.ProgressBarControl1.TabIndex = 1
        '
        'lblHinweise
        '
        Me.lblHinweise.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblHinweise.LineColor = System.Drawing.Color.Transparent
        Me.lblHinweise.Location = New System.Drawing.Point(12, 12)
        Me.lblHinweise.Name = "lblHinweise"
        Me.lblHinweise.Size = New System.Drawing.Size(455, 112)
        Me.lblHinweise.TabIndex = 4
        Me.lblHinweise.Text = resources.GetString("lblHinweise.Text")
        '
        'lblMin
        '
        Me.lblMin.Location = New System.Drawing.Point(126, 266)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(6, 13)
        Me.lblMin.TabIndex = 8
        Me.lblMin.Text = "0"
        Me.lblMin.Visible = False
        '
        'lblMax
        '
        Me.lblMax.Location = New System.Drawing.Point(444, 266)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(6, 13)
        Me.lblMax.TabIndex = 9
        Me.lblMax.Text = "0"
        Me.lblMax.Visible = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "C:\"
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 139)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Aktueller Benutzername:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 165)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Neuer Benutzername:"
        '
        'txtOldValue
        '
        Me.txtOldValue.Location = New System.Drawing.Point(139, 136)
        Me.txtOldValue.Name = "txtOldValue"
        Me.txtOldValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOldValue.Properties.Sorted = True
        Me.txtOldValue.Size = New System.Drawing.Size(301, 20)
        Me.txtOldValue.TabIndex = 2
        '
        'cmdFolderTaskAll
        '
        Me.cmdFolderTaskAll.Location = New System.Drawing.Point(139, 226)
        Me.cmdFolderTaskAll.Name = "cmdFolderTaskAll"
        Me.cmdFolderTaskAll.Size = New System.Drawing.Size(301, 23)
        Me.cmdFolderTaskAll.TabIndex = 12
        Me.cmdFolderTaskAll.Text = "Alle Elemente ALLER Vorgangsordner ändern"
        Me.cmdFolderTaskAll.ToolTip = "Bei alle Vorgängen Zuständigkeit ändern"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 299)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "Ordner:"
        '
        'LabelControlFolderPath
        '
        Me.LabelControlFolderPath.Location = New System.Drawing.Point(56, 299)
        Me.LabelControlFolderPath.Name = "LabelControlFolderPath"
        Me.LabelControlFolderPath.Size = New System.Drawing.Size(22, 13)
        Me.LabelControlFolderPath.TabIndex = 14
        Me.LabelControlFolderPath.Text = "Pfad"
        '
        'txtNewValue
        '
        Me.txtNewValue.Location = New System.Drawing.Point(139, 162)
        Me.txtNewValue.Name = "txtNewValue"
        Me.txtNewValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtNewValue.Properties.Sorted = True
        Me.txtNewValue.Size = New System.Drawing.Size(301, 20)
        Me.txtNewValue.TabIndex = 6
        '
        'frmChangeOIUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(546, 324)
        Me.Controls.Add(Me.LabelControlFolderPath)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.cmdFolderTaskAll)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lblMax)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.lblHinweise)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.cmdFolderTask)
        Me.Controls.Add(Me.txtOldValue)
        Me.Controls.Add(Me.txtNewValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeOIUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Infodesk - Benutzernamen ändern"
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents cmdFolderTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblHinweise As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMax As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOldValue As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdFolderTaskAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControlFolderPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNewValue As DevExpress.XtraEditors.ComboBoxEdit
End Class
End Namespace
