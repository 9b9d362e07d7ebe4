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

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ConfigBindingSource As System.Windows.Forms.BindingSource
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
