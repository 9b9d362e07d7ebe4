' Handles the setup form's controls: picking the database file and document folders, previewing
' the time stamp, and keeping the document path preview in step with the index fields. The path is
' rebuilt in one place, the Feldbezeichner text handler, which the index checkbox and root folder
' handlers call directly. These handlers return early while the default instance reports
' IsInitialize, so filling in stored values does not trigger rebuilds. The remaining checkbox
' handlers only enable or disable the controls that depend on them.
Option Strict Off
Option Explicit On
Namespace OISetup
Partial Friend Class frm_setup
	Inherits System.Windows.Forms.Form
	
	Public Shared Property DefInstance() As frm_setup
		Get
			' A new form is created only when none exists or the previous one was disposed; the
			' flag is true only while that constructor runs.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frm_setup
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frm_setup)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub Check_index_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check_index.CheckStateChanged
		If DefInstance.IsInitialize Then Exit Sub
		Dim index As Short = Check_index.GetIndex(eventSender)
		
        If Check_index(index).CheckState = System.Windows.Forms.CheckState.Checked Then
            txt_FeldbezeichnerVorgang(index).Enabled = True
            txt_FeldbezeichnerVorgang(index).BackColor = System.Drawing.Color.White
            ' An empty field adds no folder, so the path is rebuilt only when the enabled field
            ' has text.
            If txt_FeldbezeichnerVorgang(index).Text <> "" Then
                txt_FeldbezeichnerVorgang_TextChanged(txt_FeldbezeichnerVorgang.Item(index), New System.EventArgs())
            End If
        End If
		
        If Check_index(index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
            txt_FeldbezeichnerVorgang(index).Enabled = False
            txt_FeldbezeichnerVorgang(index).BackColor = System.Drawing.SystemColors.GrayText
            ' Unchecking always rebuilds the path so that this field's folder drops out of it.
            txt_FeldbezeichnerVorgang_TextChanged(txt_FeldbezeichnerVorgang.Item(index), New System.EventArgs())
        End If
	End Sub
	
    Private Sub cmd_stammdaten_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_stammdaten.Click
        ' Errors from the dialog are ignored, and the text box is changed only when the user
        ' confirms a file.
        On Error Resume Next
        Dim tmp As System.Windows.Forms.DialogResult
        With OpenFileDialog1
            .Title = "Outlook Infodesk Stammdaten.mdb"
            .Filter = "Access *.mdb|*.mdb|Alle Dateien *.*|*.*"
            .FilterIndex = 1
            tmp = .ShowDialog
            If tmp = System.Windows.Forms.DialogResult.OK Then
                txt_ConnectionString.Text = .FileName
            End If
        End With
	End Sub
	
	Private Sub cmd_stempelVorschau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_stempelVorschau.Click
		Call StempelErzeugen()
	End Sub
	
    Private Sub cmd_vorlagen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_vorlagen.Click
        ' Both folder buttons share FolderBrowserDialog1, so the description is set again on each
        ' click.
        With FolderBrowserDialog1
            .Description = "Hier wird der Pfad der von Outlook Infodesk benutzten Dokumentenvorlagen festgelegt, z.B. 'C:\OutlookInfodesk\Vorlagen'"
            .ShowNewFolderButton = False
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                txt_TemplatePath.Text = .SelectedPath
            End If
        End With
	End Sub
	
    Private Sub cmd_dokumente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_dokumente.Click
        With FolderBrowserDialog1
            .Description = "Hier wird der Pfad der in Outlook Infodesk erzeugten Dokumente festgelegt, z.B. 'C:\OutlookInfodesk\Dokumente'"
            .ShowNewFolderButton = False
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Setting this text fires txt_Root_Dokumente_TextChanged, which refreshes the path
                ' preview.
                txt_Root_Dokumente.Text = .SelectedPath
            End If
        End With
    End Sub
	
	Private Sub StempelErzeugen()
		
		On Error Resume Next
		Err.Clear()
		If txt_StempelDesign.Text = "" Then Exit Sub
		
		Dim tmpstempel As String
		Dim EndeEintrag As Boolean
		Dim KurzForm As Boolean
		Dim StempelDesign As String
		Dim StempelZeit As String
		
		tmpstempel = ""
		' CheckState converts to True for Checked and Indeterminate and to False for Unchecked.
		EndeEintrag = Check_EndeEintrag.CheckState
		KurzForm = Check_KurzForm.CheckState
		StempelDesign = txt_StempelDesign.Text
		' Drops the last three characters of the general date-time text, which removes the seconds
		' when the time ends in ":ss".
		StempelZeit = Microsoft.VisualBasic.Left(FormatDateTime(Now, DateFormat.GeneralDate), Len(FormatDateTime(Now, DateFormat.GeneralDate)) - 3)
		
		' CChar takes only the first character of the design text, repeated 12 times on each side
		' of the header.
		tmpstempel = New String(CChar(StempelDesign), 12) & " Anfang des Eintrags: " & StempelZeit & " Benutzername " & New String(CChar(StempelDesign), 12)
		
		If Not EndeEintrag And Not KurzForm Then
			' The closing rule repeats the design character once per character of the header, so
			' it is exactly as wide.
			tmpstempel = tmpstempel & vbCrLf & " Eintragung " & vbCrLf & New String(CChar(StempelDesign), Len(tmpstempel)) & vbCrLf
		End If
		
		If EndeEintrag And Not KurzForm Then
			' "Ende" is two characters shorter than "Anfang", so two extra design characters make
			' the end line as wide as the header.
			tmpstempel = tmpstempel & vbCrLf & " Eintragung " & vbCrLf & Replace(tmpstempel, "Anfang", "Ende") & New String(CChar(StempelDesign), 2) & vbCrLf
		End If
		
		If KurzForm Then
			' The short form replaces anything built above, whatever the end-entry setting.
			tmpstempel = StempelZeit & " BenutzerKürzel:  Eintragung " & vbCrLf
		End If
		
		MsgBox(tmpstempel, MsgBoxStyle.OkOnly, "Outlook AlroNex - Stempel Vorschau")
		
	End Sub
	
    Private Sub cmd_adrOrdner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_adrOrdner.Click
        ' Each of these three buttons passes a different title to LoadTreeView on the shared
        ' folder tree form.
        frm_folderTree.DefInstance.LoadTreeView("Outlook Infodesk Adressen")
    End Sub

    Private Sub cmd_vorgOrdner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_vorgOrdner.Click
        frm_folderTree.DefInstance.LoadTreeView("Outlook Infodesk Vorgänge")
    End Sub

    Private Sub cmd_terminOrdner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_terminOrdner.Click
        frm_folderTree.DefInstance.LoadTreeView("Outlook Infodesk Termine")
    End Sub

    Private Sub txt_FeldbezeichnerVorgang_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_FeldbezeichnerVorgang.TextChanged
        If DefInstance.IsInitialize Then Exit Sub

        Dim indexFB As Short = txt_FeldbezeichnerVorgang.GetIndex(eventSender)
        Dim i As Short

        ' The result is kept in dokuPfad as well as shown in the label.
        dokuPfad = txt_Root_Dokumente.Text & "\"

        ' Only boxes 1 to 6 are read, and only when checked and not empty. With root "C:\Docs",
        ' box 2 "Kunde" and box 5 "Jahr", the path becomes "C:\Docs\Kunde\Jahr\".
        For i = 1 To 6 Step 1
            If Check_index(i).CheckState = System.Windows.Forms.CheckState.Checked And txt_FeldbezeichnerVorgang(i).Text <> "" Then
                dokuPfad = dokuPfad & txt_FeldbezeichnerVorgang(i).Text & "\"
            End If
        Next i

        lbl_dokuPfad.Text = dokuPfad & "DokuName_Firma_Name_Datum_Uhrzeit.doc bzw. xls"
    End Sub

    Private Sub txt_Root_Dokumente_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_Root_Dokumente.TextChanged
        If DefInstance.IsInitialize Then Exit Sub

        ' The handler rebuilds the path from every box, so the sender passed here does not change
        ' the result.
        txt_FeldbezeichnerVorgang_TextChanged(txt_FeldbezeichnerVorgang.Item(0), New System.EventArgs())
    End Sub
	
    Private Sub Check_IndexistFirmenname_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_IndexistFirmenname.CheckStateChanged
        If Check_IndexistFirmenname.CheckState = System.Windows.Forms.CheckState.Checked Then
            numUDIndexistFirmenname.Enabled = True
            numUDIndexistFirmenname.BackColor = System.Drawing.Color.White
        End If

        ' An Indeterminate state matches neither test and leaves the numeric field as it was.
        If Check_IndexistFirmenname.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            numUDIndexistFirmenname.Enabled = False
            numUDIndexistFirmenname.BackColor = System.Drawing.SystemColors.GrayText
        End If
    End Sub

    Private Sub Check_Timer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Timer.CheckedChanged
        If Check_Timer.Checked = True Then
            Check_TimerAuto.Enabled = True
        End If

        If Check_Timer.Checked = False Then
            ' Disabling Check_TimerAuto keeps its checked state unchanged.
            Check_TimerAuto.Enabled = False
        End If
    End Sub

End Class
End Namespace
