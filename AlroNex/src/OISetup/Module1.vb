' Loads the program's INI settings into the setup form frm_setup.DefInstance and writes them back.
' The INI path is a string value under a registry key in HKEY_LOCAL_MACHINE, and LoadSetup,
' SaveSetup, OI_INI_create and GetFiles each read it again into the shared oIniFile. LoadSetup
' fills the form through CheckBoxSetValue and ComboBoxSetValue; on any error it appends a default
' file with OI_INI_create and loads once more. SaveSetup checks the form, writes each field
' through oIniFile.SetValue and CheckBoxGetValue, and then walks the template folder tree to
' extend the stored list of extensions. The password segment that LoadSetup keeps in DBPW is put
' back into the connection string by SaveSetup, so it only carries over if LoadSetup ran first.
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO

Namespace OISetup
Module Module1
    ''' <summary>
    ''' Holds the whole semicolon-separated segment of the stored connection string that contains
    ''' ":Database Password", exactly as LoadSetup found it, and SaveSetup splices it back in
    ''' unchanged. Before any load it is Nothing, which concatenates as an empty string.
    ''' </summary>
    Private DBPW As String
    Private oRegistry As New OLXScript.Registry
    ''' <summary>
    ''' The module's only INI reader and writer. Its FilePath keeps its last value between calls, so
    ''' when the registry read fails in SaveSetup or GetFiles they work on the path set earlier.
    ''' </summary>
    Private oIniFile As New OLXScript.IniFile
    ''' <summary>
    ''' Title for information message boxes. MSG_TITEL_FEHLER below is the title for error and
    ''' critical boxes.
    ''' </summary>
    Public Const MSG_TITEL As String = "Outlook AlroNex"
    Public Const MSG_TITEL_FEHLER As String = "Fehler Outlook AlroNex"

    ''' <summary>
    ''' Copies every INI setting into frm_setup.DefInstance. Yes/no keys become check states and
    ''' "ja"/"nein"/"unsichtbar" keys become combo selections. Label texts lose their colons.
    ''' Nothing is written here except the appended defaults after an error.
    ''' </summary>
    Public Sub LoadSetup()
        ' If the registry key cannot be opened, a message is shown and End stops the whole
        ' application at once, so nothing below runs.
        If oRegistry.Open("Software\Outlook InfoDesk", OLXScript.RegSysParents.ROOT_HKLM, OLXScript.RegSysAccessModes.KEY_READ) = True Then
            'Öffnen der Outlook Infodesk INI mit dem Pfad aus der Registry
            oIniFile.FilePath = oRegistry.QueryStringValue("INIFilePath")
        Else
            MsgBox("Fehler beim Lesen des Registry-Schlüssels:" & vbCrLf & "'HKEY_LOCAL_MACHINE\SOFTWARE\Outlook InfoDesk'" & vbCrLf & vbCrLf & "Installieren Sie Outlook Infodesk neu oder überprüfen Sie den im Registry-Schlüssel angebenen Pfad!", MsgBoxStyle.Critical, MSG_TITEL_FEHLER)
            End
        End If

        Dim i As Short
        Dim arr_tmp() As Object
        ' Set while the defaults are appended and the form is loaded again, so that happens once.
        Static reloading As Boolean
        ' Any exception from GetValue, Split, CDbl, CType or a SelectedIndex assignment leaves the
        ' With block early and goes to the Catch. Fields set before the failure keep their new
        ' values.
        Try
            With frm_setup.DefInstance
                .txt_Lizensname.Text = oIniFile.GetValue("Lizenz", "Lizenzname")
                .txt_Lizenscode.Text = oIniFile.GetValue("Lizenz", "Lizenzcode")
                .txt_username.Text = oIniFile.GetValue("Lizenz", "UserName")

                '-Datenbank-----------------------------------------------------------------------------
                'suchen des DatabasePassword in der ConnectionString
                arr_tmp = Split(oIniFile.GetValue("Datenbank", "ConnectionString"), ";")
                ' The last segment that matches wins. ":New Database Password" does not match,
                ' because "New " stands between the colon and "Database". If no segment matches,
                ' DBPW keeps whatever it held before.
                For i = 0 To arr_tmp.GetUpperBound(0)
                    If InStr(arr_tmp(i), ":Database Password") <> 0 Then
                        DBPW = arr_tmp(i)
                    End If
                Next i
                ' The connection-string box shows the AufrufStammdatenbearbeitung path, not the
                ' stored connection string. SaveSetup builds the connection string from this path
                ' again.
                .txt_ConnectionString.Text = oIniFile.GetValue("Datenbank", "AufrufStammdatenbearbeitung")

                '-Outlook Ordnerpfad---------------------------------------------------------------------
                CheckBoxSetValue(.Check_ExchangeServer, oIniFile.GetValue("Outlook Ordnerpfad", "ExchangeServer"))
                .txt_AdressOrdner.Text = oIniFile.GetValue("Outlook Ordnerpfad", "Adressenordner")
                .txt_VorgangOrdner.Text = oIniFile.GetValue("Outlook Ordnerpfad", "Vorgangsordner")
                .txt_TerminOrdner.Text = oIniFile.GetValue("Outlook Ordnerpfad", "Terminordner")

                '-Dokumentenvorlagen---------------------------------------------------------------------
                .txt_TemplatePath.Text = oIniFile.GetValue("Dokumentenvorlagen", "TemplatePath")

                '-Speicherort----------------------------------------------------------------------------
                .txt_Root_Dokumente.Text = oIniFile.GetValue("Speicherort", "Root")
                ' An unchecked index disables its label box and grays it. A checked one leaves the
                ' box's enabled state and color as the form already had them.
                For i = 1 To 6
                    CheckBoxSetValue(.Check_index(i), oIniFile.GetValue("Speicherort", "Index" & i))
                    If .Check_index(i).CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        .txt_FeldbezeichnerVorgang(i).Enabled = False
                        .txt_FeldbezeichnerVorgang(i).BackColor = Drawing.SystemColors.GrayText
                    End If
                Next i

                '-FeldbezeichnerVorgang------------------------------------------------------------------
                .txt_FeldbezeichnerVorgang(0).Text = Replace(oIniFile.GetValue("FeldbezeichnerVorgang", "Betreff"), ":", "")
                ' Replace removes every colon, not only the trailing one: "Projekt:" shows as
                ' "Projekt" and "A:B:" as "AB". SaveSetup appends one colon to non-empty labels,
                ' so a label comes back the same only if its single colon was at the end.
                For i = 1 To 6
                    .txt_FeldbezeichnerVorgang(i).Text = Replace(oIniFile.GetValue("FeldbezeichnerVorgang", "Index" & i), ":", "")
                Next i

                '- FeldbezeichnerVorgangPruefen---------------------------------------------------------
                CheckBoxSetValue(.Check_FeldbezeichnerVorgangPruefen, oIniFile.GetValue("FeldbezeichnerVorgangPruefen", "Betreff"))

                '- FeldbezeichnerAdresse ---------------------------------------------------------------
                For i = 1 To 8
                    .txt_AdrFeldBez(i).Text = Replace(oIniFile.GetValue("FeldbezeichnerAdresse", "AdrFeldBez" & i), ":", "")
                Next
                For i = 1 To 4
                    .txt_AdrUser(i).Text = Replace(oIniFile.GetValue("FeldbezeichnerAdresse", "AdrUser" & i), ":", "")
                Next i

                '- FeldbezeichnerAdressePruefen ---------------------------------------------------------
                For i = 1 To 8
                    CheckBoxSetValue(.Check_AdrFeldBez(i), oIniFile.GetValue("FeldbezeichnerAdressePruefen", "AdrFeldbez" & i))
                Next i

                '-SteuerungVorgang------------------------------------------------------------------
                For i = 1 To 6
                    ' The value is read from the file on every pass. A non-numeric value unchecks
                    ' the box and leaves the loop. A number from 1 to 6 checks the box and sets
                    ' the up-down to it at the matching pass: "3" matches at i = 3. Any other
                    ' number, such as the default 0, changes neither control.
                    If IsNumeric(oIniFile.GetValue("SteuerungVorgang", "IndexistFirmenname")) = False Then
                        .Check_IndexistFirmenname.CheckState = System.Windows.Forms.CheckState.Unchecked
                        Exit For
                    Else
                        If CDbl(oIniFile.GetValue("SteuerungVorgang", "IndexistFirmenname")) = i Then
                            .Check_IndexistFirmenname.CheckState = System.Windows.Forms.CheckState.Checked
                            .numUDIndexistFirmenname.Value = i
                        End If
                    End If
                Next i
                ' A default of 1 means Checked whenever the key is missing or is neither "ja" nor
                ' "nein" in any case. The lines below that pass 1 behave the same way.
                CheckBoxSetValue(.Check_Index1istKategorie, oIniFile.GetValue("SteuerungVorgang", "Index1istKategorie"), 1)
                CheckBoxSetValue(.Check_ErledigungsnotizSenden, oIniFile.GetValue("SteuerungVorgang", "ErledigungsnotizSenden"), 1)
                CheckBoxSetValue(.Check_BetreffEMailKurzform, oIniFile.GetValue("SteuerungVorgang", "BetreffEMailKurzform"), 1)
                CheckBoxSetValue(.Check_VorgangZustaendignotizSenden, oIniFile.GetValue("SteuerungVorgang", "VorgangZustaendignotizSenden"), 1)
                CheckBoxSetValue(.Check_DocPfadeInNotiz, oIniFile.GetValue("SteuerungVorgang", "DocPfadeInNotiz"), 1)
                ' With no default, a missing or unknown Timer or TimerAuto value leaves the box
                ' Unchecked.
                CheckBoxSetValue(.Check_Timer, oIniFile.GetValue("SteuerungVorgang", "Timer"))
                CheckBoxSetValue(.Check_TimerAuto, oIniFile.GetValue("SteuerungVorgang", "TimerAuto"))
                .txt_SupportMailadresse.Text = oIniFile.GetValue("SteuerungVorgang", "SupportMailadresse")
                ' The three option buttons map as follows. NurLokalerKalender other than "nein"
                ' (empty included) selects button 0. "nein" together with ZentralerTerminOrdner
                ' "ja" selects button 1. "nein" with anything else selects button 2. SaveSetup
                ' writes the same mapping back.
                If LCase(oIniFile.GetValue("SteuerungVorgang", "NurLokalerKalender")) = "nein" Then
                    If LCase(oIniFile.GetValue("SteuerungVorgang", "ZentralerTerminOrdner")) = "ja" Then
                        .opt_TerminOrdner(1).Checked = True
                    Else
                        .opt_TerminOrdner(2).Checked = True
                    End If
                Else
                    .opt_TerminOrdner(0).Checked = True
                End If


                '-StempelDesign------------------------------------------------------------------
                CheckBoxSetValue(.Check_EndeEintrag, oIniFile.GetValue("StempelDesign", "EndeEintrag"), 1)
                CheckBoxSetValue(.Check_KurzForm, oIniFile.GetValue("StempelDesign", "KurzForm"), 1)
                ' A default of 2 casts to CheckState.Indeterminate. CheckBoxGetValue writes
                ' nothing for that state, so the key is left as it is in the file until the user
                ' checks or unchecks the box.
                CheckBoxSetValue(.Check_NeuerEintragOben, oIniFile.GetValue("StempelDesign", "NeuerEintragTop"), 2)
                .txt_StempelDesign.Text = oIniFile.GetValue("StempelDesign", "StempelDesign")

                '-Telefon-------------------------------------------------------------------------------
                .txt_Vorwahl.Text = oIniFile.GetValue("Telefon", "Vorwahl")
                .txt_LänderVorwahl.Text = oIniFile.GetValue("Telefon", "LänderVorwahl")
                CheckBoxSetValue(.Check_KlammernVorwahl, oIniFile.GetValue("Telefon", "KlammernVorwahl"), 1)

                '-FeldaktivierungVorgang----------------------------------------------------------------
                ComboBoxSetValue(.cbo_VerteilerIntern, oIniFile.GetValue("FeldaktivierungVorgang", "VerteilerIntern"), "ja")
                ' A missing or unrecognised value falls back to the default given here: "ja" for
                ' the two distribution fields and "unsichtbar" for the reminder field.
                ComboBoxSetValue(.cbo_VerteilerExtern, oIniFile.GetValue("FeldaktivierungVorgang", "VerteilerExtern"), "ja")
                ComboBoxSetValue(.cbo_Erinnerung, oIniFile.GetValue("FeldaktivierungVorgang", "Erinnerung"), "unsichtbar")

                '-WiedervorlageTermine------------------------------------------------------------------
                CheckBoxSetValue(.Check_WVAuto, oIniFile.GetValue("WiedervorlageTermine", "AutomatischEintragen"))
                CheckBoxSetValue(.Check_WVGanztaegig, oIniFile.GetValue("WiedervorlageTermine", "Ganztaegig"), 1)
                CheckBoxSetValue(.Check_WVNotizen, oIniFile.GetValue("WiedervorlageTermine", "Notizen"))
                ' An empty value selects item 2. A non-numeric value makes CType throw, and an
                ' index past the item count makes SelectedIndex throw ArgumentOutOfRangeException.
                ' Either way control goes to the Catch below.
                If oIniFile.GetValue("WiedervorlageTermine", "Buchung") = "" Then
                    .cbo_WVBuchung.SelectedIndex = 2
                Else
                    .cbo_WVBuchung.SelectedIndex = CType(oIniFile.GetValue("WiedervorlageTermine", "Buchung"), Integer)
                End If

            End With

        Catch exp As Exception
            ' Any error while reading lands here. The defaults are appended to the file and the
            ' form is loaded again, once: the appended keys come after those already there, so a
            ' value that failed is read again and the second load keeps what it got.
            If Not reloading Then
                ' Only the first failure shows this message. During the reload, reloading is True,
                ' so a second failure is swallowed without a message.
                MsgBox("Outlook Infodesk." & exp.Message & vbCrLf & vbCrLf & _
                        "Es wurde eine neue INI-Datei unter " & vbCrLf & oIniFile.FilePath & " angelegt!", MsgBoxStyle.Information, MSG_TITEL)
                reloading = True
                OI_INI_create()
                ' The inner call ends with its own CheckINI_Write, and this call runs it again
                ' below. After a reload, a file that cannot be opened for writing therefore
                ' reports twice.
                LoadSetup()
                reloading = False
            End If
        End Try

        ' The result is ignored here. The call only warns when the INI file cannot be opened for
        ' writing.
        CheckINI_Write()

    End Sub

    ''' <summary>
    ''' Returns True when a check stops the save and focus has moved to the offending field. Returns
    ''' False after writing, even when the write failed and its error was shown. When the file is
    ''' not writable, it ends without a Return and gives the default False.
    ''' </summary>
    Public Function SaveSetup() As Boolean
        'Öffnen der Outlook Infodesk INI mit dem Pfad aus der Registry
        If oRegistry.Open("Software\Outlook InfoDesk", OLXScript.RegSysParents.ROOT_HKLM, OLXScript.RegSysAccessModes.KEY_READ) = True Then
            oIniFile.FilePath = oRegistry.QueryStringValue("INIFilePath")
        End If

        Dim i, j, k As Short
        ' Saving goes ahead only when CheckINI_Write can open the file for writing. Otherwise its
        ' message is the only feedback the user gets.
        If CheckINI_Write() = True Then
            Dim frm As frm_setup = frm_setup.DefInstance
            '-Pruefung auf Werte
            If IsNumeric(frm.txt_Vorwahl.Text) = False Then
                MsgBox("Bitte geben Sie Ihre Vorwahl ein!", MsgBoxStyle.Information, MSG_TITEL)
                frm.txt_Vorwahl.Focus()
                Return True
            End If
            If frm.txt_SupportMailadresse.Text = "" Then frm.txt_SupportMailadresse.Text = "support@helpdesk-vendor.example"

            ' Walks two levels below the form. Controls placed directly on the form are not
            ' checked. A TextBox one level down must be non-empty, except txt_username and
            ' controls whose names contain "_txt_AdrFeldBez" or "_txt_AdrUser". The first empty
            ' one gets focus and stops the save.
            For i = 0 To frm.Controls.Count - 1
                For j = 0 To frm.Controls(i).Controls.Count - 1
                    If TypeName(frm.Controls(i).Controls(j)) = "TextBox" Then
                        If frm.Controls(i).Controls(j).Text = "" And _
                           frm.Controls(i).Controls(j).Name <> "txt_username" And _
                           InStr(frm.Controls(i).Controls(j).Name, "_txt_AdrFeldBez") = 0 And _
                           InStr(frm.Controls(i).Controls(j).Name, "_txt_AdrUser") = 0 Then
                            frm.Controls(i).Controls(j).Focus()
                            MsgBox("Sie müssen einen Wert eintragen!", MsgBoxStyle.Information, MSG_TITEL)
                            Return True
                        End If
                    End If
                    ' One level deeper, any enabled control with empty text stops the save,
                    ' whatever its type. The exception is a control inside
                    ' numUDIndexistFirmenname.
                    For k = 0 To frm.Controls(i).Controls(j).Controls.Count - 1
                        If frm.Controls(i).Controls(j).Controls(k).Text = "" And _
                           frm.Controls(i).Controls(j).Controls(k).Enabled = True And _
                           frm.Controls(i).Controls(j).Name <> "numUDIndexistFirmenname" Then
                            frm.Controls(i).Controls(j).Controls(k).Focus()
                            MsgBox("Sie müssen einen Wert eintragen!", MsgBoxStyle.Information, MSG_TITEL)
                            Return True
                        End If
                    Next
                Next j
            Next i


            '-Schreiben der Werte in die INI-Datei
            Try

                With frm_setup.DefInstance
                    oIniFile.SetValue("Lizenz", "Lizenzname", .txt_Lizensname.Text)
                    oIniFile.SetValue("Lizenz", "Lizenzcode", .txt_Lizenscode.Text)
                    ' All values from here on are written one key at a time, so a failure partway
                    ' leaves the earlier keys already changed.
                    oIniFile.SetValue("Lizenz", "UserName", .txt_username.Text)

                    '-Datenbank-----------------------------------------------------------------------------
                    oIniFile.SetValue("Datenbank", "ConnectionString", "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Data Source=" & .txt_ConnectionString.Text & ";Mode=Share Deny None;Extended Properties=;Jet OLEDB:System database=;Jet OLEDB:Registry Path=;" & DBPW & ";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False")
                    ' The ConnectionString written just above is a fixed provider string. It takes
                    ' its Data Source from this same path and puts DBPW between the Registry Path
                    ' and Engine Type segments, so every other segment is always reset to the
                    ' fixed text.
                    oIniFile.SetValue("Datenbank", "AufrufStammdatenbearbeitung", .txt_ConnectionString.Text)

                    '-Outlook Ordnerpfad---------------------------------------------------------------------
                    CheckBoxGetValue(.Check_ExchangeServer, "Outlook Ordnerpfad", "ExchangeServer")
                    oIniFile.SetValue("Outlook Ordnerpfad", "Adressenordner", .txt_AdressOrdner.Text)
                    oIniFile.SetValue("Outlook Ordnerpfad", "Vorgangsordner", .txt_VorgangOrdner.Text)
                    oIniFile.SetValue("Outlook Ordnerpfad", "Terminordner", .txt_TerminOrdner.Text)

                    '-Dokumentenvorlagen---------------------------------------------------------------------
                    oIniFile.SetValue("Dokumentenvorlagen", "TemplatePath", .txt_TemplatePath.Text)

                    '-Speicherort----------------------------------------------------------------------------
                    oIniFile.SetValue("Speicherort", "Root", .txt_Root_Dokumente.Text)
                    For i = 1 To 6
                        ' A checked box writes "Ja" and an unchecked one "Nein" in lower case.
                        ' Index keys whose box is indeterminate are left untouched.
                        CheckBoxGetValue(.Check_index(i), "Speicherort", "Index" & i)
                    Next i

                    '-FeldbezeichnerVorgang------------------------------------------------------------------
                    oIniFile.SetValue("FeldbezeichnerVorgang", "Betreff", .txt_FeldbezeichnerVorgang(0).Text & ":")
                    For i = 1 To 6
                        ' A colon is added only to non-empty labels, the reverse of the stripping
                        ' in LoadSetup. An empty label is written as an empty value. Betreff above
                        ' always gets a colon, even when its box is empty.
                        If .txt_FeldbezeichnerVorgang(i).Text <> "" Then
                            oIniFile.SetValue("FeldbezeichnerVorgang", "Index" & i, .txt_FeldbezeichnerVorgang(i).Text & ":")
                        Else
                            oIniFile.SetValue("FeldbezeichnerVorgang", "Index" & i, "")
                        End If
                    Next i

                    '- FeldbezeichnerVorgangPruefen---------------------------------------------------------
                    CheckBoxGetValue(.Check_FeldbezeichnerVorgangPruefen, "FeldbezeichnerVorgangPruefen", "Betreff")

                    '- FeldbezeichnerAdresse ---------------------------------------------------------------
                    For i = 1 To 8
                        If .txt_AdrFeldBez(i).Text = "" Then
                            oIniFile.SetValue("FeldbezeichnerAdresse", "AdrFeldBez" & i, "")
                        Else
                            oIniFile.SetValue("FeldbezeichnerAdresse", "AdrFeldBez" & i, .txt_AdrFeldBez(i).Text & ":")
                        End If
                    Next i
                    For i = 1 To 4
                        If .txt_AdrUser(i).Text = "" Then
                            oIniFile.SetValue("FeldbezeichnerAdresse", "AdrUser" & i, "")
                        Else
                            oIniFile.SetValue("FeldbezeichnerAdresse", "AdrUser" & i, .txt_AdrUser(i).Text & ":")
                        End If
                    Next i

                    '- FeldbezeichnerAdressePruefen ---------------------------------------------------------
                    For i = 1 To 8
                        CheckBoxGetValue(.Check_AdrFeldBez(i), "FeldbezeichnerAdressePruefen", "AdrFeldbez" & i)
                    Next i

                    '- SteuerungVorgang ---------------------------------------------------------------------
                    If .Check_IndexistFirmenname.CheckState = System.Windows.Forms.CheckState.Checked Then
                        ' The up-down's numeric value is written as the index number. An unchecked
                        ' box writes "0", which LoadSetup reads back as no matching index.
                        oIniFile.SetValue("SteuerungVorgang", "IndexistFirmenname", .numUDIndexistFirmenname.Value)
                    Else
                        oIniFile.SetValue("SteuerungVorgang", "IndexistFirmenname", "0")
                    End If
                    CheckBoxGetValue(.Check_Index1istKategorie, "SteuerungVorgang", "Index1istKategorie")
                    CheckBoxGetValue(.Check_ErledigungsnotizSenden, "SteuerungVorgang", "ErledigungsnotizSenden")
                    CheckBoxGetValue(.Check_VorgangZustaendignotizSenden, "SteuerungVorgang", "VorgangZustaendignotizSenden")
                    CheckBoxGetValue(.Check_BetreffEMailKurzform, "SteuerungVorgang", "BetreffEMailKurzform")
                    CheckBoxGetValue(.Check_DocPfadeInNotiz, "SteuerungVorgang", "DocPfadeInNotiz")

                    oIniFile.SetValue("SteuerungVorgang", "SupportMailadresse", .txt_SupportMailadresse.Text)
                    CheckBoxGetValue(.Check_Timer, "SteuerungVorgang", "Timer")
                    CheckBoxGetValue(.Check_TimerAuto, "SteuerungVorgang", "TimerAuto")
                    ' Button 0 writes local-only "ja" and central "nein". Button 1 writes
                    ' local-only "nein" and central "ja". Any other selection writes "nein" for
                    ' both.
                    If .opt_TerminOrdner(0).Checked = True Then
                        oIniFile.SetValue("SteuerungVorgang", "NurLokalerKalender", "ja")
                        oIniFile.SetValue("SteuerungVorgang", "ZentralerTerminOrdner", "nein")
                    Else
                        If .opt_TerminOrdner(1).Checked = True Then
                            oIniFile.SetValue("SteuerungVorgang", "ZentralerTerminOrdner", "ja")
                        Else
                            oIniFile.SetValue("SteuerungVorgang", "ZentralerTerminOrdner", "nein")
                        End If
                        oIniFile.SetValue("SteuerungVorgang", "NurLokalerKalender", "nein")
                    End If



                    '-StempelDesign------------------------------------------------------------------
                    CheckBoxGetValue(.Check_EndeEintrag, "StempelDesign", "EndeEintrag")
                    CheckBoxGetValue(.Check_KurzForm, "StempelDesign", "KurzForm")
                    CheckBoxGetValue(.Check_NeuerEintragOben, "StempelDesign", "NeuerEintragTop")
                    oIniFile.SetValue("StempelDesign", "StempelDesign", .txt_StempelDesign.Text)


                    '-Telefon-------------------------------------------------------------------------------
                    oIniFile.SetValue("Telefon", "Vorwahl", .txt_Vorwahl.Text)
                    ' Missing "+" is added in front, and the box itself is updated too: "49"
                    ' becomes "+49". An empty box becomes "+".
                    If Microsoft.VisualBasic.Left(.txt_LänderVorwahl.Text, 1) <> "+" Then
                        .txt_LänderVorwahl.Text = "+" & .txt_LänderVorwahl.Text
                    End If

                    oIniFile.SetValue("Telefon", "LänderVorwahl", .txt_LänderVorwahl.Text)
                    CheckBoxGetValue(.Check_KlammernVorwahl, "Telefon", "KlammernVorwahl")

                    '-FeldaktivierungVorgang----------------------------------------------------------------
                    oIniFile.SetValue("FeldaktivierungVorgang", "VerteilerIntern", .cbo_VerteilerIntern.Text)
                    ' Each combo writes its displayed text. LoadSetup later matches that text
                    ' without regard to case against "ja", "nein" and "unsichtbar".
                    oIniFile.SetValue("FeldaktivierungVorgang", "VerteilerExtern", .cbo_VerteilerExtern.Text)
                    oIniFile.SetValue("FeldaktivierungVorgang", "Erinnerung", .cbo_Erinnerung.Text)

                    '-WiedervorlageTermine------------------------------------------------------------------
                    CheckBoxGetValue(.Check_WVAuto, "WiedervorlageTermine", "AutomatischEintragen")
                    CheckBoxGetValue(.Check_WVGanztaegig, "WiedervorlageTermine", "Ganztaegig")
                    CheckBoxGetValue(.Check_WVNotizen, "WiedervorlageTermine", "Notizen")
                    ' The selected index is stored as a number. With nothing selected it is "-1",
                    ' which LoadSetup would pass to SelectedIndex unchanged.
                    oIniFile.SetValue("WiedervorlageTermine", "Buchung", CType(.cbo_WVBuchung.SelectedIndex, String))

                    ' Runs last inside the Try. If the template path does not exist, the directory
                    ' listing throws after every other key is already written, and the Catch
                    ' reports it as a save error.
                    CheckTemplates()
                End With

            Catch exp As Exception
                ' The message is shown and the function still reaches Return False below.
                MsgBox(exp.Message & vbCrLf & vbCrLf & "Fehler beim Speichern der 'Oulook Infodesk.INI'", MsgBoxStyle.Critical, MSG_TITEL_FEHLER)
            End Try

            Return False
        End If

    End Function

    ''' <summary>
    ''' Maps "ja", "nein" and "unsichtbar" in any case to a combo item. Anything else retries with
    ''' the default, and the inner call passes an empty default. Every caller in this module passes
    ''' "ja" or "unsichtbar", which match a case, so the retry ends in one step.
    ''' </summary>
    Private Sub ComboBoxSetValue(ByRef cbo As ComboBox, ByRef value As String, ByRef [default] As String)
        Select Case LCase(value)
            Case "ja"
                ' The selected index is the item data stored on item 1, not the number 1 itself.
                ' The item data of items 0 and 2 serve the same way for the other cases.
                cbo.SelectedIndex = VB6.GetItemData(cbo, 1)
            Case "nein"
                cbo.SelectedIndex = VB6.GetItemData(cbo, 0)
            Case "unsichtbar"
                cbo.SelectedIndex = VB6.GetItemData(cbo, 2)
            Case Else
                ComboBoxSetValue(cbo, [default], "")
        End Select
    End Sub

    ''' <summary>
    ''' The Short default is used directly as a CheckState: 0 is Unchecked, 1 Checked and 2
    ''' Indeterminate. Matching is case-insensitive, so "Ja" and "JA" both check the box.
    ''' </summary>
    Private Sub CheckBoxSetValue(ByRef checkbox As CheckBox, ByRef value As String, Optional ByRef [default] As Short = 0)
        Select Case LCase(value)
            Case "ja"
                checkbox.CheckState = System.Windows.Forms.CheckState.Checked
            Case "nein"
                checkbox.CheckState = System.Windows.Forms.CheckState.Unchecked
            Case Else
                checkbox.CheckState = [default]
        End Select
    End Sub

    ''' <summary>
    ''' The reverse of CheckBoxSetValue. The Indeterminate state matches neither case, so nothing is
    ''' written and the key keeps its value in the file.
    ''' </summary>
    Private Sub CheckBoxGetValue(ByRef checkbox As CheckBox, ByRef strSection As String, ByRef strKey As String)
        Select Case checkbox.CheckState
            Case System.Windows.Forms.CheckState.Checked
                oIniFile.SetValue(strSection, strKey, "ja")

            Case System.Windows.Forms.CheckState.Unchecked
                oIniFile.SetValue(strSection, strKey, "nein")

        End Select
    End Sub

    ''' <summary>
    ''' Adds a complete set of default sections and keys to the INI file named in the registry. If
    ''' the registry key is missing, it shows a message and returns without writing. The caller
    ''' still loads the form again afterwards.
    ''' </summary>
    Private Sub OI_INI_create()
        If oRegistry.Open("Software\Outlook InfoDesk", OLXScript.RegSysParents.ROOT_HKLM, OLXScript.RegSysAccessModes.KEY_READ) = True Then
            oIniFile.FilePath = oRegistry.QueryStringValue("INIFilePath")
        Else
            MsgBox("Fehler beim Erzeugen einer neuen 'Outlook Infodesk.INI'" & vbCrLf & _
                    "Der Pfad der Outlook Infodesk.INI konnte nicht gefunden werden!" & vbCrLf & _
                    "Installieren Sie Outlook Infodesk neu!!! ", MsgBoxStyle.Critical, MSG_TITEL)
            Exit Sub
        End If

        Try
            ' Create or open a file for writing.
            Dim w As IO.TextWriter = File.AppendText(oIniFile.FilePath)

            ' AppendText creates the file when it is missing. Otherwise it writes after the
            ' existing text, so sections already in the file appear a second time. The whole
            ' default text is a single WriteLine, and several values carry a trailing space before
            ' the line break.
            w.WriteLine("[Lizenz] " & vbCrLf & _
                "Lizenzcode=" & vbCrLf & _
                "Lizenzname=" & vbCrLf & _
                "UserName=" & vbCrLf & vbCrLf & vbCrLf & _
                "[Datenbank] " & vbCrLf & _
                "; Hierbei bitte Data Source=... anpassen !!!! " & vbCrLf & _
                "ConnectionString=Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Data Source=C:\OutlookInfodesk\Outlook Infodesk Stammdaten.mdb;Mode=Share Deny None;Extended Properties=;Jet OLEDB:System database=;Jet OLEDB:Registry Path=;Jet OLEDB:Database Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False" & vbCrLf & _
                "AufrufStammdatenbearbeitung=C:\OutlookInfodesk\Outlook Infodesk Stammdaten.mdb " & vbCrLf & vbCrLf & vbCrLf & _
                "[Outlook Ordnerpfad] " & vbCrLf & _
                "ExchangeServer=Nein " & vbCrLf & _
                "Adressenordner=Outlook Infodesk\Outlook Infodesk Adressen " & vbCrLf & _
                "Vorgangsordner=Outlook Infodesk\Outlook Infodesk Vorgaenge " & vbCrLf & _
                "Terminordner=Outlook Infodesk\Outlook Infodesk Termine " & vbCrLf & vbCrLf & vbCrLf & _
                "[Dokumentenvorlagen] " & vbCrLf & _
                "; Hierbei bitte Vorlageverzeichniss der DOT + XLT-Dateien anpassen !!!! " & vbCrLf & _
                "TemplatePath=C:\OutlookInfodesk\Vorlagen " & vbCrLf & _
                "Templates=*.dot|*.xlt|*.pdf|*.bmp|*.tif|*.ppt|*.mdb " & vbCrLf & vbCrLf & vbCrLf & _
                "[Speicherort] " & vbCrLf & _
                "; oberster Speicherort der zu erzeugenden Dokumente " & vbCrLf & _
                "; Index?=Ja bedeutet : " & vbCrLf & _
                "; - der Wert des Indexfeldes entspricht einer Eingabe gemäß der Stammdatentabelle " & vbCrLf & _
                "; - der Wert des Indexfeldes wird Bestandteil des Pfades " & vbCrLf & _
                "; Beispiel: C:\Root\Index1\Index2\Index3\Index4\Index5\Index6\Dokumentenname_Firma_Name_Datum_Uhrzeit.doc bzw. xls " & vbCrLf & _
                "Root=C:\OutlookInfodesk\Dokumente " & vbCrLf & _
                "Index1=Ja " & vbCrLf & _
                "Index2=Ja " & vbCrLf & _
                "Index3=Ja " & vbCrLf & _
                "Index4=Nein " & vbCrLf & _
                "Index5=Nein " & vbCrLf & _
                "Index6=Nein " & vbCrLf & vbCrLf & vbCrLf & _
                "[FeldbezeichnerVorgang] " & vbCrLf & _
                "Betreff=Betreff: " & vbCrLf & _
                "Index1=Projekt: " & vbCrLf & _
                "Index2=Bereich: " & vbCrLf & _
                "Index3=Thema: " & vbCrLf & _
                "Index4=" & vbCrLf & _
                "Index5=" & vbCrLf & _
                "Index6=" & vbCrLf & vbCrLf & vbCrLf & _
                "[FeldbezeichnerVorgangPruefen] " & vbCrLf & _
                "; Bei Ja wird nur eine Eingabe gemäß Stammdatentabelle zugelassen " & vbCrLf & _
                "Betreff=Nein " & vbCrLf & vbCrLf & vbCrLf & _
                "[FeldaktivierungVorgang] " & vbCrLf & _
                "; Mögliche Werte: Ja (Default), Nein (Feld deaktiviert), Unsichtbar " & vbCrLf & _
                "VerteilerIntern=Ja " & vbCrLf & _
                "VerteilerExtern=Ja " & vbCrLf & _
                "Erinnerung=Unsichtbar " & vbCrLf & vbCrLf & vbCrLf & _
                "[SteuerungVorgang] " & vbCrLf & _
                "; Mögliche Werte: 1-6 " & vbCrLf & _
                "IndexistFirmenname=0 " & vbCrLf & _
                "; Ja - Index1 entspricht Firmenname, FirmenName ist im Formular erforderlich " & vbCrLf & _
                "Index1istKategorie=Nein " & vbCrLf & _
                "; Ja - Der Wert von Index1 wird als Kategorie übernommen " & vbCrLf & _
                "ErledigungsnotizSenden=Ja " & vbCrLf & _
                "VorgangZustaendignotizSenden=Ja " & vbCrLf & _
                "SupportMailadresse=support@helpdesk-vendor.example " & vbCrLf & _
                ";alternative Supportadresse " & vbCrLf & _
                "ZentralerTerminOrdner=Ja " & vbCrLf & _
                ";Nein - trägt den Termin in einen (neuen) Terminordner ein (Index1 - Name des Ordners) " & vbCrLf & _
                "NurLokalerKalender=Nein " & vbCrLf & _
                ";Ja - Es wird nur der jeweilige lokale Kalender verwendet " & vbCrLf & _
                "BetreffEMailKurzform=Nein " & vbCrLf & _
                ";Ja - In E-Mails wird nur der Betreff des Vorgangs als Betreff der Mail verwendet " & vbCrLf & _
                "NeuerEintragTop=nein" & vbCrLf & vbCrLf & vbCrLf & _
                "[FeldbezeichnerAdresse] " & vbCrLf & _
                "AdrFeldbez1=Adr.-Nr: " & vbCrLf & _
                "AdrFeldbez2=SAP - Nr: " & vbCrLf & _
                "AdrFeldbez3=Branche: " & vbCrLf & _
                "AdrFeldbez4=Kundentyp: " & vbCrLf & _
                "AdrFeldbez5=Bez5: " & vbCrLf & _
                "AdrFeldbez6=Bez6: " & vbCrLf & _
                "AdrFeldbez7=Bez7: " & vbCrLf & _
                "AdrFeldbez8=Bez8: " & vbCrLf & _
                "AdrUser1=Benutzer1: " & vbCrLf & _
                "AdrUser2=Benutzer2: " & vbCrLf & _
                "AdrUser3=Benutzer3: " & vbCrLf & _
                "AdrUser4=Benutzer4: " & vbCrLf & vbCrLf & vbCrLf & _
                "[FeldbezeichnerAdressePruefen] " & vbCrLf & _
                "; Bei Ja wird nur eine Eingabe gemäß Stammdatentabelle zugelassen " & vbCrLf & _
                "AdrFeldbez1=Nein " & vbCrLf & _
                "AdrFeldbez2=Nein " & vbCrLf & _
                "AdrFeldbez3=Ja " & vbCrLf & _
                "AdrFeldbez4=Ja " & vbCrLf & _
                "AdrFeldbez5=Nein " & vbCrLf & _
                "AdrFeldbez6=Nein " & vbCrLf & _
                "AdrFeldbez7=Nein " & vbCrLf & _
                "AdrFeldbez8=Nein " & vbCrLf & vbCrLf & vbCrLf & _
                "[StempelDesign] " & vbCrLf & _
                "StempelDesign=- " & vbCrLf & _
                "EndeEintrag=Ja " & vbCrLf & _
                "KurzForm=Nein " & vbCrLf & vbCrLf & vbCrLf & _
                "[Telefon] " & vbCrLf & _
                ";die Vorwahl ihres Standortes(z.B. 030 für Berlin) " & vbCrLf & _
                "Vorwahl= " & vbCrLf & _
                "LänderVorwahl=+49 " & vbCrLf & _
                ";Vorwahl in Klammern darstellen " & vbCrLf & _
                "KlammernVorwahl=Ja")

            ' Closing flushes the appended text. Nothing is written before this point, because the
            ' TextWriter buffers its output.
            w.Close()

        Catch exp As Exception
            MsgBox(exp.Message & vbCrLf & vbCrLf & "Fehler beim Erzeugen einer neuen 'Outlook Infodesk.INI'", MsgBoxStyle.Critical, MSG_TITEL)
        End Try

    End Sub

    ''' <summary>
    ''' Probes write access by opening the file with FileMode.Open. File.Open with only a mode asks
    ''' for read and write access, and the stream is closed at once. A missing file, a read-only
    ''' file or missing rights all land in the Catch and return False after the message.
    ''' </summary>
    Private Function CheckINI_Write() As Boolean
        Try
            Dim fs As FileStream
            fs = File.Open(oIniFile.FilePath, FileMode.Open)
            fs.Close()
            Return True

        Catch exp As Exception
            MsgBox("Achtung!!! " & vbCrLf & vbCrLf & oIniFile.FilePath & " ist schreibgeschützt oder Sie haben " & _
                    "keine Berechtigung die Datei zu verändern! Änderungen können nicht gespeichert werden." & _
                    "Bitte ändern Sie die Dateiattribute oder wenden Sie sich an Ihren Administrator, damit die Konfiguration gespeichert werden kann.", MsgBoxStyle.Information, MSG_TITEL)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Starts the template scan at the path currently in the form's template box, not the one
    ''' stored in the file.
    ''' </summary>
    Private Sub CheckTemplates()
        GetFolders(frm_setup.DefInstance.txt_TemplatePath.Text)
    End Sub

    ''' <summary>
    ''' Depth-first walk of the folder tree: each folder's own files are handled before any of its
    ''' subfolders. A missing or unreadable folder throws, and the exception reaches the caller.
    ''' </summary>
    Private Sub GetFolders(ByVal strFolder As String)


        GetFiles(strFolder)

        Dim strDirs() As String

        ' Rekursion für Unterordner
        strDirs = System.IO.Directory.GetDirectories(strFolder)
        For Each strDir As String In strDirs
            GetFolders(strDir)
        Next
    End Sub

    ''' <summary>
    ''' Adds to the stored Templates list an extension pattern for each new file extension found in
    ''' one folder. The list is read and written again for every folder, so each folder works on the
    ''' list as it is then stored.
    ''' </summary>
    Private Sub GetFiles(ByVal strFolder As String)
        'Öffnen der Outlook Infodesk INI mit dem Pfad aus der Registry
        If oRegistry.Open("Software\Outlook InfoDesk", OLXScript.RegSysParents.ROOT_HKLM, OLXScript.RegSysAccessModes.KEY_READ) = True Then
            oIniFile.FilePath = oRegistry.QueryStringValue("INIFilePath")
        End If

        Dim strFiles() As String
        Dim strFileExt As String
        Dim strTemplates As String
        strTemplates = oIniFile.GetValue("Dokumentenvorlagen", "Templates")
        ' An empty or missing key starts from the same list that OI_INI_create writes.
        If strTemplates = "" Then strTemplates = "*.dot|*.xlt|*.pdf|*.bmp|*.tif|*.ppt|*.mdb"

        strFiles = System.IO.Directory.GetFiles(strFolder)
        For Each strFile As String In strFiles
            ' The extension is the text after the last dot of the file name, in lower case. For
            ' example, "Brief.DOCX" gives "docx", which is not in the default list, so "|*.docx" is
            ' appended. A file without a dot has none and adds nothing.
            strFileExt = LCase(Mid(System.IO.Path.GetExtension(strFile), 2))
            ' Whole patterns are compared, so "doc" is added although the list holds "*.docx".
            If strFileExt <> "" AndAlso InStr(strTemplates & "|", "*." & strFileExt & "|") = 0 Then strTemplates = strTemplates & "|*." & strFileExt
        Next strFile

        ' Written once per folder, even when no new extension was found.
        oIniFile.SetValue("Dokumentenvorlagen", "Templates", strTemplates)
    End Sub


End Module
End Namespace
