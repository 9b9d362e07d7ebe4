Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents RadioGroupUPRefreshOptions As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblCaption As Label
    Friend WithEvents txtUPCaption As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdVorschau As Button
    Friend WithEvents lblTyp As Label
    Friend WithEvents cboTyp As ComboBox
    Friend WithEvents chkMultiline As CheckBox
    Friend WithEvents lblName As Label
    Friend WithEvents cmdUp As Button
    Friend WithEvents lstUP As ListView
    Friend WithEvents ColumnHeaderName As ColumnHeader
    Friend WithEvents ColumnHeaderType As ColumnHeader
    Friend WithEvents ColumnHeaderMultiline As ColumnHeader
    Friend WithEvents ColumnHeaderCaption As ColumnHeader
    Friend WithEvents cmdRemove As Button
    Friend WithEvents cmdDown As Button
    Friend WithEvents cmdAdd As Button
    Friend WithEvents lblUPBeschreibung As Label
    Friend WithEvents CheckBoxCopyContactCategoriesToActivity As CheckBox
    Friend WithEvents DisableSubjectAndIndexControlsAfterFirstEditingCheckBox As CheckBox
    Friend WithEvents CategoriesSplitterTextBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkAddFormMailToTask As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControlLicence As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkUseOLDialingHelp As CheckBox
    Friend WithEvents UseConversationTopicFilterCheckBox As CheckBox
    Friend WithEvents raSearchDeactivate As RadioButton
    Friend WithEvents CheckBoxDisableUPTab As CheckBox
End Class
End Namespace
