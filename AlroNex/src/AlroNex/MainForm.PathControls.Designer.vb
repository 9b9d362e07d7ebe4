Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblEMailSupport As System.Windows.Forms.Label
    Friend WithEvents txtEMailSupport As System.Windows.Forms.TextBox
    Friend WithEvents gpTelefon As System.Windows.Forms.GroupBox
    Friend WithEvents lblLandVorwahl As System.Windows.Forms.Label
    Friend WithEvents txtVorwahlLand As System.Windows.Forms.TextBox
    Friend WithEvents lblVorwahl As System.Windows.Forms.Label
    Friend WithEvents txtVorwahl As System.Windows.Forms.TextBox
    Friend WithEvents chkVorwahlKlammern As System.Windows.Forms.CheckBox
    Friend WithEvents gpSignature As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSignatureUpload As System.Windows.Forms.Button
    Friend WithEvents raSignature As System.Windows.Forms.RadioButton
    Friend WithEvents raSignatureDelete As System.Windows.Forms.RadioButton
    Friend WithEvents pPath As System.Windows.Forms.TabPage
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents gbPathOL As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdTerminWeitere As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdVorgangWeitere As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdresseWeiter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdVorgang As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdTermin As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdresse As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdRoot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtVorgang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTermin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAdresse As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gpPathDS As System.Windows.Forms.GroupBox
    Friend WithEvents VorgangArrayDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents FolderPathDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocPathDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdDokumenteWeitere As System.Windows.Forms.Button
    Friend WithEvents txtVorlagen As System.Windows.Forms.TextBox
    Friend WithEvents cmdVorlagen As System.Windows.Forms.Button
    Friend WithEvents txtDokumente As System.Windows.Forms.TextBox
    Friend WithEvents cmdDokumente As System.Windows.Forms.Button
    Friend WithEvents txtStammdaten As System.Windows.Forms.TextBox
    Friend WithEvents cmdStammdaten As System.Windows.Forms.Button
    Friend WithEvents TabCtrl As System.Windows.Forms.TabControl
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUserPage As System.Windows.Forms.Label
    Friend WithEvents gbUPs As System.Windows.Forms.GroupBox
End Class
End Namespace
