' Defines a setup form that runs as an MDI child and keeps a shared default instance of itself.
' The constructor registers that default instance, builds the controls inside an IsInitialize
' window, attaches the form to MDIForm1's default instance and shows that parent. It then assigns
' item data to three combo boxes, so each list position carries a stored value.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Data.Odbc
Imports System.Data.OleDb

Namespace OISetup
Partial Friend Class frm_setup
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' A default instance is assigned only once; later constructions leave the stored one
        ' untouched.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception, for example when EntryPoint is Nothing, is swallowed, so no
                ' default instance is set.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        ' IsInitialize is True only while InitializeComponent runs, which marks events raised
        ' during control creation.
        IsInitialize = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitialize = False
        ' The parent is shown right away so that this child form has a visible container.
        Me.MdiParent = MDIForm1.DefInstance
        MDIForm1.DefInstance.Show()
        ' This must follow InitializeComponent, because the combo needs at least three items. Item
        ' data does not match the index: position 0 stores 1, position 1 stores 0 and position 2
        ' stores 2, so choosing the first entry yields 1.
        VB6.SetItemData(cbo_Erinnerung, 0, 1)
        VB6.SetItemData(cbo_Erinnerung, 1, 0)
        VB6.SetItemData(cbo_Erinnerung, 2, 2)
        ' This uses the same index-to-value mapping as cbo_Erinnerung.
        VB6.SetItemData(cbo_VerteilerExtern, 0, 1)
        VB6.SetItemData(cbo_VerteilerExtern, 1, 0)
        VB6.SetItemData(cbo_VerteilerExtern, 2, 2)
        ' This uses the same mapping again, so all three combos share one value scheme.
        VB6.SetItemData(cbo_VerteilerIntern, 0, 1)
        VB6.SetItemData(cbo_VerteilerIntern, 1, 0)
        VB6.SetItemData(cbo_VerteilerIntern, 2, 2)
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Owned components are released only on explicit disposal, but the base class is always
        ' called.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public WithEvents txt_LänderVorwahl As System.Windows.Forms.TextBox

    Public WithEvents Check_KlammernVorwahl As System.Windows.Forms.CheckBox

    Public WithEvents txt_Vorwahl As System.Windows.Forms.TextBox

    Public WithEvents _Label_20 As System.Windows.Forms.Label

    Public WithEvents _Label_19 As System.Windows.Forms.Label

    Public WithEvents _Frame_8 As System.Windows.Forms.GroupBox

    Public WithEvents cbo_Erinnerung As System.Windows.Forms.ComboBox

    Public WithEvents cbo_VerteilerExtern As System.Windows.Forms.ComboBox

    Public WithEvents cbo_VerteilerIntern As System.Windows.Forms.ComboBox

    Public WithEvents _Label_24 As System.Windows.Forms.Label

    Public WithEvents _Label_23 As System.Windows.Forms.Label

    Public WithEvents _Label_22 As System.Windows.Forms.Label

    Public WithEvents _Frame_9 As System.Windows.Forms.GroupBox

    Public WithEvents Check_VorgangZustaendignotizSenden As System.Windows.Forms.CheckBox

    Public WithEvents _opt_TerminOrdner_2 As System.Windows.Forms.RadioButton

    Public WithEvents _opt_TerminOrdner_1 As System.Windows.Forms.RadioButton

#End Region
#Region "Upgrade Support "
    ''' <summary>
    ''' This is shared across the process and is set by the constructor logic above.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frm_setup
    Private Shared m_InitializingDefInstance As Boolean
#End Region
#Region "Deklarationen"
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Private IsInitialize As Boolean
    Private dokuPfad As String
    Public dokuRoot As String
#End Region
End Class
End Namespace
