Namespace OISetup
Partial Class frm_setup
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents _opt_TerminOrdner_0 As System.Windows.Forms.RadioButton
	Public WithEvents txt_SupportMailadresse As System.Windows.Forms.TextBox
	Public WithEvents Check_BetreffEMailKurzform As System.Windows.Forms.CheckBox
	Public WithEvents Check_ErledigungsnotizSenden As System.Windows.Forms.CheckBox
	Public WithEvents Check_Index1istKategorie As System.Windows.Forms.CheckBox
	Public WithEvents _Label_18 As System.Windows.Forms.Label
	Public WithEvents _Frame_7 As System.Windows.Forms.GroupBox
	Public WithEvents _txt_AdrUser_4 As System.Windows.Forms.TextBox
	Public WithEvents _txt_AdrUser_3 As System.Windows.Forms.TextBox
	Public WithEvents _txt_AdrUser_2 As System.Windows.Forms.TextBox
	Public WithEvents _txt_AdrUser_1 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_7 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_7 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_6 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_6 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_8 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_8 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_5 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_5 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_3 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_3 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_2 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_2 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_4 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_4 As System.Windows.Forms.TextBox
	Public WithEvents _Check_AdrFeldBez_1 As System.Windows.Forms.CheckBox
	Public WithEvents _txt_AdrFeldBez_1 As System.Windows.Forms.TextBox
	Public WithEvents _Label_17 As System.Windows.Forms.Label
	Public WithEvents _Label_16 As System.Windows.Forms.Label
	Public WithEvents _Label_15 As System.Windows.Forms.Label
	Public WithEvents _Label_14 As System.Windows.Forms.Label
	Public WithEvents _Frame_6 As System.Windows.Forms.GroupBox
	Public WithEvents _txt_FeldbezeichnerVorgang_0 As System.Windows.Forms.TextBox
	Public WithEvents _txt_FeldbezeichnerVorgang_1 As System.Windows.Forms.TextBox
	Public WithEvents _txt_FeldbezeichnerVorgang_2 As System.Windows.Forms.TextBox
	Public WithEvents _txt_FeldbezeichnerVorgang_3 As System.Windows.Forms.TextBox
	Public WithEvents _txt_FeldbezeichnerVorgang_4 As System.Windows.Forms.TextBox
	Public WithEvents _txt_FeldbezeichnerVorgang_5 As System.Windows.Forms.TextBox
	Public WithEvents _txt_FeldbezeichnerVorgang_6 As System.Windows.Forms.TextBox
	Public WithEvents Check_FeldbezeichnerVorgangPruefen As System.Windows.Forms.CheckBox
	Public WithEvents _Label_7 As System.Windows.Forms.Label
	Public WithEvents _Label_8 As System.Windows.Forms.Label
	Public WithEvents _Label_9 As System.Windows.Forms.Label
	Public WithEvents _Label_10 As System.Windows.Forms.Label
	Public WithEvents _Label_11 As System.Windows.Forms.Label
	Public WithEvents _Label_12 As System.Windows.Forms.Label
	Public WithEvents _Label_13 As System.Windows.Forms.Label
	Public WithEvents _Frame_5 As System.Windows.Forms.GroupBox
	Public WithEvents txt_TemplatePath As System.Windows.Forms.TextBox
	Public WithEvents cmd_vorlagen As System.Windows.Forms.Button
	Public WithEvents cmd_stammdaten As System.Windows.Forms.Button
	Public WithEvents txt_ConnectionString As System.Windows.Forms.TextBox
	Public WithEvents _Check_index_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_index_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_index_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_index_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_index_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Check_index_5 As System.Windows.Forms.CheckBox
	Public WithEvents txt_Root_Dokumente As System.Windows.Forms.TextBox
	Public WithEvents cmd_dokumente As System.Windows.Forms.Button
	Public WithEvents lbl_dokuPfad As System.Windows.Forms.Label
	Public WithEvents _Frame_4 As System.Windows.Forms.GroupBox
	Public WithEvents txt_TerminOrdner As System.Windows.Forms.TextBox
	Public WithEvents txt_VorgangOrdner As System.Windows.Forms.TextBox
	Public WithEvents cmd_terminOrdner As System.Windows.Forms.Button
	Public WithEvents cmd_vorgOrdner As System.Windows.Forms.Button
#End Region 
End Class
End Namespace
