Namespace OISetup
Partial Friend Class frm_setup
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form Designer generierter Code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_setup))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_LänderVorwahl = New System.Windows.Forms.TextBox
        Me.Check_KlammernVorwahl = New System.Windows.Forms.CheckBox
        Me.txt_Vorwahl = New System.Windows.Forms.TextBox
        Me._Frame_9 = New System.Windows.Forms.GroupBox
        Me.cbo_Erinnerung = New System.Windows.Forms.ComboBox
        Me.cbo_VerteilerExtern = New System.Windows.Forms.ComboBox
        Me.cbo_VerteilerIntern = New System.Windows.Forms.ComboBox
        Me._Label_24 = New System.Windows.Forms.Label
        Me._Label_23 = New System.Windows.Forms.Label
        Me._Label_22 = New System.Windows.Forms.Label
        Me.Check_VorgangZustaendignotizSenden = New System.Windows.Forms.CheckBox
        Me._opt_TerminOrdner_2 = New System.Windows.Forms.RadioButton
        Me._opt_TerminOrdner_1 = New System.Windows.Forms.RadioButton
        Me._opt_TerminOrdner_0 = New System.Windows.Forms.RadioButton
        Me.txt_SupportMailadresse = New System.Windows.Forms.TextBox
        Me.Check_BetreffEMailKurzform = New System.Windows.Forms.CheckBox
        Me.Check_ErledigungsnotizSenden = New System.Windows.Forms.CheckBox
        Me.Check_Index1istKategorie = New System.Windows.Forms.CheckBox
        Me.Check_IndexistFirmenname = New System.Windows.Forms.CheckBox
        Me._Frame_6 = New System.Windows.Forms.GroupBox
        Me._txt_AdrUser_4 = New System.Windows.Forms.TextBox
        Me._txt_AdrUser_3 = New System.Windows.Forms.TextBox
        Me._txt_AdrUser_2 = New System.Windows.Forms.TextBox
        Me._txt_AdrUser_1 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_7 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_7 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_6 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_6 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_8 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_8 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_5 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_5 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_3 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_3 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_2 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_2 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_4 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_4 = New System.Windows.Forms.TextBox
        Me._Check_AdrFeldBez_1 = New System.Windows.Forms.CheckBox
        Me._txt_AdrFeldBez_1 = New System.Windows.Forms.TextBox
        Me._Label_17 = New System.Windows.Forms.Label
        Me._Label_16 = New System.Windows.Forms.Label
        Me._Label_15 = New System.Windows.Forms.Label
        Me._Label_14 = New System.Windows.Forms.Label
        Me._Frame_4 = New System.Windows.Forms.GroupBox
        Me._Frame_5 = New System.Windows.Forms.GroupBox
        Me._txt_FeldbezeichnerVorgang_0 = New System.Windows.Forms.TextBox
        Me._txt_FeldbezeichnerVorgang_1 = New System.Windows.Forms.TextBox
        Me._txt_FeldbezeichnerVorgang_2 = New System.Windows.Forms.TextBox
        Me._txt_FeldbezeichnerVorgang_3 = New System.Windows.Forms.TextBox
        Me._txt_FeldbezeichnerVorgang_4 = New System.Windows.Forms.TextBox
        Me._txt_FeldbezeichnerVorgang_5 = New System.Windows.Forms.TextBox
        Me._txt_FeldbezeichnerVorgang_6 = New System.Windows.Forms.TextBox
        Me.Check_FeldbezeichnerVorgangPruefen = New System.Windows.Forms.CheckBox
        Me._Label_7 = New System.Windows.Forms.Label
        Me._Label_8 = New System.Windows.Forms.Label
        Me._Label_9 = New System.Windows.Forms.Label
        Me._Label_10 = New System.Windows.Forms.Label
        Me._Label_11 = New System.Windows.Forms.Label
        Me._Label_12 = New System.Windows.Forms.Label
        Me._Label_13 = New System.Windows.Forms.Label
        Me.txt_TemplatePath = New System.Windows.Forms.TextBox
        Me.cmd_vorlagen = New System.Windows.Forms.Button
        Me.cmd_stammdaten = New System.Windows.Forms.Button
        Me.txt_ConnectionString = New System.Windows.Forms.TextBox
        Me._Check_index_1 = New System.Windows.Forms.CheckBox
        Me._Check_index_2 = New System.Windows.Forms.CheckBox
        Me._Check_index_3 = New System.Windows.Forms.CheckBox
        Me._Check_index_4 = New System.Windows.Forms.CheckBox
        Me._Check_index_6 = New System.Windows.Forms.CheckBox
        Me._Check_index_5 = New System.Windows.Forms.CheckBox
        Me.txt_Root_Dokumente = New System.Windows.Forms.TextBox
        Me.cmd_dokumente = New System.Windows.Forms.Button
        Me.lbl_dokuPfad = New System.Windows.Forms.Label
        Me._Frame_3 = New System.Windows.Forms.GroupBox
        Me.txt_TerminOrdner = New System.Windows.Forms.TextBox
        Me.txt_VorgangOrdner = New System.Windows.Forms.TextBox
        Me.cmd_terminOrdner = New System.Windows.Forms.Button
        Me.cmd_vorgOrdner = New System.Windows.Forms.Button
        Me.cmd_adrOrdner = New System.Windows.Forms.Button
        Me.txt_AdressOrdner = New System.Windows.Forms.TextBox
        Me.Check_ExchangeServer = New System.Windows.Forms.CheckBox
        Me.txt_username = New System.Windows.Forms.TextBox
        Me.txt_Lizensname = New System.Windows.Forms.TextBox
        Me.txt_Lizenscode = New System.Windows.Forms.TextBox
        Me.Check_DocPfadeInNotiz = New System.Windows.Forms.CheckBox
        Me.Check_Timer = New System.Windows.Forms.CheckBox
        Me.Check_TimerAuto = New System.Windows.Forms.CheckBox
        Me.Check_NeuerEintragOben = New System.Windows.Forms.CheckBox
        Me.Check_EndeEintrag = New System.Windows.Forms.CheckBox
        Me.txt_StempelDesign = New System.Windows.Forms.TextBox
        Me._Frame_12 = New System.Windows.Forms.GroupBox
        Me.cbo_WVBuchung = New System.Windows.Forms.ComboBox
        Me._Label_30 = New System.Windows.Forms.Label
        Me.Check_WVAuto = New System.Windows.Forms.CheckBox
        Me.Check_WVNotizen = New System.Windows.Forms.CheckBox
        Me.Check_WVGanztaegig = New System.Windows.Forms.CheckBox
        Me._Frame_8 = New System.Windows.Forms.GroupBox
        Me._Label_20 = New System.Windows.Forms.Label
        Me._Label_19 = New System.Windows.Forms.Label
        Me._Frame_7 = New System.Windows.Forms.GroupBox
        Me.numUDIndexistFirmenname = New System.Windows.Forms.NumericUpDown
        Me._Label_18 = New System.Windows.Forms.Label
        Me._Frame_1 = New System.Windows.Forms.GroupBox
        Me._Label_2 = New System.Windows.Forms.Label
        Me._Label_1 = New System.Windows.Forms.Label
        Me._Label_0 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Check_AdrFeldBez = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Check_index = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Frame = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Label = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.opt_TerminOrdner = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txt_AdrFeldBez = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt_AdrUser = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txt_FeldbezeichnerVorgang = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me._Frame_10 = New System.Windows.Forms.GroupBox
        Me.cmd_stempelVorschau = New System.Windows.Forms.Button
        Me.Check_KurzForm = New System.Windows.Forms.CheckBox
        Me._Label_21 = New System.Windows.Forms.Label
        Me._Frame_11 = New System.Windows.Forms.GroupBox
        Me._Frame_9.SuspendLayout()
        Me._Frame_6.SuspendLayout()
        Me._Frame_4.SuspendLayout()
        Me._Frame_5.SuspendLayout()
        Me._Frame_3.SuspendLayout()
        Me._Frame_12.SuspendLayout()
        Me._Frame_8.SuspendLayout()
        Me._Frame_7.SuspendLayout()
        CType(Me.numUDIndexistFirmenname, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame_1.SuspendLayout()
        CType(Me.Check_AdrFeldBez, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Check_index, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opt_TerminOrdner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_AdrFeldBez, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_AdrUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_FeldbezeichnerVorgang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame_10.SuspendLayout()
        Me._Frame_11.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_LänderVorwahl
        '
        Me.txt_LänderVorwahl.AcceptsReturn = True
        Me.txt_LänderVorwahl.AutoSize = False
        Me.txt_LänderVorwahl.BackColor = System.Drawing.SystemColors.Window
        Me.txt_LänderVorwahl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_LänderVorwahl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_LänderVorwahl.Location = New System.Drawing.Point(220, 24)
        Me.txt_LänderVorwahl.MaxLength = 0
        Me.txt_LänderVorwahl.Name = "txt_LänderVorwahl"
        Me.txt_LänderVorwahl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_LänderVorwahl.Size = New System.Drawing.Size(69, 21)
        Me.txt_LänderVorwahl.TabIndex = 111
        Me.txt_LänderVorwahl.Text = "+"
        Me.ToolTip1.SetToolTip(Me.txt_LänderVorwahl, "Hier wird die Ländervorwahl eingetragen (für Deutschland +49)")
        '
        'Check_KlammernVorwahl
        '
        Me.Check_KlammernVorwahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_KlammernVorwahl.Checked = True
        Me.Check_KlammernVorwahl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_KlammernVorwahl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_KlammernVorwahl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_KlammernVorwahl.Location = New System.Drawing.Point(20, 60)
        Me.Check_KlammernVorwahl.Name = "Check_KlammernVorwahl"
        Me.Check_KlammernVorwahl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_KlammernVorwahl.Size = New System.Drawing.Size(140, 17)
        Me.Check_KlammernVorwahl.TabIndex = 112
        Me.Check_KlammernVorwahl.Text = "Klammern um Vorwahl"
        Me.ToolTip1.SetToolTip(Me.Check_KlammernVorwahl, "Die Vorwahl wird in Klammern gesetzt")
        '
        'txt_Vorwahl
        '
        Me.txt_Vorwahl.AcceptsReturn = True
        Me.txt_Vorwahl.AutoSize = False
        Me.txt_Vorwahl.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Vorwahl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Vorwahl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Vorwahl.Location = New System.Drawing.Point(60, 24)
        Me.txt_Vorwahl.MaxLength = 0
        Me.txt_Vorwahl.Name = "txt_Vorwahl"
        Me.txt_Vorwahl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Vorwahl.Size = New System.Drawing.Size(69, 21)
        Me.txt_Vorwahl.TabIndex = 110
        Me.txt_Vorwahl.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_Vorwahl, "Hier wird die Vorwahl ihres Standortes eingetragen")
        '
        'Frame_9
        '
        Me._Frame_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_9.Controls.Add(Me.cbo_Erinnerung)
        Me._Frame_9.Controls.Add(Me.cbo_VerteilerExtern)
        Me._Frame_9.Controls.Add(Me.cbo_VerteilerIntern)
        Me._Frame_9.Controls.Add(Me._Label_24)
        Me._Frame_9.Controls.Add(Me._Label_23)
        Me._Frame_9.Controls.Add(Me._Label_22)
        Me._Frame_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_9, CType(9, Short))
        Me._Frame_9.Location = New System.Drawing.Point(652, 536)
        Me._Frame_9.Name = "_Frame_9"
        Me._Frame_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_9.Size = New System.Drawing.Size(340, 72)
        Me._Frame_9.TabIndex = 47
        Me._Frame_9.TabStop = False
        Me._Frame_9.Text = "FeldaktivierungVorgang"
        Me.ToolTip1.SetToolTip(Me._Frame_9, "Aktivierung/Deaktivierung der Felder")
        '
        'cbo_Erinnerung
        '
        Me.cbo_Erinnerung.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Erinnerung.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Erinnerung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_Erinnerung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Erinnerung.Items.AddRange(New Object() {"Ja", "Nein", "Unsichtbar"})
        Me.cbo_Erinnerung.Location = New System.Drawing.Point(224, 36)
        Me.cbo_Erinnerung.Name = "cbo_Erinnerung"
        Me.cbo_Erinnerung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Erinnerung.Size = New System.Drawing.Size(85, 21)
        Me.cbo_Erinnerung.TabIndex = 102
        '
        'cbo_VerteilerExtern
        '
        Me.cbo_VerteilerExtern.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_VerteilerExtern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_VerteilerExtern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_VerteilerExtern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_VerteilerExtern.Items.AddRange(New Object() {"Ja", "Nein", "Unsichtbar"})
        Me.cbo_VerteilerExtern.Location = New System.Drawing.Point(124, 36)
        Me.cbo_VerteilerExtern.Name = "cbo_VerteilerExtern"
        Me.cbo_VerteilerExtern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_VerteilerExtern.Size = New System.Drawing.Size(85, 21)
        Me.cbo_VerteilerExtern.TabIndex = 101
        '
        'cbo_VerteilerIntern
        '
        Me.cbo_VerteilerIntern.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_VerteilerIntern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_VerteilerIntern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_VerteilerIntern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_VerteilerIntern.Items.AddRange(New Object() {"Ja", "Nein", "Unsichtbar"})
        Me.cbo_VerteilerIntern.Location = New System.Drawing.Point(24, 36)
        Me.cbo_VerteilerIntern.Name = "cbo_VerteilerIntern"
        Me.cbo_VerteilerIntern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_VerteilerIntern.Size = New System.Drawing.Size(85, 21)
        Me.cbo_VerteilerIntern.TabIndex = 100
        '
        'Label_24
        '
        Me._Label_24.AutoSize = True
        Me._Label_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_24, CType(24, Short))
        Me._Label_24.Location = New System.Drawing.Point(224, 20)
        Me._Label_24.Name = "_Label_24"
        Me._Label_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_24.Size = New System.Drawing.Size(63, 16)
        Me._Label_24.TabIndex = 62
        Me._Label_24.Text = "Erinnerung:"
        '
        'Label_23
        '
        Me._Label_23.AutoSize = True
        Me._Label_23.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_23, CType(23, Short))
        Me._Label_23.Location = New System.Drawing.Point(124, 20)
        Me._Label_23.Name = "_Label_23"
        Me._Label_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_23.Size = New System.Drawing.Size(85, 16)
        Me._Label_23.TabIndex = 61
        Me._Label_23.Text = "Verteiler Extern:"
        '
        'Label_22
        '
        Me._Label_22.AutoSize = True
        Me._Label_22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_22, CType(22, Short))
        Me._Label_22.Location = New System.Drawing.Point(24, 20)
        Me._Label_22.Name = "_Label_22"
        Me._Label_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_22.Size = New System.Drawing.Size(82, 16)
        Me._Label_22.TabIndex = 60
        Me._Label_22.Text = "Verteiler Intern:"
        '
        'Check_VorgangZustaendignotizSenden
        '
        Me.Check_VorgangZustaendignotizSenden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_VorgangZustaendignotizSenden.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_VorgangZustaendignotizSenden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_VorgangZustaendignotizSenden.Location = New System.Drawing.Point(192, 36)
        Me.Check_VorgangZustaendignotizSenden.Name = "Check_VorgangZustaendignotizSenden"
        Me.Check_VorgangZustaendignotizSenden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_VorgangZustaendignotizSenden.Size = New System.Drawing.Size(244, 17)
        Me.Check_VorgangZustaendignotizSenden.TabIndex = 35
        Me.Check_VorgangZustaendignotizSenden.Text = "Vorgang zuständige Person Notiz senden"
        Me.ToolTip1.SetToolTip(Me.Check_VorgangZustaendignotizSenden, "Automatische E-Mail-Benachrichtigung an neue zuständige Person, wenn zuständige " & _
                "Person den Vorgang weiter gegeben hat")
        '
        'opt_TerminOrdner(2)
        '
        Me._opt_TerminOrdner_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._opt_TerminOrdner_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._opt_TerminOrdner_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_TerminOrdner.SetIndex(Me._opt_TerminOrdner_2, CType(2, Short))
        Me._opt_TerminOrdner_2.Location = New System.Drawing.Point(452, 54)
        Me._opt_TerminOrdner_2.Name = "_opt_TerminOrdner_2"
        Me._opt_TerminOrdner_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opt_TerminOrdner_2.Size = New System.Drawing.Size(145, 29)
        Me._opt_TerminOrdner_2.TabIndex = 52
        Me._opt_TerminOrdner_2.TabStop = True
        Me._opt_TerminOrdner_2.Text = "Zentraler Terminordner mit Unterordnern"
        Me.ToolTip1.SetToolTip(Me._opt_TerminOrdner_2, "Termin wird in einen (neuen) Terminordner (Index1 ist Name des Ordners) eingetrag" & _
                "en")
        '
        'opt_TerminOrdner(1)
        '
        Me._opt_TerminOrdner_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._opt_TerminOrdner_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opt_TerminOrdner_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_TerminOrdner.SetIndex(Me._opt_TerminOrdner_1, CType(1, Short))
        Me._opt_TerminOrdner_1.Location = New System.Drawing.Point(452, 38)
        Me._opt_TerminOrdner_1.Name = "_opt_TerminOrdner_1"
        Me._opt_TerminOrdner_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opt_TerminOrdner_1.Size = New System.Drawing.Size(152, 17)
        Me._opt_TerminOrdner_1.TabIndex = 51
        Me._opt_TerminOrdner_1.TabStop = True
        Me._opt_TerminOrdner_1.Text = "Zentraler Terminordner"
        Me.ToolTip1.SetToolTip(Me._opt_TerminOrdner_1, "Es wird ein zentraler Terminkalender benutzt")
        '
        'opt_TerminOrdner(0)
        '
        Me._opt_TerminOrdner_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._opt_TerminOrdner_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opt_TerminOrdner_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_TerminOrdner.SetIndex(Me._opt_TerminOrdner_0, CType(0, Short))
        Me._opt_TerminOrdner_0.Location = New System.Drawing.Point(452, 18)
        Me._opt_TerminOrdner_0.Name = "_opt_TerminOrdner_0"
        Me._opt_TerminOrdner_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opt_TerminOrdner_0.Size = New System.Drawing.Size(165, 17)
        Me._opt_TerminOrdner_0.TabIndex = 50
        Me._opt_TerminOrdner_0.TabStop = True
        Me._opt_TerminOrdner_0.Text = "Lokaler Terminordner"
        Me.ToolTip1.SetToolTip(Me._opt_TerminOrdner_0, "Es wird nur der lokale Terminordner (Standard Outlook  Kalender) benutzt")
        '
        'txt_SupportMailadresse
        '
        Me.txt_SupportMailadresse.AcceptsReturn = True
        Me.txt_SupportMailadresse.AutoSize = False
        Me.txt_SupportMailadresse.BackColor = System.Drawing.SystemColors.Window
        Me.txt_SupportMailadresse.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_SupportMailadresse.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_SupportMailadresse.Location = New System.Drawing.Point(192, 76)
        Me.txt_SupportMailadresse.MaxLength = 0
        Me.txt_SupportMailadresse.Name = "txt_SupportMailadresse"
        Me.txt_SupportMailadresse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_SupportMailadresse.Size = New System.Drawing.Size(244, 21)
        Me.txt_SupportMailadresse.TabIndex = 59
        Me.txt_SupportMailadresse.Text = "support@helpdesk.example"
        Me.ToolTip1.SetToolTip(Me.txt_SupportMailadresse, "Alternative E-Mail-Supportadresse")
        '
        'Check_BetreffEMailKurzform
        '
        Me.Check_BetreffEMailKurzform.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_BetreffEMailKurzform.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_BetreffEMailKurzform.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_BetreffEMailKurzform.Location = New System.Drawing.Point(20, 54)
        Me.Check_BetreffEMailKurzform.Name = "Check_BetreffEMailKurzform"
        Me.Check_BetreffEMailKurzform.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_BetreffEMailKurzform.Size = New System.Drawing.Size(140, 17)
        Me.Check_BetreffEMailKurzform.TabIndex = 33
        Me.Check_BetreffEMailKurzform.Text = "Betreff EMail Kurzform"
        Me.ToolTip1.SetToolTip(Me.Check_BetreffEMailKurzform, "In E-Mails wird nur der Betreff des Vorgangs als Betreff der Mail verwendet")
        '
        'Check_ErledigungsnotizSenden
        '
        Me.Check_ErledigungsnotizSenden.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_ErledigungsnotizSenden.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_ErledigungsnotizSenden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_ErledigungsnotizSenden.Location = New System.Drawing.Point(192, 18)
        Me.Check_ErledigungsnotizSenden.Name = "Check_ErledigungsnotizSenden"
        Me.Check_ErledigungsnotizSenden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_ErledigungsnotizSenden.Size = New System.Drawing.Size(164, 17)
        Me.Check_ErledigungsnotizSenden.TabIndex = 34
        Me.Check_ErledigungsnotizSenden.Text = "Erledigungsnotiz Senden"
        Me.ToolTip1.SetToolTip(Me.Check_ErledigungsnotizSenden, "Automatische E-Mail-Benachrichtigung an Aufnehmer, wenn zuständige Person den Vo" & _
                "rgang erledigt hat")
        '
        'Check_Index1istKategorie
        '
        Me.Check_Index1istKategorie.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_Index1istKategorie.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_Index1istKategorie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_Index1istKategorie.Location = New System.Drawing.Point(20, 36)
        Me.Check_Index1istKategorie.Name = "Check_Index1istKategorie"
        Me.Check_Index1istKategorie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_Index1istKategorie.Size = New System.Drawing.Size(140, 17)
        Me.Check_Index1istKategorie.TabIndex = 32
        Me.Check_Index1istKategorie.Text = "Index = Kategorien"
        Me.ToolTip1.SetToolTip(Me.Check_Index1istKategorie, "Der Wert der Indexfelder wird als Kategorie übernommen (Hilfreich z.B. bei Synchr" & _
                "onisation mit Organizern, Palm, Pocket-PC etc.)")
        '
        'Check_IndexistFirmenname
        '
        Me.Check_IndexistFirmenname.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_IndexistFirmenname.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_IndexistFirmenname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_IndexistFirmenname.Location = New System.Drawing.Point(20, 18)
        Me.Check_IndexistFirmenname.Name = "Check_IndexistFirmenname"
        Me.Check_IndexistFirmenname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_IndexistFirmenname.Size = New System.Drawing.Size(136, 17)
        Me.Check_IndexistFirmenname.TabIndex = 31
        Me.Check_IndexistFirmenname.Text = "Index ist Firmenname:"
        Me.ToolTip1.SetToolTip(Me.Check_IndexistFirmenname, "Index entspricht Firmenname, Firmenname ist im Formular erforderlich")
        '
        'Frame_6
        '
        Me._Frame_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_6.Controls.Add(Me._txt_AdrUser_4)
        Me._Frame_6.Controls.Add(Me._txt_AdrUser_3)
        Me._Frame_6.Controls.Add(Me._txt_AdrUser_2)
        Me._Frame_6.Controls.Add(Me._txt_AdrUser_1)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_7)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_7)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_6)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_6)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_8)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_8)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_5)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_5)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_3)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_3)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_2)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_2)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_4)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_4)
        Me._Frame_6.Controls.Add(Me._Check_AdrFeldBez_1)
        Me._Frame_6.Controls.Add(Me._txt_AdrFeldBez_1)
        Me._Frame_6.Controls.Add(Me._Label_17)
        Me._Frame_6.Controls.Add(Me._Label_16)
        Me._Frame_6.Controls.Add(Me._Label_15)
        Me._Frame_6.Controls.Add(Me._Label_14)
        Me._Frame_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_6, CType(6, Short))
        Me._Frame_6.Location = New System.Drawing.Point(652, 208)
        Me._Frame_6.Name = "_Frame_6"
        Me._Frame_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_6.Size = New System.Drawing.Size(340, 328)
        Me._Frame_6.TabIndex = 40
        Me._Frame_6.TabStop = False
        Me._Frame_6.Text = "FeldbezeichnerAdresse / FeldbezeichnerAdressePrüfen"
        Me.ToolTip1.SetToolTip(Me._Frame_6, "Hier werden die Status- und Benutzerfeldbezeichnungen im Adressformular festgeleg" & _
                "t")
        '
        'txt_AdrUser(4)
        '
        Me._txt_AdrUser_4.AcceptsReturn = True
        Me._txt_AdrUser_4.AutoSize = False
        Me._txt_AdrUser_4.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrUser_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrUser_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrUser.SetIndex(Me._txt_AdrUser_4, CType(4, Short))
        Me._txt_AdrUser_4.Location = New System.Drawing.Point(112, 296)
        Me._txt_AdrUser_4.MaxLength = 0
        Me._txt_AdrUser_4.Name = "_txt_AdrUser_4"
        Me._txt_AdrUser_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrUser_4.Size = New System.Drawing.Size(217, 21)
        Me._txt_AdrUser_4.TabIndex = 89
        Me._txt_AdrUser_4.Text = ""
        Me.ToolTip1.SetToolTip(Me._txt_AdrUser_4, "Zu einer Adresse zugeordneter Benutzer")
        '
        'txt_AdrUser(3)
        '
        Me._txt_AdrUser_3.AcceptsReturn = True
        Me._txt_AdrUser_3.AutoSize = False
        Me._txt_AdrUser_3.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrUser_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrUser_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrUser.SetIndex(Me._txt_AdrUser_3, CType(3, Short))
        Me._txt_AdrUser_3.Location = New System.Drawing.Point(112, 272)
        Me._txt_AdrUser_3.MaxLength = 0
        Me._txt_AdrUser_3.Name = "_txt_AdrUser_3"
        Me._txt_AdrUser_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrUser_3.Size = New System.Drawing.Size(217, 21)
        Me._txt_AdrUser_3.TabIndex = 88
        Me._txt_AdrUser_3.Text = ""
        Me.ToolTip1.SetToolTip(Me._txt_AdrUser_3, "Zu einer Adresse zugeordneter Benutzer")
        '
        'txt_AdrUser(2)
        '
        Me._txt_AdrUser_2.AcceptsReturn = True
        Me._txt_AdrUser_2.AutoSize = False
        Me._txt_AdrUser_2.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrUser_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrUser_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrUser.SetIndex(Me._txt_AdrUser_2, CType(2, Short))
        Me._txt_AdrUser_2.Location = New System.Drawing.Point(112, 248)
        Me._txt_AdrUser_2.MaxLength = 0
        Me._txt_AdrUser_2.Name = "_txt_AdrUser_2"
        Me._txt_AdrUser_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrUser_2.Size = New System.Drawing.Size(217, 21)
        Me._txt_AdrUser_2.TabIndex = 87
        Me._txt_AdrUser_2.Text = ""
        Me.ToolTip1.SetToolTip(Me._txt_AdrUser_2, "Zu einer Adresse zugeordneter Benutzer")
        '
        'txt_AdrUser(1)
        '
        Me._txt_AdrUser_1.AcceptsReturn = True
        Me._txt_AdrUser_1.AutoSize = False
        Me._txt_AdrUser_1.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrUser_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrUser_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrUser.SetIndex(Me._txt_AdrUser_1, CType(1, Short))
        Me._txt_AdrUser_1.Location = New System.Drawing.Point(112, 224)
        Me._txt_AdrUser_1.MaxLength = 0
        Me._txt_AdrUser_1.Name = "_txt_AdrUser_1"
        Me._txt_AdrUser_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrUser_1.Size = New System.Drawing.Size(217, 21)
        Me._txt_AdrUser_1.TabIndex = 86
        Me._txt_AdrUser_1.Text = ""
        Me.ToolTip1.SetToolTip(Me._txt_AdrUser_1, "Zu einer Adresse zugeordneter Benutzer")
        '
        'Check_AdrFeldBez(7)
        '
        Me._Check_AdrFeldBez_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_7, CType(7, Short))
        Me._Check_AdrFeldBez_7.Location = New System.Drawing.Point(16, 168)
        Me._Check_AdrFeldBez_7.Name = "_Check_AdrFeldBez_7"
        Me._Check_AdrFeldBez_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_7.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_7.TabIndex = 82
        Me._Check_AdrFeldBez_7.Text = "AdrFeldbez7:"
        '
        'txt_AdrFeldBez(7)
        '
        Me._txt_AdrFeldBez_7.AcceptsReturn = True
        Me._txt_AdrFeldBez_7.AutoSize = False
        Me._txt_AdrFeldBez_7.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_7, CType(7, Short))
        Me._txt_AdrFeldBez_7.Location = New System.Drawing.Point(120, 168)
        Me._txt_AdrFeldBez_7.MaxLength = 0
        Me._txt_AdrFeldBez_7.Name = "_txt_AdrFeldBez_7"
        Me._txt_AdrFeldBez_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_7.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_7.TabIndex = 83
        Me._txt_AdrFeldBez_7.Text = ""
        '
        'Check_AdrFeldBez(6)
        '
        Me._Check_AdrFeldBez_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_6, CType(6, Short))
        Me._Check_AdrFeldBez_6.Location = New System.Drawing.Point(16, 144)
        Me._Check_AdrFeldBez_6.Name = "_Check_AdrFeldBez_6"
        Me._Check_AdrFeldBez_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_6.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_6.TabIndex = 80
        Me._Check_AdrFeldBez_6.Text = "AdrFeldbez6:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_6, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(6)
        '
        Me._txt_AdrFeldBez_6.AcceptsReturn = True
        Me._txt_AdrFeldBez_6.AutoSize = False
        Me._txt_AdrFeldBez_6.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_6, CType(6, Short))
        Me._txt_AdrFeldBez_6.Location = New System.Drawing.Point(120, 144)
        Me._txt_AdrFeldBez_6.MaxLength = 0
        Me._txt_AdrFeldBez_6.Name = "_txt_AdrFeldBez_6"
        Me._txt_AdrFeldBez_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_6.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_6.TabIndex = 81
        Me._txt_AdrFeldBez_6.Text = ""
        '
        'Check_AdrFeldBez(8)
        '
        Me._Check_AdrFeldBez_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_8, CType(8, Short))
        Me._Check_AdrFeldBez_8.Location = New System.Drawing.Point(16, 192)
        Me._Check_AdrFeldBez_8.Name = "_Check_AdrFeldBez_8"
        Me._Check_AdrFeldBez_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_8.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_8.TabIndex = 84
        Me._Check_AdrFeldBez_8.Text = "AdrFeldbez8:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_8, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(8)
        '
        Me._txt_AdrFeldBez_8.AcceptsReturn = True
        Me._txt_AdrFeldBez_8.AutoSize = False
        Me._txt_AdrFeldBez_8.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_8, CType(8, Short))
        Me._txt_AdrFeldBez_8.Location = New System.Drawing.Point(120, 192)
        Me._txt_AdrFeldBez_8.MaxLength = 0
        Me._txt_AdrFeldBez_8.Name = "_txt_AdrFeldBez_8"
        Me._txt_AdrFeldBez_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_8.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_8.TabIndex = 85
        Me._txt_AdrFeldBez_8.Text = ""
        '
        'Check_AdrFeldBez(5)
        '
        Me._Check_AdrFeldBez_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_5, CType(5, Short))
        Me._Check_AdrFeldBez_5.Location = New System.Drawing.Point(16, 120)
        Me._Check_AdrFeldBez_5.Name = "_Check_AdrFeldBez_5"
        Me._Check_AdrFeldBez_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_5.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_5.TabIndex = 78
        Me._Check_AdrFeldBez_5.Text = "AdrFeldbez5:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_5, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(5)
        '
        Me._txt_AdrFeldBez_5.AcceptsReturn = True
        Me._txt_AdrFeldBez_5.AutoSize = False
        Me._txt_AdrFeldBez_5.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_5, CType(5, Short))
        Me._txt_AdrFeldBez_5.Location = New System.Drawing.Point(120, 120)
        Me._txt_AdrFeldBez_5.MaxLength = 0
        Me._txt_AdrFeldBez_5.Name = "_txt_AdrFeldBez_5"
        Me._txt_AdrFeldBez_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_5.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_5.TabIndex = 79
        Me._txt_AdrFeldBez_5.Text = ""
        '
        'Check_AdrFeldBez(3)
        '
        Me._Check_AdrFeldBez_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_3, CType(3, Short))
        Me._Check_AdrFeldBez_3.Location = New System.Drawing.Point(16, 72)
        Me._Check_AdrFeldBez_3.Name = "_Check_AdrFeldBez_3"
        Me._Check_AdrFeldBez_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_3.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_3.TabIndex = 74
        Me._Check_AdrFeldBez_3.Text = "AdrFeldbez3:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_3, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(3)
        '
        Me._txt_AdrFeldBez_3.AcceptsReturn = True
        Me._txt_AdrFeldBez_3.AutoSize = False
        Me._txt_AdrFeldBez_3.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_3, CType(3, Short))
        Me._txt_AdrFeldBez_3.Location = New System.Drawing.Point(120, 72)
        Me._txt_AdrFeldBez_3.MaxLength = 0
        Me._txt_AdrFeldBez_3.Name = "_txt_AdrFeldBez_3"
        Me._txt_AdrFeldBez_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_3.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_3.TabIndex = 75
        Me._txt_AdrFeldBez_3.Text = ""
        '
        'Check_AdrFeldBez(2)
        '
        Me._Check_AdrFeldBez_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_2, CType(2, Short))
        Me._Check_AdrFeldBez_2.Location = New System.Drawing.Point(16, 48)
        Me._Check_AdrFeldBez_2.Name = "_Check_AdrFeldBez_2"
        Me._Check_AdrFeldBez_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_2.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_2.TabIndex = 72
        Me._Check_AdrFeldBez_2.Text = "AdrFeldbez2:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_2, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(2)
        '
        Me._txt_AdrFeldBez_2.AcceptsReturn = True
        Me._txt_AdrFeldBez_2.AutoSize = False
        Me._txt_AdrFeldBez_2.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_2, CType(2, Short))
        Me._txt_AdrFeldBez_2.Location = New System.Drawing.Point(120, 48)
        Me._txt_AdrFeldBez_2.MaxLength = 0
        Me._txt_AdrFeldBez_2.Name = "_txt_AdrFeldBez_2"
        Me._txt_AdrFeldBez_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_2.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_2.TabIndex = 73
        Me._txt_AdrFeldBez_2.Text = ""
        '
        'Check_AdrFeldBez(4)
        '
        Me._Check_AdrFeldBez_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_4, CType(4, Short))
        Me._Check_AdrFeldBez_4.Location = New System.Drawing.Point(16, 96)
        Me._Check_AdrFeldBez_4.Name = "_Check_AdrFeldBez_4"
        Me._Check_AdrFeldBez_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_4.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_4.TabIndex = 76
        Me._Check_AdrFeldBez_4.Text = "AdrFeldbez4:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_4, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(4)
        '
        Me._txt_AdrFeldBez_4.AcceptsReturn = True
        Me._txt_AdrFeldBez_4.AutoSize = False
        Me._txt_AdrFeldBez_4.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_4, CType(4, Short))
        Me._txt_AdrFeldBez_4.Location = New System.Drawing.Point(120, 96)
        Me._txt_AdrFeldBez_4.MaxLength = 0
        Me._txt_AdrFeldBez_4.Name = "_txt_AdrFeldBez_4"
        Me._txt_AdrFeldBez_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_4.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_4.TabIndex = 77
        Me._txt_AdrFeldBez_4.Text = ""
        '
        'Check_AdrFeldBez(1)
        '
        Me._Check_AdrFeldBez_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_AdrFeldBez_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_AdrFeldBez_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_AdrFeldBez.SetIndex(Me._Check_AdrFeldBez_1, CType(1, Short))
        Me._Check_AdrFeldBez_1.Location = New System.Drawing.Point(16, 24)
        Me._Check_AdrFeldBez_1.Name = "_Check_AdrFeldBez_1"
        Me._Check_AdrFeldBez_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_AdrFeldBez_1.Size = New System.Drawing.Size(96, 21)
        Me._Check_AdrFeldBez_1.TabIndex = 70
        Me._Check_AdrFeldBez_1.Text = "AdrFeldbez1:"
        Me.ToolTip1.SetToolTip(Me._Check_AdrFeldBez_1, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'txt_AdrFeldBez(1)
        '
        Me._txt_AdrFeldBez_1.AcceptsReturn = True
        Me._txt_AdrFeldBez_1.AutoSize = False
        Me._txt_AdrFeldBez_1.BackColor = System.Drawing.SystemColors.Window
        Me._txt_AdrFeldBez_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_AdrFeldBez_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdrFeldBez.SetIndex(Me._txt_AdrFeldBez_1, CType(1, Short))
        Me._txt_AdrFeldBez_1.Location = New System.Drawing.Point(120, 24)
        Me._txt_AdrFeldBez_1.MaxLength = 0
        Me._txt_AdrFeldBez_1.Name = "_txt_AdrFeldBez_1"
        Me._txt_AdrFeldBez_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_AdrFeldBez_1.Size = New System.Drawing.Size(208, 21)
        Me._txt_AdrFeldBez_1.TabIndex = 71
        Me._txt_AdrFeldBez_1.Text = ""
        '
        'Label_17
        '
        Me._Label_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_17, CType(17, Short))
        Me._Label_17.Location = New System.Drawing.Point(32, 296)
        Me._Label_17.Name = "_Label_17"
        Me._Label_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_17.Size = New System.Drawing.Size(53, 17)
        Me._Label_17.TabIndex = 38
        Me._Label_17.Text = "AdrUser4:"
        '
        'Label_16
        '
        Me._Label_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_16, CType(16, Short))
        Me._Label_16.Location = New System.Drawing.Point(32, 272)
        Me._Label_16.Name = "_Label_16"
        Me._Label_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_16.Size = New System.Drawing.Size(53, 17)
        Me._Label_16.TabIndex = 36
        Me._Label_16.Text = "AdrUser3:"
        '
        'Label_15
        '
        Me._Label_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_15, CType(15, Short))
        Me._Label_15.Location = New System.Drawing.Point(32, 248)
        Me._Label_15.Name = "_Label_15"
        Me._Label_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_15.Size = New System.Drawing.Size(53, 17)
        Me._Label_15.TabIndex = 34
        Me._Label_15.Text = "AdrUser2:"
        '
        'Label_14
        '
        Me._Label_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_14, CType(14, Short))
        Me._Label_14.Location = New System.Drawing.Point(32, 224)
        Me._Label_14.Name = "_Label_14"
        Me._Label_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_14.Size = New System.Drawing.Size(53, 17)
        Me._Label_14.TabIndex = 32
        Me._Label_14.Text = "AdrUser1:"
        '
        'Frame_4
        '
        Me._Frame_4.BackColor = System.Drawing.Color.Silver
        Me._Frame_4.Controls.Add(Me._Frame_5)
        Me._Frame_4.Controls.Add(Me.txt_TemplatePath)
        Me._Frame_4.Controls.Add(Me.cmd_vorlagen)
        Me._Frame_4.Controls.Add(Me.cmd_stammdaten)
        Me._Frame_4.Controls.Add(Me.txt_ConnectionString)
        Me._Frame_4.Controls.Add(Me._Check_index_1)
        Me._Frame_4.Controls.Add(Me._Check_index_2)
        Me._Frame_4.Controls.Add(Me._Check_index_3)
        Me._Frame_4.Controls.Add(Me._Check_index_4)
        Me._Frame_4.Controls.Add(Me._Check_index_6)
        Me._Frame_4.Controls.Add(Me._Check_index_5)
        Me._Frame_4.Controls.Add(Me.txt_Root_Dokumente)
        Me._Frame_4.Controls.Add(Me.cmd_dokumente)
        Me._Frame_4.Controls.Add(Me.lbl_dokuPfad)
        Me._Frame_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_4, CType(4, Short))
        Me._Frame_4.Location = New System.Drawing.Point(8, 208)
        Me._Frame_4.Name = "_Frame_4"
        Me._Frame_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_4.Size = New System.Drawing.Size(633, 244)
        Me._Frame_4.TabIndex = 10
        Me._Frame_4.TabStop = False
        Me._Frame_4.Text = "Ordnerpfad Dateisystem"
        Me.ToolTip1.SetToolTip(Me._Frame_4, "Das Indexfeld wird Bestandteil des Pfades, unter dem die erzeugten Dokumente gesp" & _
                "eichert werden - Beispiel: C:\Pfad Dokumente\Index1\Index2\..\Dokumentenname_Firm" & _
                "a_Name_Datum_Uhrzeit.doc bzw. xls")
        '
        'Frame_5
        '
        Me._Frame_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_0)
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_1)
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_2)
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_3)
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_4)
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_5)
        Me._Frame_5.Controls.Add(Me._txt_FeldbezeichnerVorgang_6)
        Me._Frame_5.Controls.Add(Me.Check_FeldbezeichnerVorgangPruefen)
        Me._Frame_5.Controls.Add(Me._Label_7)
        Me._Frame_5.Controls.Add(Me._Label_8)
        Me._Frame_5.Controls.Add(Me._Label_9)
        Me._Frame_5.Controls.Add(Me._Label_10)
        Me._Frame_5.Controls.Add(Me._Label_11)
        Me._Frame_5.Controls.Add(Me._Label_12)
        Me._Frame_5.Controls.Add(Me._Label_13)
        Me._Frame_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_5, CType(5, Short))
        Me._Frame_5.Location = New System.Drawing.Point(12, 140)
        Me._Frame_5.Name = "_Frame_5"
        Me._Frame_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_5.Size = New System.Drawing.Size(613, 96)
        Me._Frame_5.TabIndex = 79
        Me._Frame_5.TabStop = False
        Me._Frame_5.Text = "FeldbezeichnerVorgang"
        Me.ToolTip1.SetToolTip(Me._Frame_5, "Der Wert des Indexfeldes wird Bestandteil des Pfades - Beispiel: C:\Pfad Dokument" & _
                "e\Index1\Index2\..\Dokumentenname_Firma_Name_Datum_Uhrzeit.doc bzw. xls")
        '
        'txt_FeldbezeichnerVorgang(0)
        '
        Me._txt_FeldbezeichnerVorgang_0.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_0.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_0.BackColor = System.Drawing.SystemColors.Window
        Me._txt_FeldbezeichnerVorgang_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_0, CType(0, Short))
        Me._txt_FeldbezeichnerVorgang_0.Location = New System.Drawing.Point(52, 20)
        Me._txt_FeldbezeichnerVorgang_0.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_0.Name = "_txt_FeldbezeichnerVorgang_0"
        Me._txt_FeldbezeichnerVorgang_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_0.Size = New System.Drawing.Size(116, 20)
        Me._txt_FeldbezeichnerVorgang_0.TabIndex = 23
        Me._txt_FeldbezeichnerVorgang_0.Text = ""
        '
        'txt_FeldbezeichnerVorgang(1)
        '
        Me._txt_FeldbezeichnerVorgang_1.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_1.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me._txt_FeldbezeichnerVorgang_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_1.Enabled = False
        Me._txt_FeldbezeichnerVorgang_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_1, CType(1, Short))
        Me._txt_FeldbezeichnerVorgang_1.Location = New System.Drawing.Point(232, 20)
        Me._txt_FeldbezeichnerVorgang_1.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_1.Name = "_txt_FeldbezeichnerVorgang_1"
        Me._txt_FeldbezeichnerVorgang_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_1.Size = New System.Drawing.Size(160, 19)
        Me._txt_FeldbezeichnerVorgang_1.TabIndex = 25
        Me._txt_FeldbezeichnerVorgang_1.Text = ""
        '
        'txt_FeldbezeichnerVorgang(2)
        '
        Me._txt_FeldbezeichnerVorgang_2.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_2.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me._txt_FeldbezeichnerVorgang_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_2.Enabled = False
        Me._txt_FeldbezeichnerVorgang_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_2, CType(2, Short))
        Me._txt_FeldbezeichnerVorgang_2.Location = New System.Drawing.Point(232, 44)
        Me._txt_FeldbezeichnerVorgang_2.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_2.Name = "_txt_FeldbezeichnerVorgang_2"
        Me._txt_FeldbezeichnerVorgang_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_2.Size = New System.Drawing.Size(160, 19)
        Me._txt_FeldbezeichnerVorgang_2.TabIndex = 26
        Me._txt_FeldbezeichnerVorgang_2.Text = ""
        '
        'txt_FeldbezeichnerVorgang(3)
        '
        Me._txt_FeldbezeichnerVorgang_3.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_3.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_3.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me._txt_FeldbezeichnerVorgang_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_3.Enabled = False
        Me._txt_FeldbezeichnerVorgang_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_3, CType(3, Short))
        Me._txt_FeldbezeichnerVorgang_3.Location = New System.Drawing.Point(232, 68)
        Me._txt_FeldbezeichnerVorgang_3.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_3.Name = "_txt_FeldbezeichnerVorgang_3"
        Me._txt_FeldbezeichnerVorgang_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_3.Size = New System.Drawing.Size(160, 19)
        Me._txt_FeldbezeichnerVorgang_3.TabIndex = 27
        Me._txt_FeldbezeichnerVorgang_3.Text = ""
        '
        'txt_FeldbezeichnerVorgang(4)
        '
        Me._txt_FeldbezeichnerVorgang_4.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_4.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_4.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me._txt_FeldbezeichnerVorgang_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_4.Enabled = False
        Me._txt_FeldbezeichnerVorgang_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_4, CType(4, Short))
        Me._txt_FeldbezeichnerVorgang_4.Location = New System.Drawing.Point(456, 20)
        Me._txt_FeldbezeichnerVorgang_4.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_4.Name = "_txt_FeldbezeichnerVorgang_4"
        Me._txt_FeldbezeichnerVorgang_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_4.Size = New System.Drawing.Size(144, 19)
        Me._txt_FeldbezeichnerVorgang_4.TabIndex = 28
        Me._txt_FeldbezeichnerVorgang_4.Text = ""
        '
        'txt_FeldbezeichnerVorgang(5)
        '
        Me._txt_FeldbezeichnerVorgang_5.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_5.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_5.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me._txt_FeldbezeichnerVorgang_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_5.Enabled = False
        Me._txt_FeldbezeichnerVorgang_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_5, CType(5, Short))
        Me._txt_FeldbezeichnerVorgang_5.Location = New System.Drawing.Point(456, 44)
        Me._txt_FeldbezeichnerVorgang_5.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_5.Name = "_txt_FeldbezeichnerVorgang_5"
        Me._txt_FeldbezeichnerVorgang_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_5.Size = New System.Drawing.Size(144, 19)
        Me._txt_FeldbezeichnerVorgang_5.TabIndex = 29
        Me._txt_FeldbezeichnerVorgang_5.Text = ""
        '
        'txt_FeldbezeichnerVorgang(6)
        '
        Me._txt_FeldbezeichnerVorgang_6.AcceptsReturn = True
        Me._txt_FeldbezeichnerVorgang_6.AutoSize = False
        Me._txt_FeldbezeichnerVorgang_6.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me._txt_FeldbezeichnerVorgang_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txt_FeldbezeichnerVorgang_6.Enabled = False
        Me._txt_FeldbezeichnerVorgang_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_FeldbezeichnerVorgang.SetIndex(Me._txt_FeldbezeichnerVorgang_6, CType(6, Short))
        Me._txt_FeldbezeichnerVorgang_6.Location = New System.Drawing.Point(456, 68)
        Me._txt_FeldbezeichnerVorgang_6.MaxLength = 0
        Me._txt_FeldbezeichnerVorgang_6.Name = "_txt_FeldbezeichnerVorgang_6"
        Me._txt_FeldbezeichnerVorgang_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txt_FeldbezeichnerVorgang_6.Size = New System.Drawing.Size(144, 19)
        Me._txt_FeldbezeichnerVorgang_6.TabIndex = 30
        Me._txt_FeldbezeichnerVorgang_6.Text = ""
        '
        'Check_FeldbezeichnerVorgangPruefen
        '
        Me.Check_FeldbezeichnerVorgangPruefen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_FeldbezeichnerVorgangPruefen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_FeldbezeichnerVorgangPruefen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_FeldbezeichnerVorgangPruefen.Location = New System.Drawing.Point(52, 44)
        Me.Check_FeldbezeichnerVorgangPruefen.Name = "Check_FeldbezeichnerVorgangPruefen"
        Me.Check_FeldbezeichnerVorgangPruefen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_FeldbezeichnerVorgangPruefen.Size = New System.Drawing.Size(97, 21)
        Me.Check_FeldbezeichnerVorgangPruefen.TabIndex = 24
        Me.Check_FeldbezeichnerVorgangPruefen.Text = "Betreff prüfen"
        Me.ToolTip1.SetToolTip(Me.Check_FeldbezeichnerVorgangPruefen, "Es wird nur eine Eingabe gemäß Stammdatentabelle zugelassen")
        '
        'Label_7
        '
        Me._Label_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_7, CType(7, Short))
        Me._Label_7.Location = New System.Drawing.Point(12, 24)
        Me._Label_7.Name = "_Label_7"
        Me._Label_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_7.Size = New System.Drawing.Size(41, 17)
        Me._Label_7.TabIndex = 94
        Me._Label_7.Text = "Betreff:"
        '
        'Label_8
        '
        Me._Label_8.AutoSize = True
        Me._Label_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_8, CType(8, Short))
        Me._Label_8.Location = New System.Drawing.Point(400, 24)
        Me._Label_8.Name = "_Label_8"
        Me._Label_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_8.Size = New System.Drawing.Size(44, 16)
        Me._Label_8.TabIndex = 93
        Me._Label_8.Text = "Index 4:"
        '
        'Label_9
        '
        Me._Label_9.AutoSize = True
        Me._Label_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_9, CType(9, Short))
        Me._Label_9.Location = New System.Drawing.Point(176, 24)
        Me._Label_9.Name = "_Label_9"
        Me._Label_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_9.Size = New System.Drawing.Size(44, 16)
        Me._Label_9.TabIndex = 92
        Me._Label_9.Text = "Index 1:"
        '
        'Label_10
        '
        Me._Label_10.AutoSize = True
        Me._Label_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_10, CType(10, Short))
        Me._Label_10.Location = New System.Drawing.Point(176, 72)
        Me._Label_10.Name = "_Label_10"
        Me._Label_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_10.Size = New System.Drawing.Size(44, 16)
        Me._Label_10.TabIndex = 91
        Me._Label_10.Text = "Index 3:"
        '
        'Label_11
        '
        Me._Label_11.AutoSize = True
        Me._Label_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_11, CType(11, Short))
        Me._Label_11.Location = New System.Drawing.Point(400, 68)
        Me._Label_11.Name = "_Label_11"
        Me._Label_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_11.Size = New System.Drawing.Size(44, 16)
        Me._Label_11.TabIndex = 90
        Me._Label_11.Text = "Index 6:"
        '
        'Label_12
        '
        Me._Label_12.AutoSize = True
        Me._Label_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_12, CType(12, Short))
        Me._Label_12.Location = New System.Drawing.Point(176, 48)
        Me._Label_12.Name = "_Label_12"
        Me._Label_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_12.Size = New System.Drawing.Size(44, 16)
        Me._Label_12.TabIndex = 89
        Me._Label_12.Text = "Index 2:"
        '
        'Label_13
        '
        Me._Label_13.AutoSize = True
        Me._Label_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_13, CType(13, Short))
        Me._Label_13.Location = New System.Drawing.Point(400, 48)
        Me._Label_13.Name = "_Label_13"
        Me._Label_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_13.Size = New System.Drawing.Size(44, 16)
        Me._Label_13.TabIndex = 88
        Me._Label_13.Text = "Index 5:"
        '
        'txt_TemplatePath
        '
        Me.txt_TemplatePath.AcceptsReturn = True
        Me.txt_TemplatePath.AutoSize = False
        Me.txt_TemplatePath.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TemplatePath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TemplatePath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TemplatePath.Location = New System.Drawing.Point(128, 40)
        Me.txt_TemplatePath.MaxLength = 0
        Me.txt_TemplatePath.Name = "txt_TemplatePath"
        Me.txt_TemplatePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TemplatePath.Size = New System.Drawing.Size(488, 21)
        Me.txt_TemplatePath.TabIndex = 14
        Me.txt_TemplatePath.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_TemplatePath, "Hier wird der Pfad der von Outlook Infodesk benutzten Dokumentenvorlagen festgele" & _
                "gt, z.B. ""C:\OutlookInfodesk\Vorlagen""")
        '
        'cmd_vorlagen
        '
        Me.cmd_vorlagen.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_vorlagen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_vorlagen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_vorlagen.Location = New System.Drawing.Point(12, 44)
        Me.cmd_vorlagen.Name = "cmd_vorlagen"
        Me.cmd_vorlagen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_vorlagen.Size = New System.Drawing.Size(108, 21)
        Me.cmd_vorlagen.TabIndex = 13
        Me.cmd_vorlagen.Text = "Pfad V&orlagen"
        Me.ToolTip1.SetToolTip(Me.cmd_vorlagen, "Hier wird der Pfad der von Outlook Infodesk benutzten Dokumentenvorlagen festgele" & _
                "gt")
        '
        'cmd_stammdaten
        '
        Me.cmd_stammdaten.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_stammdaten.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_stammdaten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_stammdaten.Location = New System.Drawing.Point(12, 20)
        Me.cmd_stammdaten.Name = "cmd_stammdaten"
        Me.cmd_stammdaten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_stammdaten.Size = New System.Drawing.Size(108, 21)
        Me.cmd_stammdaten.TabIndex = 11
        Me.cmd_stammdaten.Text = "Pfad Sta&mmdaten"
        Me.ToolTip1.SetToolTip(Me.cmd_stammdaten, "Hier wird der Pfad der ""Outlook Infodesk Stammdaten.mdb"" festgelegt")
        '
        'txt_ConnectionString
        '
        Me.txt_ConnectionString.AcceptsReturn = True
        Me.txt_ConnectionString.AutoSize = False
        Me.txt_ConnectionString.BackColor = System.Drawing.SystemColors.Window
        Me.txt_ConnectionString.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ConnectionString.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_ConnectionString.Location = New System.Drawing.Point(128, 16)
        Me.txt_ConnectionString.MaxLength = 0
        Me.txt_ConnectionString.Name = "txt_ConnectionString"
        Me.txt_ConnectionString.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_ConnectionString.Size = New System.Drawing.Size(488, 21)
        Me.txt_ConnectionString.TabIndex = 12
        Me.txt_ConnectionString.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_ConnectionString, "Hier wird der Pfad der ""Outlook Infodesk Stammdaten.mdb"" festgelegt")
        '
        'Check_index(1)
        '
        Me._Check_index_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_index_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_index_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_index.SetIndex(Me._Check_index_1, CType(1, Short))
        Me._Check_index_1.Location = New System.Drawing.Point(128, 100)
        Me._Check_index_1.Name = "_Check_index_1"
        Me._Check_index_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_index_1.Size = New System.Drawing.Size(64, 17)
        Me._Check_index_1.TabIndex = 17
        Me._Check_index_1.Text = "Index 1"
        '
        'Check_index(2)
        '
        Me._Check_index_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_index_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_index_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_index.SetIndex(Me._Check_index_2, CType(2, Short))
        Me._Check_index_2.Location = New System.Drawing.Point(208, 100)
        Me._Check_index_2.Name = "_Check_index_2"
        Me._Check_index_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_index_2.Size = New System.Drawing.Size(64, 17)
        Me._Check_index_2.TabIndex = 18
        Me._Check_index_2.Text = "Index 2"
        '
        'Check_index(3)
        '
        Me._Check_index_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_index_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_index_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_index.SetIndex(Me._Check_index_3, CType(3, Short))
        Me._Check_index_3.Location = New System.Drawing.Point(288, 100)
        Me._Check_index_3.Name = "_Check_index_3"
        Me._Check_index_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_index_3.Size = New System.Drawing.Size(64, 17)
        Me._Check_index_3.TabIndex = 19
        Me._Check_index_3.Text = "Index 3"
        '
        'Check_index(4)
        '
        Me._Check_index_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_index_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_index_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_index.SetIndex(Me._Check_index_4, CType(4, Short))
        Me._Check_index_4.Location = New System.Drawing.Point(392, 100)
        Me._Check_index_4.Name = "_Check_index_4"
        Me._Check_index_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_index_4.Size = New System.Drawing.Size(64, 17)
        Me._Check_index_4.TabIndex = 20
        Me._Check_index_4.Text = "Index 4"
        '
        'Check_index(6)
        '
        Me._Check_index_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_index_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_index_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_index.SetIndex(Me._Check_index_6, CType(6, Short))
        Me._Check_index_6.Location = New System.Drawing.Point(552, 100)
        Me._Check_index_6.Name = "_Check_index_6"
        Me._Check_index_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_index_6.Size = New System.Drawing.Size(72, 17)
        Me._Check_index_6.TabIndex = 22
        Me._Check_index_6.Text = "Index 6"
        '
        'Check_index(5)
        '
        Me._Check_index_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Check_index_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check_index_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_index.SetIndex(Me._Check_index_5, CType(5, Short))
        Me._Check_index_5.Location = New System.Drawing.Point(472, 100)
        Me._Check_index_5.Name = "_Check_index_5"
        Me._Check_index_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check_index_5.Size = New System.Drawing.Size(64, 17)
        Me._Check_index_5.TabIndex = 21
        Me._Check_index_5.Text = "Index 5"
        '
        'txt_Root_Dokumente
        '
        Me.txt_Root_Dokumente.AcceptsReturn = True
        Me.txt_Root_Dokumente.AutoSize = False
        Me.txt_Root_Dokumente.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Root_Dokumente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Root_Dokumente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Root_Dokumente.Location = New System.Drawing.Point(128, 64)
        Me.txt_Root_Dokumente.MaxLength = 0
        Me.txt_Root_Dokumente.Name = "txt_Root_Dokumente"
        Me.txt_Root_Dokumente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Root_Dokumente.Size = New System.Drawing.Size(488, 21)
        Me.txt_Root_Dokumente.TabIndex = 16
        Me.txt_Root_Dokumente.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_Root_Dokumente, "Hier wird der Pfad der in Outlook Infodesk erzeugten Dokumente festgelegt, z.B. """ & _
                "C:\OutlookInfodesk\Dokumente""")
        '
        'cmd_dokumente
        '
        Me.cmd_dokumente.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_dokumente.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_dokumente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_dokumente.Location = New System.Drawing.Point(12, 68)
        Me.cmd_dokumente.Name = "cmd_dokumente"
        Me.cmd_dokumente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_dokumente.Size = New System.Drawing.Size(108, 21)
        Me.cmd_dokumente.TabIndex = 15
        Me.cmd_dokumente.Text = "Pfad &Dokumente"
        Me.ToolTip1.SetToolTip(Me.cmd_dokumente, "Hier wird der Pfad der in Outlook Infodesk erzeugten Dokumente festgelegt")
        '
        'lbl_dokuPfad
        '
        Me.lbl_dokuPfad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_dokuPfad.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_dokuPfad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_dokuPfad.Location = New System.Drawing.Point(8, 120)
        Me.lbl_dokuPfad.Name = "lbl_dokuPfad"
        Me.lbl_dokuPfad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_dokuPfad.Size = New System.Drawing.Size(613, 15)
        Me.lbl_dokuPfad.TabIndex = 95
        Me.lbl_dokuPfad.Text = "Dokupfad"
        '
        'Frame_3
        '
        Me._Frame_3.BackColor = System.Drawing.Color.Silver
        Me._Frame_3.Controls.Add(Me.txt_TerminOrdner)
        Me._Frame_3.Controls.Add(Me.txt_VorgangOrdner)
        Me._Frame_3.Controls.Add(Me.cmd_terminOrdner)
        Me._Frame_3.Controls.Add(Me.cmd_vorgOrdner)
        Me._Frame_3.Controls.Add(Me.cmd_adrOrdner)
        Me._Frame_3.Controls.Add(Me.txt_AdressOrdner)
        Me._Frame_3.Controls.Add(Me.Check_ExchangeServer)
        Me._Frame_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_3, CType(3, Short))
        Me._Frame_3.Location = New System.Drawing.Point(8, 92)
        Me._Frame_3.Name = "_Frame_3"
        Me._Frame_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_3.Size = New System.Drawing.Size(633, 113)
        Me._Frame_3.TabIndex = 4
        Me._Frame_3.TabStop = False
        Me._Frame_3.Text = "Ordnerpfad Outlook"
        Me.ToolTip1.SetToolTip(Me._Frame_3, "Hier werden die Pfade der ""Outlook Infodesk Ordner"" festgelegt")
        '
        'txt_TerminOrdner
        '
        Me.txt_TerminOrdner.AcceptsReturn = True
        Me.txt_TerminOrdner.AutoSize = False
        Me.txt_TerminOrdner.BackColor = System.Drawing.SystemColors.Window
        Me.txt_TerminOrdner.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_TerminOrdner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_TerminOrdner.Location = New System.Drawing.Point(128, 84)
        Me.txt_TerminOrdner.MaxLength = 0
        Me.txt_TerminOrdner.Name = "txt_TerminOrdner"
        Me.txt_TerminOrdner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_TerminOrdner.Size = New System.Drawing.Size(488, 21)
        Me.txt_TerminOrdner.TabIndex = 10
        Me.txt_TerminOrdner.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_TerminOrdner, "Pfad ""Outlook Infodesk\Outlook Infodesk Termine""")
        '
        'txt_VorgangOrdner
        '
        Me.txt_VorgangOrdner.AcceptsReturn = True
        Me.txt_VorgangOrdner.AutoSize = False
        Me.txt_VorgangOrdner.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VorgangOrdner.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VorgangOrdner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VorgangOrdner.Location = New System.Drawing.Point(128, 60)
        Me.txt_VorgangOrdner.MaxLength = 0
        Me.txt_VorgangOrdner.Name = "txt_VorgangOrdner"
        Me.txt_VorgangOrdner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VorgangOrdner.Size = New System.Drawing.Size(488, 21)
        Me.txt_VorgangOrdner.TabIndex = 8
        Me.txt_VorgangOrdner.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_VorgangOrdner, "Pfad ""Outlook Infodesk\Outlook Infodesk Vorgaenge""")
        '
        'cmd_terminOrdner
        '
        Me.cmd_terminOrdner.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_terminOrdner.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_terminOrdner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_terminOrdner.Location = New System.Drawing.Point(16, 84)
        Me.cmd_terminOrdner.Name = "cmd_terminOrdner"
        Me.cmd_terminOrdner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_terminOrdner.Size = New System.Drawing.Size(104, 21)
        Me.cmd_terminOrdner.TabIndex = 9
        Me.cmd_terminOrdner.Text = "&Terminordner"
        '
        'cmd_vorgOrdner
        '
        Me.cmd_vorgOrdner.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_vorgOrdner.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_vorgOrdner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_vorgOrdner.Location = New System.Drawing.Point(16, 60)
        Me.cmd_vorgOrdner.Name = "cmd_vorgOrdner"
        Me.cmd_vorgOrdner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_vorgOrdner.Size = New System.Drawing.Size(104, 21)
        Me.cmd_vorgOrdner.TabIndex = 7
        Me.cmd_vorgOrdner.Text = "&Vorgangsordner"
        '
        'cmd_adrOrdner
        '
        Me.cmd_adrOrdner.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_adrOrdner.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_adrOrdner.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_adrOrdner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_adrOrdner.Location = New System.Drawing.Point(16, 36)
        Me.cmd_adrOrdner.Name = "cmd_adrOrdner"
        Me.cmd_adrOrdner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_adrOrdner.Size = New System.Drawing.Size(104, 21)
        Me.cmd_adrOrdner.TabIndex = 5
        Me.cmd_adrOrdner.Text = "&Adressordner"
        '
        'txt_AdressOrdner
        '
        Me.txt_AdressOrdner.AcceptsReturn = True
        Me.txt_AdressOrdner.AutoSize = False
        Me.txt_AdressOrdner.BackColor = System.Drawing.SystemColors.Window
        Me.txt_AdressOrdner.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_AdressOrdner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_AdressOrdner.Location = New System.Drawing.Point(128, 36)
        Me.txt_AdressOrdner.MaxLength = 0
        Me.txt_AdressOrdner.Name = "txt_AdressOrdner"
        Me.txt_AdressOrdner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_AdressOrdner.Size = New System.Drawing.Size(488, 21)
        Me.txt_AdressOrdner.TabIndex = 6
        Me.txt_AdressOrdner.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_AdressOrdner, "Pfad ""Outlook Infodesk\Outlook Infodesk Adressen""")
        '
        'Check_ExchangeServer
        '
        Me.Check_ExchangeServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_ExchangeServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_ExchangeServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_ExchangeServer.Location = New System.Drawing.Point(16, 16)
        Me.Check_ExchangeServer.Name = "Check_ExchangeServer"
        Me.Check_ExchangeServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_ExchangeServer.Size = New System.Drawing.Size(112, 17)
        Me.Check_ExchangeServer.TabIndex = 4
        Me.Check_ExchangeServer.Text = "Exchange Server"
        Me.ToolTip1.SetToolTip(Me.Check_ExchangeServer, "Wird ein Exchange Server benutzt?")
        '
        'txt_username
        '
        Me.txt_username.AcceptsReturn = True
        Me.txt_username.AutoSize = False
        Me.txt_username.BackColor = System.Drawing.SystemColors.Window
        Me.txt_username.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_username.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_username.Location = New System.Drawing.Point(400, 16)
        Me.txt_username.MaxLength = 0
        Me.txt_username.Name = "txt_username"
        Me.txt_username.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_username.Size = New System.Drawing.Size(216, 21)
        Me.txt_username.TabIndex = 3
        Me.txt_username.TabStop = False
        Me.txt_username.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_username, "Hier UserName eintragen, falls nicht der Outlook Standard-Username (CurrentUser)" & _
                " verwendet werden soll")
        '
        'txt_Lizensname
        '
        Me.txt_Lizensname.AcceptsReturn = True
        Me.txt_Lizensname.AutoSize = False
        Me.txt_Lizensname.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Lizensname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Lizensname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Lizensname.Location = New System.Drawing.Point(96, 16)
        Me.txt_Lizensname.MaxLength = 0
        Me.txt_Lizensname.Name = "txt_Lizensname"
        Me.txt_Lizensname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Lizensname.Size = New System.Drawing.Size(208, 21)
        Me.txt_Lizensname.TabIndex = 1
        Me.txt_Lizensname.TabStop = False
        Me.txt_Lizensname.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_Lizensname, "Hier Lizenzname eintragen")
        '
        'txt_Lizenscode
        '
        Me.txt_Lizenscode.AcceptsReturn = True
        Me.txt_Lizenscode.AutoSize = False
        Me.txt_Lizenscode.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Lizenscode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Lizenscode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Lizenscode.Location = New System.Drawing.Point(96, 48)
        Me.txt_Lizenscode.MaxLength = 0
        Me.txt_Lizenscode.Name = "txt_Lizenscode"
        Me.txt_Lizenscode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Lizenscode.Size = New System.Drawing.Size(208, 21)
        Me.txt_Lizenscode.TabIndex = 2
        Me.txt_Lizenscode.TabStop = False
        Me.txt_Lizenscode.Text = ""
        Me.ToolTip1.SetToolTip(Me.txt_Lizenscode, "Hier Lizenzcode eintragen")
        '
        'Check_DocPfadeInNotiz
        '
        Me.Check_DocPfadeInNotiz.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_DocPfadeInNotiz.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_DocPfadeInNotiz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_DocPfadeInNotiz.Location = New System.Drawing.Point(192, 54)
        Me.Check_DocPfadeInNotiz.Name = "Check_DocPfadeInNotiz"
        Me.Check_DocPfadeInNotiz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_DocPfadeInNotiz.Size = New System.Drawing.Size(244, 17)
        Me.Check_DocPfadeInNotiz.TabIndex = 36
        Me.Check_DocPfadeInNotiz.Text = "Dokumentenpfade im Notizfeld anzeigen"
        Me.ToolTip1.SetToolTip(Me.Check_DocPfadeInNotiz, "Gibt an, ob Datei-Links im Notizfeld angeszeigt werden sollen")
        '
        'Check_Timer
        '
        Me.Check_Timer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_Timer.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_Timer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_Timer.Location = New System.Drawing.Point(12, 20)
        Me.Check_Timer.Name = "Check_Timer"
        Me.Check_Timer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_Timer.Size = New System.Drawing.Size(102, 17)
        Me.Check_Timer.TabIndex = 37
        Me.Check_Timer.Text = "Timer-Funktion"
        Me.ToolTip1.SetToolTip(Me.Check_Timer, "Schaltet Timer-Funktion an")
        '
        'Check_TimerAuto
        '
        Me.Check_TimerAuto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_TimerAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_TimerAuto.Enabled = False
        Me.Check_TimerAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_TimerAuto.Location = New System.Drawing.Point(12, 40)
        Me.Check_TimerAuto.Name = "Check_TimerAuto"
        Me.Check_TimerAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_TimerAuto.Size = New System.Drawing.Size(156, 17)
        Me.Check_TimerAuto.TabIndex = 38
        Me.Check_TimerAuto.Text = "Timer automatisch starten"
        Me.ToolTip1.SetToolTip(Me.Check_TimerAuto, "Timer startet automatisch, sobald im Vorgang gearbeitet wird")
        '
        'Check_NeuerEintragOben
        '
        Me.Check_NeuerEintragOben.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_NeuerEintragOben.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_NeuerEintragOben.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_NeuerEintragOben.Location = New System.Drawing.Point(12, 60)
        Me.Check_NeuerEintragOben.Name = "Check_NeuerEintragOben"
        Me.Check_NeuerEintragOben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_NeuerEintragOben.Size = New System.Drawing.Size(128, 16)
        Me.Check_NeuerEintragOben.TabIndex = 62
        Me.Check_NeuerEintragOben.Text = "Neuer Eintrag Oben"
        Me.ToolTip1.SetToolTip(Me.Check_NeuerEintragOben, "Dieser Eintrag setzt alle neuen Einträge an die oberste Stelle des Notizfeldes")
        '
        'Check_EndeEintrag
        '
        Me.Check_EndeEintrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_EndeEintrag.Checked = True
        Me.Check_EndeEintrag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_EndeEintrag.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_EndeEintrag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_EndeEintrag.Location = New System.Drawing.Point(12, 20)
        Me.Check_EndeEintrag.Name = "Check_EndeEintrag"
        Me.Check_EndeEintrag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_EndeEintrag.Size = New System.Drawing.Size(96, 17)
        Me.Check_EndeEintrag.TabIndex = 60
        Me.Check_EndeEintrag.Text = "Ende Eintrag:"
        Me.ToolTip1.SetToolTip(Me.Check_EndeEintrag, "Wenn Feld deaktiviert, dann erscheint am Ende des Eintrages nur eine Linie mit de" & _
                "m angegebenen Trennzeichen")
        '
        'txt_StempelDesign
        '
        Me.txt_StempelDesign.AcceptsReturn = True
        Me.txt_StempelDesign.AutoSize = False
        Me.txt_StempelDesign.BackColor = System.Drawing.SystemColors.Window
        Me.txt_StempelDesign.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_StempelDesign.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_StempelDesign.Location = New System.Drawing.Point(100, 80)
        Me.txt_StempelDesign.MaxLength = 1
        Me.txt_StempelDesign.Name = "txt_StempelDesign"
        Me.txt_StempelDesign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_StempelDesign.Size = New System.Drawing.Size(17, 23)
        Me.txt_StempelDesign.TabIndex = 63
        Me.txt_StempelDesign.Text = "-"
        Me.ToolTip1.SetToolTip(Me.txt_StempelDesign, "Hier kann ein neues Trennzeichen eingesetzt werden, z.B. ""*""")
        '
        'Frame_12
        '
        Me._Frame_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_12.Controls.Add(Me.cbo_WVBuchung)
        Me._Frame_12.Controls.Add(Me._Label_30)
        Me._Frame_12.Controls.Add(Me.Check_WVAuto)
        Me._Frame_12.Controls.Add(Me.Check_WVNotizen)
        Me._Frame_12.Controls.Add(Me.Check_WVGanztaegig)
        Me._Frame_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_12.Location = New System.Drawing.Point(178, 556)
        Me._Frame_12.Name = "_Frame_12"
        Me._Frame_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_12.Size = New System.Drawing.Size(188, 108)
        Me._Frame_12.TabIndex = 71
        Me._Frame_12.TabStop = False
        Me._Frame_12.Text = "Wiedervorlage"
        Me.ToolTip1.SetToolTip(Me._Frame_12, "Es erfolgt ein Eintrag in den persönlichen Kalender zur Erinnerung an einen Vorga" & _
                "ng")
        '
        'cbo_WVBuchung
        '
        Me.cbo_WVBuchung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_WVBuchung.Items.AddRange(New Object() {"Frei", "Mit Vorbehalt", "Gebucht", "Abwesend"})
        Me.cbo_WVBuchung.Location = New System.Drawing.Point(88, 80)
        Me.cbo_WVBuchung.Name = "cbo_WVBuchung"
        Me.cbo_WVBuchung.Size = New System.Drawing.Size(92, 21)
        Me.cbo_WVBuchung.TabIndex = 64
        '
        'Label_30
        '
        Me._Label_30.Location = New System.Drawing.Point(16, 84)
        Me._Label_30.Name = "_Label_30"
        Me._Label_30.Size = New System.Drawing.Size(72, 16)
        Me._Label_30.TabIndex = 63
        Me._Label_30.Text = "Anzeigen als:"
        '
        'Check_WVAuto
        '
        Me.Check_WVAuto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_WVAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_WVAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_WVAuto.Location = New System.Drawing.Point(12, 60)
        Me.Check_WVAuto.Name = "Check_WVAuto"
        Me.Check_WVAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_WVAuto.Size = New System.Drawing.Size(140, 16)
        Me.Check_WVAuto.TabIndex = 62
        Me.Check_WVAuto.Text = "Automatisch eintragen"
        Me.ToolTip1.SetToolTip(Me.Check_WVAuto, "Die Wiedervorlage wird sofort ohne Anzeige eingetragen")
        '
        'Check_WVNotizen
        '
        Me.Check_WVNotizen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_WVNotizen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_WVNotizen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_WVNotizen.Location = New System.Drawing.Point(12, 20)
        Me.Check_WVNotizen.Name = "Check_WVNotizen"
        Me.Check_WVNotizen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_WVNotizen.Size = New System.Drawing.Size(112, 17)
        Me.Check_WVNotizen.TabIndex = 60
        Me.Check_WVNotizen.Text = "Notizen eintragen "
        Me.ToolTip1.SetToolTip(Me.Check_WVNotizen, "Notizen des Vorgangs werden in die Wiedervorlage eingetragen")
        '
        'Check_WVGanztaegig
        '
        Me.Check_WVGanztaegig.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_WVGanztaegig.Checked = True
        Me.Check_WVGanztaegig.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_WVGanztaegig.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_WVGanztaegig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_WVGanztaegig.Location = New System.Drawing.Point(12, 40)
        Me.Check_WVGanztaegig.Name = "Check_WVGanztaegig"
        Me.Check_WVGanztaegig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_WVGanztaegig.Size = New System.Drawing.Size(132, 17)
        Me.Check_WVGanztaegig.TabIndex = 61
        Me.Check_WVGanztaegig.Text = "Ganztägig eintragen"
        Me.ToolTip1.SetToolTip(Me.Check_WVGanztaegig, "Die Wiedervorlage wird als ""Ganztägig"" eingetragen")
        '
        'Frame_8
        '
        Me._Frame_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_8.Controls.Add(Me.txt_LänderVorwahl)
        Me._Frame_8.Controls.Add(Me.Check_KlammernVorwahl)
        Me._Frame_8.Controls.Add(Me.txt_Vorwahl)
        Me._Frame_8.Controls.Add(Me._Label_20)
        Me._Frame_8.Controls.Add(Me._Label_19)
        Me._Frame_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_8, CType(8, Short))
        Me._Frame_8.Location = New System.Drawing.Point(652, 608)
        Me._Frame_8.Name = "_Frame_8"
        Me._Frame_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_8.Size = New System.Drawing.Size(340, 92)
        Me._Frame_8.TabIndex = 68
        Me._Frame_8.TabStop = False
        Me._Frame_8.Text = "Telefon"
        '
        'Label_20
        '
        Me._Label_20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_20, CType(20, Short))
        Me._Label_20.Location = New System.Drawing.Point(136, 28)
        Me._Label_20.Name = "_Label_20"
        Me._Label_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_20.Size = New System.Drawing.Size(81, 17)
        Me._Label_20.TabIndex = 52
        Me._Label_20.Text = "LänderVorwahl:"
        '
        'Label_19
        '
        Me._Label_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_19, CType(19, Short))
        Me._Label_19.Location = New System.Drawing.Point(12, 28)
        Me._Label_19.Name = "_Label_19"
        Me._Label_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_19.Size = New System.Drawing.Size(49, 17)
        Me._Label_19.TabIndex = 51
        Me._Label_19.Text = "Vorwahl:"
        '
        'Frame_7
        '
        Me._Frame_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_7.Controls.Add(Me.Check_DocPfadeInNotiz)
        Me._Frame_7.Controls.Add(Me.numUDIndexistFirmenname)
        Me._Frame_7.Controls.Add(Me.Check_VorgangZustaendignotizSenden)
        Me._Frame_7.Controls.Add(Me._opt_TerminOrdner_2)
        Me._Frame_7.Controls.Add(Me._opt_TerminOrdner_1)
        Me._Frame_7.Controls.Add(Me._opt_TerminOrdner_0)
        Me._Frame_7.Controls.Add(Me.txt_SupportMailadresse)
        Me._Frame_7.Controls.Add(Me.Check_BetreffEMailKurzform)
        Me._Frame_7.Controls.Add(Me.Check_ErledigungsnotizSenden)
        Me._Frame_7.Controls.Add(Me.Check_Index1istKategorie)
        Me._Frame_7.Controls.Add(Me.Check_IndexistFirmenname)
        Me._Frame_7.Controls.Add(Me._Label_18)
        Me._Frame_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_7, CType(7, Short))
        Me._Frame_7.Location = New System.Drawing.Point(8, 452)
        Me._Frame_7.Name = "_Frame_7"
        Me._Frame_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_7.Size = New System.Drawing.Size(633, 104)
        Me._Frame_7.TabIndex = 31
        Me._Frame_7.TabStop = False
        Me._Frame_7.Text = "SteuerungVorgang"
        '
        'numUDIndexistFirmenname
        '
        Me.numUDIndexistFirmenname.Enabled = False
        Me.numUDIndexistFirmenname.Location = New System.Drawing.Point(144, 16)
        Me.numUDIndexistFirmenname.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numUDIndexistFirmenname.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDIndexistFirmenname.Name = "numUDIndexistFirmenname"
        Me.numUDIndexistFirmenname.Size = New System.Drawing.Size(28, 20)
        Me.numUDIndexistFirmenname.TabIndex = 32
        Me.numUDIndexistFirmenname.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label_18
        '
        Me._Label_18.AutoSize = True
        Me._Label_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_18, CType(18, Short))
        Me._Label_18.Location = New System.Drawing.Point(84, 80)
        Me._Label_18.Name = "_Label_18"
        Me._Label_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_18.Size = New System.Drawing.Size(109, 16)
        Me._Label_18.TabIndex = 45
        Me._Label_18.Text = "SupportMailAdresse:"
        '
        'Frame_1
        '
        Me._Frame_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_1.Controls.Add(Me.txt_username)
        Me._Frame_1.Controls.Add(Me.txt_Lizensname)
        Me._Frame_1.Controls.Add(Me.txt_Lizenscode)
        Me._Frame_1.Controls.Add(Me._Label_2)
        Me._Frame_1.Controls.Add(Me._Label_1)
        Me._Frame_1.Controls.Add(Me._Label_0)
        Me._Frame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_1, CType(1, Short))
        Me._Frame_1.Location = New System.Drawing.Point(8, 12)
        Me._Frame_1.Name = "_Frame_1"
        Me._Frame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_1.Size = New System.Drawing.Size(633, 77)
        Me._Frame_1.TabIndex = 0
        Me._Frame_1.TabStop = False
        Me._Frame_1.Text = "Lizenz und Benutzer"
        '
        'Label_2
        '
        Me._Label_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_2, CType(2, Short))
        Me._Label_2.Location = New System.Drawing.Point(316, 20)
        Me._Label_2.Name = "_Label_2"
        Me._Label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_2.Size = New System.Drawing.Size(84, 17)
        Me._Label_2.TabIndex = 5
        Me._Label_2.Text = "Benutzername:"
        '
        'Label_1
        '
        Me._Label_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_1, CType(1, Short))
        Me._Label_1.Location = New System.Drawing.Point(16, 52)
        Me._Label_1.Name = "_Label_1"
        Me._Label_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_1.Size = New System.Drawing.Size(72, 17)
        Me._Label_1.TabIndex = 4
        Me._Label_1.Text = "Lizenzcode:"
        '
        'Label_0
        '
        Me._Label_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label.SetIndex(Me._Label_0, CType(0, Short))
        Me._Label_0.Location = New System.Drawing.Point(16, 20)
        Me._Label_0.Name = "_Label_0"
        Me._Label_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_0.Size = New System.Drawing.Size(72, 17)
        Me._Label_0.TabIndex = 3
        Me._Label_0.Text = "Lizenzname:"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(652, 16)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(340, 184)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 56
        Me.Image1.TabStop = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "C:\"
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'Frame_10
        '
        Me._Frame_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_10.Controls.Add(Me.Check_NeuerEintragOben)
        Me._Frame_10.Controls.Add(Me.cmd_stempelVorschau)
        Me._Frame_10.Controls.Add(Me.Check_EndeEintrag)
        Me._Frame_10.Controls.Add(Me.Check_KurzForm)
        Me._Frame_10.Controls.Add(Me.txt_StempelDesign)
        Me._Frame_10.Controls.Add(Me._Label_21)
        Me._Frame_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_10.Location = New System.Drawing.Point(8, 556)
        Me._Frame_10.Name = "_Frame_10"
        Me._Frame_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_10.Size = New System.Drawing.Size(164, 144)
        Me._Frame_10.TabIndex = 69
        Me._Frame_10.TabStop = False
        Me._Frame_10.Text = "StempelDesign"
        '
        'cmd_stempelVorschau
        '
        Me.cmd_stempelVorschau.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_stempelVorschau.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_stempelVorschau.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_stempelVorschau.Location = New System.Drawing.Point(8, 108)
        Me.cmd_stempelVorschau.Name = "cmd_stempelVorschau"
        Me.cmd_stempelVorschau.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_stempelVorschau.Size = New System.Drawing.Size(148, 24)
        Me.cmd_stempelVorschau.TabIndex = 64
        Me.cmd_stempelVorschau.Text = "Stempel Vorschau"
        '
        'Check_KurzForm
        '
        Me.Check_KurzForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Check_KurzForm.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check_KurzForm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check_KurzForm.Location = New System.Drawing.Point(12, 40)
        Me.Check_KurzForm.Name = "Check_KurzForm"
        Me.Check_KurzForm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check_KurzForm.Size = New System.Drawing.Size(73, 17)
        Me.Check_KurzForm.TabIndex = 61
        Me.Check_KurzForm.Text = "Kurzform:"
        '
        'Label_21
        '
        Me._Label_21.AutoSize = True
        Me._Label_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Label_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_21.Location = New System.Drawing.Point(8, 84)
        Me._Label_21.Name = "_Label_21"
        Me._Label_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_21.Size = New System.Drawing.Size(84, 16)
        Me._Label_21.TabIndex = 0
        Me._Label_21.Text = "StempelDesign:"
        '
        'Frame_11
        '
        Me._Frame_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame_11.Controls.Add(Me.Check_TimerAuto)
        Me._Frame_11.Controls.Add(Me.Check_Timer)
        Me._Frame_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame_11.Location = New System.Drawing.Point(372, 556)
        Me._Frame_11.Name = "_Frame_11"
        Me._Frame_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_11.Size = New System.Drawing.Size(172, 64)
        Me._Frame_11.TabIndex = 70
        Me._Frame_11.TabStop = False
        Me._Frame_11.Text = "Timer-Module"
        '
        'frm_setup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 705)
        Me.Controls.Add(Me._Frame_12)
        Me.Controls.Add(Me._Frame_11)
        Me.Controls.Add(Me._Frame_10)
        Me.Controls.Add(Me._Frame_8)
        Me.Controls.Add(Me._Frame_9)
        Me.Controls.Add(Me._Frame_7)
        Me.Controls.Add(Me._Frame_6)
        Me.Controls.Add(Me._Frame_4)
        Me.Controls.Add(Me._Frame_3)
        Me.Controls.Add(Me._Frame_1)
        Me.Controls.Add(Me.Image1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(10, 0)
        Me.Name = "frm_setup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me._Frame_9.ResumeLayout(False)
        Me._Frame_6.ResumeLayout(False)
        Me._Frame_4.ResumeLayout(False)
        Me._Frame_5.ResumeLayout(False)
        Me._Frame_3.ResumeLayout(False)
        Me._Frame_12.ResumeLayout(False)
        Me._Frame_8.ResumeLayout(False)
        Me._Frame_7.ResumeLayout(False)
        CType(Me.numUDIndexistFirmenname, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame_1.ResumeLayout(False)
        CType(Me.Check_AdrFeldBez, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Check_index, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opt_TerminOrdner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_AdrFeldBez, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_AdrUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_FeldbezeichnerVorgang, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame_10.ResumeLayout(False)
        Me._Frame_11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
