' Moves settings between the shared OIConfig object and the controls of a MainForm, in both
' directions. Load fills binding sources, combo boxes and check boxes, and it finds the indexed
' controls by building their names, such as chkIndexN or txtAdrFeldN. Save first validates the
' form and returns False if a required value is missing. It then writes the same named controls
' back into OIConfig by slot, saves the config and UserProperties.xml, and copies both files to
' LocalWorkingPath. Save reads controls back in the layout that Load filled, so the two must agree
' on control names and slot counts.
Imports System.IO
Imports Infodesk.Core
Imports Infodesk.Core.Configuration
Imports Infodesk.Core.Items

Namespace AlroNex
  Public Class Settings

#Region "Deklarationen..."

#Region "Konstanten..."
    Const C_OUTLOOK_INFODESK = "\Outlook Infodesk"
    Const C_OUTLOOK_INFODESK_CONFIG_XML = "\Outlook Infodesk Config.xml"

    Public Const MSG_TITEL_FEHLER = "Fehler Outlook AlroNex"
#End Region

#Region "Variablen.."
    Dim i As Integer
#End Region

#End Region

    ''' <summary>
    ''' Most optional reads are wrapped in empty Try blocks, so a missing or invalid value leaves
    ''' that control at its designer default and loading goes on.
    ''' </summary>
    Friend Sub Load(frm As MainForm)

      With frm

        ' Application.Exit only asks the message loops to close and then returns, so Exit Sub is
        ' what stops the form from being filled from a Nothing config.
        If OIConfig Is Nothing Then
          MsgBox("Die Outlook AlroNex.xml konnte nicht geöffnet werden. Eventuell haben Sie keine Schreib-Berechtigung auf diese Datei!",
                 MsgBoxStyle.Information)
          Application.Exit()
          Exit Sub
        End If

        ' An empty subject is replaced before the binding source is attached, so the bound control
        ' shows the default "Betreff" instead of a blank.
        If OIConfig.Documents.Betreff = "" Then OIConfig.Documents.Betreff = "Betreff"

        .ConfigBindingSource.DataSource = OIConfig

        'Vorgang Archiv Pfad umsetzen..
        Try
          ' Converts a single global archive flag into per-entry flags. Every Vorgang entry is
          ' marked as archive, and the flag is then cleared, so once the config is saved this
          ' conversion does not run again.
          If OIConfig.Outlook.VorgangArchiv Then
            For Each itm In OIConfig.Outlook.VorgangArray
              itm.IsArchiv = True
            Next
            OIConfig.Outlook.VorgangArchiv = False
          End If
        Catch ex As Exception
          'bisher noch keine Erkenntnisse!
        End Try

        '. . . Vorgang- und Organisationspfade
        .VorgangArrayBindingSource.DataSource = OIConfig.Outlook.VorgangArray
        .SharePointConfigsBindingSource.DataSource = OIConfig.SharePointConfigs

        '. . . Senden
        .cboSendOptions.SelectedIndex = OIConfig.SendOptions.SendVorgangChange
        .cboSendOptionsContact.SelectedIndex = OIConfig.SendOptions.SendContactChange

        Try
          ' Any value above zero counts as set. The box is only ever checked here and never
          ' cleared, so zero leaves the designer state in place.
          If OIConfig.Documents.SubjectIsPath > 0 Then frm.chkBetreffIsPath.Checked = True
        Catch ex As Exception

        End Try

        Try
          If OIConfig.Documents.OIContactIDIsPath > 0 Then frm.CheckBoxOIContactIDisPath.Checked = True
        Catch ex As Exception

        End Try

        Try
          If OIConfig.Documents.OITaskIDIsPath > 0 Then frm.CheckBoxOITaskIDisPath.Checked = True
        Catch ex As Exception

        End Try

        '. . . Vorgang-Index
        For Each itm As Infodesk.Core.Configuration.Config.DocumentConfig.IndexConfig In OIConfig.Documents.Index
          ' Control names are built from itm.Index. For example, Index 3 addresses chkIndex3,
          ' chkIndex3Check, chkIndex3IsNotBlank and txtIndex3. An empty name unchecks the slot's
          ' main box, while the sub-flags are still copied.
          If itm.Name = "" Then
            CType(.gpVorgangIndex.Controls.Item($"chkIndex{itm.Index.ToString}"), CheckBox).Checked = False
            CType(.gpVorgangIndex.Controls.Item($"chkIndex{itm.Index.ToString}Check"), CheckBox).Checked = itm.IsDocPath
            CType(.gpVorgangIndex.Controls.Item($"chkIndex{itm.Index.ToString}IsNotBlank"), CheckBox).Checked = itm.IsNotBlank
            .gpVorgangIndex.Controls.Item($"txtIndex{itm.Index.ToString}").Text = ""
          Else
            CType(.gpVorgangIndex.Controls.Item($"chkIndex{itm.Index.ToString}"), CheckBox).Checked = True
            CType(.gpVorgangIndex.Controls.Item($"chkIndex{itm.Index.ToString}Check"), CheckBox).Checked = itm.IsDocPath
            CType(.gpVorgangIndex.Controls.Item($"chkIndex{itm.Index.ToString}IsNotBlank"), CheckBox).Checked = itm.IsNotBlank
            .gpVorgangIndex.Controls.Item($"txtIndex{itm.Index.ToString}").Text = itm.Name
          End If
        Next

        '. . . Adressfeld Bezeichnung
        For Each itm As Infodesk.Core.Configuration.Config.AdrFeldBezAndUser.AdrFeldConfig In OIConfig.AdrFeld.AdrFeldBez
          ' Tag receives the same loaded name as Text, so the name as it was loaded stays on the
          ' control even after the text is edited.
          .gpAdresse.Controls.Item($"txtAdrFeld{itm.Index.ToString}").Text = itm.Name
          .gpAdresse.Controls.Item($"txtAdrFeld{itm.Index.ToString}").Tag = itm.Name
          CType(.gpAdresse.Controls.Item($"chkAdrFeld{itm.Index.ToString}Check"), CheckBox).Checked = itm.Check
        Next
        ' A field counts as enabled whenever its text box received a name. Boxes are only ever
        ' checked here, never unchecked.
        If .txtAdrFeld1.Text <> "" Then .chkAdrFeld1.Checked = True
        If .txtAdrFeld2.Text <> "" Then .chkAdrFeld2.Checked = True
        If .txtAdrFeld3.Text <> "" Then .chkAdrFeld3.Checked = True
        If .txtAdrFeld4.Text <> "" Then .chkAdrFeld4.Checked = True
        If .txtAdrFeld5.Text <> "" Then .chkAdrFeld5.Checked = True
        If .txtAdrFeld6.Text <> "" Then .chkAdrFeld6.Checked = True
        If .txtAdrFeld7.Text <> "" Then .chkAdrFeld7.Checked = True
        If .txtAdrFeld8.Text <> "" Then .chkAdrFeld8.Checked = True

        '. . . Adressfeld Benutzer
        For Each itm As Infodesk.Core.Configuration.Config.AdrFeldBezAndUser.AdrFeldConfig In OIConfig.AdrFeld.AdrUser
          .gpAdresse.Controls.Item($"txtAdrUser{itm.Index.ToString}").Text = itm.Name
          .gpAdresse.Controls.Item($"txtAdrUser{itm.Index.ToString}").Tag = itm.Name
        Next
        ' There are four user fields and no per-field Check value, unlike the eight address fields
        ' above.
        If .txtAdrUser1.Text <> "" Then .chkAdrUser1.Checked = True
        If .txtAdrUser2.Text <> "" Then .chkAdrUser2.Checked = True
        If .txtAdrUser3.Text <> "" Then .chkAdrUser3.Checked = True
        If .txtAdrUser4.Text <> "" Then .chkAdrUser4.Checked = True

        '. . . INDEX ist Firma
        If OIConfig.Documents.IndexIsFirma > 0 Then .chkIndexIstFirma.Checked = True

        '. . . KS Standard
        frm.TaetigkeitStandard = OIConfig.InfodeskTime.KSStandard
      End With

      Try
        frm.raSignatureDelete.Checked = OIConfig.SignatureDelete
      Catch ex As Exception

      End Try
      Try
        ' The dependent controls are enabled only when IndexIsFirma is above zero.
        ' cboIndexIs.SelectedIndex is still set either way, unless enabling fails first.
        If OIConfig.Documents.IndexIsFirma > 0 Then
          frm.numUDIndexIstFirma.Enabled = True
          frm.cboIndexIs.Enabled = True
        End If

        frm.cboIndexIs.SelectedIndex = OIConfig.Documents.IndexIs
      Catch ex As Exception

      End Try

      Try


        Dim dsUserProperties As New dsUserProperties
        ' UserProperties.xml sits in the same folder as the config file. If it is missing, the
        ' user-property controls stay empty. A read failure disables only gbUPs, so all other
        ' settings stay editable.
        Dim strPath As String = Path.Combine(Path.GetDirectoryName(OIConfig.ConfigPath), "UserProperties.xml")

        If File.Exists(strPath) Then
          dsUserProperties.ReadXml(strPath)
          frm.DSLoad(dsUserProperties)
        End If

      Catch ex As Exception
        MsgBox($"Die benutzerdefinierte Variablen konnten nicht geladen werden. Die Editierung dieser Variablen ist nun nicht möglich! Andere Einstellungen können vorgenommen werden.{vbCrLf}{vbCrLf}Bitte wenden Sie sich an den Support.{vbCrLf}{vbCrLf}Aufgetretener Fehler:{vbCrLf}{ex.Message}", MsgBoxStyle.Information)
        frm.gbUPs.Enabled = False
      End Try

    End Sub

    ''' <summary>
    ''' Returns False only when validation fails, so the caller can keep the form open. Once
    ''' validation passes, later failures are reported or ignored and True is still returned. With
    ''' no config loaded, it returns True without writing anything.
    ''' </summary>
    Friend Function Save(ByRef frm As MainForm) As Boolean

#Region "Konfig..."
      Dim strUPsPath As String
      ' Stays at -1 unless the selected tab was read. At the end, only a tab index above 0 is
      ' selected again.
      Dim iTab As Integer = -1
      Dim strLocalFolder As String

      Try
        With frm

          If OIConfig Is Nothing Then Return True

          iTab = frm.TabCtrl.SelectedIndex

          'Prüfen das Sie auch eine Kundenvorwahl eingegeben haben.. 
          If IsNumeric(.txtVorwahl.Text) = False Then
            ' Non-numeric input includes an empty box. Focus switches to its tab and reports the
            ' missing value; other text is reported here.
            Focus(.txtVorwahl)
            If IsNumeric(.txtVorwahl.Text) = False Then
              Focus(.txtVorwahl)
              If .txtVorwahl.Text <> "" Then MsgBox("Die Vorwahl darf nur Ziffern enthalten! ", MsgBoxStyle.Information)
              Return False
            End If
          End If

          ' Scans the whole control tree of the form. The first empty, enabled text box that is
          ' not excluded stops the save, after its tab has been shown.
          If CheckTXT(.Controls, OIConfig) = False Then Return (False)

          '. . . Dokumentenpfad
          OIConfig.Documents.RootPath = .txtDokumente.Text

          '. . . Vorgang-Index
          For indx As Integer = 1 To 6
            ' All six slots are written back by position: slot indx-1 gets Index = indx. An
            ' unchecked slot is cleared, so its name and flags are not kept. Documents.Index needs
            ' at least six entries; otherwise the exception goes to ShowError and saving
            ' continues.
            If CType(.gpVorgangIndex.Controls.Item($"chkIndex{indx}"), CheckBox).Checked Then
              OIConfig.Documents.Index(indx - 1).Index = indx
              OIConfig.Documents.Index(indx - 1).IsDocPath = CType(.gpVorgangIndex.Controls.Item($"chkIndex{indx}Check"), CheckBox).Checked
              OIConfig.Documents.Index(indx - 1).Name = .gpVorgangIndex.Controls.Item($"txtIndex{indx.ToString}").Text
              OIConfig.Documents.Index(indx - 1).IsNotBlank = CType(.gpVorgangIndex.Controls.Item($"chkIndex{indx}IsNotBlank"), CheckBox).Checked
            Else
              OIConfig.Documents.Index(indx - 1).Index = indx
              OIConfig.Documents.Index(indx - 1).IsDocPath = False
              OIConfig.Documents.Index(indx - 1).Name = ""
              OIConfig.Documents.Index(indx - 1).IsNotBlank = False
            End If
          Next
          Call SetDocFileNameInfo(frm, OIConfig.Documents.DocNameConfigValues)
          '. . . Adressfeld Bezeichnung
          For indx As Integer = 1 To 8
            ' The same slot scheme is used for the eight address fields, where position indx-1
            ' always receives Index = indx.
            If CType(.gpAdresse.Controls.Item($"chkAdrFeld{indx}"), CheckBox).Checked Then
              OIConfig.AdrFeld.AdrFeldBez(indx - 1).Index = indx
              OIConfig.AdrFeld.AdrFeldBez(indx - 1).Check = CType(.gpAdresse.Controls.Item($"chkAdrFeld{indx}Check"), CheckBox).Checked
              OIConfig.AdrFeld.AdrFeldBez(indx - 1).Name = .gpAdresse.Controls.Item($"txtAdrFeld{indx.ToString}").Text
            Else
              OIConfig.AdrFeld.AdrFeldBez(indx - 1).Index = indx
              OIConfig.AdrFeld.AdrFeldBez(indx - 1).Check = False
              OIConfig.AdrFeld.AdrFeldBez(indx - 1).Name = ""
            End If
          Next

          '. . . Adressfeld Benutzer
          For indx As Integer = 1 To 4
            ' Four user slots are written. A slot that is unchecked gets an empty name.
            If CType(.gpAdresse.Controls.Item($"chkAdrUser{indx}"), CheckBox).Checked Then
              OIConfig.AdrFeld.AdrUser(indx - 1).Index = indx
              OIConfig.AdrFeld.AdrUser(indx - 1).Name = .gpAdresse.Controls.Item($"txtAdrUser{indx.ToString}").Text
            Else
              OIConfig.AdrFeld.AdrUser(indx - 1).Index = indx
              OIConfig.AdrFeld.AdrUser(indx - 1).Name = ""
            End If
          Next
        End With
      Catch ex As Exception
        ShowError(ex, True, "")
      End Try

      '. . . Defined User Properties inkl. der DropDown Values  
      Try
        strUPsPath = Path.Combine(Path.GetDirectoryName(OIConfig.ConfigPath), "UserProperties.xml")
        Dim ds As dsUserProperties = frm.DSCreate

        ' When ds.IsNull reports true, an existing UserProperties.xml is deleted so that old
        ' properties do not return on the next Load; errors from the delete are ignored. Otherwise
        ' the file is overwritten.
        If ds.IsNull Then
          If File.Exists(strUPsPath) Then
            Try : File.Delete(strUPsPath) : Catch ex As Exception : End Try
          End If
        Else
          ds.WriteXml(strUPsPath)
        End If

      Catch ex As Exception
        MsgBox($"Die benutzerdefinierten Variablen konnten nicht gespeichert werden. Bitte wenden Sie sich an den Support.{vbCrLf}{vbCrLf}Aufgetretener Fehler:{vbCrLf}{ex.Message}", MsgBoxStyle.Information)
        ' gbUPs is disabled so the user-property section cannot be edited further, while the rest
        ' of Save continues.
        frm.gbUPs.Enabled = False
      End Try

      '. . . Emails löschen
      Try
        OIConfig.SignatureDelete = frm.raSignatureDelete.Checked
      Catch ex As Exception

      End Try

      'Der Index gilt für die Firma oder den Benutzer
      Try
        ' When nothing is selected, SelectedIndex is -1, and that -1 is stored as is.
        OIConfig.Documents.IndexIs = frm.cboIndexIs.SelectedIndex
      Catch ex As Exception

      End Try

      '. . . speichert die Config File..
      OIConfig.Save()

      ' After the config is saved, it and UserProperties.xml are copied into LocalWorkingPath, and
      ' the folder is created if needed. If strUPsPath was never assigned, File.Exists(Nothing)
      ' returns False and that copy is skipped. All copy errors are ignored.
      strLocalFolder = LocalWorkingPath
      Try
        If Directory.Exists(strLocalFolder) = False Then Directory.CreateDirectory(strLocalFolder)
        File.Copy(OIConfig.ConfigPath, Path.Combine(strLocalFolder, "Outlook Infodesk Config.xml"), True)

        If File.Exists(strUPsPath) Then File.Copy(strUPsPath, Path.Combine(strLocalFolder, "UserProperties.xml"), True)
      Catch ex As Exception
      End Try

      Try
        If iTab > 0 Then
          frm.TabCtrl.SelectedIndex = iTab
        End If
      Catch ex As Exception
      End Try
      Return True
    End Function

#End Region

#Region "Methoden..."

#Region "Methode Check TextBox inhalt"
    ''' <summary>
    ''' Walks the control tree depth-first and recurses into every child collection. Only TextBox
    ''' controls are tested. A text is empty when it is blank after Trim. Controls with an empty
    ''' name, the listed names, or names containing "AdrU" or "AdrF" are exempt.
    ''' </summary>
    Private Function CheckTXT(ByVal ctrls As Control.ControlCollection, ByVal cfg As Config) As Boolean

      Dim txt As TextBox

      'True wenn das Textfeld Leer ist.

      For intCountCTRLS As Integer = 0 To ctrls.Count - 1

        'True wenn das Ctrl eine Textbox ist.
        If TypeOf ctrls(intCountCTRLS) Is TextBox Then
          ' A TextBox must be enabled and have only whitespace to count as missing. Disabled boxes
          ' pass even when they are blank.
          txt = ctrls(intCountCTRLS)

          'TextBox ist leer und enable = true ist.
          If Trim(txt.Text) = "" And
           ctrls(intCountCTRLS).Enabled And
           ctrls(intCountCTRLS).Name <> "CategoriesSplitterTextBox" And
           ctrls(intCountCTRLS).Name <> "MailSubjectIndexSplitterTextBox" And
           ctrls(intCountCTRLS).Name <> "" And
           ctrls(intCountCTRLS).Name <> "txtUP" And
           ctrls(intCountCTRLS).Name <> "txtUserName" And
           ctrls(intCountCTRLS).Name <> "txtLizenzname" And
           ctrls(intCountCTRLS).Name <> "txtLizenzcode" And
           ctrls(intCountCTRLS).Name <> "txtLizenzCodeIP" And
           ctrls(intCountCTRLS).Name <> "txtLizenzNameIP" And
           ctrls(intCountCTRLS).Name <> "txtTerminImport" And
           ctrls(intCountCTRLS).Name <> "ComboBoxAutoupdate" And
           InStr(ctrls(intCountCTRLS).Name, "AdrU") = 0 And
           InStr(ctrls(intCountCTRLS).Name, "AdrF") = 0 Then

            Focus(txt)
            If Trim(txt.Text) = "" And
             ctrls(intCountCTRLS).Enabled And
             ctrls(intCountCTRLS).Name <> "txtUP" And
             ctrls(intCountCTRLS).Name <> "txtUserName" And
             InStr(ctrls(intCountCTRLS).Name, "AdrU") = 0 And
             InStr(ctrls(intCountCTRLS).Name, "AdrF") = 0 Then

              Focus(txt)
              ' Returning False here ends the whole recursive scan, and each caller level also
              ' returns False.
              Return (False)
            End If
          End If
        End If

        'True wenn Child des Parent...
        If CheckTXT(ctrls(intCountCTRLS).Controls, cfg) = False Then Return (False)
      Next

      Return (True)
    End Function
