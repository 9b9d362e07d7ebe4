' Shows the Outlook folder tree inside the main MDI window so the user can pick a folder, then
' writes that folder's path into one of three text boxes on the setup form. Load opens Outlook and
' its MAPI namespace, and LoadTreeView needs that namespace to add the top-level stores.
' BeforeExpand then reads each branch's subfolders only when it is opened. The window title set by
' LoadTreeView later decides which setup field Command2 fills. The methods share the Outlook
' objects and a single loop counter held in fields.
Option Strict Off
Option Explicit On
Namespace OISetup
Partial Friend Class frm_folderTree
    Inherits System.Windows.Forms.Form

#Region "Code der Windows Form Designer unterstützt"
    Public Sub New()
        MyBase.New()
        ' The DefInstance getter raises the initializing flag, so the instance it creates stores
        ' itself here. Any other instance becomes the default only when this form's type declares
        ' the program's entry point.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Both parent and child are shown, so the picker opens inside the visible main window.
        Me.MdiParent = MDIForm1.DefInstance
        MDIForm1.DefInstance.Show()
        Me.Show()
    End Sub
#End Region

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frm_folderTree
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frm_folderTree
        Get
            ' A closed form is disposed, so the next access builds a fresh form instead of
            ' returning the dead one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frm_folderTree()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frm_folderTree)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region 

    ''' <summary>
    ''' Each node gets this placeholder child so it shows an expand arrow before its subfolders are
    ''' read. BeforeExpand removes it.
    ''' </summary>
    Const DUMMY As String = "DUMMY"

    ''' <summary>
    ''' These are late-bound Outlook COM objects, which Option Strict Off permits. If Load fails, ns
    ''' stays Nothing and later tree calls end in their own error messages.
    ''' </summary>
    Dim ol, ns, folder As Object
    ''' <summary>
    ''' BeforeExpand calls AddFolders only after its own loop over this shared counter has finished.
    ''' </summary>
    Dim i As Integer
    Private Sub frm_folderTree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ol = CreateObject("Outlook.Application") 'Outlook Application aufrufen
            ns = ol.GetNamespace("MAPI")
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + vbCrLf + "Es konnte kein Outlook Objekt erzeugt werden!", MsgBoxStyle.Critical, "Fehler Outlook AlroNex")
        End Try
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' The title set by LoadTreeView picks the target field. Any other title writes nothing,
        ' but the form still closes. With no folder selected yet, the form stays open.
        If tvwRoot.SelectedNode Is Nothing Then Exit Sub
        Select Case Me.Text

            Case "Outlook Infodesk Adressen"
                'Adressen
                frm_setup.DefInstance.txt_AdressOrdner.Text = tvwRoot.SelectedNode.FullPath
            Case "Outlook Infodesk Vorgänge"
                'Vorgänge
                frm_setup.DefInstance.txt_VorgangOrdner.Text = tvwRoot.SelectedNode.FullPath

            Case "Outlook Infodesk Termine"
                'Termine
                frm_setup.DefInstance.txt_TerminOrdner.Text = tvwRoot.SelectedNode.FullPath

        End Select
        Me.Close()
    End Sub

    Private Sub tvwRoot_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvwRoot.BeforeExpand
        Try
            ' Clearing drops the placeholder and any earlier children, so every expand reloads the
            ' current subfolders.
            e.Node.Nodes.Clear()
            ' For the path "Postfach\Posteingang\Kunden" this gives three names. The first is
            ' looked up in the namespace stores and the next two step down one level each.
            Dim folderNames() As Object = Split(e.Node.FullPath, "\")
            folder = ns.Folders.Item(folderNames(0))
            For i = 1 To folderNames.GetUpperBound(0)
                folder = folder.Folders.Item(folderNames(i))
            Next
            AddFolders(e.Node, folder)
        Catch ex As Exception
            MsgBox("Die Outlook Ordner können nicht angeteigt werden!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical, "Fehler Outlook AlroNex")
        End Try
    End Sub
    Private Sub AddFolders(ByVal nod As TreeNode, ByVal folder As Object)
        Try
            With nod
                ' Outlook collections are 1-based, so the loop runs from 1 to Count.
                For i = 1 To folder.Folders.Count
                    With .Nodes.Add(folder.Folders.Item(i).Name)
                        .Nodes.Add(DUMMY)
                    End With
                Next
            End With
        Catch ex As Exception
            MsgBox("Die Outlook Ordner können nicht angeteigt werden!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical, "Fehler Outlook AlroNex")
        End Try
    End Sub
    ''' <summary>
    ''' Each call adds the stores again without clearing the tree. The title passed here must match
    ''' one of Command2's cases for the pick to be saved.
    ''' </summary>
    Public Sub LoadTreeView(ByVal title As String)
        Me.Text = title

        Try
            For i = 1 To ns.Folders.Count
                With tvwRoot.Nodes.Add(ns.Folders.Item(i).Name)
                    .Nodes.Add(DUMMY)
                End With
            Next
        Catch ex As Exception
            MsgBox("Die Outlook Ordner können nicht angeteigt werden!" & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Critical, "Fehler Outlook AlroNex")
        End Try
    End Sub

End Class
End Namespace
