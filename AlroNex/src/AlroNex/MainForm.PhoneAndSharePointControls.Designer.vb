Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtLizenzNameIP As TextBox
    Friend WithEvents txtLizenzCodeIP As TextBox
    Friend WithEvents CheckBoxZNInPerFolder As CheckBox
    Friend WithEvents CheckBoxDisableExport As CheckBox
    Friend WithEvents CheckBoxDeactivateMap As CheckBox
    Friend WithEvents CheckBoxDocLenAutoCut As CheckBox
    Friend WithEvents LabelSharepoint As Label
    Friend WithEvents DataGridViewSharepointConfigs As DataGridView
    Friend WithEvents RootDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SharepointRootDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SharepointSufffixDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SharePointConfigsBindingSource As BindingSource
    Friend WithEvents CheckBoxDisableDeadlineDuedateBinding As CheckBox
    Friend WithEvents CheckBoxAutoRefreshActivityContact As CheckBox
    Friend WithEvents CheckBoxDisableIndexValuesForFolgeVorgang As CheckBox
    Friend WithEvents CheckBoxDisableSubjectForFolgeVorgang As CheckBox
End Class
End Namespace
