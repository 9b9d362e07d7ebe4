Namespace OISetup
Partial Class frm_setup
    Inherits System.Windows.Forms.Form

    Public WithEvents cmd_adrOrdner As System.Windows.Forms.Button
    Public WithEvents txt_AdressOrdner As System.Windows.Forms.TextBox
    Public WithEvents Check_ExchangeServer As System.Windows.Forms.CheckBox
    Public WithEvents _Frame_3 As System.Windows.Forms.GroupBox
    Public WithEvents txt_username As System.Windows.Forms.TextBox
    Public WithEvents txt_Lizensname As System.Windows.Forms.TextBox
    Public WithEvents txt_Lizenscode As System.Windows.Forms.TextBox
    Public WithEvents _Label_2 As System.Windows.Forms.Label
    Public WithEvents _Label_1 As System.Windows.Forms.Label
    Public WithEvents _Label_0 As System.Windows.Forms.Label
    Public WithEvents _Frame_1 As System.Windows.Forms.GroupBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Check_AdrFeldBez As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Check_index As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Frame As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents Label As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents opt_TerminOrdner As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents txt_AdrFeldBez As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt_AdrUser As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt_FeldbezeichnerVorgang As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents Check_IndexistFirmenname As System.Windows.Forms.CheckBox
    Friend WithEvents numUDIndexistFirmenname As System.Windows.Forms.NumericUpDown
    Public WithEvents Check_DocPfadeInNotiz As System.Windows.Forms.CheckBox
    Public WithEvents Check_Timer As System.Windows.Forms.CheckBox
    Public WithEvents Check_TimerAuto As System.Windows.Forms.CheckBox
    Public WithEvents _Frame_10 As System.Windows.Forms.GroupBox
    Public WithEvents Check_NeuerEintragOben As System.Windows.Forms.CheckBox
    Public WithEvents cmd_stempelVorschau As System.Windows.Forms.Button
    Public WithEvents Check_EndeEintrag As System.Windows.Forms.CheckBox
    Public WithEvents Check_KurzForm As System.Windows.Forms.CheckBox
    Public WithEvents txt_StempelDesign As System.Windows.Forms.TextBox
    Public WithEvents _Label_21 As System.Windows.Forms.Label
    Public WithEvents _Frame_11 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame_12 As System.Windows.Forms.GroupBox
    Public WithEvents Check_WVAuto As System.Windows.Forms.CheckBox
    Public WithEvents Check_WVNotizen As System.Windows.Forms.CheckBox
    Public WithEvents Check_WVGanztaegig As System.Windows.Forms.CheckBox
    Friend WithEvents _Label_30 As System.Windows.Forms.Label
    Friend WithEvents cbo_WVBuchung As System.Windows.Forms.ComboBox
End Class
End Namespace
