Namespace Infodesk.Core.Configuration
  Partial Public Class Config
    ' The settings that the main form's controls edit directly, each bound to the member its name names.

    Public Property EMailSupport As String = ""
    ''' <summary>
    ''' Unlike ConfigPath, none of these settings carries XmlIgnore, so each one is saved into the
    ''' configuration file with the rest of Config. Renaming a property changes the name it is
    ''' stored under. The empty-string initializers mean that a new Config gives "" here, not
    ''' Nothing.
    ''' </summary>
    Public Property VorwahlLand As String = ""
    Public Property Vorwahl As String = ""
    Public Property SearchRemotePath As String = ""
    Public Property SQLServerName As String = ""
    Public Property SQLConnectionString As String = ""
    Public Property MailSubjectIndexSplitter As String = ""
    Public Property CategoriesSplitter As String = ""
    Public Property TerminImport As String = ""
    ''' <summary>
    ''' Integer settings have no initializer, so a new Config starts them at 0.
    ''' </summary>
    Public Property IntervallAutoUpdate As Integer
    Public Property IndexerAutoStartInterval As Integer
    Public Property DocNameSubjectMaxLen As Integer
    Public Property DeferredDeliveryTime As Integer
    ''' <summary>
    ''' There is no initializer, so a new Config holds the enum's 0, which is RefreshOptions.Always.
    ''' User fields are then refreshed without asking until this is set to Inquire (1) or Never (2).
    ''' </summary>
    Public Property UPRefreshOptions As UserPageOptions.RefreshOptions
    ''' <summary>
    ''' Every Boolean switch from here down starts as False on a new Config, so each one is off
    ''' until it is set.
    ''' </summary>
    Public Property VorwahlKlammern As Boolean
    Public Property UseOLDialingHelp As Boolean
    Public Property IgnoreUserNameInUserConfig As Boolean
    Public Property Startprotokoll As Boolean
    Public Property DisableExport As Boolean
    Public Property DeactivateMap As Boolean
    Public Property ShowMainWindowMinimizedOverride As Boolean
    Public Property SpellChecker As Boolean
    Public Property DisableUpdateBtns As Boolean
    Public Property DisableEmailFlagStatus As Boolean
    Public Property SharePointReplaceUnd As Boolean
    Public Property DocLenAutoCut As Boolean
    Public Property Salution As Boolean
    Public Property JobTitle As Boolean
    Public Property Profession As Boolean
    Public Property TitlePredicate As Boolean
    Public Property TitleAcademic As Boolean
    Public Property Suffix As Boolean
    Public Property IndexIstKategorie As Boolean
    Public Property RefreshIndex As Boolean
    Public Property Linux As Boolean
    Public Property VorgangZustaendig As Boolean
    Public Property ErledigtNotiz As Boolean
    Public Property EMailAnrede As Boolean
    ''' <summary>
    ''' DeleteMail and DeleteAfterSubmit are separate flags. Nothing in this class ties one to the
    ''' other.
    ''' </summary>
    Public Property DeleteMail As Boolean
    Public Property DeleteAfterSubmit As Boolean
    Public Property ModifyEntryAllUsers As Boolean
    Public Property SetInternViaDomain As Boolean
    Public Property DeactivateActivityLock As Boolean
    Public Property CopyContactCategoriesToActivity As Boolean
    Public Property DisableSubjectAndIndexControlsAfterFirstEditing As Boolean
    Public Property DisableDeadlineDuedateBinding As Boolean
    Public Property AutoRefreshActivityContact As Boolean
    Public Property DisableIndexValuesForFolgeVorgang As Boolean
    Public Property DisableSubjectForFolgeVorgang As Boolean
    Public Property UseConversationTopicFilter As Boolean
    Public Property DisableSetUPsInSendFolder As Boolean
    ''' <summary>
    ''' TerminVerteilerIntern and TerminVerteilerExtern are independent, so both, either or neither
    ''' can be True.
    ''' </summary>
    Public Property TerminVerteilerIntern As Boolean
    Public Property TerminVerteilerExtern As Boolean
    Public Property TerminEMailAP As Boolean
    Public Property CopyActivityCategoriesToAppontment As Boolean
    Public Property TimerAuto As Boolean
    Public Property DisableUPTab As Boolean
    Public Property FirstEMailAdress As Boolean
    Public Property TerminZentral As Boolean
    Public Property AutoUpdate As Boolean
    Public Property DisableAutoRefresh As Boolean
    Public Property DisableCheckDeletedOutlookItems As Boolean
    Public Property AddPublicFoldersToFavorites As Boolean
    ''' <summary>
    ''' The three DocNameShowDialog-style switches are set independently of each other and of
    ''' DocNameSubjectMaxLen.
    ''' </summary>
    Public Property DocSubjectShowDialog As Boolean
    Public Property DocIndexShowDialog As Boolean
    Public Property DocNameShowDialog As Boolean
    Public Property CanDeleteHistory As Boolean
    ''' <summary>
    ''' HideHistory and CanDeleteHistory are stored separately. No rule in this class keeps them
    ''' consistent with each other.
    ''' </summary>
    Public Property HideHistory As Boolean
    Public Property MailSubjectStartWithSubject As Boolean
    Public Property DisableSubjectForMail As Boolean
    Public Property IgnoreSharedAppointmentFolders As Boolean
  End Class
End Namespace
