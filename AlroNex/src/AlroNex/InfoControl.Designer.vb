Namespace AlroNex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoControl
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LastNameLabel As System.Windows.Forms.Label
        Dim FirstNameLabel As System.Windows.Forms.Label
        Dim TitleLabel As System.Windows.Forms.Label
        Dim CompanyNameLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfoControl))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LastNameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.FirstNameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TitleComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CompanyNameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TelefonTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TimeEdit1 = New DevExpress.XtraEditors.TimeEdit()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.cmdSend = New DevExpress.XtraEditors.SimpleButton()
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.NotizMemoEdit = New DevExpress.XtraEditors.MemoEdit()
        Me.chkNewsletter = New System.Windows.Forms.CheckBox()
        Me.ComboBoxEditFoundVia = New DevExpress.XtraEditors.ComboBoxEdit()
        LastNameLabel = New System.Windows.Forms.Label()
        FirstNameLabel = New System.Windows.Forms.Label()
        TitleLabel = New System.Windows.Forms.Label()
        CompanyNameLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        CType(Me.LastNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CompanyNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TelefonTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotizMemoEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEditFoundVia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LastNameLabel
        '
        LastNameLabel.AutoSize = True
        LastNameLabel.Location = New System.Drawing.Point(25, 163)
        LastNameLabel.Name = "LastNameLabel"
        LastNameLabel.Size = New System.Drawing.Size(67, 13)
        LastNameLabel.TabIndex = 18
        LastNameLabel.Text = "Nachname:*"
        '
        'FirstNameLabel
        '
        FirstNameLabel.AutoSize = True
        FirstNameLabel.Location = New System.Drawing.Point(39, 136)
        FirstNameLabel.Name = "FirstNameLabel"
        FirstNameLabel.Size = New System.Drawing.Size(53, 13)
        FirstNameLabel.TabIndex = 17
        FirstNameLabel.Text = "Vorname:"
        '
        'TitleLabel
        '
        TitleLabel.AutoSize = True
        TitleLabel.Location = New System.Drawing.Point(40, 110)
        TitleLabel.Name = "TitleLabel"
        TitleLabel.Size = New System.Drawing.Size(52, 13)
        TitleLabel.TabIndex = 13
        TitleLabel.Text = "Anrede:*"
        '
        'CompanyNameLabel
        '
        CompanyNameLabel.AutoSize = True
        CompanyNameLabel.Location = New System.Drawing.Point(55, 189)
        CompanyNameLabel.Name = "CompanyNameLabel"
        CompanyNameLabel.Size = New System.Drawing.Size(37, 13)
        CompanyNameLabel.TabIndex = 20
        CompanyNameLabel.Text = "Firma:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(39, 215)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(53, 13)
        Label1.TabIndex = 22
        Label1.Text = "Telefon:*"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(30, 273)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(43, 13)
        Label2.TabIndex = 26
        Label2.Text = "Termin:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(258, 114)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(77, 13)
        Label3.TabIndex = 29
        Label3.Text = "Anmerkungen:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(3, 241)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(89, 13)
        Label4.TabIndex = 31
        Label4.Text = "Gefunden über:*"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(2)
        Me.LabelControl1.Size = New System.Drawing.Size(500, 95)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = resources.GetString("LabelControl1.Text")
        '
        'LastNameTextEdit
        '
        Me.LastNameTextEdit.Location = New System.Drawing.Point(98, 160)
        Me.LastNameTextEdit.Name = "LastNameTextEdit"
        Me.LastNameTextEdit.Size = New System.Drawing.Size(153, 20)
        Me.LastNameTextEdit.TabIndex = 2
        '
        'FirstNameTextEdit
        '
        Me.FirstNameTextEdit.Location = New System.Drawing.Point(98, 133)
        Me.FirstNameTextEdit.Name = "FirstNameTextEdit"
        Me.FirstNameTextEdit.Size = New System.Drawing.Size(153, 20)
        Me.FirstNameTextEdit.TabIndex = 1
        '
        'TitleComboBoxEdit
        '
        Me.TitleComboBoxEdit.EditValue = ""
        Me.TitleComboBoxEdit.Location = New System.Drawing.Point(98, 107)
        Me.TitleComboBoxEdit.Name = "TitleComboBoxEdit"
        Me.TitleComboBoxEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TitleComboBoxEdit.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TitleComboBoxEdit.Properties.Items.AddRange(New Object() {"Herr", "Frau"})
        Me.TitleComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.TitleComboBoxEdit.Size = New System.Drawing.Size(77, 20)
        Me.TitleComboBoxEdit.TabIndex = 0
        Me.TitleComboBoxEdit.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'CompanyNameTextEdit
        '
        Me.CompanyNameTextEdit.Location = New System.Drawing.Point(98, 186)
        Me.CompanyNameTextEdit.Name = "CompanyNameTextEdit"
        Me.CompanyNameTextEdit.Size = New System.Drawing.Size(153, 20)
        Me.CompanyNameTextEdit.TabIndex = 3
        '
        'TelefonTextEdit
        '
        Me.TelefonTextEdit.Location = New System.Drawing.Point(98, 212)
        Me.TelefonTextEdit.Name = "TelefonTextEdit"
        Me.TelefonTextEdit.Size = New System.Drawing.Size(153, 20)
        Me.TelefonTextEdit.TabIndex = 4
        '
        'TimeEdit1
        '
        Me.TimeEdit1.EditValue = New Date(2009, 5, 20, 10, 0, 0, 0)
        Me.TimeEdit1.Location = New System.Drawing.Point(196, 270)
        Me.TimeEdit1.Name = "TimeEdit1"
        Me.TimeEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit1.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit1.Size = New System.Drawing.Size(55, 20)
        Me.TimeEdit1.TabIndex = 7
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(98, 270)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.DateEdit1.Properties.Appearance.Options.UseFont = True
        Me.DateEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Properties.NullText = "vorschlagen"
        Me.DateEdit1.Size = New System.Drawing.Size(92, 20)
        Me.DateEdit1.TabIndex = 6
        Me.DateEdit1.ToolTip = "Schlagen Sie hier einen Termin für eine Online Demo vor."
        Me.DateEdit1.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.Appearance.Options.UseFont = True
        Me.cmdSend.Location = New System.Drawing.Point(384, 268)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(103, 23)
        Me.cmdSend.TabIndex = 10
        Me.cmdSend.Text = "Anfrage senden"
        Me.cmdSend.Visible = False
        '
        'NotizMemoEdit
        '
        Me.NotizMemoEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NotizMemoEdit.Location = New System.Drawing.Point(261, 133)
        Me.NotizMemoEdit.Name = "NotizMemoEdit"
        Me.NotizMemoEdit.Size = New System.Drawing.Size(226, 99)
        Me.NotizMemoEdit.TabIndex = 8
        '
        'chkNewsletter
        '
        Me.chkNewsletter.AutoSize = True
        Me.chkNewsletter.Location = New System.Drawing.Point(86, 302)
        Me.chkNewsletter.Name = "chkNewsletter"
        Me.chkNewsletter.Size = New System.Drawing.Size(393, 17)
        Me.chkNewsletter.TabIndex = 9
        Me.chkNewsletter.Text = "Newsletter (erscheint ca. 4 x pro Jahr und kann jederzeit abbestellt werden)"
        Me.chkNewsletter.UseVisualStyleBackColor = True
        '
        'ComboBoxEditFoundVia
        '
        Me.ComboBoxEditFoundVia.EditValue = ""
        Me.ComboBoxEditFoundVia.Location = New System.Drawing.Point(98, 238)
        Me.ComboBoxEditFoundVia.Name = "ComboBoxEditFoundVia"
        Me.ComboBoxEditFoundVia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEditFoundVia.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.ComboBoxEditFoundVia.Properties.Items.AddRange(New Object() {"Suchmaschine (Google, Bing, ...)", "Softwareportal (Heise, Chip, PinPoint, ...)", "Sonstige Internetseite", "Weiterempfehlung", "Messeauftritt Nordwind Werkstatt", "Ich möchte keine Angabe dazu machen"})
        Me.ComboBoxEditFoundVia.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEditFoundVia.Size = New System.Drawing.Size(153, 20)
        Me.ComboBoxEditFoundVia.TabIndex = 5
        Me.ComboBoxEditFoundVia.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'InfoControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.ComboBoxEditFoundVia)
        Me.Controls.Add(Me.chkNewsletter)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.NotizMemoEdit)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.TimeEdit1)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.TelefonTextEdit)
        Me.Controls.Add(CompanyNameLabel)
        Me.Controls.Add(Me.CompanyNameTextEdit)
        Me.Controls.Add(LastNameLabel)
        Me.Controls.Add(Me.LastNameTextEdit)
        Me.Controls.Add(FirstNameLabel)
        Me.Controls.Add(Me.FirstNameTextEdit)
        Me.Controls.Add(TitleLabel)
        Me.Controls.Add(Me.TitleComboBoxEdit)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "InfoControl"
        Me.Size = New System.Drawing.Size(500, 336)
        CType(Me.LastNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleComboBoxEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CompanyNameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TelefonTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotizMemoEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEditFoundVia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LastNameTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FirstNameTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TitleComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CompanyNameTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TelefonTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TimeEdit1 As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmdSend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents NotizMemoEdit As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents chkNewsletter As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxEditFoundVia As DevExpress.XtraEditors.ComboBoxEdit

End Class
End Namespace