#End Region

#Region "Methode Fokus auf Control setzen"
    ''' <summary>
    ''' Climbs Parent links until it reaches a TabPage, selects that page in its TabControl, and
    ''' focuses the control. The control must therefore sit inside a TabPage whose parent is a
    ''' TabControl.
    ''' </summary>
    Private Sub Focus(ByVal ctrl As Control)

      Dim pTab As Control = ctrl
      Dim pParTab As TabPage

      'Suche TabPage
      Do
        pTab = pTab.Parent
      Loop Until TypeOf (pTab) Is TabPage

      'Sichtbarlwerden
      pParTab = CType(pTab, TabPage)
      CType(pParTab.Parent, TabControl).SelectedTab = pParTab

      'focus setzen
      ctrl.Focus()
      ' Only an empty text triggers a message, worded for licence data on the pLizenz tab and
      ' generic elsewhere. Non-empty invalid input must be reported by the caller.
      If ctrl.Text = "" Then
        If pParTab.Name = "pLizenz" Then
          MsgBox("Sie müssen Lizenzdaten eingeben! ", MsgBoxStyle.Information)
        Else
          MsgBox("Sie müssen einen Wert eingeben! ", MsgBoxStyle.Information)
        End If
      End If
    End Sub
#End Region

#Region "Methode Dokumentennamen ermitteln"
    Private Sub SetDocFileNameInfo(ByVal frm As MainForm, ByVal docNameConf As Config.DocumentConfig.DocNameConfig)
    End Sub

#End Region

#End Region

  End Class
End Namespace
