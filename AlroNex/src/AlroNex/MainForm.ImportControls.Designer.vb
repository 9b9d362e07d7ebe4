Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cmdReadFormMail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gpcProfileOption As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TabCtrlInfodeskImort As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents pInfodeskImportContact As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RadioGroupAskRefreshContact As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkCreateContact As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblOLFolderContact As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboOLFolderContact As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pInfodeskImportTask As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSubjectImport As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkCreateTask As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblOLFolderTask As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboOLFolderTask As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pInfodeskImportSeminar As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtInfodeskImportSubjectSeminar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblInfodeskImportSubjectSeminar As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkCreateTaskSeminar As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdDeleteProfile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboProfile As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdSaveSpeichern As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblProfile As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdCopyProfile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdNewProfile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pUserPage As TabPage
    Friend WithEvents pVorgang As TabPage
    Friend WithEvents lblVorgang As Label
    Friend WithEvents gpVorgangIndex As GroupBox
    Friend WithEvents LabelEMailSaveFormat As Label
    Friend WithEvents CboDecryptedEMailSaveOptions As ComboBox
    Friend WithEvents chkIndex6IsNotBlank As CheckBox
    Friend WithEvents chkIndex5IsNotBlank As CheckBox
    Friend WithEvents chkIndex4IsNotBlank As CheckBox
    Friend WithEvents chkIndex3IsNotBlank As CheckBox
    Friend WithEvents chkIndex2IsNotBlank As CheckBox
    Friend WithEvents chkIndex1IsNotBlank As CheckBox
End Class
End Namespace
