' Declares the fields of the main options form: WinForms and DevExpress editors arranged in group
' boxes, group controls and a data layout control, plus state fields for settings, phone
' configuration, child forms and import profiles. Every control field is declared WithEvents, so a
' method of this class can attach to a control's events with a Handles clause, and assigning a new
' instance to the field moves those handlers to it. Because the class is Partial, these members
' join those declared in other files of the same class to form one type derived from XtraForm.
Namespace AlroNex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field is Nothing until a control is assigned to it, and a Handles clause on it
    ''' runs only while the field holds an instance; the same holds for every control field that
    ''' follows.
    ''' </summary>
    Private WithEvents GroupControlHistory As DevExpress.XtraEditors.GroupControl
    Private WithEvents CanDeleteHistoryCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents HideHistoryCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents GroupControlMailSubjectIndex As DevExpress.XtraEditors.GroupControl
    Private WithEvents MailSubjectStartWithSubjectCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents MailSubjectIndexSplitterTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The CheckedListBoxControl keeps its own check state for each item, so callers read checked
    ''' items from the control rather than from a separate list.
    ''' </summary>
    Private WithEvents CheckedListBoxControlMailSubjectIndex As DevExpress.XtraEditors.CheckedListBoxControl
    Private WithEvents LabelDocNameSubjectMaxLen As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum; assigning a value outside
    ''' that range throws ArgumentOutOfRangeException instead of clamping, so loaded settings must
    ''' be in range before they are written here.
    ''' </summary>
    Private WithEvents NumericUpDownDocNameSubjectMaxLen As System.Windows.Forms.NumericUpDown
    Private WithEvents AllowSpaceInDocPathCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents GroupControlDocumentCreationDialog As DevExpress.XtraEditors.GroupControl
    Private WithEvents DocSubjectShowDialogCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents DocIndexShowDialogCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents DocNameShowDialogCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents GroupControlFileName As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Plain WinForms ComboBox among DevExpress editors, so its selection is read through Items,
    ''' SelectedItem and SelectedIndex rather than an EditValue.
    ''' </summary>
    Private WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Private WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Private WithEvents SimpleButtonFilePartDown As DevExpress.XtraEditors.SimpleButton
    Private WithEvents SimpleButtonFilePartUp As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Paired with the up and down buttons above; reordering happens in this control's item
    ''' collection, and item order there is the order a caller would read.
    ''' </summary>
    Private WithEvents CheckedListBoxControlFileParts As DevExpress.XtraEditors.CheckedListBoxControl
    Private WithEvents SharePointReplaceUndCheckBox1 As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons exclude each other only when they share a parent container, so the group box
    ''' each one sits in decides which choices are exclusive.
    ''' </summary>
    Private WithEvents RadioButtonFirstEMailAdress As System.Windows.Forms.RadioButton
    Private WithEvents RadioButtonAllEMailAdresses As System.Windows.Forms.RadioButton
    Private WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents SuffixCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents TitleAcademicCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents TitlePredicateCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents ProfessionCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents JobTitleCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Used under this exact name; any Handles clause or reference must spell it the same way.
    ''' </summary>
    Private WithEvents SalutionCeckBox As System.Windows.Forms.CheckBox
    Private WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Private WithEvents RadioButtonRoamingFolder As System.Windows.Forms.RadioButton
    Private WithEvents RadioButtonLocalFolder As System.Windows.Forms.RadioButton
    Private WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents SimpleButtonCheckConnection As DevExpress.XtraEditors.SimpleButton
    Private WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A DevExpress TextEdit exposes its content through both Text and EditValue; EditValue can be
    ''' Nothing when the editor is empty.
    ''' </summary>
    Private WithEvents SQLConnectionStringTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents SQLServerNameTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents GroupBoxOutlookEvents As System.Windows.Forms.GroupBox
    Private WithEvents DisableCheckDeletedOutlookItemsCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents DisableAutoRefreshCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Exclusive with raSearchRemote only while both stay in the same container.
    ''' </summary>
    Private WithEvents raSearchAutoIndexDocFolders As System.Windows.Forms.RadioButton
    Private WithEvents raSearchRemote As System.Windows.Forms.RadioButton
    Private WithEvents SearchRemotePathLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents SearchRemotePathTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents AddPublicFoldersToFavoritesCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents IntervallAutoUpdateComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents LicenceInfoControl1 As Infodesk.Forms.LicenceInfoControl
    Private WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Declared as a ComboBoxEdit, so code reads its EditValue or SelectedIndex; it has no slider
    ''' position.
    ''' </summary>
    Private WithEvents IndexerAutoStartIntervalTrackBarControl As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents CheckBoxIgnoreUserNameInUserConfig As System.Windows.Forms.CheckBox
    Private WithEvents FolderPathTextEdit As DevExpress.XtraEditors.ButtonEdit
    Private WithEvents txtFolderPathZN As DevExpress.XtraEditors.ButtonEdit
    Private WithEvents DokumentenpfadÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Friend rather than Private, so other types in the same assembly can read or change this
    ''' check box directly.
    ''' </summary>
    Friend WithEvents CheckBoxOIContactIDisPath As System.Windows.Forms.CheckBox
    Private WithEvents NumericUpDownOIContactIDisPath As System.Windows.Forms.NumericUpDown
    Private WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Private WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Private WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Private WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The layout group, item and empty-space fields below only position editors inside this
    ''' control; none of them stores a setting value.
    ''' </summary>
    Private WithEvents DataLayoutControl1 As DevExpress.XtraDataLayout.DataLayoutControl
    Private WithEvents OpenContactImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    ''' <summary>
    ''' Editors bound through this BindingSource show and write back the current item of its
    ''' DataSource; until a DataSource is set they have no item to display.
    ''' </summary>
    Private WithEvents InfodeskPhoneConfigBindingSource As System.Windows.Forms.BindingSource
    Private WithEvents OpenJournalImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents IPPabxTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents NebenstelleTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents SearchNumberToRemoveTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents ShowMonitorImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents OpenEmailImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents OpenOLTaskImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents OpenOIActivityImageComboBoxEdit As DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Private WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Private WithEvents DisableLyncStatesCheckEdit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents ItemForNebenstelle As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForSQLServerName As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForSQLConnectionString As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents ItemForOpenContact As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForShowMonitor As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForOpenEmail As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForOpenOIActivity As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForDisableLyncStates As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForOpenOLTask As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForSearchNumberToRemove As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForNumbersLengthToSkipSignalized As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForIPPabx As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForOpenJournal As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents JournalFolderFolderPathButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Private WithEvents JournalCategorieInTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents JournalCategorieOutTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForJournalFolderFolderPath As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents autoGroupForJournal1 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' SpinEdit.Value is a Decimal, so integer settings need an explicit conversion when read or
    ''' written.
    ''' </summary>
    Private WithEvents SpinEditNumbersLengthToSkipSignalized As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' An EmptySpaceItem only reserves space in the layout and has no editor or value.
    ''' </summary>
    Private WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Private WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Private WithEvents TKNameLayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents CheckEdit5 As DevExpress.XtraEditors.CheckEdit
    Private WithEvents ItemUserCanEdit1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlGroup8 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents CheckEditIPContactIndexTyp As DevExpress.XtraEditors.ImageComboBoxEdit
    Private WithEvents CheckEditCreateJournal As DevExpress.XtraEditors.CheckEdit
    Private WithEvents ItemCreateJournal As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Declared as a ComboBoxEdit, not a TextEdit, so it offers a drop-down list as well as free
    ''' text.
    ''' </summary>
    Private WithEvents TKNameTextEdit As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents RecordingFolderButtonEdit As DevExpress.XtraEditors.ButtonEdit
    Private WithEvents ItemForJournalFolderFolderPath1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Private WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents ItemRecordingStop As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Private WithEvents SpinEdit3 As DevExpress.XtraEditors.SpinEdit
    Private WithEvents ItemForNumbersLengthToSkipSignalized1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents ItemForNumbersLengthToSkipSignalized2 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Private WithEvents ItemForDisableLyncStates1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents AdditionalSignalizingTextEdit As DevExpress.XtraEditors.TextEdit
    Private WithEvents TKNameLayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Private WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents TextEditNumberToAddDialing As DevExpress.XtraEditors.TextEdit
    Private WithEvents ItemForSearchNumberToAddDialing As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents SpinEditInternNumberLength As DevExpress.XtraEditors.SpinEdit
    Private WithEvents ItemForInternNumberLength As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents CheckEditIgnoreSharedAppointmentFolders As DevExpress.XtraEditors.CheckEdit
    Private WithEvents CheckEditDisableCallList As DevExpress.XtraEditors.CheckEdit
    Private WithEvents CheckEditDisableRecordingDeviceCheck As DevExpress.XtraEditors.CheckEdit
    Private WithEvents LayoutControlItemDisableCallList As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlItemDisableRecordingDeviceCheck As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Private WithEvents CheckEditDisableSubjectForMail As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Unqualified type names such as ToolStripMenuItem resolve through namespaces imported at file
    ''' or project level rather than the full names used above.
    ''' </summary>
    Friend WithEvents GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents CheckBoxCopyActivityCategoriesToAppontment As CheckBox
    Private WithEvents CheckEditDisableCallList1 As DevExpress.XtraEditors.CheckEdit
    Private WithEvents LayoutControlItemDisableCallList1 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' Friend like its check box on the next line, so both are reachable from elsewhere in the
    ''' assembly.
    ''' </summary>
    Friend WithEvents NumericUpDownOITaskIDisPath As NumericUpDown
    Friend WithEvents CheckBoxOITaskIDisPath As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents CheckBoxDisableSetUPsInSendFolder As CheckBox

#Region "     M E M B E R S  "

    ''' <summary>
    ''' A Const declared without an access modifier is Private in a class, and its value is compiled
    ''' into every place that uses it.
    ''' </summary>
    Const C_TITLE = "Outlook AlroNex"
    ''' <summary>
    ''' Friend, so any code in the assembly can read or set it; it starts as Nothing until assigned.
    ''' </summary>
    Friend DBPassword As String
    ''' <summary>
    ''' Dim in a class body declares a Private field; it starts as False.
    ''' </summary>
    Dim isFormOpen As Boolean
    ''' <summary>
    ''' Starts at 0 until code in the class or elsewhere in the assembly assigns it.
    ''' </summary>
    Friend VorgangFolderCount As Integer
    ''' <summary>
    ''' Shared and Public, so there is one value for all MainForm instances, reachable as
    ''' MainForm.DisableNewRootPathCheck without a form, and it outlives any single form instance.
    ''' </summary>
    Public Shared DisableNewRootPathCheck As Boolean
    Friend TaetigkeitStandard As String
    ''' <summary>
    ''' Nothing until assigned, so members used before assignment would throw
    ''' NullReferenceException.
    ''' </summary>
    Dim settings As Settings
    Dim phoneConfig As Infodesk.Core.InfodeskPhone.Config

