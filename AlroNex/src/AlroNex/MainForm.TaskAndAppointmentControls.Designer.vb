Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cboIndexIs As System.Windows.Forms.ComboBox
    Friend WithEvents chkRefreshIndex As System.Windows.Forms.CheckBox
    Friend WithEvents txtBetreff As System.Windows.Forms.TextBox
    Friend WithEvents numUDBetreffIsPath As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkBetreffIsPath As System.Windows.Forms.CheckBox
    Friend WithEvents chkLinux As System.Windows.Forms.CheckBox
    Friend WithEvents numUDIndexIstFirma As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDocPath As System.Windows.Forms.Label
    Friend WithEvents chkIndexIstFirma As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndex6Check As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndex6 As System.Windows.Forms.TextBox
    Friend WithEvents chkIndex6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndex5Check As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndex5 As System.Windows.Forms.TextBox
    Friend WithEvents chkIndex5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndex4Check As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndex4 As System.Windows.Forms.TextBox
    Friend WithEvents chkIndex4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndex3Check As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndex3 As System.Windows.Forms.TextBox
    Friend WithEvents chkIndex3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndex2Check As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndex2 As System.Windows.Forms.TextBox
    Friend WithEvents chkIndex2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndex1Check As System.Windows.Forms.CheckBox
    Friend WithEvents txtIndex1 As System.Windows.Forms.TextBox
    Friend WithEvents chkIndex1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblBetreff As System.Windows.Forms.Label
    Friend WithEvents chkIndexIstKategorie As System.Windows.Forms.CheckBox
    Friend WithEvents gpVorgangControl As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSetInternViaDomain As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxModifyEntryAllUsers As System.Windows.Forms.CheckBox
    Friend WithEvents DeleteAfterSubmitCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DeleteMailCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lblDeferredDeliveryTime As System.Windows.Forms.Label
    Friend WithEvents numUDDeferredDeliveryTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEMailAnrede As System.Windows.Forms.CheckBox
    Friend WithEvents cboSendOptions As System.Windows.Forms.ComboBox
    Friend WithEvents chkErledigtNotiz As System.Windows.Forms.CheckBox
    Friend WithEvents chkVorgangZustaendig As System.Windows.Forms.CheckBox
    Friend WithEvents pTermin As System.Windows.Forms.TabPage
    Friend WithEvents gpModZeitnachweis As System.Windows.Forms.GroupBox
    Friend WithEvents cboInfodeskTimeStandard As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxZNs As System.Windows.Forms.GroupBox
    Friend WithEvents cmdTerminZN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblInfodeskTimeStandard As System.Windows.Forms.Label
    Friend WithEvents chkTimerAuto As System.Windows.Forms.CheckBox
    Friend WithEvents gpTerminImport As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTerminImport As System.Windows.Forms.TextBox
    Friend WithEvents lblTermin As System.Windows.Forms.Label
    Friend WithEvents gpTermin As System.Windows.Forms.GroupBox
    Friend WithEvents RaTerminZentral As System.Windows.Forms.RadioButton
    Friend WithEvents raTerminLokal As System.Windows.Forms.RadioButton
    Friend WithEvents gpTerminVerteiler As System.Windows.Forms.GroupBox
    Friend WithEvents chkTerminEMailAP As System.Windows.Forms.CheckBox
    Friend WithEvents chkTerminVerteilerExtern As System.Windows.Forms.CheckBox
    Friend WithEvents chkTerminVerteilerIntern As System.Windows.Forms.CheckBox
    Friend WithEvents pAdresse As System.Windows.Forms.TabPage
End Class
End Namespace
