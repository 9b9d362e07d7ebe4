Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents CheckBoxStartprotokoll As System.Windows.Forms.CheckBox
    Friend WithEvents cboSendOptionsContact As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxSpellChecker As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDisableEmailFlagStatus As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDisableUpdateBtns As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShowMainWindowMinimizedOverride As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDeactivateActivityLock As Windows.Forms.CheckBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents txtUPCBOValues As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents cboPdfConvertDocType As Windows.Forms.ComboBox
    Friend WithEvents lblPdfConvertDocType As Windows.Forms.Label
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckBox2 As Windows.Forms.CheckBox
    Friend WithEvents pPhone As Windows.Forms.TabPage
End Class
End Namespace