#End Region

    ''' <summary>
    ''' WithEvents on a form field: each new form assigned here takes over the Handles-based
    ''' handlers, and setting the field to Nothing detaches them from the previous instance.
    ''' </summary>
    Dim WithEvents frmOlFolders As frmOlFolderView
    ''' <summary>
    ''' Same WithEvents rule: handlers follow whichever instance is currently stored in this field.
    ''' </summary>
    Dim WithEvents mdbForm As Infodesk.Forms.MasterDataForm
    ''' <summary>
    ''' Starts as False, as does the flag on the next line.
    ''' </summary>
    Dim flagUPCaption As Boolean
    Dim flagInitDataLayer As Boolean
    Dim pathInfodeskImport As String

#Region "       I N F O D E S K   I M P O R T   "

    ''' <summary>
    ''' Starts as Nothing, not as an empty list, so a New List must be assigned before Add or
    ''' iteration; the same holds for taskProps.
    ''' </summary>
    Dim contactProps As List(Of Infodesk.Core.InfodeskImportSettings.Profile.Mapping)
    Dim taskProps As List(Of Infodesk.Core.InfodeskImportSettings.Profile.Mapping)
    ''' <summary>
    ''' Nothing until a profile is assigned, so reading its members first needs a check for Nothing.
    ''' </summary>
    Dim currentProfile As Infodesk.Core.InfodeskImportSettings.Profile
    Dim importConfig As Infodesk.Core.InfodeskImportSettings
    ''' <summary>
    ''' Starts as False, so a prompt that checks this flag is asked until code sets it to True.
    ''' </summary>
    Dim flagDontAskSaveProfile As Boolean

#End Region

    ''' <summary>
    ''' Starts at 0; if it holds a DevExpress grid row handle, 0 already names the first data row,
    ''' so the default cannot mean "no row".
    ''' </summary>
    Dim tmpFocusedRowHandle As Integer

End Class
End Namespace
