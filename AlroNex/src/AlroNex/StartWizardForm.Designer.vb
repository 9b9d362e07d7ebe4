Namespace AlroNex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StartWizardForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartWizardForm))
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.WelcomeWizardPage1 = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.raUpdate = New DevExpress.XtraEditors.CheckEdit()
        Me.raConfig = New DevExpress.XtraEditors.CheckEdit()
        Me.raComplete = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.WizardPageInstallOIDaten = New DevExpress.XtraWizard.WizardPage()
        Me.MarqueeProgressBarControl1 = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPath = New DevExpress.XtraEditors.TextEdit()
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.WizardPageFinish = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.InfoControl1 = New AlroNex.InfoControl()
        Me.WizardPageLog = New DevExpress.XtraWizard.WizardPage()
        Me.txtLog = New DevExpress.XtraEditors.MemoEdit()
        Me.WizardPageInstallOL = New DevExpress.XtraWizard.WizardPage()
        Me.raPST = New DevExpress.XtraEditors.CheckEdit()
        Me.raFolderSelect = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.WelcomeWizardPage1.SuspendLayout()
        CType(Me.raUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.raConfig.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.raComplete.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageInstallOIDaten.SuspendLayout()
        CType(Me.MarqueeProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageFinish.SuspendLayout()
        Me.WizardPageLog.SuspendLayout()
        CType(Me.txtLog.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardPageInstallOL.SuspendLayout()
        CType(Me.raPST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.raFolderSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.WelcomeWizardPage1)
        Me.WizardControl1.Controls.Add(Me.WizardPageInstallOIDaten)
        Me.WizardControl1.Controls.Add(Me.WizardPageFinish)
        Me.WizardControl1.Controls.Add(Me.WizardPageLog)
        Me.WizardControl1.Controls.Add(Me.WizardPageInstallOL)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.Image = CType(resources.GetObject("WizardControl1.Image"), System.Drawing.Image)
        Me.WizardControl1.Location = New System.Drawing.Point(0, 0)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.NavigationMode = DevExpress.XtraWizard.NavigationMode.Stacked
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage1, Me.WizardPageInstallOIDaten, Me.WizardPageLog, Me.WizardPageInstallOL, Me.WizardPageFinish})
        Me.WizardControl1.ShowHeaderImage = True
        Me.WizardControl1.Size = New System.Drawing.Size(679, 525)
        Me.WizardControl1.Text = "Outlook Infodesk Installations-Assistent"
        Me.WizardControl1.UseAcceptButton = False
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WelcomeWizardPage1
        '
        Me.WelcomeWizardPage1.AllowCancel = False
        Me.WelcomeWizardPage1.AllowNext = False
        Me.WelcomeWizardPage1.Controls.Add(Me.raUpdate)
        Me.WelcomeWizardPage1.Controls.Add(Me.raConfig)
        Me.WelcomeWizardPage1.Controls.Add(Me.raComplete)
        Me.WelcomeWizardPage1.Controls.Add(Me.LabelControl1)
        Me.WelcomeWizardPage1.Name = "WelcomeWizardPage1"
        Me.WelcomeWizardPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.WelcomeWizardPage1.Size = New System.Drawing.Size(619, 357)
        Me.WelcomeWizardPage1.Text = "Willkommen zum Installations-Assistenten von Outlook Infodesk"
        '
        'raUpdate
        '
        Me.raUpdate.Location = New System.Drawing.Point(6, 181)
        Me.raUpdate.Name = "raUpdate"
        Me.raUpdate.Properties.Appearance.Options.UseTextOptions = True
        Me.raUpdate.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.raUpdate.Properties.Caption = "Upgrade einer früheren Version auf Version 8"
        Me.raUpdate.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.raUpdate.Properties.RadioGroupIndex = 1
        Me.raUpdate.Size = New System.Drawing.Size(286, 19)
        Me.raUpdate.TabIndex = 3
        Me.raUpdate.TabStop = False
        Me.raUpdate.Visible = False
        '
        'raConfig
        '
        Me.raConfig.Location = New System.Drawing.Point(6, 113)
        Me.raConfig.Name = "raConfig"
        Me.raConfig.Properties.Appearance.Options.UseTextOptions = True
        Me.raConfig.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.raConfig.Properties.Caption = "Bestehende Netzwerk-Installation von Outlook Infodesk"
        Me.raConfig.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.raConfig.Properties.RadioGroupIndex = 1
        Me.raConfig.Size = New System.Drawing.Size(453, 19)
        Me.raConfig.TabIndex = 2
        Me.raConfig.TabStop = False
        '
        'raComplete
        '
        Me.raComplete.Location = New System.Drawing.Point(6, 44)
        Me.raComplete.Name = "raComplete"
        Me.raComplete.Properties.Appearance.Options.UseTextOptions = True
        Me.raComplete.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.raComplete.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.raComplete.Properties.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.raComplete.Properties.Caption = "Neu-Installation (Es werden die Outlook Infodesk-Daten installiert und die Outloo" &
    "k Infodesk-Ordner konfiguriert, wenn vorher noch kein Outlook Infodesk in Ihrem" &
    " Netzwerk installiert war)"
        Me.raComplete.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.raComplete.Properties.RadioGroupIndex = 1
        Me.raComplete.Size = New System.Drawing.Size(500, 30)
        Me.raComplete.TabIndex = 1
        Me.raComplete.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl1.Size = New System.Drawing.Size(613, 23)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Bitte wählen Sie die Art der Installation:"
        '
        'WizardPageInstallOIDaten
        '
        Me.WizardPageInstallOIDaten.AllowCancel = False
        Me.WizardPageInstallOIDaten.Controls.Add(Me.MarqueeProgressBarControl1)
        Me.WizardPageInstallOIDaten.Controls.Add(Me.LabelControl2)
        Me.WizardPageInstallOIDaten.Controls.Add(Me.txtPath)
        Me.WizardPageInstallOIDaten.Controls.Add(Me.cmdSearch)
        Me.WizardPageInstallOIDaten.Name = "WizardPageInstallOIDaten"
        Me.WizardPageInstallOIDaten.Padding = New System.Windows.Forms.Padding(3)
        Me.WizardPageInstallOIDaten.Size = New System.Drawing.Size(619, 357)
        Me.WizardPageInstallOIDaten.Text = "Installation Outlook Infodesk Daten"
        '
        'MarqueeProgressBarControl1
        '
        Me.MarqueeProgressBarControl1.EditValue = "Outlook Infodesk Daten werden entpackt..."
        Me.MarqueeProgressBarControl1.Location = New System.Drawing.Point(90, 96)
        Me.MarqueeProgressBarControl1.Name = "MarqueeProgressBarControl1"
        Me.MarqueeProgressBarControl1.Properties.ShowTitle = True
        Me.MarqueeProgressBarControl1.Size = New System.Drawing.Size(379, 18)
        Me.MarqueeProgressBarControl1.TabIndex = 3
        Me.MarqueeProgressBarControl1.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl2.Size = New System.Drawing.Size(613, 23)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Wohin sollen die Outlook Infodesk Daten installiert werden?"
        '
        'txtPath
        '
        Me.txtPath.EditValue = "C:\Infodesk"
        Me.txtPath.Location = New System.Drawing.Point(90, 53)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(379, 20)
        Me.txtPath.TabIndex = 1
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(10, 50)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(74, 23)
        Me.cmdSearch.TabIndex = 0
        Me.cmdSearch.Text = "Durchsuchen"
        '
        'WizardPageFinish
        '
        Me.WizardPageFinish.AllowBack = False
        Me.WizardPageFinish.AllowCancel = False
        Me.WizardPageFinish.Controls.Add(Me.InfoControl1)
        Me.WizardPageFinish.Name = "WizardPageFinish"
        Me.WizardPageFinish.Padding = New System.Windows.Forms.Padding(3)
        Me.WizardPageFinish.Size = New System.Drawing.Size(619, 357)
        Me.WizardPageFinish.Text = ""
        '
        'InfoControl1
        '
        Me.InfoControl1.BtnAnfrageVisible = False
        Me.InfoControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InfoControl1.Location = New System.Drawing.Point(3, 3)
        Me.InfoControl1.Name = "InfoControl1"
        Me.InfoControl1.Size = New System.Drawing.Size(613, 351)
        Me.InfoControl1.TabIndex = 0
        Me.InfoControl1.TextLabel = resources.GetString("InfoControl1.TextLabel")
        '
        'WizardPageLog
        '
        Me.WizardPageLog.AllowCancel = False
        Me.WizardPageLog.Controls.Add(Me.txtLog)
        Me.WizardPageLog.Name = "WizardPageLog"
        Me.WizardPageLog.Size = New System.Drawing.Size(619, 357)
        Me.WizardPageLog.Text = "Installation wird ausgeführt..."
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Location = New System.Drawing.Point(0, 0)
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Properties.ReadOnly = True
        Me.txtLog.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(619, 357)
        Me.txtLog.TabIndex = 0
        '
        'WizardPageInstallOL
        '
        Me.WizardPageInstallOL.AllowCancel = False
        Me.WizardPageInstallOL.Controls.Add(Me.raPST)
        Me.WizardPageInstallOL.Controls.Add(Me.raFolderSelect)
        Me.WizardPageInstallOL.Controls.Add(Me.LabelControl3)
        Me.WizardPageInstallOL.Name = "WizardPageInstallOL"
        Me.WizardPageInstallOL.Padding = New System.Windows.Forms.Padding(3)
        Me.WizardPageInstallOL.Size = New System.Drawing.Size(619, 357)
        Me.WizardPageInstallOL.Text = "Installation Outlook-Ordner"
        '
        'raPST
        '
        Me.raPST.Location = New System.Drawing.Point(6, 127)
        Me.raPST.Name = "raPST"
        Me.raPST.Properties.Appearance.Options.UseTextOptions = True
        Me.raPST.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.raPST.Properties.Caption = "Outlook Infodesk soll die Standardordner Aufgaben, Konakte und Kalender verwenden" &
    " (z.B. als Einzelplatz- Lösung)"
        Me.raPST.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.raPST.Properties.RadioGroupIndex = 1
        Me.raPST.Size = New System.Drawing.Size(448, 30)
        Me.raPST.TabIndex = 8
        Me.raPST.TabStop = False
        '
        'raFolderSelect
        '
        Me.raFolderSelect.Location = New System.Drawing.Point(6, 62)
        Me.raFolderSelect.Name = "raFolderSelect"
        Me.raFolderSelect.Properties.Appearance.Options.UseTextOptions = True
        Me.raFolderSelect.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.raFolderSelect.Properties.Caption = "Die Outlook Infodesk-Ordner sollen in einen beliebigen Outlook-Ordner kopiert we" &
    "rden (z.B. in einen öffentlichen Ordner)"
        Me.raFolderSelect.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.raFolderSelect.Properties.RadioGroupIndex = 1
        Me.raFolderSelect.Size = New System.Drawing.Size(438, 30)
        Me.raFolderSelect.TabIndex = 7
        Me.raFolderSelect.TabStop = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl3.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl3.Size = New System.Drawing.Size(613, 23)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Wie möchten Sie Outlook Infodesk nutzen?"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Outlook Infodesk Config.xml"
        Me.OpenFileDialog1.Filter = "Outlook Infodesk Config.xml|*.xml|Alle Dateien|*.*"
        Me.OpenFileDialog1.Title = "Bitte geben Sie den Pfad der Outlook Infodesk Config.xml"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Wohin sollen die Outlook Infodesk Daten installiert werden?"
        Me.FolderBrowserDialog1.SelectedPath = "C:\"
        '
        'StartWizardForm
        '
        Me.Appearance.Options.UseTextOptions = True
        Me.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 525)
        Me.ControlBox = False
        Me.Controls.Add(Me.WizardControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StartWizardForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outlook Infodesk - Installations-Assistent"
        Me.TopMost = True
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.WelcomeWizardPage1.ResumeLayout(False)
        CType(Me.raUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.raConfig.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.raComplete.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageInstallOIDaten.ResumeLayout(False)
        CType(Me.MarqueeProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageFinish.ResumeLayout(False)
        Me.WizardPageLog.ResumeLayout(False)
        CType(Me.txtLog.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardPageInstallOL.ResumeLayout(False)
        CType(Me.raPST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.raFolderSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WelcomeWizardPage1 As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents WizardPageInstallOIDaten As DevExpress.XtraWizard.WizardPage
    Friend WithEvents WizardPageFinish As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents raUpdate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents raConfig As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents raComplete As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtPath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MarqueeProgressBarControl1 As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents WizardPageLog As DevExpress.XtraWizard.WizardPage
    Friend WithEvents txtLog As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents WizardPageInstallOL As DevExpress.XtraWizard.WizardPage
    Friend WithEvents raPST As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents raFolderSelect As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents InfoControl1 As InfoControl
End Class
End Namespace
