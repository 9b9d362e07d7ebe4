' A setup form that reads the install folder and install kind (1 client, 2 server, 3 laptop) from
' the registry, then has the user pick either a target data folder or an existing central INI
' file. Load must run first: it creates the late-bound INI and registry objects that every later
' step uses, fills strInstallPath and iInstall, and records the default INI path. Activated asks
' once whether the INI is managed centrally and sets flagINICopy, which Button2_Click later reads.
' Button2_Click copies the data tree, rewrites the INI and registry, attaches the PST in Outlook
' and exits the application.
Imports System.IO

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

    End Sub

    Private folder As Directory
    ''' <summary>
    ''' Activated fires each time the form regains focus, so this flag keeps the setup questions to
    ''' the first activation only.
    ''' </summary>
    Private flagFirstActivation As Boolean = True
    ''' <summary>
    ''' Set only when the user answers Yes to the central-INI question; Button2_Click then copies
    ''' the INI next to the data and rewrites INIFilePath in the registry.
    ''' </summary>
    Private flagINICopy As Boolean = False
    ''' <summary>
    ''' Both are declared as Object, so their members are resolved at run time and a misspelt member
    ''' fails only when it is called.
    ''' </summary>
    Private oIniFile As Object
    Private oRegistry As Object
    ''' <summary>
    ''' Stays 0 if the registry value cannot be read, and 0 matches none of the enum members, so
    ''' every Client, Server and Laptop branch is skipped.
    ''' </summary>
    Private iInstall As Install
    Private strInstallPath As String
    ''' <summary>
    ''' The leading backslash lets it be appended directly to a drive or folder path; the name has
    ''' no spaces, which the TextChanged handler would strip anyway.
    ''' </summary>
    Private Const OUTLOOK_INFODESK_DATEN As String = "\OutlookInfodeskDaten"
    Private Const OUTLOOK_INFODESK_SETUP As String = "Outlook Infodesk Setup"

    Enum Install As Integer
        Client = 1
        Server = 2
        Laptop = 3
    End Enum

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.oIniFile = New OLXScript.IniFileClass
            Me.oRegistry = New OLXScript.RegistryClass
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' Without the component nothing below can work.
            End
        End Try

        ' The install path read here feeds the INI path set below, e.g. "C:\OID\" plus "\Outlook
        ' Infodesk.ini" gives "C:\OID\\Outlook Infodesk.ini", which the Replace collapses to
        ' "C:\OID\Outlook Infodesk.ini".
        If Me.oRegistry.Open("Software\Outlook InfoDesk", OLXScript.TriStateBoolean.triTrue, OLXScript.TriStateBoolean.triTrue) Then
            Me.strInstallPath = CStr(Me.oRegistry.QueryStringValue("InstallPath"))
        Else
            MsgBox("Fehler beim Lesen des Registry-Schlüssels:" & vbCrLf & _
                "'HKEY_LOCAL_MACHINE\SOFTWARE\Outlook InfoDesk'" & vbCrLf & vbCrLf & _
                "Installieren Sie Outlook Infodesk neu oder überprüfen Sie den im Registry-Schlüssel angebenen Pfad!", MsgBoxStyle.Critical, Form1.OUTLOOK_INFODESK_SETUP)
            End
        End If

        'IIni-Datei festlegen
        oIniFile.FilePath = Replace(Me.strInstallPath & "\Outlook Infodesk.ini", "\\", "\")

        ' The key is opened again, with a different third argument, before writing; storing the
        ' derived INI path here means the end of Button2_Click finds a valid INIFilePath even when
        ' flagINICopy stays False.
        If Me.oRegistry.Open("Software\Outlook InfoDesk", OLXScript.TriStateBoolean.triTrue, OLXScript.TriStateBoolean.triFalse) Then
            With Me.oRegistry
                .SetStringValue(Me.oIniFile.FilePath, "INIFilePath")
                .Close()
            End With
        Else
            MsgBox("Fehler beim Schreiben des Registry-Schlüssels:" & vbCrLf & _
                "'HKEY_LOCAL_MACHINE\SOFTWARE\Outlook InfoDesk'" & vbCrLf & vbCrLf & _
                "Installieren Sie Outlook Infodesk neu oder überprüfen Sie den im Registry-Schlüssel angebenen Pfad!", MsgBoxStyle.Critical, Form1.OUTLOOK_INFODESK_SETUP)
            End
        End If

        If Me.oRegistry.Open("Software\Outlook InfoDesk", OLXScript.TriStateBoolean.triTrue, OLXScript.TriStateBoolean.triTrue) Then
        End If

        'Installationsart aus der Registry lesen
        If Me.oRegistry.Open("Software\Outlook InfoDesk", OLXScript.TriStateBoolean.triTrue, OLXScript.TriStateBoolean.triTrue) Then
            ' The Install value is stored as a string and converted with CInt, so a non-numeric
            ' value throws here rather than leaving iInstall at 0.
            Me.iInstall = CInt(Me.oRegistry.QueryStringValue("Install"))
        End If
    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Me.flagFirstActivation Then
            Me.flagFirstActivation = False
            ' Laptop installs skip the question entirely and only get the default data path.
            If Me.iInstall <> Install.Laptop Then
                ' The form is hidden while the message box is open and shown again only on the
                ' paths that need input.
                Me.Hide()
                Dim vbmResult As MsgBoxResult
                vbmResult = MessageBox.Show("Wird die 'Outlook InfoDesk.ini' zentral verwaltet?", Form1.OUTLOOK_INFODESK_SETUP, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If vbmResult = MsgBoxResult.Yes Then
                    If Me.iInstall = Form1.Install.Client Then
                        ' The INI path contains "ini", so the TextChanged handler leaves its
                        ' spaces in place.
                        Me.TextBox1.Text = oIniFile.FilePath
                        Label1.Text = "Bitte geben Sie den Pfad für die 'Outlook InfoDesk.ini' ein!"
                        Me.Show()
                        flagINICopy = True
                        ' The file dialog is opened at once, so a client answering Yes goes
                        ' straight to choosing the central INI file.
                        Me.Button1_Click(Me.Button1, EventArgs.Empty)
                        Exit Sub
                    ElseIf Me.iInstall = Form1.Install.Server Then
                        Label1.Text = "Bitte geben Sie nun den Pfad für die Outlook Infodesk Daten ein. Beachte Sie, dass keine Leerzeichen im Pfad enthalten sein dürfen!"
                        flagINICopy = True
                    End If
                End If

                ' A client that answers No has nothing to configure, so the application exits; a
                ' server that answers No falls through to the default data folder with flagINICopy
                ' still False.
                If vbmResult = MsgBoxResult.No Then
                    If Me.iInstall = Form1.Install.Client Then
                        Application.Exit()
                        Exit Sub
                    End If
                End If

                ' Setting the text raises TextChanged, but this default contains no spaces or
                ' doubled backslashes, so it is left unchanged.
                Me.TextBox1.Text = "C:" & Form1.OUTLOOK_INFODESK_DATEN
                Me.Show()
                Button1.Select()
                Me.Focus()
            Else
                Me.TextBox1.Text = "C:" & Form1.OUTLOOK_INFODESK_DATEN
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Server and laptop installs choose a folder and get the fixed data folder name appended:
        ' choosing "D:\" yields "D:\\OutlookInfodeskDaten", which TextChanged reduces to
        ' "D:\OutlookInfodeskDaten".
        If Me.iInstall = Form1.Install.Server Or Me.iInstall = Form1.Install.Laptop Then
            Me.fbd.Description = "Bitte wählen Sie ein Laufwerk für die Outlook Infodesk Daten!"
            If Me.fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.TextBox1.Text = Me.fbd.SelectedPath & Form1.OUTLOOK_INFODESK_DATEN
            End If
        End If
        ' Client installs choose the INI file itself; cancelling either dialog leaves the text box
        ' as it was.
        If Me.iInstall = Form1.Install.Client Then
            With ofd
                .Title = "Bitte wählen Sie die 'Outlook InfoDesk.ini' aus!"
                .Filter = "*.ini|*.ini|Alle Dateien *.*|*.*"
                .FilterIndex = 1
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Me.TextBox1.Text = .FileName
                End If
            End With
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Paths containing "ini" in any letter case are left untouched, so a chosen INI file such
        ' as "Outlook Infodesk.ini" keeps its spaces. Any other text loses all spaces and doubled
        ' backslashes, e.g. "D:\Outlook Infodesk Daten" becomes "D:\OutlookInfodeskDaten"; the
        ' leading "\\" of a network path such as "\\srv\Daten" stays.
        If InStr(LCase(Me.TextBox1.Text), "ini") > 0 Then
            Exit Sub
        End If
        ' Each assignment to Text raises TextChanged again, so the handler re-enters with the
        ' already cleaned text and finds nothing more to change.
        Me.TextBox1.Text = Replace(Me.TextBox1.Text, " ", "")
        ' Replace with a start position of 2 returns only the text from the second character on,
        ' so the first character is put back in front of it.
        Me.TextBox1.Text = Mid(Me.TextBox1.Text, 1, 1) & Replace(Me.TextBox1.Text, "\\", "\", 2)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim vbmResult As MsgBoxResult
        Dim strPrompt As String
        If Me.iInstall = Form1.Install.Server Or Me.iInstall = Form1.Install.Laptop Then
            strPrompt = "Der angegebene Pfad für die Outlook Infodesk Daten ist "
        End If
        If Me.iInstall = Form1.Install.Client Then
            strPrompt = "Der angegebene Pfad für die 'Outlook Infodesk.ini' ist "
        End If
        vbmResult = MsgBox(strPrompt & vbCrLf & vbCrLf & Me.TextBox1.Text & vbCrLf & vbCrLf & "Sind diese Angaben korrekt?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Form1.OUTLOOK_INFODESK_SETUP)
        If vbmResult = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strPathDataDocuments As String
        ' Replace removes the doubled backslash when the text already ends with one; it starts
        ' after the first character, so a network path keeps its leading "\\".
        strPathDataDocuments = Mid(Me.TextBox1.Text, 1, 1) & Replace(Me.TextBox1.Text & "\Dokumente", "\\", "\", 2)
        Dim strPathDataTemplates As String
        ' Same rule as the documents path, e.g. "D:\OutlookInfodeskDaten" becomes
        ' "D:\OutlookInfodeskDaten\Vorlagen".
        strPathDataTemplates = Mid(Me.TextBox1.Text, 1, 1) & Replace(Me.TextBox1.Text & "\Vorlagen", "\\", "\", 2)
        Dim strFiles() As String

        'Files vom Server auf den Client kopieren
        If Me.iInstall = Form1.Install.Server Or Me.iInstall = Form1.Install.Laptop Then

            Dim ix As Integer
            ' These are declared outside the Try because the Catch clauses below reuse them as
            ' their exception variables; each clause catches only exceptions of its variable's
            ' type, and any other exception type is not handled here.
            Dim ioe As IO.IOException
            Dim aexe As ArgumentException
            Try
                ' The source folder is listed before anything is created, so a missing source
                ' raises an IOException and the method returns before the target is touched.
                strFiles = Directory.GetFiles(Me.strInstallPath & Form1.OUTLOOK_INFODESK_DATEN, "*.*")
                'Es ist für Outlook sehr wichtig, dass keine Leerzeichen im Pfad enthalten sind.
                If Not System.IO.Directory.Exists(Me.TextBox1.Text) Then
                    ' The target folder is created only when the folder browser's selected path is
                    ' longer than three characters, so a bare drive root such as "D:\" does not
                    ' reach this MkDir.
                    If Len(Me.fbd.SelectedPath.ToString) > 3 Then
                        MkDir(Me.TextBox1.Text)
                    End If
                Else
                    ' An existing PST marks the folder as already holding data; No returns to the
                    ' form so another folder can be chosen, and Yes disposes the form and ends the
                    ' setup.
                    If System.IO.File.Exists(Me.TextBox1.Text & "\Outlook Infodesk.pst") Then
                        vbmResult = MsgBox("In dem angegebenen Ordner " & Me.TextBox1.Text & " befinden sich bereits Daten von Outlook Infodesk. Falls Sie Outlook Infodesk updaten wollen, beenden Sie jetzt das Setup, deinstallieren Sie Outlook Infodesk und wählen Sie beim erneuten Starten des Setups die Client-Installation aus." & vbCrLf & vbCrLf & _
                        "Andernfalls wählen Sie für die Installation der Outlook Infodesk Daten einen anderen Ordner aus." & vbCrLf & vbCrLf & _
                        "Wollen Sie das Setup jetzt beenden?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information, Form1.OUTLOOK_INFODESK_SETUP)
                        If vbmResult = MsgBoxResult.No Then Exit Sub
                        If vbmResult = MsgBoxResult.Yes Then Me.Dispose(True) : Exit Sub
                    End If
                End If

                If Not System.IO.Directory.Exists(strPathDataDocuments) Then MkDir(strPathDataDocuments)
                If Not System.IO.Directory.Exists(strPathDataTemplates) Then MkDir(strPathDataTemplates)
                'Files kopieren
                For ix = 0 To strFiles.Length - 1
                    ' "...\OutlookInfodeskDaten\a.pst" yields "\a.pst", which is appended directly
                    ' to the target folder. Only top-level files are copied here; the two
                    ' subfolders follow below.
                    FileCopy(strFiles(ix), Me.TextBox1.Text & "\" & Path.GetFileName(strFiles(ix)))
                Next

                ' The subfolders are copied separately into the Vorlagen and Dokumente paths
                ' derived above.
                strFiles = Directory.GetFiles(Me.strInstallPath & "\OutlookInfodeskDaten\Vorlagen", "*.*")
                'Files kopieren
                For ix = 0 To strFiles.Length - 1
                    FileCopy(strFiles(ix), strPathDataTemplates & "\" & Path.GetFileName(strFiles(ix)))
                Next

                strFiles = Directory.GetFiles(Me.strInstallPath & "\OutlookInfodeskDaten\Dokumente", "*.*")
                'Files kopieren
                For ix = 0 To strFiles.Length - 1
                    FileCopy(strFiles(ix), strPathDataDocuments & "\" & Path.GetFileName(strFiles(ix)))
                Next

            Catch ioe
                'kopiervorgang abgebrochen
                MsgBox(ioe.Message() & vbCr & vbCr & "Fehler beim Kopieren der Outlook Infodesk Daten!", MsgBoxStyle.Critical)
                Exit Sub
            Catch aexe
                MsgBox(aexe.Message & vbCrLf & vbCr & vbCr & "Bitte geben Sie einen gültigen Pfad ein!", MsgBoxStyle.Critical)
                Exit Sub
            End Try
            ' The INI is copied only after a Yes in Activated; a failed copy is reported, and the
            ' method still continues to the registry step.
            If Me.flagINICopy Then
                'Outlook Infodesk.ini kopieren
                Try
                    FileCopy(Me.strInstallPath & "\Outlook Infodesk.ini", Me.TextBox1.Text & "\Outlook Infodesk.ini")
                Catch ex As Exception
                    MsgBox(ex.Message & vbCrLf & vbCrLf & "Fehler beim schreiben der 'Outlook InfoDesk.ini' auf " & Me.TextBox1.Text & "", MsgBoxStyle.Critical)
                End Try
            End If
        End If

        'Pfad auf die Outlook Infodesk.ini ermitteln
        Dim strRegTemp As String = Me.TextBox1.Text
        ' When the flag is False, INIFilePath keeps the install-folder path that Load wrote.
        If Me.flagINICopy Then
            'INI-Datei ist bereits vorhanden
            If Me.oRegistry.Open("Software\Outlook InfoDesk", OLXScript.TriStateBoolean.triTrue, OLXScript.TriStateBoolean.triFalse) Then
                If Me.iInstall = Install.Client Then
                    ' This check is case-sensitive, unlike the TextChanged test, so a file named
                    ' "X.INI" is rejected here.
                    If InStr(strRegTemp, ".ini") = 0 Then
                        MsgBox("Sie haben keine INI-Datei ausgewählt! Wählen Sie eine INI-Datei aus!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
                If Me.iInstall = Install.Server Then
                    ' For a server the chosen folder gets the INI name appended:
                    ' "D:\OutlookInfodeskDaten" becomes "D:\OutlookInfodeskDaten\Outlook
                    ' Infodesk.ini".
                    strRegTemp = Mid(strRegTemp, 1, 1) & Replace(strRegTemp & "\Outlook Infodesk.ini", "\\", "\", 2)
                End If
                'Pfad der Outlook Infodesk.ini in die Registry eintragen.
                Me.oRegistry.SetStringValue(strRegTemp, "INIFilePath")
                Me.oRegistry.Close()
            Else
                MsgBox("Fehler beim Schreiben des Registry-Schlüssels:" & vbCrLf & _
                "'HKEY_LOCAL_MACHINE\SOFTWARE\Outlook InfoDesk'" & vbCrLf & vbCrLf & _
                "Installieren Sie Outlook Infodesk neu oder überprüfen Sie den im Registry-Schlüssel angebenen Pfad!", MsgBoxStyle.Critical, Form1.OUTLOOK_INFODESK_SETUP)
                Exit Sub
            End If
        End If 'Flag - INI-Datei kopieren

        'Schluss...
        If Me.iInstall = Form1.Install.Client Then
            Application.Exit()
            Exit Sub
        End If

        'Pfad auf Infodesk.mdb-Datenbank verändern
        Try
            ' INIFilePath is read back so the edits below go to whichever INI the registry now
            ' names: the copied one after a server Yes, otherwise the one in the install folder.
            If Me.oRegistry.Open("Software\Outlook InfoDesk", OLXScript.TriStateBoolean.triTrue, OLXScript.TriStateBoolean.triTrue) Then
                'ini-Datei auf neuen Pfad einstellen.
                Me.oIniFile.FilePath = Me.oRegistry.QueryStringValue("INIFilePath")
            Else
                MsgBox("Fehler beim Lesen des Registry-Schlüssels:" & vbCrLf & _
                "'HKEY_LOCAL_MACHINE\SOFTWARE\Outlook InfoDesk'" & vbCrLf & vbCrLf & _
                "Installieren Sie Outlook Infodesk neu oder überprüfen Sie den im Registry-Schlüssel angebenen Pfad!", MsgBoxStyle.Critical, Form1.OUTLOOK_INFODESK_SETUP)
                Exit Sub
            End If

            ' The database is expected among the top-level files copied into the target folder, so
            ' its Data Source is that folder plus the MDB file name.
            Me.oIniFile.SetValue("Datenbank", "ConnectionString", "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Data Source=" & Me.TextBox1.Text & "\Outlook Infodesk Stammdaten.mdb;Mode=Share Deny None;Extended Properties=;Jet OLEDB:System database=;Jet OLEDB:Registry Path=;Jet OLEDB:Database Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False")
            Me.oIniFile.SetValue("Datenbank", "AufrufStammdatenbearbeitung", Me.TextBox1.Text & "\Outlook Infodesk Stammdaten.mdb")
            ' The template and document paths are the two subfolders created and filled during the
            ' copy.
            Me.oIniFile.SetValue("Dokumentenvorlagen", "TemplatePath", strPathDataTemplates)
            Me.oIniFile.SetValue("Speicherort", "Root", strPathDataDocuments)
        Catch ex As Exception
            MsgBox(ex.Message & " Fehler beim Aktualisieren der Outlook Infodesk.ini!", MsgBoxStyle.Critical, Form1.OUTLOOK_INFODESK_SETUP)
            Exit Sub
        End Try

        'Outlook Infodesk kann jetzt schon über die Registry installiert werden.
        'Die restlichen Schritte müssen unter Outlook manuell durchgeführt werden.
        'Outlook Infodesk.pst unter Outlook veröffentlichen.
        Dim Outlook As Object
        Dim mapi As Object
        Dim strMessage As String
        Try
            ' Outlook is automated late-bound; AddStore attaches the copied PST to the MAPI
            ' profile without the user opening it by hand.
            Outlook = CreateObject("Outlook.Application")
            mapi = Outlook.GetNamespace("MAPI")
            mapi.AddStore(Me.TextBox1.Text & "\Outlook Infodesk.pst")
            strMessage = "Hinweis zur Exchange-Server-Installation!" & vbCrLf & vbCrLf & _
                        "Führen Sie die folgenden Schritte aus, wie im Administrator-Handbuch beschrieben (ab S.5 Schritt 6)!"
            ' Laptop installs get a plain success message; server installs get the pointer to the
            ' remaining manual Exchange steps.
            If Me.iInstall = Install.Laptop Then
                MsgBox("Die Outlook Infodesk Daten wurden erfolgreich installiert!", vbInformation, Form1.OUTLOOK_INFODESK_SETUP)
            Else
                MsgBox(strMessage, vbInformation, Form1.OUTLOOK_INFODESK_SETUP)
            End If
        Catch ex As Exception
            MsgBox("Fehler beim veröffentlichen der Outlook Infodesk.pst!!!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Form1.OUTLOOK_INFODESK_SETUP)

            ' If the automation fails, the same manual steps are spelled out, including opening
            ' the PST by hand from the target folder.
            strMessage = "Weitere Schritte" & vbCrLf & vbCrLf & _
            "- Starten Sie nun Ihr Outlook " & vbCrLf & vbCrLf & _
            "- Gehen Sie auf Datei – Öffnen – Outlook-Datendatei" & vbCrLf & vbCrLf & _
            "- Öffnen Sie nun die Outlook Infodesk.pst unter " & Me.TextBox1.Text & "\Outlook Infodesk.pst" & vbCrLf & vbCrLf & vbCrLf & _
            "Exchange-Server-Installation" & vbCrLf & vbCrLf & _
            "Führen Sie die folgenden Schritte aus, wie im Administrator-Handbuch beschrieben (ab S.5 Schritt 6)!"
            MsgBox(strMessage, vbInformation, Form1.OUTLOOK_INFODESK_SETUP)

            ' The form is disposed here, and the Application.Exit below still runs, so setup ends
            ' whether or not the PST was attached.
            Me.Dispose(True)
        End Try

        Application.Exit()
    End Sub
End Class
