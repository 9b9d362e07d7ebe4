Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        settings = New Settings()
        contactProps = New List(Of Infodesk.Core.InfodeskImportSettings.Profile.Mapping)()
        taskProps = New List(Of Infodesk.Core.InfodeskImportSettings.Profile.Mapping)()
        importConfig = New Infodesk.Core.InfodeskImportSettings()
        tmpFocusedRowHandle = -2
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
            If frmOlFolders IsNot Nothing Then
                frmOlFolders.Dispose()
                frmOlFolders = Nothing
            End If
            If mdbForm IsNot Nothing Then
                mdbForm.Dispose()
                mdbForm = Nothing
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupControlHistory = New DevExpress.XtraEditors.GroupControl()
        Me.CanDeleteHistoryCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.HideHistoryCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControlMailSubjectIndex = New DevExpress.XtraEditors.GroupControl()
        Me.MailSubjectStartWithSubjectCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.MailSubjectIndexSplitterTextBox = New TextBox()
        Me.CheckedListBoxControlMailSubjectIndex = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.LabelDocNameSubjectMaxLen = New Label()
        Me.NumericUpDownDocNameSubjectMaxLen = New NumericUpDown()
        Me.AllowSpaceInDocPathCheckBox = New CheckBox()
        Me.GroupControlDocumentCreationDialog = New DevExpress.XtraEditors.GroupControl()
        Me.DocSubjectShowDialogCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.DocIndexShowDialogCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.DocNameShowDialogCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControlFileName = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBox1 = New ComboBox()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButtonFilePartDown = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButtonFilePartUp = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckedListBoxControlFileParts = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.SharePointReplaceUndCheckBox1 = New CheckBox()
        Me.GroupBox9 = New GroupBox()
        Me.RadioButtonFirstEMailAdress = New RadioButton()
        Me.RadioButtonAllEMailAdresses = New RadioButton()
        Me.GroupBox6 = New GroupBox()
        Me.Label7 = New Label()
        Me.SuffixCheckBox = New CheckBox()
        Me.Label6 = New Label()
        Me.TitleAcademicCheckBox = New CheckBox()
        Me.Label5 = New Label()
        Me.TitlePredicateCheckBox = New CheckBox()
        Me.Label4 = New Label()
        Me.ProfessionCheckBox = New CheckBox()
        Me.Label3 = New Label()
        Me.JobTitleCheckBox = New CheckBox()
        Me.Label2 = New Label()
        Me.SalutionCeckBox = New CheckBox()
        Me.GroupBox8 = New GroupBox()
        Me.RadioButtonRoamingFolder = New RadioButton()
        Me.RadioButtonLocalFolder = New RadioButton()
        Me.GroupBox7 = New GroupBox()
        Me.GroupBox1 = New GroupBox()
        Me.SimpleButtonCheckConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.SQLConnectionStringTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SQLServerNameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.GroupBoxOutlookEvents = New GroupBox()
        Me.DisableCheckDeletedOutlookItemsCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.DisableAutoRefreshCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupBox5 = New GroupBox()
        Me.raSearchAutoIndexDocFolders = New RadioButton()
        Me.raSearchRemote = New RadioButton()
        Me.SearchRemotePathLabel = New DevExpress.XtraEditors.LabelControl()
        Me.SearchRemotePathTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.GroupBox4 = New GroupBox()
        Me.AddPublicFoldersToFavoritesCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.IntervallAutoUpdateComboBoxEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LicenceInfoControl1 = New Infodesk.Forms.LicenceInfoControl()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.IndexerAutoStartIntervalTrackBarControl = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupBox2 = New GroupBox()
        Me.CheckBoxIgnoreUserNameInUserConfig = New CheckBox()
        Me.FolderPathTextEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFolderPathZN = New DevExpress.XtraEditors.ButtonEdit()
        Me.DokumentenpfadÄndernToolStripMenuItem = New ToolStripMenuItem()
        Me.CheckBoxOIContactIDisPath = New CheckBox()
        Me.NumericUpDownOIContactIDisPath = New NumericUpDown()
        Me.GroupBox10 = New GroupBox()
        Me.CheckBox1 = New CheckBox()
        Me.Label10 = New Label()
        Me.NumericUpDown1 = New NumericUpDown()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label15 = New Label()
        Me.PictureBox2 = New PictureBox()
        Me.Label16 = New Label()
        Me.DataLayoutControl1 = New DevExpress.XtraDataLayout.DataLayoutControl()
        Me.OpenContactImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.InfodeskPhoneConfigBindingSource = New BindingSource(Me.components)
        Me.OpenJournalImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.IPPabxTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.NebenstelleTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SearchNumberToRemoveTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ShowMonitorImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.OpenEmailImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.OpenOLTaskImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.OpenOIActivityImageComboBoxEdit = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.DisableLyncStatesCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.ItemForNebenstelle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForSQLServerName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForSQLConnectionString = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ItemForOpenContact = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForShowMonitor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForOpenEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForOpenOIActivity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForDisableLyncStates = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForOpenOLTask = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForSearchNumberToRemove = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForNumbersLengthToSkipSignalized = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForIPPabx = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForOpenJournal = New DevExpress.XtraLayout.LayoutControlItem()
        Me.JournalFolderFolderPathButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.JournalCategorieInTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.JournalCategorieOutTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForJournalFolderFolderPath = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.autoGroupForJournal1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.SpinEditNumbersLengthToSkipSignalized = New DevExpress.XtraEditors.SpinEdit()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TKNameLayoutControlItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit()
        Me.ItemUserCanEdit1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CheckEditIPContactIndexTyp = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.CheckEditCreateJournal = New DevExpress.XtraEditors.CheckEdit()
        Me.ItemCreateJournal = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TKNameTextEdit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RecordingFolderButtonEdit = New DevExpress.XtraEditors.ButtonEdit()
        Me.ItemForJournalFolderFolderPath1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ItemRecordingStop = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.ItemForNumbersLengthToSkipSignalized1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ItemForNumbersLengthToSkipSignalized2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.ItemForDisableLyncStates1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AdditionalSignalizingTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TKNameLayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GroupBox11 = New GroupBox()
        Me.NumericUpDown2 = New NumericUpDown()
        Me.Label17 = New Label()
        Me.TextEditNumberToAddDialing = New DevExpress.XtraEditors.TextEdit()
        Me.ItemForSearchNumberToAddDialing = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SpinEditInternNumberLength = New DevExpress.XtraEditors.SpinEdit()
        Me.ItemForInternNumberLength = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckEditIgnoreSharedAppointmentFolders = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEditDisableCallList = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEditDisableRecordingDeviceCheck = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItemDisableCallList = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItemDisableRecordingDeviceCheck = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.CheckEditDisableSubjectForMail = New DevExpress.XtraEditors.CheckEdit()
        Me.GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.CheckBoxCopyActivityCategoriesToAppontment = New CheckBox()
        Me.CheckEditDisableCallList1 = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItemDisableCallList1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumericUpDownOITaskIDisPath = New NumericUpDown()
        Me.CheckBoxOITaskIDisPath = New CheckBox()
        Me.Label14 = New Label()
        Me.CheckBoxDisableSetUPsInSendFolder = New CheckBox()
        Me.OpenFileDialog1 = New OpenFileDialog()
        Me.FolderBrowserDialog1 = New FolderBrowserDialog()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.ConfigBindingSource = New BindingSource(Me.components)
        Me.DocumentsBindingSource = New BindingSource(Me.components)
        Me.InfodeskTimeBindingSource = New BindingSource(Me.components)
        Me.OutlookBindingSource = New BindingSource(Me.components)
        Me.OutlookAdresseBindingSource = New BindingSource(Me.components)
        Me.OutlookVorgangBindingSource = New BindingSource(Me.components)
        Me.OutlookTerminBindingSource = New BindingSource(Me.components)
        Me.OutlookRootBindingSource = New BindingSource(Me.components)
        Me.OutlookTerminZNBindingSource = New BindingSource(Me.components)
        Me.JournalFolderBindingSource = New BindingSource(Me.components)
        Me.AdrFeldBezBindingSource = New BindingSource(Me.components)
        Me.VorgangArrayBindingSource = New BindingSource(Me.components)
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.MenuStrip1 = New MenuStrip()
        Me.DateiToolStripMenuItem = New ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New ToolStripMenuItem()
        Me.AufrufStammdatenToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New ToolStripMenuItem()
        Me.FormulareEntwerfenToolStripMenuItem = New ToolStripMenuItem()
        Me.KontaktToolStripMenuItem = New ToolStripMenuItem()
        Me.VorgangToolStripMenuItem = New ToolStripMenuItem()
        Me.FileNamePartsBindingSource = New BindingSource(Me.components)
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SpeichernToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.ReportdateienErsetzenToolStripMenuItem = New ToolStripMenuItem()
        Me.VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.AufUpdatesPrüfenToolStripMenuItem = New ToolStripMenuItem()
        Me.pLizenz = New TabPage()
        Me.lblTradeMark = New Label()
        Me.PictureBox1 = New PictureBox()
        Me.txtLizenzcode = New TextBox()
        Me.lblLizenzcode = New Label()
        Me.txtLizenzname = New TextBox()
        Me.lblLizenzname = New Label()
        Me.pInfodeskImport = New TabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colProperty = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colField = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStandardValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdRefreshOLProperties = New DevExpress.XtraEditors.SimpleButton()
        Me.gpcFormMailOption = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControlRunAutom = New DevExpress.XtraEditors.LabelControl()
        Me.RunAutomaticUserCheckedComboBoxEdit = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.cmdDeletedItemsFolderPath = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDeletedItemsFolderPath = New DevExpress.XtraEditors.TextEdit()
        Me.lblBetreffFormMail = New DevExpress.XtraEditors.LabelControl()
        Me.txtSubjectFormMail = New DevExpress.XtraEditors.TextEdit()
        Me.cboSeperator = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSeperator = New DevExpress.XtraEditors.LabelControl()
        Me.cmdReadFormMail = New DevExpress.XtraEditors.SimpleButton()
        Me.gpcProfileOption = New DevExpress.XtraEditors.GroupControl()
        Me.TabCtrlInfodeskImort = New DevExpress.XtraTab.XtraTabControl()
        Me.pInfodeskImportContact = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroupAskRefreshContact = New DevExpress.XtraEditors.RadioGroup()
        Me.chkCreateContact = New DevExpress.XtraEditors.CheckEdit()
        Me.lblOLFolderContact = New DevExpress.XtraEditors.LabelControl()
        Me.cboOLFolderContact = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.pInfodeskImportTask = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cboSubjectImport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.chkCreateTask = New DevExpress.XtraEditors.CheckEdit()
        Me.lblOLFolderTask = New DevExpress.XtraEditors.LabelControl()
        Me.cboOLFolderTask = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.pInfodeskImportSeminar = New DevExpress.XtraTab.XtraTabPage()
        Me.txtInfodeskImportSubjectSeminar = New DevExpress.XtraEditors.TextEdit()
        Me.lblInfodeskImportSubjectSeminar = New DevExpress.XtraEditors.LabelControl()
        Me.chkCreateTaskSeminar = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdDeleteProfile = New DevExpress.XtraEditors.SimpleButton()
        Me.cboProfile = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdSaveSpeichern = New DevExpress.XtraEditors.SimpleButton()
        Me.lblProfile = New DevExpress.XtraEditors.LabelControl()
        Me.cmdCopyProfile = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNewProfile = New DevExpress.XtraEditors.SimpleButton()
        Me.pUserPage = New TabPage()
        Me.pVorgang = New TabPage()
        Me.lblVorgang = New Label()
        Me.gpVorgangIndex = New GroupBox()
        Me.LabelEMailSaveFormat = New Label()
        Me.CboDecryptedEMailSaveOptions = New ComboBox()
        Me.chkIndex6IsNotBlank = New CheckBox()
        Me.chkIndex5IsNotBlank = New CheckBox()
        Me.chkIndex4IsNotBlank = New CheckBox()
        Me.chkIndex3IsNotBlank = New CheckBox()
        Me.chkIndex2IsNotBlank = New CheckBox()
        Me.chkIndex1IsNotBlank = New CheckBox()
        Me.cboIndexIs = New ComboBox()
        Me.chkRefreshIndex = New CheckBox()
        Me.txtBetreff = New TextBox()
        Me.numUDBetreffIsPath = New NumericUpDown()
        Me.chkBetreffIsPath = New CheckBox()
        Me.chkLinux = New CheckBox()
        Me.numUDIndexIstFirma = New NumericUpDown()
        Me.lblDocPath = New Label()
        Me.chkIndexIstFirma = New CheckBox()
        Me.chkIndex6Check = New CheckBox()
        Me.txtIndex6 = New TextBox()
        Me.chkIndex6 = New CheckBox()
        Me.chkIndex5Check = New CheckBox()
        Me.txtIndex5 = New TextBox()
        Me.chkIndex5 = New CheckBox()
        Me.chkIndex4Check = New CheckBox()
        Me.txtIndex4 = New TextBox()
        Me.chkIndex4 = New CheckBox()
        Me.chkIndex3Check = New CheckBox()
        Me.txtIndex3 = New TextBox()
        Me.chkIndex3 = New CheckBox()
        Me.chkIndex2Check = New CheckBox()
        Me.txtIndex2 = New TextBox()
        Me.chkIndex2 = New CheckBox()
        Me.chkIndex1Check = New CheckBox()
        Me.txtIndex1 = New TextBox()
        Me.chkIndex1 = New CheckBox()
        Me.lblBetreff = New Label()
        Me.chkIndexIstKategorie = New CheckBox()
        Me.gpVorgangControl = New GroupBox()
        Me.CheckBoxSetInternViaDomain = New CheckBox()
        Me.CheckBoxModifyEntryAllUsers = New CheckBox()
        Me.DeleteAfterSubmitCheckBox = New CheckBox()
        Me.DeleteMailCheckBox = New CheckBox()
        Me.lblDeferredDeliveryTime = New Label()
        Me.numUDDeferredDeliveryTime = New NumericUpDown()
        Me.chkEMailAnrede = New CheckBox()
        Me.cboSendOptions = New ComboBox()
        Me.chkErledigtNotiz = New CheckBox()
        Me.chkVorgangZustaendig = New CheckBox()
        Me.pTermin = New TabPage()
        Me.gpModZeitnachweis = New GroupBox()
        Me.cboInfodeskTimeStandard = New ComboBox()
        Me.GroupBoxZNs = New GroupBox()
        Me.cmdTerminZN = New DevExpress.XtraEditors.SimpleButton()
        Me.lblInfodeskTimeStandard = New Label()
        Me.chkTimerAuto = New CheckBox()
        Me.gpTerminImport = New GroupBox()
        Me.Label1 = New Label()
        Me.txtTerminImport = New TextBox()
        Me.lblTermin = New Label()
        Me.gpTermin = New GroupBox()
        Me.RaTerminZentral = New RadioButton()
        Me.raTerminLokal = New RadioButton()
        Me.gpTerminVerteiler = New GroupBox()
        Me.chkTerminEMailAP = New CheckBox()
        Me.chkTerminVerteilerExtern = New CheckBox()
        Me.chkTerminVerteilerIntern = New CheckBox()
        Me.pAdresse = New TabPage()
        Me.cboMailTemplates = New ComboBox()
        Me.lblSignature = New Label()
        Me.lblAdresse = New Label()
        Me.gpAdresse = New GroupBox()
        Me.txtAdrUser4 = New TextBox()
        Me.chkAdrUser4 = New CheckBox()
        Me.txtAdrUser3 = New TextBox()
        Me.chkAdrUser3 = New CheckBox()
        Me.txtAdrUser2 = New TextBox()
        Me.chkAdrUser2 = New CheckBox()
        Me.txtAdrUser1 = New TextBox()
        Me.chkAdrUser1 = New CheckBox()
        Me.chkAdrFeld8Check = New CheckBox()
        Me.txtAdrFeld8 = New TextBox()
        Me.chkAdrFeld8 = New CheckBox()
        Me.chkAdrFeld7Check = New CheckBox()
        Me.txtAdrFeld7 = New TextBox()
        Me.chkAdrFeld7 = New CheckBox()
        Me.chkAdrFeld6Check = New CheckBox()
        Me.txtAdrFeld6 = New TextBox()
        Me.chkAdrFeld6 = New CheckBox()
        Me.chkAdrFeld5Check = New CheckBox()
        Me.txtAdrFeld5 = New TextBox()
        Me.chkAdrFeld5 = New CheckBox()
        Me.chkAdrFeld4Check = New CheckBox()
        Me.txtAdrFeld4 = New TextBox()
        Me.chkAdrFeld4 = New CheckBox()
        Me.chkAdrFeld3Check = New CheckBox()
        Me.txtAdrFeld3 = New TextBox()
        Me.chkAdrFeld3 = New CheckBox()
        Me.chkAdrFeld2Check = New CheckBox()
        Me.txtAdrFeld2 = New TextBox()
        Me.chkAdrFeld2 = New CheckBox()
        Me.chkAdrFeld1Check = New CheckBox()
        Me.txtAdrFeld1 = New TextBox()
        Me.chkAdrFeld1 = New CheckBox()
        Me.pAllgemein = New TabPage()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.Label8 = New Label()
        Me.CheckEditAutoUpdate = New DevExpress.XtraEditors.CheckEdit()
        Me.lblEMailSupport = New Label()
        Me.txtEMailSupport = New TextBox()
        Me.gpTelefon = New GroupBox()
        Me.lblLandVorwahl = New Label()
        Me.txtVorwahlLand = New TextBox()
        Me.lblVorwahl = New Label()
        Me.txtVorwahl = New TextBox()
        Me.chkVorwahlKlammern = New CheckBox()
        Me.gpSignature = New GroupBox()
        Me.cmdSignatureUpload = New Button()
        Me.raSignature = New RadioButton()
        Me.raSignatureDelete = New RadioButton()
        Me.pPath = New TabPage()
        Me.lblPath = New Label()
        Me.gbPathOL = New GroupBox()
        Me.GroupBox3 = New GroupBox()
        Me.cmdTerminWeitere = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdVorgangWeitere = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdresseWeiter = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdVorgang = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdTermin = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdresse = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdRoot = New DevExpress.XtraEditors.SimpleButton()
        Me.txtVorgang = New DevExpress.XtraEditors.TextEdit()
        Me.txtTermin = New DevExpress.XtraEditors.TextEdit()
        Me.txtAdresse = New DevExpress.XtraEditors.TextEdit()
        Me.gpPathDS = New GroupBox()
        Me.VorgangArrayDataGridView = New DataGridView()
        Me.FolderPathDataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        Me.DocPathDataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        Me.cmdDokumenteWeitere = New Button()
        Me.txtVorlagen = New TextBox()
        Me.cmdVorlagen = New Button()
        Me.txtDokumente = New TextBox()
        Me.cmdDokumente = New Button()
        Me.txtStammdaten = New TextBox()
        Me.cmdStammdaten = New Button()
        Me.TabCtrl = New TabControl()
        Me.SpinEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.lblUserPage = New Label()
        Me.gbUPs = New GroupBox()
        Me.RadioGroupUPRefreshOptions = New DevExpress.XtraEditors.RadioGroup()
        Me.lblCaption = New Label()
        Me.txtUPCaption = New DevExpress.XtraEditors.TextEdit()
        Me.txtUP = New DevExpress.XtraEditors.TextEdit()
        Me.cmdVorschau = New Button()
        Me.lblTyp = New Label()
        Me.cboTyp = New ComboBox()
        Me.chkMultiline = New CheckBox()
        Me.lblName = New Label()
        Me.cmdUp = New Button()
        Me.lstUP = New ListView()
        Me.ColumnHeaderName = New ColumnHeader()
        Me.ColumnHeaderType = New ColumnHeader()
        Me.ColumnHeaderMultiline = New ColumnHeader()
        Me.ColumnHeaderCaption = New ColumnHeader()
        Me.cmdRemove = New Button()
        Me.cmdDown = New Button()
        Me.cmdAdd = New Button()
        Me.lblUPBeschreibung = New Label()
        Me.CheckBoxCopyContactCategoriesToActivity = New CheckBox()
        Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox = New CheckBox()
        Me.CategoriesSplitterTextBox = New DevExpress.XtraEditors.TextEdit()
        Me.chkAddFormMailToTask = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControlLicence = New DevExpress.XtraEditors.GroupControl()
        Me.chkUseOLDialingHelp = New CheckBox()
        Me.UseConversationTopicFilterCheckBox = New CheckBox()
        Me.raSearchDeactivate = New RadioButton()
        Me.CheckBoxDisableUPTab = New CheckBox()
        Me.CheckBoxStartprotokoll = New CheckBox()
        Me.cboSendOptionsContact = New ComboBox()
        Me.CheckBoxSpellChecker = New CheckBox()
        Me.CheckBoxDisableEmailFlagStatus = New CheckBox()
        Me.CheckBoxDisableUpdateBtns = New CheckBox()
        Me.CheckBoxShowMainWindowMinimizedOverride = New CheckBox()
        Me.CheckBoxDeactivateActivityLock = New CheckBox()
        Me.Label11 = New Label()
        Me.txtUPCBOValues = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New Label()
        Me.cboPdfConvertDocType = New ComboBox()
        Me.lblPdfConvertDocType = New Label()
        Me.Label13 = New Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckBox2 = New CheckBox()
        Me.pPhone = New TabPage()
        Me.txtLizenzNameIP = New TextBox()
        Me.txtLizenzCodeIP = New TextBox()
        Me.CheckBoxZNInPerFolder = New CheckBox()
        Me.CheckBoxDisableExport = New CheckBox()
        Me.CheckBoxDeactivateMap = New CheckBox()
        Me.CheckBoxDocLenAutoCut = New CheckBox()
        Me.LabelSharepoint = New Label()
        Me.DataGridViewSharepointConfigs = New DataGridView()
        Me.RootDataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Me.SharepointRootDataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Me.SharepointSufffixDataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Me.SharePointConfigsBindingSource = New BindingSource(Me.components)
        Me.CheckBoxDisableDeadlineDuedateBinding = New CheckBox()
        Me.CheckBoxAutoRefreshActivityContact = New CheckBox()
        Me.CheckBoxDisableIndexValuesForFolgeVorgang = New CheckBox()
        Me.CheckBoxDisableSubjectForFolgeVorgang = New CheckBox()
        Me.SuspendLayout()
        ' A configuration object (not only its type) as design-time data source: the chained binding
        ' sources of the nested objects need a current item in their parent, or Mono's BindingSource
        ' fails when Settings.Load assigns the real configuration.
        Me.ConfigBindingSource.DataSource = New Infodesk.Core.Configuration.Config()
        Me.InfodeskPhoneConfigBindingSource.DataSource = New Infodesk.Core.InfodeskPhone.Config()
        Me.VorgangArrayBindingSource.DataSource = GetType(Infodesk.Core.Configuration.Config.OutlookConfig.OLFolderConfig)
        Me.SharePointConfigsBindingSource.DataSource = GetType(Infodesk.Core.Configuration.Config.SharepointConfig)
        Me.DocumentsBindingSource.DataSource = Me.ConfigBindingSource
        Me.DocumentsBindingSource.DataMember = "Documents"
        Me.InfodeskTimeBindingSource.DataSource = Me.ConfigBindingSource
        Me.InfodeskTimeBindingSource.DataMember = "InfodeskTime"
        Me.OutlookBindingSource.DataSource = Me.ConfigBindingSource
        Me.OutlookBindingSource.DataMember = "Outlook"
        Me.OutlookAdresseBindingSource.DataSource = Me.OutlookBindingSource
        Me.OutlookAdresseBindingSource.DataMember = "Adresse"
        Me.OutlookVorgangBindingSource.DataSource = Me.OutlookBindingSource
        Me.OutlookVorgangBindingSource.DataMember = "Vorgang"
        Me.OutlookTerminBindingSource.DataSource = Me.OutlookBindingSource
        Me.OutlookTerminBindingSource.DataMember = "Termin"
        Me.OutlookRootBindingSource.DataSource = Me.OutlookBindingSource
        Me.OutlookRootBindingSource.DataMember = "Root"
        Me.OutlookTerminZNBindingSource.DataSource = Me.OutlookBindingSource
        Me.OutlookTerminZNBindingSource.DataMember = "TerminZN"
        Me.JournalFolderBindingSource.DataSource = Me.InfodeskPhoneConfigBindingSource
        Me.JournalFolderBindingSource.DataMember = "JournalFolder"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.DateiToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Text = "&Datei"
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.SpeichernToolStripMenuItem, Me.ToolStripSeparator1, Me.BeendenToolStripMenuItem})
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.Text = "&Speichern"
        Me.SpeichernToolStripMenuItem.ShortcutKeys = Keys.Control Or Keys.S
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.AufrufStammdatenToolStripMenuItem, Me.FormulareEntwerfenToolStripMenuItem, Me.ToolStripSeparator2,
            Me.ReportdateienErsetzenToolStripMenuItem, Me.VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem,
            Me.DokumentenpfadÄndernToolStripMenuItem, Me.ToolStripSeparator3,
            Me.GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem, Me.ToolStripSeparator4,
            Me.AufUpdatesPrüfenToolStripMenuItem})
        Me.AufrufStammdatenToolStripMenuItem.Name = "AufrufStammdatenToolStripMenuItem"
        Me.AufrufStammdatenToolStripMenuItem.Text = "Stammdaten bearbeiten"
        Me.FormulareEntwerfenToolStripMenuItem.Name = "FormulareEntwerfenToolStripMenuItem"
        Me.FormulareEntwerfenToolStripMenuItem.Text = "Formulare entwerfen"
        Me.FormulareEntwerfenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.KontaktToolStripMenuItem, Me.VorgangToolStripMenuItem})
        Me.KontaktToolStripMenuItem.Name = "KontaktToolStripMenuItem"
        Me.KontaktToolStripMenuItem.Text = "Kontakt"
        Me.VorgangToolStripMenuItem.Name = "VorgangToolStripMenuItem"
        Me.VorgangToolStripMenuItem.Text = "Vorgang"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ReportdateienErsetzenToolStripMenuItem.Name = "ReportdateienErsetzenToolStripMenuItem"
        Me.ReportdateienErsetzenToolStripMenuItem.Text = "Reportdateien ersetzen"
        Me.VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem.Name = "VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem"
        Me.VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem.Text = "Vorgangszuständigkeit eines Benutzers ändern"
        Me.DokumentenpfadÄndernToolStripMenuItem.Name = "DokumentenpfadÄndernToolStripMenuItem"
        Me.DokumentenpfadÄndernToolStripMenuItem.Text = "Dokumentenpfad ändern"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem.Name = "GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem"
        Me.GlobalesKonfigurationsverzeichnisÖffnenToolStripMenuItem.Text = "Globales Konfigurationsverzeichnis öffnen"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.AufUpdatesPrüfenToolStripMenuItem.Name = "AufUpdatesPrüfenToolStripMenuItem"
        Me.AufUpdatesPrüfenToolStripMenuItem.Text = "Auf Updates prüfen"
        Me.TabCtrl.Name = "TabCtrl"
        Me.TabCtrl.Dock = DockStyle.Fill
        Me.TabCtrl.TabPages.AddRange(New TabPage() {Me.pAllgemein, Me.pPath, Me.pAdresse, Me.pVorgang, Me.pTermin, Me.pUserPage, Me.pInfodeskImport, Me.pPhone,
            Me.pLizenz})
        Me.pAllgemein.Name = "pAllgemein"
        Me.pAllgemein.Text = "Allgemein"
        Me.pAllgemein.AutoScroll = True
        Me.pAllgemein.Controls.AddRange(New Control() {Me.Label8, Me.lblEMailSupport, Me.txtEMailSupport, Me.gpTelefon, Me.gpSignature, Me.GroupBox8, Me.GroupBox2,
            Me.CheckEditAutoUpdate, Me.LabelControl7, Me.IntervallAutoUpdateComboBoxEdit, Me.CheckBoxStartprotokoll,
            Me.CheckBoxDisableExport, Me.CheckBoxDeactivateMap, Me.GroupBoxOutlookEvents, Me.GroupBox5, Me.GroupBox7,
            Me.GroupBox1, Me.GroupBox4})
        Me.pPath.Name = "pPath"
        Me.pPath.Text = "Pfade"
        Me.pPath.AutoScroll = True
        Me.pPath.Controls.AddRange(New Control() {Me.lblPath, Me.gbPathOL, Me.gpPathDS, Me.SharePointReplaceUndCheckBox1, Me.GroupControlFileName,
            Me.GroupControlDocumentCreationDialog, Me.LabelDocNameSubjectMaxLen, Me.NumericUpDownDocNameSubjectMaxLen,
            Me.AllowSpaceInDocPathCheckBox, Me.CheckBoxDocLenAutoCut, Me.LabelEMailSaveFormat,
            Me.CboDecryptedEMailSaveOptions, Me.lblPdfConvertDocType, Me.cboPdfConvertDocType, Me.Label13, Me.TextEdit1,
            Me.CheckBox2, Me.GroupBox10, Me.LabelSharepoint, Me.DataGridViewSharepointConfigs})
        Me.pAdresse.Name = "pAdresse"
        Me.pAdresse.Text = "Adresse"
        Me.pAdresse.AutoScroll = True
        Me.pAdresse.Controls.AddRange(New Control() {Me.lblAdresse, Me.gpAdresse, Me.GroupBox6, Me.GroupBox9})
        Me.pVorgang.Name = "pVorgang"
        Me.pVorgang.Text = "Vorgang"
        Me.pVorgang.AutoScroll = True
        Me.pVorgang.Controls.AddRange(New Control() {Me.lblVorgang, Me.gpVorgangIndex, Me.gpVorgangControl, Me.GroupControlHistory, Me.GroupControlMailSubjectIndex,
            Me.CheckBoxCopyContactCategoriesToActivity, Me.CategoriesSplitterTextBox,
            Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox, Me.CheckBoxDisableDeadlineDuedateBinding,
            Me.CheckBoxAutoRefreshActivityContact, Me.CheckBoxDisableIndexValuesForFolgeVorgang,
            Me.CheckBoxDisableSubjectForFolgeVorgang, Me.UseConversationTopicFilterCheckBox,
            Me.CheckEditDisableSubjectForMail, Me.CheckBoxDisableSetUPsInSendFolder})
        Me.pTermin.Name = "pTermin"
        Me.pTermin.Text = "Termin"
        Me.pTermin.AutoScroll = True
        Me.pTermin.Controls.AddRange(New Control() {Me.lblTermin, Me.gpTermin, Me.gpTerminVerteiler, Me.CheckBoxCopyActivityCategoriesToAppontment,
            Me.CheckEditIgnoreSharedAppointmentFolders, Me.gpModZeitnachweis, Me.gpTerminImport})
        Me.pUserPage.Name = "pUserPage"
        Me.pUserPage.Text = "Benutzerfelder"
        Me.pUserPage.AutoScroll = True
        Me.pUserPage.Controls.AddRange(New Control() {Me.lblUserPage, Me.lblUPBeschreibung, Me.gbUPs, Me.RadioGroupUPRefreshOptions, Me.CheckBoxDisableUPTab,
            Me.SpinEdit1})
        Me.pInfodeskImport.Name = "pInfodeskImport"
        Me.pInfodeskImport.Text = "Infodesk-Import"
        Me.pInfodeskImport.AutoScroll = True
        Me.pInfodeskImport.Controls.AddRange(New Control() {Me.gpcProfileOption, Me.gpcFormMailOption, Me.TabCtrlInfodeskImort, Me.PanelControl1, Me.GridControl1})
        Me.pPhone.Name = "pPhone"
        Me.pPhone.Text = "Infodesk Phone"
        Me.pPhone.Controls.AddRange(New Control() {Me.DataLayoutControl1, Me.GroupControl2, Me.GroupBox11})
        Me.pLizenz.Name = "pLizenz"
        Me.pLizenz.Text = "Lizenz"
        Me.pLizenz.AutoScroll = True
        Me.pLizenz.Controls.AddRange(New Control() {Me.PictureBox1, Me.lblTradeMark, Me.GroupControl1, Me.GroupControlLicence})
        Me.Label8.AutoSize = True
        Me.Label8.Location = New Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Allgemeine Einstellungen für alle Benutzer"
        Me.lblEMailSupport.AutoSize = True
        Me.lblEMailSupport.Location = New Point(8, 36)
        Me.lblEMailSupport.Name = "lblEMailSupport"
        Me.lblEMailSupport.Text = "Support-E-Mail-Adresse:"
        Me.txtEMailSupport.Location = New Point(160, 33)
        Me.txtEMailSupport.Name = "txtEMailSupport"
        Me.txtEMailSupport.Size = New Size(278, 20)
        Me.txtEMailSupport.DataBindings.Add("Text", Me.ConfigBindingSource, "EMailSupport", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpTelefon.Location = New Point(8, 60)
        Me.gpTelefon.Name = "gpTelefon"
        Me.gpTelefon.Size = New Size(430, 100)
        Me.gpTelefon.Text = "Telefon"
        Me.gpTelefon.Controls.AddRange(New Control() {Me.lblLandVorwahl, Me.txtVorwahlLand, Me.lblVorwahl, Me.txtVorwahl, Me.chkVorwahlKlammern,
            Me.chkUseOLDialingHelp})
        Me.lblLandVorwahl.AutoSize = True
        Me.lblLandVorwahl.Location = New Point(10, 23)
        Me.lblLandVorwahl.Name = "lblLandVorwahl"
        Me.lblLandVorwahl.Text = "Ländervorwahl:"
        Me.txtVorwahlLand.Location = New Point(110, 20)
        Me.txtVorwahlLand.Name = "txtVorwahlLand"
        Me.txtVorwahlLand.Size = New Size(80, 20)
        Me.txtVorwahlLand.DataBindings.Add("Text", Me.ConfigBindingSource, "VorwahlLand", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.lblVorwahl.AutoSize = True
        Me.lblVorwahl.Location = New Point(10, 49)
        Me.lblVorwahl.Name = "lblVorwahl"
        Me.lblVorwahl.Text = "Vorwahl:"
        Me.txtVorwahl.Location = New Point(110, 46)
        Me.txtVorwahl.Name = "txtVorwahl"
        Me.txtVorwahl.Size = New Size(80, 20)
        Me.txtVorwahl.DataBindings.Add("Text", Me.ConfigBindingSource, "Vorwahl", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkVorwahlKlammern.Location = New Point(10, 72)
        Me.chkVorwahlKlammern.Name = "chkVorwahlKlammern"
        Me.chkVorwahlKlammern.Size = New Size(190, 20)
        Me.chkVorwahlKlammern.Text = "Vorwahl in Klammern setzen"
        Me.chkVorwahlKlammern.DataBindings.Add("Checked", Me.ConfigBindingSource, "VorwahlKlammern", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkUseOLDialingHelp.Location = New Point(210, 20)
        Me.chkUseOLDialingHelp.Name = "chkUseOLDialingHelp"
        Me.chkUseOLDialingHelp.Size = New Size(210, 20)
        Me.chkUseOLDialingHelp.Text = "Outlook-Wählhilfe verwenden"
        Me.chkUseOLDialingHelp.DataBindings.Add("Checked", Me.ConfigBindingSource, "UseOLDialingHelp", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpSignature.Location = New Point(8, 166)
        Me.gpSignature.Name = "gpSignature"
        Me.gpSignature.Size = New Size(430, 126)
        Me.gpSignature.Text = "Signaturen und E-Mail-Vorlagen"
        Me.gpSignature.Controls.AddRange(New Control() {Me.lblSignature, Me.cboMailTemplates, Me.raSignature, Me.raSignatureDelete, Me.cmdSignatureUpload})
        Me.lblSignature.AutoSize = True
        Me.lblSignature.Location = New Point(10, 23)
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.Text = "E-Mail-Vorlagen:"
        Me.cboMailTemplates.Location = New Point(110, 20)
        Me.cboMailTemplates.Name = "cboMailTemplates"
        Me.cboMailTemplates.Size = New Size(310, 21)
        Me.cboMailTemplates.DropDownStyle = ComboBoxStyle.DropDownList
        Me.raSignature.Location = New Point(10, 46)
        Me.raSignature.Name = "raSignature"
        Me.raSignature.Size = New Size(410, 20)
        Me.raSignature.Text = "Signaturen aus den E-Mail-Vorlagen verteilen"
        Me.raSignature.Checked = True
        Me.raSignatureDelete.Location = New Point(10, 68)
        Me.raSignatureDelete.Name = "raSignatureDelete"
        Me.raSignatureDelete.Size = New Size(410, 20)
        Me.raSignatureDelete.Text = "Signaturen der Benutzer löschen"
        Me.cmdSignatureUpload.Location = New Point(10, 94)
        Me.cmdSignatureUpload.Name = "cmdSignatureUpload"
        Me.cmdSignatureUpload.Size = New Size(200, 23)
        Me.cmdSignatureUpload.Text = "Signaturen veröffentlichen"
        Me.GroupBox8.Location = New Point(8, 298)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New Size(430, 70)
        Me.GroupBox8.Text = "Ablage der lokalen Dateien"
        Me.GroupBox8.Controls.AddRange(New Control() {Me.RadioButtonRoamingFolder, Me.RadioButtonLocalFolder})
        Me.RadioButtonRoamingFolder.Location = New Point(10, 20)
        Me.RadioButtonRoamingFolder.Name = "RadioButtonRoamingFolder"
        Me.RadioButtonRoamingFolder.Size = New Size(410, 20)
        Me.RadioButtonRoamingFolder.Text = "Servergespeichertes Profil (AppData\Roaming)"
        Me.RadioButtonRoamingFolder.Checked = True
        Me.RadioButtonLocalFolder.Location = New Point(10, 42)
        Me.RadioButtonLocalFolder.Name = "RadioButtonLocalFolder"
        Me.RadioButtonLocalFolder.Size = New Size(410, 20)
        Me.RadioButtonLocalFolder.Text = "Lokaler Ordner (AppData\Local)"
        Me.RadioButtonLocalFolder.DataBindings.Add("Checked", Me.ConfigBindingSource, "UseLocalFolder", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupBox2.Location = New Point(8, 374)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New Size(430, 48)
        Me.GroupBox2.Text = "Benutzerkonfiguration"
        Me.GroupBox2.Controls.AddRange(New Control() {Me.CheckBoxIgnoreUserNameInUserConfig})
        Me.CheckBoxIgnoreUserNameInUserConfig.Location = New Point(10, 20)
        Me.CheckBoxIgnoreUserNameInUserConfig.Name = "CheckBoxIgnoreUserNameInUserConfig"
        Me.CheckBoxIgnoreUserNameInUserConfig.Size = New Size(410, 20)
        Me.CheckBoxIgnoreUserNameInUserConfig.Text = "Benutzernamen in der Benutzerkonfiguration ignorieren"
        Me.CheckBoxIgnoreUserNameInUserConfig.DataBindings.Add("Checked", Me.ConfigBindingSource, "IgnoreUserNameInUserConfig", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEditAutoUpdate.Location = New Point(8, 432)
        Me.CheckEditAutoUpdate.Name = "CheckEditAutoUpdate"
        Me.CheckEditAutoUpdate.Size = New Size(250, 20)
        Me.CheckEditAutoUpdate.Properties.Caption = "Automatisch nach Updates suchen"
        Me.CheckEditAutoUpdate.DataBindings.Add("EditValue", Me.ConfigBindingSource, "AutoUpdate", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.LabelControl7.Location = New Point(264, 435)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Text = "Intervall (Tage):"
        Me.IntervallAutoUpdateComboBoxEdit.Location = New Point(370, 432)
        Me.IntervallAutoUpdateComboBoxEdit.Name = "IntervallAutoUpdateComboBoxEdit"
        Me.IntervallAutoUpdateComboBoxEdit.Size = New Size(68, 20)
        Me.IntervallAutoUpdateComboBoxEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.IntervallAutoUpdateComboBoxEdit.Properties.Items.AddRange(New Object() {1, 7, 14, 30})
        Me.IntervallAutoUpdateComboBoxEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "IntervallAutoUpdate", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxStartprotokoll.Location = New Point(8, 458)
        Me.CheckBoxStartprotokoll.Name = "CheckBoxStartprotokoll"
        Me.CheckBoxStartprotokoll.Size = New Size(430, 20)
        Me.CheckBoxStartprotokoll.Text = "Startprotokoll schreiben"
        Me.CheckBoxStartprotokoll.DataBindings.Add("Checked", Me.ConfigBindingSource, "Startprotokoll", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableExport.Location = New Point(8, 482)
        Me.CheckBoxDisableExport.Name = "CheckBoxDisableExport"
        Me.CheckBoxDisableExport.Size = New Size(430, 20)
        Me.CheckBoxDisableExport.Text = "Export deaktivieren"
        Me.CheckBoxDisableExport.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableExport", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDeactivateMap.Location = New Point(8, 506)
        Me.CheckBoxDeactivateMap.Name = "CheckBoxDeactivateMap"
        Me.CheckBoxDeactivateMap.Size = New Size(430, 20)
        Me.CheckBoxDeactivateMap.Text = "Kartenanzeige deaktivieren"
        Me.CheckBoxDeactivateMap.DataBindings.Add("Checked", Me.ConfigBindingSource, "DeactivateMap", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupBoxOutlookEvents.Location = New Point(452, 30)
        Me.GroupBoxOutlookEvents.Name = "GroupBoxOutlookEvents"
        Me.GroupBoxOutlookEvents.Size = New Size(430, 74)
        Me.GroupBoxOutlookEvents.Text = "Outlook-Ereignisse"
        Me.GroupBoxOutlookEvents.Controls.AddRange(New Control() {Me.DisableAutoRefreshCheckEdit, Me.DisableCheckDeletedOutlookItemsCheckEdit})
        Me.DisableAutoRefreshCheckEdit.Location = New Point(10, 20)
        Me.DisableAutoRefreshCheckEdit.Name = "DisableAutoRefreshCheckEdit"
        Me.DisableAutoRefreshCheckEdit.Size = New Size(410, 20)
        Me.DisableAutoRefreshCheckEdit.Properties.Caption = "Automatische Aktualisierung deaktivieren"
        Me.DisableAutoRefreshCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "DisableAutoRefresh", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DisableCheckDeletedOutlookItemsCheckEdit.Location = New Point(10, 44)
        Me.DisableCheckDeletedOutlookItemsCheckEdit.Name = "DisableCheckDeletedOutlookItemsCheckEdit"
        Me.DisableCheckDeletedOutlookItemsCheckEdit.Size = New Size(410, 20)
        Me.DisableCheckDeletedOutlookItemsCheckEdit.Properties.Caption = "Prüfung gelöschter Outlook-Elemente deaktivieren"
        Me.DisableCheckDeletedOutlookItemsCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "DisableCheckDeletedOutlookItems", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupBox5.Location = New Point(452, 110)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New Size(430, 122)
        Me.GroupBox5.Text = "Suche"
        Me.GroupBox5.Controls.AddRange(New Control() {Me.raSearchAutoIndexDocFolders, Me.raSearchRemote, Me.SearchRemotePathLabel, Me.SearchRemotePathTextEdit,
            Me.raSearchDeactivate})
        Me.raSearchAutoIndexDocFolders.Location = New Point(10, 20)
        Me.raSearchAutoIndexDocFolders.Name = "raSearchAutoIndexDocFolders"
        Me.raSearchAutoIndexDocFolders.Size = New Size(410, 20)
        Me.raSearchAutoIndexDocFolders.Text = "Dokumentenordner automatisch indizieren"
        Me.raSearchAutoIndexDocFolders.DataBindings.Add("Checked", Me.ConfigBindingSource, "SearchAutoIndexDocFolders", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.raSearchRemote.Location = New Point(10, 42)
        Me.raSearchRemote.Name = "raSearchRemote"
        Me.raSearchRemote.Size = New Size(410, 20)
        Me.raSearchRemote.Text = "Remote-Suche verwenden"
        Me.raSearchRemote.DataBindings.Add("Checked", Me.ConfigBindingSource, "SearchRemote", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.SearchRemotePathLabel.Location = New Point(28, 69)
        Me.SearchRemotePathLabel.Name = "SearchRemotePathLabel"
        Me.SearchRemotePathLabel.Text = "Pfad der Remote-Suche:"
        Me.SearchRemotePathTextEdit.Location = New Point(170, 66)
        Me.SearchRemotePathTextEdit.Name = "SearchRemotePathTextEdit"
        Me.SearchRemotePathTextEdit.Size = New Size(250, 20)
        Me.SearchRemotePathTextEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "SearchRemotePath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.raSearchDeactivate.Location = New Point(10, 92)
        Me.raSearchDeactivate.Name = "raSearchDeactivate"
        Me.raSearchDeactivate.Size = New Size(410, 20)
        Me.raSearchDeactivate.Text = "Suche deaktivieren"
        Me.raSearchDeactivate.Checked = True
        Me.GroupBox7.Location = New Point(452, 238)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New Size(430, 50)
        Me.GroupBox7.Text = "Indexer: Autostart-Intervall (Minuten)"
        Me.GroupBox7.Controls.AddRange(New Control() {Me.IndexerAutoStartIntervalTrackBarControl, Me.CheckEdit1})
        Me.IndexerAutoStartIntervalTrackBarControl.Location = New Point(10, 20)
        Me.IndexerAutoStartIntervalTrackBarControl.Name = "IndexerAutoStartIntervalTrackBarControl"
        Me.IndexerAutoStartIntervalTrackBarControl.Size = New Size(80, 20)
        Me.IndexerAutoStartIntervalTrackBarControl.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.IndexerAutoStartIntervalTrackBarControl.Properties.Items.AddRange(New Object() {0, 5, 10, 15, 30, 60})
        Me.IndexerAutoStartIntervalTrackBarControl.DataBindings.Add("EditValue", Me.ConfigBindingSource, "IndexerAutoStartInterval", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEdit1.Location = New Point(300, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Size = New Size(110, 20)
        Me.CheckEdit1.Properties.Caption = "CheckEdit1"
        Me.CheckEdit1.Visible = False
        Me.GroupBox1.Location = New Point(452, 294)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New Size(430, 116)
        Me.GroupBox1.Text = "SQL-Server"
        Me.GroupBox1.Controls.AddRange(New Control() {Me.LabelControl6, Me.SQLServerNameTextEdit, Me.SQLConnectionStringTextEdit, Me.SimpleButtonCheckConnection})
        Me.LabelControl6.Location = New Point(10, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Text = "Servername / Verbindungszeichenfolge (hat Vorrang):"
        Me.SQLServerNameTextEdit.Location = New Point(10, 38)
        Me.SQLServerNameTextEdit.Name = "SQLServerNameTextEdit"
        Me.SQLServerNameTextEdit.Size = New Size(410, 20)
        Me.SQLServerNameTextEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "SQLServerName", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.ToolTip1.SetToolTip(Me.SQLServerNameTextEdit, "Name des SQL-Servers")
        Me.SQLConnectionStringTextEdit.Location = New Point(10, 62)
        Me.SQLConnectionStringTextEdit.Name = "SQLConnectionStringTextEdit"
        Me.SQLConnectionStringTextEdit.Size = New Size(410, 20)
        Me.SQLConnectionStringTextEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "SQLConnectionString", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.ToolTip1.SetToolTip(Me.SQLConnectionStringTextEdit, "Verbindungszeichenfolge (hat Vorrang vor dem Servernamen)")
        Me.SimpleButtonCheckConnection.Location = New Point(10, 86)
        Me.SimpleButtonCheckConnection.Name = "SimpleButtonCheckConnection"
        Me.SimpleButtonCheckConnection.Size = New Size(150, 23)
        Me.SimpleButtonCheckConnection.Text = "Verbindung prüfen"
        Me.GroupBox4.Location = New Point(452, 416)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New Size(430, 146)
        Me.GroupBox4.Text = "Outlook"
        Me.GroupBox4.Controls.AddRange(New Control() {Me.AddPublicFoldersToFavoritesCheckEdit, Me.CheckBoxShowMainWindowMinimizedOverride, Me.CheckBoxSpellChecker,
            Me.CheckBoxDisableUpdateBtns, Me.CheckBoxDisableEmailFlagStatus})
        Me.AddPublicFoldersToFavoritesCheckEdit.Location = New Point(10, 20)
        Me.AddPublicFoldersToFavoritesCheckEdit.Name = "AddPublicFoldersToFavoritesCheckEdit"
        Me.AddPublicFoldersToFavoritesCheckEdit.Size = New Size(410, 20)
        Me.AddPublicFoldersToFavoritesCheckEdit.Properties.Caption = "Öffentliche Ordner zu den Favoriten hinzufügen"
        Me.AddPublicFoldersToFavoritesCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "AddPublicFoldersToFavorites", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxShowMainWindowMinimizedOverride.Location = New Point(10, 44)
        Me.CheckBoxShowMainWindowMinimizedOverride.Name = "CheckBoxShowMainWindowMinimizedOverride"
        Me.CheckBoxShowMainWindowMinimizedOverride.Size = New Size(410, 20)
        Me.CheckBoxShowMainWindowMinimizedOverride.Text = "Hauptfenster minimiert anzeigen"
        Me.CheckBoxShowMainWindowMinimizedOverride.DataBindings.Add("Checked", Me.ConfigBindingSource, "ShowMainWindowMinimizedOverride", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxSpellChecker.Location = New Point(10, 68)
        Me.CheckBoxSpellChecker.Name = "CheckBoxSpellChecker"
        Me.CheckBoxSpellChecker.Size = New Size(410, 20)
        Me.CheckBoxSpellChecker.Text = "Rechtschreibprüfung aktivieren"
        Me.CheckBoxSpellChecker.DataBindings.Add("Checked", Me.ConfigBindingSource, "SpellChecker", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableUpdateBtns.Location = New Point(10, 92)
        Me.CheckBoxDisableUpdateBtns.Name = "CheckBoxDisableUpdateBtns"
        Me.CheckBoxDisableUpdateBtns.Size = New Size(410, 20)
        Me.CheckBoxDisableUpdateBtns.Text = "Schaltflächen zum Aktualisieren ausblenden"
        Me.CheckBoxDisableUpdateBtns.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableUpdateBtns", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableEmailFlagStatus.Location = New Point(10, 116)
        Me.CheckBoxDisableEmailFlagStatus.Name = "CheckBoxDisableEmailFlagStatus"
        Me.CheckBoxDisableEmailFlagStatus.Size = New Size(410, 20)
        Me.CheckBoxDisableEmailFlagStatus.Text = "E-Mails nicht zur Nachverfolgung kennzeichnen"
        Me.CheckBoxDisableEmailFlagStatus.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableEmailFlagStatus", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New Point(8, 8)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Text = "Ordner in Outlook und im Dateisystem"
        Me.gbPathOL.Location = New Point(8, 28)
        Me.gbPathOL.Name = "gbPathOL"
        Me.gbPathOL.Size = New Size(874, 168)
        Me.gbPathOL.Text = "Outlook-Ordner"
        Me.gbPathOL.Controls.AddRange(New Control() {Me.cmdAdresse, Me.txtAdresse, Me.cmdAdresseWeiter, Me.cmdVorgang, Me.txtVorgang, Me.cmdVorgangWeitere,
            Me.cmdTermin, Me.txtTermin, Me.cmdTerminWeitere, Me.GroupBox3})
        Me.cmdAdresse.Location = New Point(10, 20)
        Me.cmdAdresse.Name = "cmdAdresse"
        Me.cmdAdresse.Size = New Size(130, 23)
        Me.cmdAdresse.Text = "Adressordner"
        Me.txtAdresse.Location = New Point(146, 21)
        Me.txtAdresse.Name = "txtAdresse"
        Me.txtAdresse.Size = New Size(560, 20)
        Me.txtAdresse.Properties.ReadOnly = True
        Me.txtAdresse.DataBindings.Add("EditValue", Me.OutlookAdresseBindingSource, "FolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cmdAdresseWeiter.Location = New Point(712, 20)
        Me.cmdAdresseWeiter.Name = "cmdAdresseWeiter"
        Me.cmdAdresseWeiter.Size = New Size(152, 23)
        Me.cmdAdresseWeiter.Text = "Weitere Adressordner"
        Me.cmdVorgang.Location = New Point(10, 48)
        Me.cmdVorgang.Name = "cmdVorgang"
        Me.cmdVorgang.Size = New Size(130, 23)
        Me.cmdVorgang.Text = "Vorgangsordner"
        Me.txtVorgang.Location = New Point(146, 49)
        Me.txtVorgang.Name = "txtVorgang"
        Me.txtVorgang.Size = New Size(560, 20)
        Me.txtVorgang.Properties.ReadOnly = True
        Me.txtVorgang.DataBindings.Add("EditValue", Me.OutlookVorgangBindingSource, "FolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cmdVorgangWeitere.Location = New Point(712, 48)
        Me.cmdVorgangWeitere.Name = "cmdVorgangWeitere"
        Me.cmdVorgangWeitere.Size = New Size(152, 23)
        Me.cmdVorgangWeitere.Text = "Weitere Vorgangsordner"
        Me.cmdTermin.Location = New Point(10, 76)
        Me.cmdTermin.Name = "cmdTermin"
        Me.cmdTermin.Size = New Size(130, 23)
        Me.cmdTermin.Text = "Terminordner"
        Me.txtTermin.Location = New Point(146, 77)
        Me.txtTermin.Name = "txtTermin"
        Me.txtTermin.Size = New Size(560, 20)
        Me.txtTermin.Properties.ReadOnly = True
        Me.txtTermin.DataBindings.Add("EditValue", Me.OutlookTerminBindingSource, "FolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cmdTerminWeitere.Location = New Point(712, 76)
        Me.cmdTerminWeitere.Name = "cmdTerminWeitere"
        Me.cmdTerminWeitere.Size = New Size(152, 23)
        Me.cmdTerminWeitere.Text = "Weitere Terminordner"
        Me.GroupBox3.Location = New Point(10, 104)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New Size(854, 56)
        Me.GroupBox3.Text = "Ordner aus einem Stammordner übernehmen"
        Me.GroupBox3.Controls.AddRange(New Control() {Me.cmdRoot, Me.FolderPathTextEdit})
        Me.cmdRoot.Location = New Point(10, 22)
        Me.cmdRoot.Name = "cmdRoot"
        Me.cmdRoot.Size = New Size(130, 23)
        Me.cmdRoot.Text = "Stammordner wählen"
        Me.FolderPathTextEdit.Location = New Point(146, 23)
        Me.FolderPathTextEdit.Name = "FolderPathTextEdit"
        Me.FolderPathTextEdit.Size = New Size(698, 20)
        CType(Me.FolderPathTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FolderPathTextEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.FolderPathTextEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        CType(Me.FolderPathTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FolderPathTextEdit.DataBindings.Add("EditValue", Me.OutlookRootBindingSource, "FolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpPathDS.Location = New Point(8, 202)
        Me.gpPathDS.Name = "gpPathDS"
        Me.gpPathDS.Size = New Size(874, 252)
        Me.gpPathDS.Text = "Dateisystem"
        Me.gpPathDS.Controls.AddRange(New Control() {Me.cmdStammdaten, Me.txtStammdaten, Me.cmdDokumente, Me.txtDokumente, Me.cmdVorlagen, Me.txtVorlagen,
            Me.VorgangArrayDataGridView, Me.cmdDokumenteWeitere})
        Me.cmdStammdaten.Location = New Point(10, 20)
        Me.cmdStammdaten.Name = "cmdStammdaten"
        Me.cmdStammdaten.Size = New Size(130, 23)
        Me.cmdStammdaten.Text = "Stammdaten"
        Me.txtStammdaten.Location = New Point(146, 21)
        Me.txtStammdaten.Name = "txtStammdaten"
        Me.txtStammdaten.Size = New Size(718, 20)
        Me.txtStammdaten.DataBindings.Add("Text", Me.ConfigBindingSource, "MasterDataPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cmdDokumente.Location = New Point(10, 48)
        Me.cmdDokumente.Name = "cmdDokumente"
        Me.cmdDokumente.Size = New Size(130, 23)
        Me.cmdDokumente.Text = "Dokumente"
        Me.txtDokumente.Location = New Point(146, 49)
        Me.txtDokumente.Name = "txtDokumente"
        Me.txtDokumente.Size = New Size(718, 20)
        Me.txtDokumente.DataBindings.Add("Text", Me.DocumentsBindingSource, "RootPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cmdVorlagen.Location = New Point(10, 76)
        Me.cmdVorlagen.Name = "cmdVorlagen"
        Me.cmdVorlagen.Size = New Size(130, 23)
        Me.cmdVorlagen.Text = "Vorlagen"
        Me.txtVorlagen.Location = New Point(146, 77)
        Me.txtVorlagen.Name = "txtVorlagen"
        Me.txtVorlagen.Size = New Size(718, 20)
        Me.txtVorlagen.DataBindings.Add("Text", Me.DocumentsBindingSource, "TemplatePath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.VorgangArrayDataGridView.Location = New Point(10, 104)
        Me.VorgangArrayDataGridView.Name = "VorgangArrayDataGridView"
        Me.VorgangArrayDataGridView.Size = New Size(854, 112)
        Me.VorgangArrayDataGridView.AutoGenerateColumns = False
        Me.VorgangArrayDataGridView.AllowUserToAddRows = False
        Me.VorgangArrayDataGridView.AllowUserToDeleteRows = False
        Me.VorgangArrayDataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.VorgangArrayDataGridView.Columns.AddRange(New DataGridViewColumn() {Me.FolderPathDataGridViewTextBoxColumn1, Me.DocPathDataGridViewTextBoxColumn1})
        Me.VorgangArrayDataGridView.DataSource = Me.VorgangArrayBindingSource
        Me.VorgangArrayDataGridView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.FolderPathDataGridViewTextBoxColumn1.Name = "FolderPathDataGridViewTextBoxColumn1"
        Me.FolderPathDataGridViewTextBoxColumn1.DataPropertyName = "FolderPath"
        Me.FolderPathDataGridViewTextBoxColumn1.HeaderText = "Vorgangsordner"
        Me.FolderPathDataGridViewTextBoxColumn1.ReadOnly = True
        Me.DocPathDataGridViewTextBoxColumn1.Name = "DocPathDataGridViewTextBoxColumn1"
        Me.DocPathDataGridViewTextBoxColumn1.DataPropertyName = "DocPath"
        Me.DocPathDataGridViewTextBoxColumn1.HeaderText = "Dokumentenpfad"
        Me.cmdDokumenteWeitere.Location = New Point(10, 221)
        Me.cmdDokumenteWeitere.Name = "cmdDokumenteWeitere"
        Me.cmdDokumenteWeitere.Size = New Size(400, 23)
        Me.cmdDokumenteWeitere.Text = "Dokumentenpfad der markierten Vorgangsordner festlegen"
        Me.SharePointReplaceUndCheckBox1.Location = New Point(8, 460)
        Me.SharePointReplaceUndCheckBox1.Name = "SharePointReplaceUndCheckBox1"
        Me.SharePointReplaceUndCheckBox1.Size = New Size(430, 20)
        Me.SharePointReplaceUndCheckBox1.Text = """&&"" in SharePoint-Pfaden ersetzen"
        Me.SharePointReplaceUndCheckBox1.DataBindings.Add("Checked", Me.ConfigBindingSource, "SharePointReplaceUnd", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupControlFileName.Location = New Point(8, 488)
        Me.GroupControlFileName.Name = "GroupControlFileName"
        Me.GroupControlFileName.Size = New Size(430, 204)
        Me.GroupControlFileName.Text = "Dokumentname"
        Me.GroupControlFileName.Controls.AddRange(New Control() {Me.CheckedListBoxControlFileParts, Me.SimpleButtonFilePartUp, Me.SimpleButtonFilePartDown, Me.LabelControl5,
            Me.ComboBox1})
        Me.CheckedListBoxControlFileParts.Location = New Point(10, 22)
        Me.CheckedListBoxControlFileParts.Name = "CheckedListBoxControlFileParts"
        Me.CheckedListBoxControlFileParts.Size = New Size(300, 172)
        Me.SimpleButtonFilePartUp.Location = New Point(318, 22)
        Me.SimpleButtonFilePartUp.Name = "SimpleButtonFilePartUp"
        Me.SimpleButtonFilePartUp.Size = New Size(102, 23)
        Me.SimpleButtonFilePartUp.Text = "Nach oben"
        Me.SimpleButtonFilePartDown.Location = New Point(318, 50)
        Me.SimpleButtonFilePartDown.Name = "SimpleButtonFilePartDown"
        Me.SimpleButtonFilePartDown.Size = New Size(102, 23)
        Me.SimpleButtonFilePartDown.Text = "Nach unten"
        Me.LabelControl5.Location = New Point(318, 84)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Text = "LabelControl5"
        Me.LabelControl5.Visible = False
        Me.ComboBox1.Location = New Point(318, 102)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New Size(102, 21)
        Me.ComboBox1.Visible = False
        Me.GroupControlDocumentCreationDialog.Location = New Point(452, 488)
        Me.GroupControlDocumentCreationDialog.Name = "GroupControlDocumentCreationDialog"
        Me.GroupControlDocumentCreationDialog.Size = New Size(430, 96)
        Me.GroupControlDocumentCreationDialog.Text = "Abfragen beim Erstellen eines Dokuments"
        Me.GroupControlDocumentCreationDialog.Controls.AddRange(New Control() {Me.DocSubjectShowDialogCheckEdit, Me.DocIndexShowDialogCheckEdit, Me.DocNameShowDialogCheckEdit})
        Me.DocSubjectShowDialogCheckEdit.Location = New Point(10, 22)
        Me.DocSubjectShowDialogCheckEdit.Name = "DocSubjectShowDialogCheckEdit"
        Me.DocSubjectShowDialogCheckEdit.Size = New Size(410, 20)
        Me.DocSubjectShowDialogCheckEdit.Properties.Caption = "Betreff abfragen"
        Me.DocSubjectShowDialogCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "DocSubjectShowDialog", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DocIndexShowDialogCheckEdit.Location = New Point(10, 46)
        Me.DocIndexShowDialogCheckEdit.Name = "DocIndexShowDialogCheckEdit"
        Me.DocIndexShowDialogCheckEdit.Size = New Size(410, 20)
        Me.DocIndexShowDialogCheckEdit.Properties.Caption = "Indexwerte abfragen"
        Me.DocIndexShowDialogCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "DocIndexShowDialog", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DocNameShowDialogCheckEdit.Location = New Point(10, 70)
        Me.DocNameShowDialogCheckEdit.Name = "DocNameShowDialogCheckEdit"
        Me.DocNameShowDialogCheckEdit.Size = New Size(410, 20)
        Me.DocNameShowDialogCheckEdit.Properties.Caption = "Dokumentname abfragen"
        Me.DocNameShowDialogCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "DocNameShowDialog", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.LabelDocNameSubjectMaxLen.AutoSize = True
        Me.LabelDocNameSubjectMaxLen.Location = New Point(452, 595)
        Me.LabelDocNameSubjectMaxLen.Name = "LabelDocNameSubjectMaxLen"
        Me.LabelDocNameSubjectMaxLen.Text = "Maximale Länge des Betreffs im Dokumentnamen:"
        Me.NumericUpDownDocNameSubjectMaxLen.Location = New Point(772, 592)
        Me.NumericUpDownDocNameSubjectMaxLen.Name = "NumericUpDownDocNameSubjectMaxLen"
        Me.NumericUpDownDocNameSubjectMaxLen.Size = New Size(60, 20)
        Me.NumericUpDownDocNameSubjectMaxLen.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownDocNameSubjectMaxLen.DataBindings.Add("Value", Me.ConfigBindingSource, "DocNameSubjectMaxLen", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.AllowSpaceInDocPathCheckBox.Location = New Point(452, 618)
        Me.AllowSpaceInDocPathCheckBox.Name = "AllowSpaceInDocPathCheckBox"
        Me.AllowSpaceInDocPathCheckBox.Size = New Size(430, 20)
        Me.AllowSpaceInDocPathCheckBox.Text = "Leerzeichen im Dokumentenpfad zulassen"
        Me.AllowSpaceInDocPathCheckBox.DataBindings.Add("Checked", Me.DocumentsBindingSource, "AllowSpaceInDocPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDocLenAutoCut.Location = New Point(452, 642)
        Me.CheckBoxDocLenAutoCut.Name = "CheckBoxDocLenAutoCut"
        Me.CheckBoxDocLenAutoCut.Size = New Size(430, 20)
        Me.CheckBoxDocLenAutoCut.Text = "Zu lange Dokumentnamen automatisch kürzen"
        Me.CheckBoxDocLenAutoCut.DataBindings.Add("Checked", Me.ConfigBindingSource, "DocLenAutoCut", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.LabelEMailSaveFormat.AutoSize = True
        Me.LabelEMailSaveFormat.Location = New Point(452, 671)
        Me.LabelEMailSaveFormat.Name = "LabelEMailSaveFormat"
        Me.LabelEMailSaveFormat.Text = "Verschlüsselte E-Mails speichern:"
        Me.CboDecryptedEMailSaveOptions.Location = New Point(672, 668)
        Me.CboDecryptedEMailSaveOptions.Name = "CboDecryptedEMailSaveOptions"
        Me.CboDecryptedEMailSaveOptions.Size = New Size(160, 21)
        Me.CboDecryptedEMailSaveOptions.DropDownStyle = ComboBoxStyle.DropDownList
        Me.CboDecryptedEMailSaveOptions.Items.AddRange(New Object() {"Nachfragen", "Entschlüsselt", "Verschlüsselt"})
        Me.lblPdfConvertDocType.AutoSize = True
        Me.lblPdfConvertDocType.Location = New Point(452, 698)
        Me.lblPdfConvertDocType.Name = "lblPdfConvertDocType"
        Me.lblPdfConvertDocType.Text = "PDF-Konvertierung:"
        Me.cboPdfConvertDocType.Location = New Point(672, 695)
        Me.cboPdfConvertDocType.Name = "cboPdfConvertDocType"
        Me.cboPdfConvertDocType.Size = New Size(160, 21)
        Me.cboPdfConvertDocType.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboPdfConvertDocType.Items.AddRange(New Object() {"Office", "PDFCreator", "Alternative Konvertierung"})
        Me.Label13.AutoSize = True
        Me.Label13.Location = New Point(8, 833)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Label13"
        Me.Label13.Visible = False
        Me.TextEdit1.Location = New Point(120, 830)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New Size(100, 20)
        Me.TextEdit1.Visible = False
        Me.CheckBox2.Location = New Point(230, 830)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New Size(100, 20)
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox2.Visible = False
        Me.GroupBox10.Location = New Point(452, 830)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New Size(430, 50)
        Me.GroupBox10.Text = "GroupBox10"
        Me.GroupBox10.Visible = False
        Me.GroupBox10.Controls.AddRange(New Control() {Me.CheckBox1, Me.Label10, Me.NumericUpDown1})
        Me.CheckBox1.Location = New Point(10, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New Size(150, 20)
        Me.CheckBox1.Text = "CheckBox1"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New Point(170, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Label10"
        Me.NumericUpDown1.Location = New Point(260, 20)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New Size(60, 20)
        Me.LabelSharepoint.AutoSize = True
        Me.LabelSharepoint.Location = New Point(8, 702)
        Me.LabelSharepoint.Name = "LabelSharepoint"
        Me.LabelSharepoint.Text = "SharePoint-Zuordnungen:"
        Me.DataGridViewSharepointConfigs.Location = New Point(8, 720)
        Me.DataGridViewSharepointConfigs.Name = "DataGridViewSharepointConfigs"
        Me.DataGridViewSharepointConfigs.Size = New Size(874, 100)
        Me.DataGridViewSharepointConfigs.AutoGenerateColumns = False
        Me.DataGridViewSharepointConfigs.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewSharepointConfigs.Columns.AddRange(New DataGridViewColumn() {Me.RootDataGridViewTextBoxColumn, Me.SharepointRootDataGridViewTextBoxColumn,
            Me.SharepointSufffixDataGridViewTextBoxColumn})
        Me.DataGridViewSharepointConfigs.DataSource = Me.SharePointConfigsBindingSource
        Me.RootDataGridViewTextBoxColumn.Name = "RootDataGridViewTextBoxColumn"
        Me.RootDataGridViewTextBoxColumn.DataPropertyName = "Root"
        Me.RootDataGridViewTextBoxColumn.HeaderText = "Pfad im Dateisystem"
        Me.SharepointRootDataGridViewTextBoxColumn.Name = "SharepointRootDataGridViewTextBoxColumn"
        Me.SharepointRootDataGridViewTextBoxColumn.DataPropertyName = "SharepointRoot"
        Me.SharepointRootDataGridViewTextBoxColumn.HeaderText = "SharePoint-Adresse"
        Me.SharepointSufffixDataGridViewTextBoxColumn.Name = "SharepointSufffixDataGridViewTextBoxColumn"
        Me.SharepointSufffixDataGridViewTextBoxColumn.DataPropertyName = "SharepointSufffix"
        Me.SharepointSufffixDataGridViewTextBoxColumn.HeaderText = "Suffix"
        Me.lblAdresse.AutoSize = True
        Me.lblAdresse.Location = New Point(8, 8)
        Me.lblAdresse.Name = "lblAdresse"
        Me.lblAdresse.Text = "Bezeichnungen der Adressfelder und Anzeige im Kontakt"
        Me.gpAdresse.Location = New Point(8, 28)
        Me.gpAdresse.Name = "gpAdresse"
        Me.gpAdresse.Size = New Size(430, 344)
        Me.gpAdresse.Text = "Adressfelder"
        Me.gpAdresse.Controls.AddRange(New Control() {Me.chkAdrFeld1, Me.txtAdrFeld1, Me.chkAdrFeld1Check, Me.chkAdrFeld2, Me.txtAdrFeld2, Me.chkAdrFeld2Check,
            Me.chkAdrFeld3, Me.txtAdrFeld3, Me.chkAdrFeld3Check, Me.chkAdrFeld4, Me.txtAdrFeld4, Me.chkAdrFeld4Check,
            Me.chkAdrFeld5, Me.txtAdrFeld5, Me.chkAdrFeld5Check, Me.chkAdrFeld6, Me.txtAdrFeld6, Me.chkAdrFeld6Check,
            Me.chkAdrFeld7, Me.txtAdrFeld7, Me.chkAdrFeld7Check, Me.chkAdrFeld8, Me.txtAdrFeld8, Me.chkAdrFeld8Check,
            Me.chkAdrUser1, Me.txtAdrUser1, Me.chkAdrUser2, Me.txtAdrUser2, Me.chkAdrUser3, Me.txtAdrUser3, Me.chkAdrUser4,
            Me.txtAdrUser4})
        Me.chkAdrFeld1.Location = New Point(10, 20)
        Me.chkAdrFeld1.Name = "chkAdrFeld1"
        Me.chkAdrFeld1.Size = New Size(110, 20)
        Me.chkAdrFeld1.Text = "Adressfeld 1:"
        Me.txtAdrFeld1.Location = New Point(124, 20)
        Me.txtAdrFeld1.Name = "txtAdrFeld1"
        Me.txtAdrFeld1.Size = New Size(200, 20)
        Me.txtAdrFeld1.Enabled = False
        Me.chkAdrFeld1Check.Location = New Point(332, 20)
        Me.chkAdrFeld1Check.Name = "chkAdrFeld1Check"
        Me.chkAdrFeld1Check.Size = New Size(90, 20)
        Me.chkAdrFeld1Check.Text = "prüfen"
        Me.chkAdrFeld1Check.Enabled = False
        Me.chkAdrFeld2.Location = New Point(10, 46)
        Me.chkAdrFeld2.Name = "chkAdrFeld2"
        Me.chkAdrFeld2.Size = New Size(110, 20)
        Me.chkAdrFeld2.Text = "Adressfeld 2:"
        Me.txtAdrFeld2.Location = New Point(124, 46)
        Me.txtAdrFeld2.Name = "txtAdrFeld2"
        Me.txtAdrFeld2.Size = New Size(200, 20)
        Me.txtAdrFeld2.Enabled = False
        Me.chkAdrFeld2Check.Location = New Point(332, 46)
        Me.chkAdrFeld2Check.Name = "chkAdrFeld2Check"
        Me.chkAdrFeld2Check.Size = New Size(90, 20)
        Me.chkAdrFeld2Check.Text = "prüfen"
        Me.chkAdrFeld2Check.Enabled = False
        Me.chkAdrFeld3.Location = New Point(10, 72)
        Me.chkAdrFeld3.Name = "chkAdrFeld3"
        Me.chkAdrFeld3.Size = New Size(110, 20)
        Me.chkAdrFeld3.Text = "Adressfeld 3:"
        Me.txtAdrFeld3.Location = New Point(124, 72)
        Me.txtAdrFeld3.Name = "txtAdrFeld3"
        Me.txtAdrFeld3.Size = New Size(200, 20)
        Me.txtAdrFeld3.Enabled = False
        Me.chkAdrFeld3Check.Location = New Point(332, 72)
        Me.chkAdrFeld3Check.Name = "chkAdrFeld3Check"
        Me.chkAdrFeld3Check.Size = New Size(90, 20)
        Me.chkAdrFeld3Check.Text = "prüfen"
        Me.chkAdrFeld3Check.Enabled = False
        Me.chkAdrFeld4.Location = New Point(10, 98)
        Me.chkAdrFeld4.Name = "chkAdrFeld4"
        Me.chkAdrFeld4.Size = New Size(110, 20)
        Me.chkAdrFeld4.Text = "Adressfeld 4:"
        Me.txtAdrFeld4.Location = New Point(124, 98)
        Me.txtAdrFeld4.Name = "txtAdrFeld4"
        Me.txtAdrFeld4.Size = New Size(200, 20)
        Me.txtAdrFeld4.Enabled = False
        Me.chkAdrFeld4Check.Location = New Point(332, 98)
        Me.chkAdrFeld4Check.Name = "chkAdrFeld4Check"
        Me.chkAdrFeld4Check.Size = New Size(90, 20)
        Me.chkAdrFeld4Check.Text = "prüfen"
        Me.chkAdrFeld4Check.Enabled = False
        Me.chkAdrFeld5.Location = New Point(10, 124)
        Me.chkAdrFeld5.Name = "chkAdrFeld5"
        Me.chkAdrFeld5.Size = New Size(110, 20)
        Me.chkAdrFeld5.Text = "Adressfeld 5:"
        Me.txtAdrFeld5.Location = New Point(124, 124)
        Me.txtAdrFeld5.Name = "txtAdrFeld5"
        Me.txtAdrFeld5.Size = New Size(200, 20)
        Me.txtAdrFeld5.Enabled = False
        Me.chkAdrFeld5Check.Location = New Point(332, 124)
        Me.chkAdrFeld5Check.Name = "chkAdrFeld5Check"
        Me.chkAdrFeld5Check.Size = New Size(90, 20)
        Me.chkAdrFeld5Check.Text = "prüfen"
        Me.chkAdrFeld5Check.Enabled = False
        Me.chkAdrFeld6.Location = New Point(10, 150)
        Me.chkAdrFeld6.Name = "chkAdrFeld6"
        Me.chkAdrFeld6.Size = New Size(110, 20)
        Me.chkAdrFeld6.Text = "Adressfeld 6:"
        Me.txtAdrFeld6.Location = New Point(124, 150)
        Me.txtAdrFeld6.Name = "txtAdrFeld6"
        Me.txtAdrFeld6.Size = New Size(200, 20)
        Me.txtAdrFeld6.Enabled = False
        Me.chkAdrFeld6Check.Location = New Point(332, 150)
        Me.chkAdrFeld6Check.Name = "chkAdrFeld6Check"
        Me.chkAdrFeld6Check.Size = New Size(90, 20)
        Me.chkAdrFeld6Check.Text = "prüfen"
        Me.chkAdrFeld6Check.Enabled = False
        Me.chkAdrFeld7.Location = New Point(10, 176)
        Me.chkAdrFeld7.Name = "chkAdrFeld7"
        Me.chkAdrFeld7.Size = New Size(110, 20)
        Me.chkAdrFeld7.Text = "Adressfeld 7:"
        Me.txtAdrFeld7.Location = New Point(124, 176)
        Me.txtAdrFeld7.Name = "txtAdrFeld7"
        Me.txtAdrFeld7.Size = New Size(200, 20)
        Me.txtAdrFeld7.Enabled = False
        Me.chkAdrFeld7Check.Location = New Point(332, 176)
        Me.chkAdrFeld7Check.Name = "chkAdrFeld7Check"
        Me.chkAdrFeld7Check.Size = New Size(90, 20)
        Me.chkAdrFeld7Check.Text = "prüfen"
        Me.chkAdrFeld7Check.Enabled = False
        Me.chkAdrFeld8.Location = New Point(10, 202)
        Me.chkAdrFeld8.Name = "chkAdrFeld8"
        Me.chkAdrFeld8.Size = New Size(110, 20)
        Me.chkAdrFeld8.Text = "Adressfeld 8:"
        Me.txtAdrFeld8.Location = New Point(124, 202)
        Me.txtAdrFeld8.Name = "txtAdrFeld8"
        Me.txtAdrFeld8.Size = New Size(200, 20)
        Me.txtAdrFeld8.Enabled = False
        Me.chkAdrFeld8Check.Location = New Point(332, 202)
        Me.chkAdrFeld8Check.Name = "chkAdrFeld8Check"
        Me.chkAdrFeld8Check.Size = New Size(90, 20)
        Me.chkAdrFeld8Check.Text = "prüfen"
        Me.chkAdrFeld8Check.Enabled = False
        Me.chkAdrUser1.Location = New Point(10, 236)
        Me.chkAdrUser1.Name = "chkAdrUser1"
        Me.chkAdrUser1.Size = New Size(110, 20)
        Me.chkAdrUser1.Text = "Benutzer 1:"
        Me.txtAdrUser1.Location = New Point(124, 236)
        Me.txtAdrUser1.Name = "txtAdrUser1"
        Me.txtAdrUser1.Size = New Size(200, 20)
        Me.txtAdrUser1.Enabled = False
        Me.chkAdrUser2.Location = New Point(10, 262)
        Me.chkAdrUser2.Name = "chkAdrUser2"
        Me.chkAdrUser2.Size = New Size(110, 20)
        Me.chkAdrUser2.Text = "Benutzer 2:"
        Me.txtAdrUser2.Location = New Point(124, 262)
        Me.txtAdrUser2.Name = "txtAdrUser2"
        Me.txtAdrUser2.Size = New Size(200, 20)
        Me.txtAdrUser2.Enabled = False
        Me.chkAdrUser3.Location = New Point(10, 288)
        Me.chkAdrUser3.Name = "chkAdrUser3"
        Me.chkAdrUser3.Size = New Size(110, 20)
        Me.chkAdrUser3.Text = "Benutzer 3:"
        Me.txtAdrUser3.Location = New Point(124, 288)
        Me.txtAdrUser3.Name = "txtAdrUser3"
        Me.txtAdrUser3.Size = New Size(200, 20)
        Me.txtAdrUser3.Enabled = False
        Me.chkAdrUser4.Location = New Point(10, 314)
        Me.chkAdrUser4.Name = "chkAdrUser4"
        Me.chkAdrUser4.Size = New Size(110, 20)
        Me.chkAdrUser4.Text = "Benutzer 4:"
        Me.txtAdrUser4.Location = New Point(124, 314)
        Me.txtAdrUser4.Name = "txtAdrUser4"
        Me.txtAdrUser4.Size = New Size(200, 20)
        Me.txtAdrUser4.Enabled = False
        Me.GroupBox6.Location = New Point(452, 28)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New Size(430, 180)
        Me.GroupBox6.Text = "Felder im Kontakt anzeigen"
        Me.GroupBox6.Controls.AddRange(New Control() {Me.SalutionCeckBox, Me.Label2, Me.JobTitleCheckBox, Me.Label3, Me.ProfessionCheckBox, Me.Label4,
            Me.TitlePredicateCheckBox, Me.Label5, Me.TitleAcademicCheckBox, Me.Label6, Me.SuffixCheckBox, Me.Label7})
        Me.SalutionCeckBox.Location = New Point(10, 20)
        Me.SalutionCeckBox.Name = "SalutionCeckBox"
        Me.SalutionCeckBox.Size = New Size(20, 20)
        Me.SalutionCeckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "Salution", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New Point(34, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Anrede"
        Me.JobTitleCheckBox.Location = New Point(10, 46)
        Me.JobTitleCheckBox.Name = "JobTitleCheckBox"
        Me.JobTitleCheckBox.Size = New Size(20, 20)
        Me.JobTitleCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "JobTitle", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(34, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Position"
        Me.ProfessionCheckBox.Location = New Point(10, 72)
        Me.ProfessionCheckBox.Name = "ProfessionCheckBox"
        Me.ProfessionCheckBox.Size = New Size(20, 20)
        Me.ProfessionCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "Profession", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(34, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Beruf"
        Me.TitlePredicateCheckBox.Location = New Point(10, 98)
        Me.TitlePredicateCheckBox.Name = "TitlePredicateCheckBox"
        Me.TitlePredicateCheckBox.Size = New Size(20, 20)
        Me.TitlePredicateCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "TitlePredicate", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New Point(34, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Titel (Prädikat)"
        Me.TitleAcademicCheckBox.Location = New Point(10, 124)
        Me.TitleAcademicCheckBox.Name = "TitleAcademicCheckBox"
        Me.TitleAcademicCheckBox.Size = New Size(20, 20)
        Me.TitleAcademicCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "TitleAcademic", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New Point(34, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Akademischer Titel"
        Me.SuffixCheckBox.Location = New Point(10, 150)
        Me.SuffixCheckBox.Name = "SuffixCheckBox"
        Me.SuffixCheckBox.Size = New Size(20, 20)
        Me.SuffixCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "Suffix", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New Point(34, 153)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Namenszusatz"
        Me.GroupBox9.Location = New Point(452, 214)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New Size(430, 70)
        Me.GroupBox9.Text = "E-Mail-Adressen des Kontakts"
        Me.GroupBox9.Controls.AddRange(New Control() {Me.RadioButtonFirstEMailAdress, Me.RadioButtonAllEMailAdresses})
        Me.RadioButtonFirstEMailAdress.Location = New Point(10, 20)
        Me.RadioButtonFirstEMailAdress.Name = "RadioButtonFirstEMailAdress"
        Me.RadioButtonFirstEMailAdress.Size = New Size(410, 20)
        Me.RadioButtonFirstEMailAdress.Text = "Nur die erste E-Mail-Adresse verwenden"
        Me.RadioButtonFirstEMailAdress.DataBindings.Add("Checked", Me.ConfigBindingSource, "FirstEMailAdress", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.RadioButtonAllEMailAdresses.Location = New Point(10, 42)
        Me.RadioButtonAllEMailAdresses.Name = "RadioButtonAllEMailAdresses"
        Me.RadioButtonAllEMailAdresses.Size = New Size(410, 20)
        Me.RadioButtonAllEMailAdresses.Text = "Alle E-Mail-Adressen verwenden"
        Me.RadioButtonAllEMailAdresses.Checked = True
        Me.lblVorgang.AutoSize = True
        Me.lblVorgang.Location = New Point(8, 8)
        Me.lblVorgang.Name = "lblVorgang"
        Me.lblVorgang.Text = "Indexfelder, Dokumentenpfade und Steuerung der Vorgänge"
        Me.gpVorgangIndex.Location = New Point(8, 28)
        Me.gpVorgangIndex.Name = "gpVorgangIndex"
        Me.gpVorgangIndex.Size = New Size(430, 436)
        Me.gpVorgangIndex.Text = "Indexfelder"
        Me.gpVorgangIndex.Controls.AddRange(New Control() {Me.lblBetreff, Me.txtBetreff, Me.chkIndex1, Me.txtIndex1, Me.chkIndex1Check, Me.chkIndex1IsNotBlank,
            Me.chkIndex2, Me.txtIndex2, Me.chkIndex2Check, Me.chkIndex2IsNotBlank, Me.chkIndex3, Me.txtIndex3,
            Me.chkIndex3Check, Me.chkIndex3IsNotBlank, Me.chkIndex4, Me.txtIndex4, Me.chkIndex4Check,
            Me.chkIndex4IsNotBlank, Me.chkIndex5, Me.txtIndex5, Me.chkIndex5Check, Me.chkIndex5IsNotBlank, Me.chkIndex6,
            Me.txtIndex6, Me.chkIndex6Check, Me.chkIndex6IsNotBlank, Me.lblDocPath, Me.chkIndexIstFirma,
            Me.numUDIndexIstFirma, Me.cboIndexIs, Me.chkBetreffIsPath, Me.numUDBetreffIsPath, Me.CheckBoxOIContactIDisPath,
            Me.NumericUpDownOIContactIDisPath, Me.CheckBoxOITaskIDisPath, Me.NumericUpDownOITaskIDisPath, Me.Label14,
            Me.chkIndexIstKategorie, Me.chkRefreshIndex, Me.chkLinux})
        Me.lblBetreff.AutoSize = True
        Me.lblBetreff.Location = New Point(10, 23)
        Me.lblBetreff.Name = "lblBetreff"
        Me.lblBetreff.Text = "Betreff:"
        Me.txtBetreff.Location = New Point(124, 20)
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New Size(150, 20)
        Me.txtBetreff.DataBindings.Add("Text", Me.DocumentsBindingSource, "Betreff", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkIndex1.Location = New Point(10, 46)
        Me.chkIndex1.Name = "chkIndex1"
        Me.chkIndex1.Size = New Size(110, 20)
        Me.chkIndex1.Text = "Index 1:"
        Me.txtIndex1.Location = New Point(124, 46)
        Me.txtIndex1.Name = "txtIndex1"
        Me.txtIndex1.Size = New Size(150, 20)
        Me.txtIndex1.Enabled = False
        Me.chkIndex1Check.Location = New Point(282, 46)
        Me.chkIndex1Check.Name = "chkIndex1Check"
        Me.chkIndex1Check.Size = New Size(70, 20)
        Me.chkIndex1Check.Text = "im Pfad"
        Me.chkIndex1Check.Enabled = False
        Me.chkIndex1IsNotBlank.Location = New Point(354, 46)
        Me.chkIndex1IsNotBlank.Name = "chkIndex1IsNotBlank"
        Me.chkIndex1IsNotBlank.Size = New Size(70, 20)
        Me.chkIndex1IsNotBlank.Text = "Pflicht"
        Me.chkIndex1IsNotBlank.Enabled = False
        Me.chkIndex2.Location = New Point(10, 72)
        Me.chkIndex2.Name = "chkIndex2"
        Me.chkIndex2.Size = New Size(110, 20)
        Me.chkIndex2.Text = "Index 2:"
        Me.txtIndex2.Location = New Point(124, 72)
        Me.txtIndex2.Name = "txtIndex2"
        Me.txtIndex2.Size = New Size(150, 20)
        Me.txtIndex2.Enabled = False
        Me.chkIndex2Check.Location = New Point(282, 72)
        Me.chkIndex2Check.Name = "chkIndex2Check"
        Me.chkIndex2Check.Size = New Size(70, 20)
        Me.chkIndex2Check.Text = "im Pfad"
        Me.chkIndex2Check.Enabled = False
        Me.chkIndex2IsNotBlank.Location = New Point(354, 72)
        Me.chkIndex2IsNotBlank.Name = "chkIndex2IsNotBlank"
        Me.chkIndex2IsNotBlank.Size = New Size(70, 20)
        Me.chkIndex2IsNotBlank.Text = "Pflicht"
        Me.chkIndex2IsNotBlank.Enabled = False
        Me.chkIndex3.Location = New Point(10, 98)
        Me.chkIndex3.Name = "chkIndex3"
        Me.chkIndex3.Size = New Size(110, 20)
        Me.chkIndex3.Text = "Index 3:"
        Me.txtIndex3.Location = New Point(124, 98)
        Me.txtIndex3.Name = "txtIndex3"
        Me.txtIndex3.Size = New Size(150, 20)
        Me.txtIndex3.Enabled = False
        Me.chkIndex3Check.Location = New Point(282, 98)
        Me.chkIndex3Check.Name = "chkIndex3Check"
        Me.chkIndex3Check.Size = New Size(70, 20)
        Me.chkIndex3Check.Text = "im Pfad"
        Me.chkIndex3Check.Enabled = False
        Me.chkIndex3IsNotBlank.Location = New Point(354, 98)
        Me.chkIndex3IsNotBlank.Name = "chkIndex3IsNotBlank"
        Me.chkIndex3IsNotBlank.Size = New Size(70, 20)
        Me.chkIndex3IsNotBlank.Text = "Pflicht"
        Me.chkIndex3IsNotBlank.Enabled = False
        Me.chkIndex4.Location = New Point(10, 124)
        Me.chkIndex4.Name = "chkIndex4"
        Me.chkIndex4.Size = New Size(110, 20)
        Me.chkIndex4.Text = "Index 4:"
        Me.txtIndex4.Location = New Point(124, 124)
        Me.txtIndex4.Name = "txtIndex4"
        Me.txtIndex4.Size = New Size(150, 20)
        Me.txtIndex4.Enabled = False
        Me.chkIndex4Check.Location = New Point(282, 124)
        Me.chkIndex4Check.Name = "chkIndex4Check"
        Me.chkIndex4Check.Size = New Size(70, 20)
        Me.chkIndex4Check.Text = "im Pfad"
        Me.chkIndex4Check.Enabled = False
        Me.chkIndex4IsNotBlank.Location = New Point(354, 124)
        Me.chkIndex4IsNotBlank.Name = "chkIndex4IsNotBlank"
        Me.chkIndex4IsNotBlank.Size = New Size(70, 20)
        Me.chkIndex4IsNotBlank.Text = "Pflicht"
        Me.chkIndex4IsNotBlank.Enabled = False
        Me.chkIndex5.Location = New Point(10, 150)
        Me.chkIndex5.Name = "chkIndex5"
        Me.chkIndex5.Size = New Size(110, 20)
        Me.chkIndex5.Text = "Index 5:"
        Me.txtIndex5.Location = New Point(124, 150)
        Me.txtIndex5.Name = "txtIndex5"
        Me.txtIndex5.Size = New Size(150, 20)
        Me.txtIndex5.Enabled = False
        Me.chkIndex5Check.Location = New Point(282, 150)
        Me.chkIndex5Check.Name = "chkIndex5Check"
        Me.chkIndex5Check.Size = New Size(70, 20)
        Me.chkIndex5Check.Text = "im Pfad"
        Me.chkIndex5Check.Enabled = False
        Me.chkIndex5IsNotBlank.Location = New Point(354, 150)
        Me.chkIndex5IsNotBlank.Name = "chkIndex5IsNotBlank"
        Me.chkIndex5IsNotBlank.Size = New Size(70, 20)
        Me.chkIndex5IsNotBlank.Text = "Pflicht"
        Me.chkIndex5IsNotBlank.Enabled = False
        Me.chkIndex6.Location = New Point(10, 176)
        Me.chkIndex6.Name = "chkIndex6"
        Me.chkIndex6.Size = New Size(110, 20)
        Me.chkIndex6.Text = "Index 6:"
        Me.txtIndex6.Location = New Point(124, 176)
        Me.txtIndex6.Name = "txtIndex6"
        Me.txtIndex6.Size = New Size(150, 20)
        Me.txtIndex6.Enabled = False
        Me.chkIndex6Check.Location = New Point(282, 176)
        Me.chkIndex6Check.Name = "chkIndex6Check"
        Me.chkIndex6Check.Size = New Size(70, 20)
        Me.chkIndex6Check.Text = "im Pfad"
        Me.chkIndex6Check.Enabled = False
        Me.chkIndex6IsNotBlank.Location = New Point(354, 176)
        Me.chkIndex6IsNotBlank.Name = "chkIndex6IsNotBlank"
        Me.chkIndex6IsNotBlank.Size = New Size(70, 20)
        Me.chkIndex6IsNotBlank.Text = "Pflicht"
        Me.chkIndex6IsNotBlank.Enabled = False
        Me.lblDocPath.AutoSize = True
        Me.lblDocPath.Location = New Point(10, 209)
        Me.lblDocPath.Name = "lblDocPath"
        Me.lblDocPath.Text = "Ebene im Dokumentenpfad:"
        Me.chkIndexIstFirma.Location = New Point(10, 230)
        Me.chkIndexIstFirma.Name = "chkIndexIstFirma"
        Me.chkIndexIstFirma.Size = New Size(150, 20)
        Me.chkIndexIstFirma.Text = "Index ist Firma:"
        Me.numUDIndexIstFirma.Location = New Point(166, 230)
        Me.numUDIndexIstFirma.Name = "numUDIndexIstFirma"
        Me.numUDIndexIstFirma.Size = New Size(50, 20)
        Me.numUDIndexIstFirma.Enabled = False
        Me.numUDIndexIstFirma.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numUDIndexIstFirma.DataBindings.Add("Value", Me.DocumentsBindingSource, "IndexIsFirma", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cboIndexIs.Location = New Point(224, 229)
        Me.cboIndexIs.Name = "cboIndexIs"
        Me.cboIndexIs.Size = New Size(120, 21)
        Me.cboIndexIs.Enabled = False
        Me.cboIndexIs.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboIndexIs.Items.AddRange(New Object() {"Firma", "Benutzer"})
        Me.chkBetreffIsPath.Location = New Point(10, 256)
        Me.chkBetreffIsPath.Name = "chkBetreffIsPath"
        Me.chkBetreffIsPath.Size = New Size(150, 20)
        Me.chkBetreffIsPath.Text = "Betreff ist Pfad:"
        Me.numUDBetreffIsPath.Location = New Point(166, 256)
        Me.numUDBetreffIsPath.Name = "numUDBetreffIsPath"
        Me.numUDBetreffIsPath.Size = New Size(50, 20)
        Me.numUDBetreffIsPath.Enabled = False
        Me.numUDBetreffIsPath.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numUDBetreffIsPath.DataBindings.Add("Value", Me.DocumentsBindingSource, "SubjectIsPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxOIContactIDisPath.Location = New Point(10, 282)
        Me.CheckBoxOIContactIDisPath.Name = "CheckBoxOIContactIDisPath"
        Me.CheckBoxOIContactIDisPath.Size = New Size(150, 20)
        Me.CheckBoxOIContactIDisPath.Text = "Kontakt-ID ist Pfad:"
        Me.NumericUpDownOIContactIDisPath.Location = New Point(166, 282)
        Me.NumericUpDownOIContactIDisPath.Name = "NumericUpDownOIContactIDisPath"
        Me.NumericUpDownOIContactIDisPath.Size = New Size(50, 20)
        Me.NumericUpDownOIContactIDisPath.Enabled = False
        Me.NumericUpDownOIContactIDisPath.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownOIContactIDisPath.DataBindings.Add("Value", Me.DocumentsBindingSource, "OIContactIDIsPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxOITaskIDisPath.Location = New Point(10, 308)
        Me.CheckBoxOITaskIDisPath.Name = "CheckBoxOITaskIDisPath"
        Me.CheckBoxOITaskIDisPath.Size = New Size(150, 20)
        Me.CheckBoxOITaskIDisPath.Text = "Vorgangs-ID ist Pfad:"
        Me.NumericUpDownOITaskIDisPath.Location = New Point(166, 308)
        Me.NumericUpDownOITaskIDisPath.Name = "NumericUpDownOITaskIDisPath"
        Me.NumericUpDownOITaskIDisPath.Size = New Size(50, 20)
        Me.NumericUpDownOITaskIDisPath.Enabled = False
        Me.NumericUpDownOITaskIDisPath.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownOITaskIDisPath.DataBindings.Add("Value", Me.DocumentsBindingSource, "OITaskIDIsPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New Point(10, 334)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Pfade dürfen höchstens 255 Zeichen lang sein."
        Me.chkIndexIstKategorie.Location = New Point(10, 356)
        Me.chkIndexIstKategorie.Name = "chkIndexIstKategorie"
        Me.chkIndexIstKategorie.Size = New Size(410, 20)
        Me.chkIndexIstKategorie.Text = "Index 1 enthält die Kategorien"
        Me.chkIndexIstKategorie.DataBindings.Add("Checked", Me.ConfigBindingSource, "IndexIstKategorie", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkRefreshIndex.Location = New Point(10, 380)
        Me.chkRefreshIndex.Name = "chkRefreshIndex"
        Me.chkRefreshIndex.Size = New Size(410, 20)
        Me.chkRefreshIndex.Text = "Indexwerte aktualisieren"
        Me.chkRefreshIndex.DataBindings.Add("Checked", Me.ConfigBindingSource, "RefreshIndex", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkLinux.Location = New Point(10, 404)
        Me.chkLinux.Name = "chkLinux"
        Me.chkLinux.Size = New Size(410, 20)
        Me.chkLinux.Text = "Dokumentenpfade für Linux"
        Me.chkLinux.DataBindings.Add("Checked", Me.ConfigBindingSource, "Linux", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpVorgangControl.Location = New Point(452, 28)
        Me.gpVorgangControl.Name = "gpVorgangControl"
        Me.gpVorgangControl.Size = New Size(430, 272)
        Me.gpVorgangControl.Text = "Vorgangssteuerung"
        Me.gpVorgangControl.Controls.AddRange(New Control() {Me.chkVorgangZustaendig, Me.cboSendOptions, Me.Label12, Me.cboSendOptionsContact, Me.chkErledigtNotiz,
            Me.chkEMailAnrede, Me.DeleteMailCheckBox, Me.DeleteAfterSubmitCheckBox, Me.CheckBoxModifyEntryAllUsers,
            Me.CheckBoxSetInternViaDomain, Me.lblDeferredDeliveryTime, Me.numUDDeferredDeliveryTime,
            Me.CheckBoxDeactivateActivityLock})
        Me.chkVorgangZustaendig.Location = New Point(10, 20)
        Me.chkVorgangZustaendig.Name = "chkVorgangZustaendig"
        Me.chkVorgangZustaendig.Size = New Size(250, 20)
        Me.chkVorgangZustaendig.Text = "Zuständige Person benachrichtigen"
        Me.chkVorgangZustaendig.DataBindings.Add("Checked", Me.ConfigBindingSource, "VorgangZustaendig", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.cboSendOptions.Location = New Point(266, 19)
        Me.cboSendOptions.Name = "cboSendOptions"
        Me.cboSendOptions.Size = New Size(154, 21)
        Me.cboSendOptions.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboSendOptions.Items.AddRange(New Object() {"Nicht senden", "Nachfragen", "Immer senden"})
        Me.ToolTip1.SetToolTip(Me.cboSendOptions, "Änderungen am Vorgang an die zuständige Person senden")
        Me.Label12.AutoSize = True
        Me.Label12.Location = New Point(10, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Änderungen am Kontakt senden:"
        Me.cboSendOptionsContact.Location = New Point(266, 46)
        Me.cboSendOptionsContact.Name = "cboSendOptionsContact"
        Me.cboSendOptionsContact.Size = New Size(154, 21)
        Me.cboSendOptionsContact.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboSendOptionsContact.Items.AddRange(New Object() {"Nicht senden", "Nachfragen", "Immer senden"})
        Me.chkErledigtNotiz.Location = New Point(10, 72)
        Me.chkErledigtNotiz.Name = "chkErledigtNotiz"
        Me.chkErledigtNotiz.Size = New Size(410, 20)
        Me.chkErledigtNotiz.Text = "Erledigungsnotiz senden"
        Me.chkErledigtNotiz.DataBindings.Add("Checked", Me.ConfigBindingSource, "ErledigtNotiz", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkEMailAnrede.Location = New Point(10, 96)
        Me.chkEMailAnrede.Name = "chkEMailAnrede"
        Me.chkEMailAnrede.Size = New Size(410, 20)
        Me.chkEMailAnrede.Text = "Anrede in E-Mails einfügen"
        Me.chkEMailAnrede.DataBindings.Add("Checked", Me.ConfigBindingSource, "EMailAnrede", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DeleteMailCheckBox.Location = New Point(10, 120)
        Me.DeleteMailCheckBox.Name = "DeleteMailCheckBox"
        Me.DeleteMailCheckBox.Size = New Size(410, 20)
        Me.DeleteMailCheckBox.Text = "E-Mail nach dem Ablegen löschen"
        Me.DeleteMailCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "DeleteMail", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DeleteAfterSubmitCheckBox.Location = New Point(10, 144)
        Me.DeleteAfterSubmitCheckBox.Name = "DeleteAfterSubmitCheckBox"
        Me.DeleteAfterSubmitCheckBox.Size = New Size(410, 20)
        Me.DeleteAfterSubmitCheckBox.Text = "Nach dem Senden löschen"
        Me.DeleteAfterSubmitCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "DeleteAfterSubmit", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxModifyEntryAllUsers.Location = New Point(10, 168)
        Me.CheckBoxModifyEntryAllUsers.Name = "CheckBoxModifyEntryAllUsers"
        Me.CheckBoxModifyEntryAllUsers.Size = New Size(410, 20)
        Me.CheckBoxModifyEntryAllUsers.Text = "Alle Benutzer dürfen Einträge ändern"
        Me.CheckBoxModifyEntryAllUsers.DataBindings.Add("Checked", Me.ConfigBindingSource, "ModifyEntryAllUsers", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxSetInternViaDomain.Location = New Point(10, 192)
        Me.CheckBoxSetInternViaDomain.Name = "CheckBoxSetInternViaDomain"
        Me.CheckBoxSetInternViaDomain.Size = New Size(410, 20)
        Me.CheckBoxSetInternViaDomain.Text = "Interne Empfänger an der Domäne erkennen"
        Me.CheckBoxSetInternViaDomain.DataBindings.Add("Checked", Me.ConfigBindingSource, "SetInternViaDomain", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.lblDeferredDeliveryTime.AutoSize = True
        Me.lblDeferredDeliveryTime.Location = New Point(10, 219)
        Me.lblDeferredDeliveryTime.Name = "lblDeferredDeliveryTime"
        Me.lblDeferredDeliveryTime.Text = "Verzögerte Zustellung (Minuten):"
        Me.numUDDeferredDeliveryTime.Location = New Point(266, 216)
        Me.numUDDeferredDeliveryTime.Name = "numUDDeferredDeliveryTime"
        Me.numUDDeferredDeliveryTime.Size = New Size(60, 20)
        Me.numUDDeferredDeliveryTime.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numUDDeferredDeliveryTime.DataBindings.Add("Value", Me.ConfigBindingSource, "DeferredDeliveryTime", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDeactivateActivityLock.Location = New Point(10, 242)
        Me.CheckBoxDeactivateActivityLock.Name = "CheckBoxDeactivateActivityLock"
        Me.CheckBoxDeactivateActivityLock.Size = New Size(410, 20)
        Me.CheckBoxDeactivateActivityLock.Text = "Sperre geöffneter Vorgänge deaktivieren"
        Me.CheckBoxDeactivateActivityLock.DataBindings.Add("Checked", Me.ConfigBindingSource, "DeactivateActivityLock", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupControlHistory.Location = New Point(452, 306)
        Me.GroupControlHistory.Name = "GroupControlHistory"
        Me.GroupControlHistory.Size = New Size(430, 72)
        Me.GroupControlHistory.Text = "Verlauf"
        Me.GroupControlHistory.Controls.AddRange(New Control() {Me.CanDeleteHistoryCheckEdit, Me.HideHistoryCheckEdit})
        Me.CanDeleteHistoryCheckEdit.Location = New Point(10, 22)
        Me.CanDeleteHistoryCheckEdit.Name = "CanDeleteHistoryCheckEdit"
        Me.CanDeleteHistoryCheckEdit.Size = New Size(410, 20)
        Me.CanDeleteHistoryCheckEdit.Properties.Caption = "Einträge im Verlauf dürfen gelöscht werden"
        Me.CanDeleteHistoryCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "CanDeleteHistory", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.HideHistoryCheckEdit.Location = New Point(10, 46)
        Me.HideHistoryCheckEdit.Name = "HideHistoryCheckEdit"
        Me.HideHistoryCheckEdit.Size = New Size(410, 20)
        Me.HideHistoryCheckEdit.Properties.Caption = "Verlauf ausblenden"
        Me.HideHistoryCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "HideHistory", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupControlMailSubjectIndex.Location = New Point(8, 470)
        Me.GroupControlMailSubjectIndex.Name = "GroupControlMailSubjectIndex"
        Me.GroupControlMailSubjectIndex.Size = New Size(430, 170)
        Me.GroupControlMailSubjectIndex.Text = "Indexwerte im E-Mail-Betreff (Trennzeichen, Auswahl)"
        Me.GroupControlMailSubjectIndex.Controls.AddRange(New Control() {Me.MailSubjectStartWithSubjectCheckEdit, Me.MailSubjectIndexSplitterTextBox,
            Me.CheckedListBoxControlMailSubjectIndex})
        Me.MailSubjectStartWithSubjectCheckEdit.Location = New Point(10, 22)
        Me.MailSubjectStartWithSubjectCheckEdit.Name = "MailSubjectStartWithSubjectCheckEdit"
        Me.MailSubjectStartWithSubjectCheckEdit.Size = New Size(340, 20)
        Me.MailSubjectStartWithSubjectCheckEdit.Properties.Caption = "E-Mail-Betreff mit dem Betreff beginnen"
        Me.MailSubjectStartWithSubjectCheckEdit.DataBindings.Add("EditValue", Me.ConfigBindingSource, "MailSubjectStartWithSubject", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.MailSubjectIndexSplitterTextBox.Location = New Point(360, 22)
        Me.MailSubjectIndexSplitterTextBox.Name = "MailSubjectIndexSplitterTextBox"
        Me.MailSubjectIndexSplitterTextBox.Size = New Size(60, 20)
        Me.MailSubjectIndexSplitterTextBox.DataBindings.Add("Text", Me.ConfigBindingSource, "MailSubjectIndexSplitter", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.ToolTip1.SetToolTip(Me.MailSubjectIndexSplitterTextBox, "Trennzeichen zwischen den Indexwerten im E-Mail-Betreff")
        Me.CheckedListBoxControlMailSubjectIndex.Location = New Point(10, 48)
        Me.CheckedListBoxControlMailSubjectIndex.Name = "CheckedListBoxControlMailSubjectIndex"
        Me.CheckedListBoxControlMailSubjectIndex.Size = New Size(410, 112)
        Me.CheckBoxCopyContactCategoriesToActivity.Location = New Point(452, 386)
        Me.CheckBoxCopyContactCategoriesToActivity.Name = "CheckBoxCopyContactCategoriesToActivity"
        Me.CheckBoxCopyContactCategoriesToActivity.Size = New Size(330, 20)
        Me.CheckBoxCopyContactCategoriesToActivity.Text = "Kategorien des Kontakts übernehmen, Trennzeichen:"
        Me.CheckBoxCopyContactCategoriesToActivity.DataBindings.Add("Checked", Me.ConfigBindingSource, "CopyContactCategoriesToActivity", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CategoriesSplitterTextBox.Location = New Point(790, 386)
        Me.CategoriesSplitterTextBox.Name = "CategoriesSplitterTextBox"
        Me.CategoriesSplitterTextBox.Size = New Size(40, 20)
        Me.CategoriesSplitterTextBox.DataBindings.Add("EditValue", Me.ConfigBindingSource, "CategoriesSplitter", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox.Location = New Point(452, 410)
        Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox.Name = "DisableSubjectAndIndexControlsAfterFirstEditingCheckBox"
        Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox.Size = New Size(430, 20)
        Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox.Text = "Betreff und Index nach der ersten Bearbeitung sperren"
        Me.DisableSubjectAndIndexControlsAfterFirstEditingCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableSubjectAndIndexControlsAfterFirstEditing", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableDeadlineDuedateBinding.Location = New Point(452, 434)
        Me.CheckBoxDisableDeadlineDuedateBinding.Name = "CheckBoxDisableDeadlineDuedateBinding"
        Me.CheckBoxDisableDeadlineDuedateBinding.Size = New Size(430, 20)
        Me.CheckBoxDisableDeadlineDuedateBinding.Text = "Fälligkeit nicht an die Frist koppeln"
        Me.CheckBoxDisableDeadlineDuedateBinding.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableDeadlineDuedateBinding", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxAutoRefreshActivityContact.Location = New Point(452, 458)
        Me.CheckBoxAutoRefreshActivityContact.Name = "CheckBoxAutoRefreshActivityContact"
        Me.CheckBoxAutoRefreshActivityContact.Size = New Size(430, 20)
        Me.CheckBoxAutoRefreshActivityContact.Text = "Kontaktdaten im Vorgang automatisch aktualisieren"
        Me.CheckBoxAutoRefreshActivityContact.DataBindings.Add("Checked", Me.ConfigBindingSource, "AutoRefreshActivityContact", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableIndexValuesForFolgeVorgang.Location = New Point(452, 482)
        Me.CheckBoxDisableIndexValuesForFolgeVorgang.Name = "CheckBoxDisableIndexValuesForFolgeVorgang"
        Me.CheckBoxDisableIndexValuesForFolgeVorgang.Size = New Size(430, 20)
        Me.CheckBoxDisableIndexValuesForFolgeVorgang.Text = "Indexwerte nicht in den Folgevorgang übernehmen"
        Me.CheckBoxDisableIndexValuesForFolgeVorgang.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableIndexValuesForFolgeVorgang", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableSubjectForFolgeVorgang.Location = New Point(452, 506)
        Me.CheckBoxDisableSubjectForFolgeVorgang.Name = "CheckBoxDisableSubjectForFolgeVorgang"
        Me.CheckBoxDisableSubjectForFolgeVorgang.Size = New Size(430, 20)
        Me.CheckBoxDisableSubjectForFolgeVorgang.Text = "Betreff nicht in den Folgevorgang übernehmen"
        Me.CheckBoxDisableSubjectForFolgeVorgang.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableSubjectForFolgeVorgang", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.UseConversationTopicFilterCheckBox.Location = New Point(452, 530)
        Me.UseConversationTopicFilterCheckBox.Name = "UseConversationTopicFilterCheckBox"
        Me.UseConversationTopicFilterCheckBox.Size = New Size(430, 20)
        Me.UseConversationTopicFilterCheckBox.Text = "E-Mails nach der Unterhaltung filtern"
        Me.UseConversationTopicFilterCheckBox.DataBindings.Add("Checked", Me.ConfigBindingSource, "UseConversationTopicFilter", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEditDisableSubjectForMail.Location = New Point(452, 554)
        Me.CheckEditDisableSubjectForMail.Name = "CheckEditDisableSubjectForMail"
        Me.CheckEditDisableSubjectForMail.Size = New Size(430, 20)
        Me.CheckEditDisableSubjectForMail.Properties.Caption = "Betreff nicht in die E-Mail übernehmen"
        Me.CheckEditDisableSubjectForMail.DataBindings.Add("EditValue", Me.ConfigBindingSource, "DisableSubjectForMail", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableSetUPsInSendFolder.Location = New Point(452, 578)
        Me.CheckBoxDisableSetUPsInSendFolder.Name = "CheckBoxDisableSetUPsInSendFolder"
        Me.CheckBoxDisableSetUPsInSendFolder.Size = New Size(430, 20)
        Me.CheckBoxDisableSetUPsInSendFolder.Text = "Benutzerfelder im Ordner ""Gesendete Elemente"" nicht setzen"
        Me.CheckBoxDisableSetUPsInSendFolder.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableSetUPsInSendFolder", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.lblTermin.AutoSize = True
        Me.lblTermin.Location = New Point(8, 8)
        Me.lblTermin.Name = "lblTermin"
        Me.lblTermin.Text = "Termine und Zeitnachweis"
        Me.gpTermin.Location = New Point(8, 28)
        Me.gpTermin.Name = "gpTermin"
        Me.gpTermin.Size = New Size(430, 70)
        Me.gpTermin.Text = "Terminordner"
        Me.gpTermin.Controls.AddRange(New Control() {Me.raTerminLokal, Me.RaTerminZentral})
        Me.raTerminLokal.Location = New Point(10, 20)
        Me.raTerminLokal.Name = "raTerminLokal"
        Me.raTerminLokal.Size = New Size(410, 20)
        Me.raTerminLokal.Text = "Lokaler Terminordner"
        Me.raTerminLokal.Checked = True
        Me.RaTerminZentral.Location = New Point(10, 42)
        Me.RaTerminZentral.Name = "RaTerminZentral"
        Me.RaTerminZentral.Size = New Size(410, 20)
        Me.RaTerminZentral.Text = "Zentraler Terminordner"
        Me.RaTerminZentral.DataBindings.Add("Checked", Me.ConfigBindingSource, "TerminZentral", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpTerminVerteiler.Location = New Point(8, 104)
        Me.gpTerminVerteiler.Name = "gpTerminVerteiler"
        Me.gpTerminVerteiler.Size = New Size(430, 96)
        Me.gpTerminVerteiler.Text = "Verteiler"
        Me.gpTerminVerteiler.Controls.AddRange(New Control() {Me.chkTerminVerteilerIntern, Me.chkTerminVerteilerExtern, Me.chkTerminEMailAP})
        Me.chkTerminVerteilerIntern.Location = New Point(10, 20)
        Me.chkTerminVerteilerIntern.Name = "chkTerminVerteilerIntern"
        Me.chkTerminVerteilerIntern.Size = New Size(410, 20)
        Me.chkTerminVerteilerIntern.Text = "Interne Teilnehmer einladen"
        Me.chkTerminVerteilerIntern.DataBindings.Add("Checked", Me.ConfigBindingSource, "TerminVerteilerIntern", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkTerminVerteilerExtern.Location = New Point(10, 44)
        Me.chkTerminVerteilerExtern.Name = "chkTerminVerteilerExtern"
        Me.chkTerminVerteilerExtern.Size = New Size(410, 20)
        Me.chkTerminVerteilerExtern.Text = "Externe Teilnehmer einladen"
        Me.chkTerminVerteilerExtern.DataBindings.Add("Checked", Me.ConfigBindingSource, "TerminVerteilerExtern", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.chkTerminEMailAP.Location = New Point(10, 68)
        Me.chkTerminEMailAP.Name = "chkTerminEMailAP"
        Me.chkTerminEMailAP.Size = New Size(410, 20)
        Me.chkTerminEMailAP.Text = "E-Mail an den Ansprechpartner senden"
        Me.chkTerminEMailAP.DataBindings.Add("Checked", Me.ConfigBindingSource, "TerminEMailAP", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxCopyActivityCategoriesToAppontment.Location = New Point(8, 208)
        Me.CheckBoxCopyActivityCategoriesToAppontment.Name = "CheckBoxCopyActivityCategoriesToAppontment"
        Me.CheckBoxCopyActivityCategoriesToAppontment.Size = New Size(430, 20)
        Me.CheckBoxCopyActivityCategoriesToAppontment.Text = "Kategorien des Vorgangs in den Termin übernehmen"
        Me.CheckBoxCopyActivityCategoriesToAppontment.DataBindings.Add("Checked", Me.ConfigBindingSource, "CopyActivityCategoriesToAppontment", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEditIgnoreSharedAppointmentFolders.Location = New Point(8, 232)
        Me.CheckEditIgnoreSharedAppointmentFolders.Name = "CheckEditIgnoreSharedAppointmentFolders"
        Me.CheckEditIgnoreSharedAppointmentFolders.Size = New Size(430, 20)
        Me.CheckEditIgnoreSharedAppointmentFolders.Properties.Caption = "Freigegebene Kalender ignorieren"
        Me.CheckEditIgnoreSharedAppointmentFolders.DataBindings.Add("EditValue", Me.ConfigBindingSource, "IgnoreSharedAppointmentFolders", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpModZeitnachweis.Location = New Point(452, 28)
        Me.gpModZeitnachweis.Name = "gpModZeitnachweis"
        Me.gpModZeitnachweis.Size = New Size(430, 164)
        Me.gpModZeitnachweis.Text = "Modul Zeitnachweis"
        Me.gpModZeitnachweis.Controls.AddRange(New Control() {Me.lblInfodeskTimeStandard, Me.cboInfodeskTimeStandard, Me.chkTimerAuto, Me.GroupBoxZNs})
        Me.lblInfodeskTimeStandard.AutoSize = True
        Me.lblInfodeskTimeStandard.Location = New Point(10, 23)
        Me.lblInfodeskTimeStandard.Name = "lblInfodeskTimeStandard"
        Me.lblInfodeskTimeStandard.Text = "Standardtätigkeit:"
        Me.cboInfodeskTimeStandard.Location = New Point(130, 20)
        Me.cboInfodeskTimeStandard.Name = "cboInfodeskTimeStandard"
        Me.cboInfodeskTimeStandard.Size = New Size(290, 21)
        Me.cboInfodeskTimeStandard.DataBindings.Add("Text", Me.InfodeskTimeBindingSource, "KSStandard", True, DataSourceUpdateMode.OnValidation)
        Me.chkTimerAuto.Location = New Point(10, 48)
        Me.chkTimerAuto.Name = "chkTimerAuto"
        Me.chkTimerAuto.Size = New Size(410, 20)
        Me.chkTimerAuto.Text = "Timer automatisch starten"
        Me.chkTimerAuto.DataBindings.Add("Checked", Me.ConfigBindingSource, "TimerAuto", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupBoxZNs.Location = New Point(10, 74)
        Me.GroupBoxZNs.Name = "GroupBoxZNs"
        Me.GroupBoxZNs.Size = New Size(410, 80)
        Me.GroupBoxZNs.Text = "Ordner der Zeitnachweise"
        Me.GroupBoxZNs.Controls.AddRange(New Control() {Me.cmdTerminZN, Me.txtFolderPathZN, Me.CheckBoxZNInPerFolder})
        Me.cmdTerminZN.Location = New Point(10, 20)
        Me.cmdTerminZN.Name = "cmdTerminZN"
        Me.cmdTerminZN.Size = New Size(110, 23)
        Me.cmdTerminZN.Text = "Ordner wählen"
        Me.txtFolderPathZN.Location = New Point(126, 21)
        Me.txtFolderPathZN.Name = "txtFolderPathZN"
        Me.txtFolderPathZN.Size = New Size(274, 20)
        CType(Me.txtFolderPathZN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtFolderPathZN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtFolderPathZN.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        CType(Me.txtFolderPathZN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtFolderPathZN.DataBindings.Add("EditValue", Me.OutlookTerminZNBindingSource, "FolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxZNInPerFolder.Location = New Point(10, 50)
        Me.CheckBoxZNInPerFolder.Name = "CheckBoxZNInPerFolder"
        Me.CheckBoxZNInPerFolder.Size = New Size(390, 20)
        Me.CheckBoxZNInPerFolder.Text = "Zeitnachweise im persönlichen Kalender"
        Me.CheckBoxZNInPerFolder.DataBindings.Add("Checked", Me.InfodeskTimeBindingSource, "UsePrivateCalender", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.gpTerminImport.Location = New Point(452, 198)
        Me.gpTerminImport.Name = "gpTerminImport"
        Me.gpTerminImport.Size = New Size(430, 52)
        Me.gpTerminImport.Text = "Terminimport"
        Me.gpTerminImport.Controls.AddRange(New Control() {Me.Label1, Me.txtTerminImport})
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(10, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Importpfad:"
        Me.txtTerminImport.Location = New Point(130, 20)
        Me.txtTerminImport.Name = "txtTerminImport"
        Me.txtTerminImport.Size = New Size(290, 20)
        Me.txtTerminImport.DataBindings.Add("Text", Me.ConfigBindingSource, "TerminImport", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.lblUserPage.AutoSize = True
        Me.lblUserPage.Location = New Point(8, 8)
        Me.lblUserPage.Name = "lblUserPage"
        Me.lblUserPage.Text = "Benutzerdefinierte Felder für Adressen und Vorgänge"
        Me.lblUPBeschreibung.Location = New Point(8, 28)
        Me.lblUPBeschreibung.Name = "lblUPBeschreibung"
        Me.lblUPBeschreibung.Size = New Size(874, 44)
        Me.gbUPs.Location = New Point(8, 76)
        Me.gbUPs.Name = "gbUPs"
        Me.gbUPs.Size = New Size(874, 330)
        Me.gbUPs.Text = "Felder"
        Me.gbUPs.Controls.AddRange(New Control() {Me.lblName, Me.txtUP, Me.lblCaption, Me.txtUPCaption, Me.lblTyp, Me.cboTyp, Me.chkMultiline, Me.Label11,
            Me.txtUPCBOValues, Me.cmdAdd, Me.lstUP, Me.cmdUp, Me.cmdDown, Me.cmdRemove, Me.cmdVorschau})
        Me.lblName.AutoSize = True
        Me.lblName.Location = New Point(10, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name:"
        Me.txtUP.Location = New Point(120, 20)
        Me.txtUP.Name = "txtUP"
        Me.txtUP.Size = New Size(200, 20)
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Location = New Point(10, 49)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Text = "Beschriftung:"
        Me.txtUPCaption.Location = New Point(120, 46)
        Me.txtUPCaption.Name = "txtUPCaption"
        Me.txtUPCaption.Size = New Size(200, 20)
        Me.lblTyp.AutoSize = True
        Me.lblTyp.Location = New Point(10, 75)
        Me.lblTyp.Name = "lblTyp"
        Me.lblTyp.Text = "Typ:"
        Me.cboTyp.Location = New Point(120, 72)
        Me.cboTyp.Name = "cboTyp"
        Me.cboTyp.Size = New Size(200, 21)
        Me.cboTyp.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboTyp.Items.AddRange(New Object() {"Text", "Ja/Nein", "Datum", "Zeit", "Währung", "Zahl", "Ganzzahl"})
        Me.chkMultiline.Location = New Point(330, 72)
        Me.chkMultiline.Name = "chkMultiline"
        Me.chkMultiline.Size = New Size(120, 20)
        Me.chkMultiline.Text = "Mehrzeilig"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New Point(10, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Auswahlwerte (;):"
        Me.txtUPCBOValues.Location = New Point(120, 98)
        Me.txtUPCBOValues.Name = "txtUPCBOValues"
        Me.txtUPCBOValues.Size = New Size(330, 20)
        Me.ToolTip1.SetToolTip(Me.txtUPCBOValues, "Werte für eine Auswahlliste, durch Semikolon getrennt (nur einzeiliger Text)")
        Me.cmdAdd.Location = New Point(120, 124)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New Size(100, 23)
        Me.cmdAdd.Text = "Hinzufügen"
        Me.cmdAdd.Enabled = False
        Me.lstUP.Location = New Point(10, 156)
        Me.lstUP.Name = "lstUP"
        Me.lstUP.Size = New Size(740, 164)
        Me.lstUP.Columns.AddRange(New ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderType, Me.ColumnHeaderMultiline, Me.ColumnHeaderCaption})
        Me.lstUP.FullRowSelect = True
        Me.lstUP.HideSelection = False
        Me.lstUP.MultiSelect = False
        Me.lstUP.ShowItemToolTips = True
        Me.lstUP.View = View.Details
        Me.ColumnHeaderName.Text = "Name"
        Me.ColumnHeaderName.Width = 180
        Me.ColumnHeaderType.Text = "Typ"
        Me.ColumnHeaderType.Width = 100
        Me.ColumnHeaderMultiline.Text = "Mehrzeilig"
        Me.ColumnHeaderMultiline.Width = 80
        Me.ColumnHeaderCaption.Text = "Beschriftung"
        Me.ColumnHeaderCaption.Width = 300
        Me.cmdUp.Location = New Point(760, 156)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New Size(104, 23)
        Me.cmdUp.Text = "Nach oben"
        Me.cmdUp.Enabled = False
        Me.cmdDown.Location = New Point(760, 184)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New Size(104, 23)
        Me.cmdDown.Text = "Nach unten"
        Me.cmdDown.Enabled = False
        Me.cmdRemove.Location = New Point(760, 212)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New Size(104, 23)
        Me.cmdRemove.Text = "Entfernen"
        Me.cmdRemove.Enabled = False
        Me.cmdVorschau.Location = New Point(760, 297)
        Me.cmdVorschau.Name = "cmdVorschau"
        Me.cmdVorschau.Size = New Size(104, 23)
        Me.cmdVorschau.Text = "Vorschau"
        Me.cmdVorschau.Enabled = False
        Me.RadioGroupUPRefreshOptions.Location = New Point(8, 414)
        Me.RadioGroupUPRefreshOptions.Name = "RadioGroupUPRefreshOptions"
        Me.RadioGroupUPRefreshOptions.Size = New Size(430, 80)
        Me.RadioGroupUPRefreshOptions.DataBindings.Add("EditValue", Me.ConfigBindingSource, "UPRefreshOptions", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckBoxDisableUPTab.Location = New Point(452, 414)
        Me.CheckBoxDisableUPTab.Name = "CheckBoxDisableUPTab"
        Me.CheckBoxDisableUPTab.Size = New Size(430, 20)
        Me.CheckBoxDisableUPTab.Text = "Registerkarte ""Benutzerfelder"" ausblenden"
        Me.CheckBoxDisableUPTab.DataBindings.Add("Checked", Me.ConfigBindingSource, "DisableUPTab", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.SpinEdit1.Location = New Point(452, 440)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Size = New Size(100, 20)
        Me.SpinEdit1.Visible = False
        Me.gpcProfileOption.Location = New Point(8, 8)
        Me.gpcProfileOption.Name = "gpcProfileOption"
        Me.gpcProfileOption.Size = New Size(874, 56)
        Me.gpcProfileOption.Text = "Profil"
        Me.gpcProfileOption.Controls.AddRange(New Control() {Me.lblProfile, Me.cboProfile, Me.cmdNewProfile, Me.cmdCopyProfile, Me.cmdDeleteProfile, Me.cmdSaveSpeichern})
        Me.lblProfile.Location = New Point(10, 27)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Text = "Profil:"
        Me.cboProfile.Location = New Point(70, 24)
        Me.cboProfile.Name = "cboProfile"
        Me.cboProfile.Size = New Size(300, 20)
        Me.cboProfile.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmdNewProfile.Location = New Point(380, 23)
        Me.cmdNewProfile.Name = "cmdNewProfile"
        Me.cmdNewProfile.Size = New Size(90, 23)
        Me.cmdNewProfile.Text = "Neu"
        Me.cmdCopyProfile.Location = New Point(476, 23)
        Me.cmdCopyProfile.Name = "cmdCopyProfile"
        Me.cmdCopyProfile.Size = New Size(90, 23)
        Me.cmdCopyProfile.Text = "Kopieren"
        Me.cmdDeleteProfile.Location = New Point(572, 23)
        Me.cmdDeleteProfile.Name = "cmdDeleteProfile"
        Me.cmdDeleteProfile.Size = New Size(90, 23)
        Me.cmdDeleteProfile.Text = "Löschen"
        Me.cmdSaveSpeichern.Location = New Point(668, 23)
        Me.cmdSaveSpeichern.Name = "cmdSaveSpeichern"
        Me.cmdSaveSpeichern.Size = New Size(90, 23)
        Me.cmdSaveSpeichern.Text = "Speichern"
        Me.gpcFormMailOption.Location = New Point(8, 70)
        Me.gpcFormMailOption.Name = "gpcFormMailOption"
        Me.gpcFormMailOption.Size = New Size(874, 110)
        Me.gpcFormMailOption.Text = "Formular-E-Mail"
        Me.gpcFormMailOption.Controls.AddRange(New Control() {Me.cmdReadFormMail, Me.lblSeperator, Me.cboSeperator, Me.lblBetreffFormMail, Me.txtSubjectFormMail,
            Me.LabelControlRunAutom, Me.RunAutomaticUserCheckedComboBoxEdit, Me.LabelControl4,
            Me.txtDeletedItemsFolderPath, Me.cmdDeletedItemsFolderPath})
        Me.cmdReadFormMail.Location = New Point(10, 23)
        Me.cmdReadFormMail.Name = "cmdReadFormMail"
        Me.cmdReadFormMail.Size = New Size(180, 23)
        Me.cmdReadFormMail.Text = "Formular-E-Mail einlesen"
        Me.lblSeperator.Location = New Point(200, 28)
        Me.lblSeperator.Name = "lblSeperator"
        Me.lblSeperator.Text = "Trennzeichen:"
        Me.cboSeperator.Location = New Point(290, 25)
        Me.cboSeperator.Name = "cboSeperator"
        Me.cboSeperator.Size = New Size(60, 20)
        Me.cboSeperator.Properties.Items.AddRange(New Object() {":", "=", ";", "|"})
        Me.lblBetreffFormMail.Location = New Point(364, 28)
        Me.lblBetreffFormMail.Name = "lblBetreffFormMail"
        Me.lblBetreffFormMail.Text = "Betreff:"
        Me.txtSubjectFormMail.Location = New Point(420, 25)
        Me.txtSubjectFormMail.Name = "txtSubjectFormMail"
        Me.txtSubjectFormMail.Size = New Size(444, 20)
        Me.LabelControlRunAutom.Location = New Point(10, 56)
        Me.LabelControlRunAutom.Name = "LabelControlRunAutom"
        Me.LabelControlRunAutom.Text = "Automatisch ausführen für:"
        Me.RunAutomaticUserCheckedComboBoxEdit.Location = New Point(190, 53)
        Me.RunAutomaticUserCheckedComboBoxEdit.Name = "RunAutomaticUserCheckedComboBoxEdit"
        Me.RunAutomaticUserCheckedComboBoxEdit.Size = New Size(674, 20)
        Me.RunAutomaticUserCheckedComboBoxEdit.Properties.SeparatorChar = ";"c
        Me.LabelControl4.Location = New Point(10, 82)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "Ordner für gelöschte Elemente:"
        Me.txtDeletedItemsFolderPath.Location = New Point(190, 79)
        Me.txtDeletedItemsFolderPath.Name = "txtDeletedItemsFolderPath"
        Me.txtDeletedItemsFolderPath.Size = New Size(640, 20)
        Me.cmdDeletedItemsFolderPath.Location = New Point(836, 78)
        Me.cmdDeletedItemsFolderPath.Name = "cmdDeletedItemsFolderPath"
        Me.cmdDeletedItemsFolderPath.Size = New Size(28, 22)
        Me.cmdDeletedItemsFolderPath.Text = "..."
        Me.TabCtrlInfodeskImort.Location = New Point(8, 186)
        Me.TabCtrlInfodeskImort.Name = "TabCtrlInfodeskImort"
        Me.TabCtrlInfodeskImort.Size = New Size(874, 120)
        Me.TabCtrlInfodeskImort.TabPages.AddRange(New TabPage() {Me.pInfodeskImportContact, Me.pInfodeskImportTask, Me.pInfodeskImportSeminar})
        Me.pInfodeskImportContact.Name = "pInfodeskImportContact"
        Me.pInfodeskImportContact.Text = "Kontakt"
        Me.pInfodeskImportContact.Controls.AddRange(New Control() {Me.chkCreateContact, Me.lblOLFolderContact, Me.cboOLFolderContact, Me.LabelControl1,
            Me.RadioGroupAskRefreshContact})
        Me.pInfodeskImportTask.Name = "pInfodeskImportTask"
        Me.pInfodeskImportTask.Text = "Vorgang"
        Me.pInfodeskImportTask.Controls.AddRange(New Control() {Me.chkCreateTask, Me.lblOLFolderTask, Me.cboOLFolderTask, Me.LabelControl3, Me.cboSubjectImport,
            Me.chkAddFormMailToTask, Me.LabelControl2})
        Me.pInfodeskImportSeminar.Name = "pInfodeskImportSeminar"
        Me.pInfodeskImportSeminar.Text = "Seminar"
        Me.pInfodeskImportSeminar.Controls.AddRange(New Control() {Me.chkCreateTaskSeminar, Me.lblInfodeskImportSubjectSeminar, Me.txtInfodeskImportSubjectSeminar})
        Me.chkCreateContact.Location = New Point(8, 8)
        Me.chkCreateContact.Name = "chkCreateContact"
        Me.chkCreateContact.Size = New Size(300, 20)
        Me.chkCreateContact.Properties.Caption = "Kontakt anlegen"
        Me.lblOLFolderContact.Location = New Point(8, 37)
        Me.lblOLFolderContact.Name = "lblOLFolderContact"
        Me.lblOLFolderContact.Text = "Kontaktordner:"
        Me.cboOLFolderContact.Location = New Point(120, 34)
        Me.cboOLFolderContact.Name = "cboOLFolderContact"
        Me.cboOLFolderContact.Size = New Size(300, 20)
        Me.cboOLFolderContact.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LabelControl1.Location = New Point(440, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Vorhandenen Kontakt aktualisieren:"
        Me.RadioGroupAskRefreshContact.Location = New Point(440, 26)
        Me.RadioGroupAskRefreshContact.Name = "RadioGroupAskRefreshContact"
        Me.RadioGroupAskRefreshContact.Size = New Size(410, 60)
        Me.RadioGroupAskRefreshContact.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Vor dem Aktualisieren nachfragen"),
            New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Ohne Nachfrage aktualisieren")})
        Me.chkCreateTask.Location = New Point(8, 8)
        Me.chkCreateTask.Name = "chkCreateTask"
        Me.chkCreateTask.Size = New Size(300, 20)
        Me.chkCreateTask.Properties.Caption = "Vorgang anlegen"
        Me.lblOLFolderTask.Location = New Point(8, 37)
        Me.lblOLFolderTask.Name = "lblOLFolderTask"
        Me.lblOLFolderTask.Text = "Vorgangsordner:"
        Me.cboOLFolderTask.Location = New Point(120, 34)
        Me.cboOLFolderTask.Name = "cboOLFolderTask"
        Me.cboOLFolderTask.Size = New Size(300, 20)
        Me.cboOLFolderTask.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.LabelControl3.Location = New Point(440, 11)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Betreff:"
        Me.cboSubjectImport.Location = New Point(500, 8)
        Me.cboSubjectImport.Name = "cboSubjectImport"
        Me.cboSubjectImport.Size = New Size(350, 20)
        Me.cboSubjectImport.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.chkAddFormMailToTask.Location = New Point(440, 36)
        Me.chkAddFormMailToTask.Name = "chkAddFormMailToTask"
        Me.chkAddFormMailToTask.Size = New Size(410, 20)
        Me.chkAddFormMailToTask.Properties.Caption = "Formular-E-Mail an den Vorgang anhängen"
        Me.LabelControl2.Location = New Point(8, 66)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Die Feldzuordnung unten gilt für den Vorgang."
        Me.chkCreateTaskSeminar.Location = New Point(8, 8)
        Me.chkCreateTaskSeminar.Name = "chkCreateTaskSeminar"
        Me.chkCreateTaskSeminar.Size = New Size(400, 20)
        Me.chkCreateTaskSeminar.Properties.Caption = "Vorgang für Seminaranmeldungen anlegen"
        Me.lblInfodeskImportSubjectSeminar.Location = New Point(8, 37)
        Me.lblInfodeskImportSubjectSeminar.Name = "lblInfodeskImportSubjectSeminar"
        Me.lblInfodeskImportSubjectSeminar.Text = "Betreff:"
        Me.txtInfodeskImportSubjectSeminar.Location = New Point(120, 34)
        Me.txtInfodeskImportSubjectSeminar.Name = "txtInfodeskImportSubjectSeminar"
        Me.txtInfodeskImportSubjectSeminar.Size = New Size(400, 20)
        Me.PanelControl1.Location = New Point(8, 312)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New Size(874, 31)
        Me.PanelControl1.Controls.AddRange(New Control() {Me.cmdRefreshOLProperties})
        Me.cmdRefreshOLProperties.Location = New Point(4, 4)
        Me.cmdRefreshOLProperties.Name = "cmdRefreshOLProperties"
        Me.cmdRefreshOLProperties.Size = New Size(220, 23)
        Me.cmdRefreshOLProperties.Text = "Outlook-Felder neu einlesen"
        Me.GridControl1.Location = New Point(8, 348)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New Size(874, 280)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colProperty, Me.colField, Me.colStandardValue})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.colProperty.Caption = "Outlook-Feld"
        Me.colProperty.FieldName = "ItemProperty"
        Me.colProperty.Name = "colProperty"
        Me.colProperty.OptionsColumn.AllowEdit = False
        Me.colProperty.VisibleIndex = 0
        Me.colField.Caption = "Feld der Formular-E-Mail"
        Me.colField.ColumnEdit = Me.RepositoryItemComboBox1
        Me.colField.FieldName = "Field"
        Me.colField.Name = "colField"
        Me.colField.VisibleIndex = 1
        Me.colStandardValue.Caption = "Standardwert"
        Me.colStandardValue.ColumnEdit = Me.RepositoryItemComboBox2
        Me.colStandardValue.FieldName = "StandardValue"
        Me.colStandardValue.Name = "colStandardValue"
        Me.colStandardValue.VisibleIndex = 2
        Me.GridView2.Columns.Add(Me.colValue)
        Me.GridView2.Name = "GridView2"
        Me.colValue.FieldName = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.VisibleIndex = 0
        Me.DataLayoutControl1.Name = "DataLayoutControl1"
        Me.DataLayoutControl1.Dock = DockStyle.Fill
        Me.DataLayoutControl1.Controls.AddRange(New Control() {Me.TKNameTextEdit, Me.IPPabxTextEdit, Me.NebenstelleTextEdit, Me.AdditionalSignalizingTextEdit,
            Me.SpinEditInternNumberLength, Me.SpinEditNumbersLengthToSkipSignalized, Me.SearchNumberToRemoveTextEdit,
            Me.TextEditNumberToAddDialing, Me.DisableLyncStatesCheckEdit, Me.ShowMonitorImageComboBoxEdit,
            Me.OpenContactImageComboBoxEdit, Me.OpenEmailImageComboBoxEdit, Me.OpenOLTaskImageComboBoxEdit,
            Me.OpenOIActivityImageComboBoxEdit, Me.OpenJournalImageComboBoxEdit, Me.CheckEditIPContactIndexTyp,
            Me.CheckEditCreateJournal, Me.JournalFolderFolderPathButtonEdit, Me.JournalCategorieInTextEdit,
            Me.JournalCategorieOutTextEdit, Me.RecordingFolderButtonEdit, Me.CheckEdit2,
            Me.CheckEditDisableRecordingDeviceCheck, Me.TextEdit2, Me.TextEdit3, Me.CheckEdit5,
            Me.CheckEditDisableCallList, Me.CheckEdit4, Me.SpinEdit2, Me.SpinEdit3, Me.CheckEditDisableCallList1})
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Text = "Lizenz Infodesk Phone"
        Me.GroupControl2.Dock = DockStyle.Top
        Me.GroupControl2.Height = 78
        Me.GroupControl2.Controls.AddRange(New Control() {Me.PictureBox2, Me.Label15, Me.txtLizenzNameIP, Me.Label16, Me.txtLizenzCodeIP})
        Me.PictureBox2.Location = New Point(10, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New Size(48, 48)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New Point(70, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Lizenzname:"
        Me.txtLizenzNameIP.Location = New Point(160, 22)
        Me.txtLizenzNameIP.Name = "txtLizenzNameIP"
        Me.txtLizenzNameIP.Size = New Size(300, 20)
        Me.txtLizenzNameIP.DataBindings.Add("Text", Me.InfodeskPhoneConfigBindingSource, "LizenzName", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New Point(70, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Lizenzcode:"
        Me.txtLizenzCodeIP.Location = New Point(160, 48)
        Me.txtLizenzCodeIP.Name = "txtLizenzCodeIP"
        Me.txtLizenzCodeIP.Size = New Size(300, 20)
        Me.txtLizenzCodeIP.DataBindings.Add("Text", Me.InfodeskPhoneConfigBindingSource, "LizenzCodeV7", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupBox11.Location = New Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New Size(200, 48)
        Me.GroupBox11.Text = "GroupBox11"
        Me.GroupBox11.Visible = False
        Me.GroupBox11.Controls.AddRange(New Control() {Me.Label17, Me.NumericUpDown2})
        Me.Label17.AutoSize = True
        Me.Label17.Location = New Point(10, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Label17"
        Me.NumericUpDown2.Location = New Point(100, 20)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New Size(60, 20)
        Me.TKNameTextEdit.Name = "TKNameTextEdit"
        Me.TKNameTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "TKName", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.TKNameTextEdit.Properties.Items.AddRange(New Object() {"TAPI", "Lync"})
        Me.IPPabxTextEdit.Name = "IPPabxTextEdit"
        Me.IPPabxTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "IPPabx", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.NebenstelleTextEdit.Name = "NebenstelleTextEdit"
        Me.NebenstelleTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "Nebenstelle", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.AdditionalSignalizingTextEdit.Name = "AdditionalSignalizingTextEdit"
        Me.AdditionalSignalizingTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "AdditionalSignalizing", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.SpinEditInternNumberLength.Name = "SpinEditInternNumberLength"
        Me.SpinEditInternNumberLength.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "InternNumberLength", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.SpinEditNumbersLengthToSkipSignalized.Name = "SpinEditNumbersLengthToSkipSignalized"
        Me.SpinEditNumbersLengthToSkipSignalized.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "NumbersLengthToSkipSignalized", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.SearchNumberToRemoveTextEdit.Name = "SearchNumberToRemoveTextEdit"
        Me.SearchNumberToRemoveTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "SearchNumberToRemove", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.TextEditNumberToAddDialing.Name = "TextEditNumberToAddDialing"
        Me.TextEditNumberToAddDialing.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "SearchNumberToAddDialing", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.DisableLyncStatesCheckEdit.Name = "DisableLyncStatesCheckEdit"
        Me.DisableLyncStatesCheckEdit.Properties.Caption = "Lync-Status nicht anzeigen"
        Me.DisableLyncStatesCheckEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "DisableLyncStates", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.ShowMonitorImageComboBoxEdit.Name = "ShowMonitorImageComboBoxEdit"
        Me.ShowMonitorImageComboBoxEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "ShowMonitor", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.ShowMonitorImageComboBoxEdit.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nie", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Klingeln", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Annehmen des Anrufs", 2, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nach dem Gespräch", 3, -1)})
        Me.OpenContactImageComboBoxEdit.Name = "OpenContactImageComboBoxEdit"
        Me.OpenContactImageComboBoxEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "OpenContact", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.OpenContactImageComboBoxEdit.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nie", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Klingeln", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Annehmen des Anrufs", 2, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nach dem Gespräch", 3, -1)})
        Me.OpenEmailImageComboBoxEdit.Name = "OpenEmailImageComboBoxEdit"
        Me.OpenEmailImageComboBoxEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "OpenEmail", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.OpenEmailImageComboBoxEdit.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nie", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Klingeln", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Annehmen des Anrufs", 2, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nach dem Gespräch", 3, -1)})
        Me.OpenOLTaskImageComboBoxEdit.Name = "OpenOLTaskImageComboBoxEdit"
        Me.OpenOLTaskImageComboBoxEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "OpenOLTask", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.OpenOLTaskImageComboBoxEdit.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nie", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Klingeln", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Annehmen des Anrufs", 2, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nach dem Gespräch", 3, -1)})
        Me.OpenOIActivityImageComboBoxEdit.Name = "OpenOIActivityImageComboBoxEdit"
        Me.OpenOIActivityImageComboBoxEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "OpenOIActivity", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.OpenOIActivityImageComboBoxEdit.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nie", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Klingeln", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Annehmen des Anrufs", 2, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nach dem Gespräch", 3, -1)})
        Me.OpenJournalImageComboBoxEdit.Name = "OpenJournalImageComboBoxEdit"
        Me.OpenJournalImageComboBoxEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "OpenJournal", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.OpenJournalImageComboBoxEdit.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nie", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Klingeln", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Beim Annehmen des Anrufs", 2, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nach dem Gespräch", 3, -1)})
        Me.CheckEditIPContactIndexTyp.Name = "CheckEditIPContactIndexTyp"
        Me.CheckEditIPContactIndexTyp.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Outlook Infodesk", 0, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Outlook Infodesk & Persönliche Kontakte Ordner", 1, -1),
            New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Outlook Infodesk & Alle Kontakte Ordner", 2, -1)})
        Me.CheckEditCreateJournal.Name = "CheckEditCreateJournal"
        Me.CheckEditCreateJournal.Properties.Caption = "Journaleintrag anlegen"
        Me.CheckEditCreateJournal.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "CreateJournal", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.JournalFolderFolderPathButtonEdit.Name = "JournalFolderFolderPathButtonEdit"
        Me.JournalFolderFolderPathButtonEdit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.JournalFolderFolderPathButtonEdit.DataBindings.Add("EditValue", Me.JournalFolderBindingSource, "FolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.JournalCategorieInTextEdit.Name = "JournalCategorieInTextEdit"
        Me.JournalCategorieInTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "JournalCategorieIn", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.JournalCategorieOutTextEdit.Name = "JournalCategorieOutTextEdit"
        Me.JournalCategorieOutTextEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "JournalCategorieOut", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.RecordingFolderButtonEdit.Name = "RecordingFolderButtonEdit"
        Me.RecordingFolderButtonEdit.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "RecordingFolderPath", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = "Aufnahme am Ende des Gesprächs beenden"
        Me.CheckEdit2.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "RecordingStop", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEditDisableRecordingDeviceCheck.Name = "CheckEditDisableRecordingDeviceCheck"
        Me.CheckEditDisableRecordingDeviceCheck.Properties.Caption = "Prüfung des Aufnahmegeräts deaktivieren"
        Me.CheckEditDisableRecordingDeviceCheck.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "DisableRecordingDeviceCheck", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "SQLServerName", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "SQLConnectionString", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Caption = "Benutzer dürfen ihre Telefoneinstellungen ändern"
        Me.CheckEdit5.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "UserCanEdit", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEditDisableCallList.Name = "CheckEditDisableCallList"
        Me.CheckEditDisableCallList.Properties.Caption = "Anrufliste deaktivieren"
        Me.CheckEditDisableCallList.DataBindings.Add("EditValue", Me.InfodeskPhoneConfigBindingSource, "DisableCallList", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Caption = "CheckEdit4"
        Me.CheckEdit4.Visible = False
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Visible = False
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Visible = False
        Me.CheckEditDisableCallList1.Name = "CheckEditDisableCallList1"
        Me.CheckEditDisableCallList1.Properties.Caption = "CheckEditDisableCallList1"
        Me.CheckEditDisableCallList1.Visible = False
        Me.PictureBox1.Location = New Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Size(64, 64)
        Me.lblTradeMark.AutoSize = True
        Me.lblTradeMark.Location = New Point(80, 32)
        Me.lblTradeMark.Name = "lblTradeMark"
        Me.lblTradeMark.Text = "Outlook Infodesk ist eine eingetragene Marke."
        Me.GroupControl1.Location = New Point(8, 80)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New Size(430, 80)
        Me.GroupControl1.Text = "Lizenz Outlook Infodesk"
        Me.GroupControl1.Controls.AddRange(New Control() {Me.lblLizenzname, Me.txtLizenzname, Me.lblLizenzcode, Me.txtLizenzcode})
        Me.lblLizenzname.AutoSize = True
        Me.lblLizenzname.Location = New Point(10, 27)
        Me.lblLizenzname.Name = "lblLizenzname"
        Me.lblLizenzname.Text = "Lizenzname:"
        Me.txtLizenzname.Location = New Point(100, 24)
        Me.txtLizenzname.Name = "txtLizenzname"
        Me.txtLizenzname.Size = New Size(320, 20)
        Me.txtLizenzname.DataBindings.Add("Text", Me.ConfigBindingSource, "LizenzName", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.lblLizenzcode.AutoSize = True
        Me.lblLizenzcode.Location = New Point(10, 53)
        Me.lblLizenzcode.Name = "lblLizenzcode"
        Me.lblLizenzcode.Text = "Lizenzcode:"
        Me.txtLizenzcode.Location = New Point(100, 50)
        Me.txtLizenzcode.Name = "txtLizenzcode"
        Me.txtLizenzcode.Size = New Size(320, 20)
        Me.txtLizenzcode.DataBindings.Add("Text", Me.ConfigBindingSource, "LizenzCodeV12", True, DataSourceUpdateMode.OnPropertyChanged)
        Me.GroupControlLicence.Location = New Point(8, 166)
        Me.GroupControlLicence.Name = "GroupControlLicence"
        Me.GroupControlLicence.Size = New Size(874, 300)
        Me.GroupControlLicence.Text = "Lizenzinformationen"
        Me.GroupControlLicence.Controls.AddRange(New Control() {Me.LicenceInfoControl1})
        Me.LicenceInfoControl1.Name = "LicenceInfoControl1"
        Me.LicenceInfoControl1.Dock = DockStyle.Fill
        Me.TKNameLayoutControlItem.Name = "TKNameLayoutControlItem"
        Me.TKNameLayoutControlItem.Control = Me.TKNameTextEdit
        Me.TKNameLayoutControlItem.Text = "Telefonanlage:"
        Me.ItemForIPPabx.Name = "ItemForIPPabx"
        Me.ItemForIPPabx.Control = Me.IPPabxTextEdit
        Me.ItemForIPPabx.Text = "IP-Adresse der Telefonanlage:"
        Me.ItemForNebenstelle.Name = "ItemForNebenstelle"
        Me.ItemForNebenstelle.Control = Me.NebenstelleTextEdit
        Me.ItemForNebenstelle.Text = "Nebenstelle:"
        Me.TKNameLayoutControlItem1.Name = "TKNameLayoutControlItem1"
        Me.TKNameLayoutControlItem1.Control = Me.AdditionalSignalizingTextEdit
        Me.TKNameLayoutControlItem1.Text = "Zusätzliche Signalisierung:"
        Me.ItemForDisableLyncStates.Name = "ItemForDisableLyncStates"
        Me.ItemForDisableLyncStates.Control = Me.DisableLyncStatesCheckEdit
        Me.ItemForDisableLyncStates.TextVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TKNameLayoutControlItem, Me.ItemForIPPabx, Me.ItemForNebenstelle, Me.TKNameLayoutControlItem1,
            Me.ItemForDisableLyncStates})
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Text = "Telefonanlage"
        Me.ItemForInternNumberLength.Name = "ItemForInternNumberLength"
        Me.ItemForInternNumberLength.Control = Me.SpinEditInternNumberLength
        Me.ItemForInternNumberLength.Text = "Länge interner Rufnummern:"
        Me.ItemForNumbersLengthToSkipSignalized.Name = "ItemForNumbersLengthToSkipSignalized"
        Me.ItemForNumbersLengthToSkipSignalized.Control = Me.SpinEditNumbersLengthToSkipSignalized
        Me.ItemForNumbersLengthToSkipSignalized.Text = "Kürzere Rufnummern nicht signalisieren:"
        Me.ItemForSearchNumberToRemove.Name = "ItemForSearchNumberToRemove"
        Me.ItemForSearchNumberToRemove.Control = Me.SearchNumberToRemoveTextEdit
        Me.ItemForSearchNumberToRemove.Text = "Bei der Suche entfernen:"
        Me.ItemForSearchNumberToAddDialing.Name = "ItemForSearchNumberToAddDialing"
        Me.ItemForSearchNumberToAddDialing.Control = Me.TextEditNumberToAddDialing
        Me.ItemForSearchNumberToAddDialing.Text = "Beim Wählen voranstellen:"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemForInternNumberLength, Me.ItemForNumbersLengthToSkipSignalized, Me.ItemForSearchNumberToRemove,
            Me.ItemForSearchNumberToAddDialing})
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Text = "Rufnummern"
        Me.ItemForShowMonitor.Name = "ItemForShowMonitor"
        Me.ItemForShowMonitor.Control = Me.ShowMonitorImageComboBoxEdit
        Me.ItemForShowMonitor.Text = "Anrufmonitor anzeigen:"
        Me.ItemForOpenContact.Name = "ItemForOpenContact"
        Me.ItemForOpenContact.Control = Me.OpenContactImageComboBoxEdit
        Me.ItemForOpenContact.Text = "Kontakt öffnen:"
        Me.ItemForOpenEmail.Name = "ItemForOpenEmail"
        Me.ItemForOpenEmail.Control = Me.OpenEmailImageComboBoxEdit
        Me.ItemForOpenEmail.Text = "E-Mail öffnen:"
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemForShowMonitor, Me.ItemForOpenContact, Me.ItemForOpenEmail})
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Location = New Point(0, 0)
        Me.LayoutControlGroup5.Size = New Size(420, 84)
        Me.ItemForOpenOLTask.Name = "ItemForOpenOLTask"
        Me.ItemForOpenOLTask.Control = Me.OpenOLTaskImageComboBoxEdit
        Me.ItemForOpenOLTask.Text = "Outlook-Aufgabe öffnen:"
        Me.ItemForOpenOIActivity.Name = "ItemForOpenOIActivity"
        Me.ItemForOpenOIActivity.Control = Me.OpenOIActivityImageComboBoxEdit
        Me.ItemForOpenOIActivity.Text = "Vorgang öffnen:"
        Me.ItemForOpenJournal.Name = "ItemForOpenJournal"
        Me.ItemForOpenJournal.Control = Me.OpenJournalImageComboBoxEdit
        Me.ItemForOpenJournal.Text = "Journal öffnen:"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemForOpenOLTask, Me.ItemForOpenOIActivity, Me.ItemForOpenJournal})
        Me.LayoutControlGroup6.GroupBordersVisible = False
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Location = New Point(420, 0)
        Me.LayoutControlGroup6.Size = New Size(420, 84)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Control = Me.CheckEditIPContactIndexTyp
        Me.LayoutControlItem1.Location = New Point(0, 84)
        Me.LayoutControlItem1.Size = New Size(840, 24)
        Me.LayoutControlItem1.Text = "Kontakte suchen in:"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5, Me.LayoutControlGroup6, Me.LayoutControlItem1})
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Text = "Bei einem Anruf"
        Me.ItemCreateJournal.Name = "ItemCreateJournal"
        Me.ItemCreateJournal.Control = Me.CheckEditCreateJournal
        Me.ItemCreateJournal.TextVisible = False
        Me.ItemForJournalFolderFolderPath.Name = "ItemForJournalFolderFolderPath"
        Me.ItemForJournalFolderFolderPath.Control = Me.JournalFolderFolderPathButtonEdit
        Me.ItemForJournalFolderFolderPath.Text = "Journalordner:"
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Control = Me.JournalCategorieInTextEdit
        Me.LayoutControlItem2.Text = "Kategorie eingehender Anrufe:"
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Control = Me.JournalCategorieOutTextEdit
        Me.LayoutControlItem3.Text = "Kategorie ausgehender Anrufe:"
        Me.autoGroupForJournal1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemCreateJournal, Me.ItemForJournalFolderFolderPath, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.autoGroupForJournal1.Name = "autoGroupForJournal1"
        Me.autoGroupForJournal1.Text = "Journal"
        Me.ItemForJournalFolderFolderPath1.Name = "ItemForJournalFolderFolderPath1"
        Me.ItemForJournalFolderFolderPath1.Control = Me.RecordingFolderButtonEdit
        Me.ItemForJournalFolderFolderPath1.Text = "Ordner der Aufnahmen:"
        Me.ItemRecordingStop.Name = "ItemRecordingStop"
        Me.ItemRecordingStop.Control = Me.CheckEdit2
        Me.ItemRecordingStop.TextVisible = False
        Me.LayoutControlItemDisableRecordingDeviceCheck.Name = "LayoutControlItemDisableRecordingDeviceCheck"
        Me.LayoutControlItemDisableRecordingDeviceCheck.Control = Me.CheckEditDisableRecordingDeviceCheck
        Me.LayoutControlItemDisableRecordingDeviceCheck.TextVisible = False
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemForJournalFolderFolderPath1, Me.ItemRecordingStop, Me.LayoutControlItemDisableRecordingDeviceCheck,
            Me.EmptySpaceItem2})
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Text = "Aufnahme"
        Me.ItemForSQLServerName.Name = "ItemForSQLServerName"
        Me.ItemForSQLServerName.Control = Me.TextEdit2
        Me.ItemForSQLServerName.Text = "SQL-Server:"
        Me.ItemForSQLConnectionString.Name = "ItemForSQLConnectionString"
        Me.ItemForSQLConnectionString.Control = Me.TextEdit3
        Me.ItemForSQLConnectionString.Text = "Verbindungszeichenfolge:"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemForSQLServerName, Me.ItemForSQLConnectionString})
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Text = "SQL-Datenbank"
        Me.ItemUserCanEdit1.Name = "ItemUserCanEdit1"
        Me.ItemUserCanEdit1.Control = Me.CheckEdit5
        Me.ItemUserCanEdit1.TextVisible = False
        Me.LayoutControlItemDisableCallList.Name = "LayoutControlItemDisableCallList"
        Me.LayoutControlItemDisableCallList.Control = Me.CheckEditDisableCallList
        Me.LayoutControlItemDisableCallList.TextVisible = False
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.ItemUserCanEdit1, Me.LayoutControlItemDisableCallList, Me.EmptySpaceItem3})
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Text = "Weitere Einstellungen"
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.ItemForDisableLyncStates1.Name = "ItemForDisableLyncStates1"
        Me.ItemForDisableLyncStates1.Control = Me.CheckEdit4
        Me.ItemForDisableLyncStates1.TextVisible = False
        Me.ItemForNumbersLengthToSkipSignalized1.Name = "ItemForNumbersLengthToSkipSignalized1"
        Me.ItemForNumbersLengthToSkipSignalized1.Control = Me.SpinEdit2
        Me.ItemForNumbersLengthToSkipSignalized2.Name = "ItemForNumbersLengthToSkipSignalized2"
        Me.ItemForNumbersLengthToSkipSignalized2.Control = Me.SpinEdit3
        Me.LayoutControlItemDisableCallList1.Name = "LayoutControlItemDisableCallList1"
        Me.LayoutControlItemDisableCallList1.Control = Me.CheckEditDisableCallList1
        Me.LayoutControlItemDisableCallList1.TextVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup7, Me.LayoutControlGroup3, Me.autoGroupForJournal1,
            Me.LayoutControlGroup9, Me.LayoutControlGroup4, Me.LayoutControlGroup8, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.DataLayoutControl1.Root = Me.LayoutControlGroup1
        Me.ClientSize = New Size(920, 700)
        Me.Controls.Add(Me.TabCtrl)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Outlook AlroNex"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ConfigBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DocumentsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents InfodeskTimeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OutlookBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OutlookAdresseBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OutlookVorgangBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OutlookTerminBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OutlookRootBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OutlookTerminZNBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents JournalFolderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AdrFeldBezBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VorgangArrayBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufrufStammdatenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormulareEntwerfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KontaktToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorgangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileNamePartsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView

    Friend WithEvents colValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReportdateienErsetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorgangsZuständigkeitEinesUsersÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AufUpdatesPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pLizenz As System.Windows.Forms.TabPage
    Friend WithEvents lblTradeMark As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtLizenzcode As System.Windows.Forms.TextBox
    Friend WithEvents lblLizenzcode As System.Windows.Forms.Label
    Friend WithEvents txtLizenzname As System.Windows.Forms.TextBox
    Friend WithEvents lblLizenzname As System.Windows.Forms.Label
    Friend WithEvents pInfodeskImport As System.Windows.Forms.TabPage
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colProperty As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colField As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStandardValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmdRefreshOLProperties As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gpcFormMailOption As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControlRunAutom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RunAutomaticUserCheckedComboBoxEdit As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cmdDeletedItemsFolderPath As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDeletedItemsFolderPath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBetreffFormMail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubjectFormMail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboSeperator As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblSeperator As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
