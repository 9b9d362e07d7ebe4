' Handles profile editor events: a profile change reloads profiles unless a one-shot flag or the
' save prompt stops it, and two editors store a picked folder path and selected users.
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports Infodesk.Core
Imports Infodesk.Core.Configuration.Config
Imports Infodesk.Core.Items.MasterData
Imports PGK.Extensions


Namespace AlroNex
Partial Public Class MainForm
	Inherits DevExpress.XtraEditors.XtraForm


	Private Enum UPType
		Text = 0
		YesNo = 1
		[Date] = 2
		Time = 3
		Currency = 4
		Number = 5
		[Integer] = 6

	End Enum

#Region "Profiles"

	Private Sub cboProfile_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboProfile.SelectedValueChanged
		Try
			' The flag suppresses exactly one change event and is cleared here, so the next
			' selection change prompts again.
			If flagDontAskSaveProfile Then
				flagDontAskSaveProfile = False
				Exit Sub
			End If
			' A True result from AskSaveProfile cancels the reload.
			If AskSaveProfile() Then Exit Sub

			LoadProfiles()

		Catch ex As Exception
		End Try

	End Sub

	Private Sub cmdDeletedItemsFolderPath_Click(sender As Object, e As EventArgs) Handles cmdDeletedItemsFolderPath.Click
		Try
			Dim selecteFolder As Redemption.RDOFolder = Infodesk.Core.Common.RDOSession.PickFolder()
			If selecteFolder IsNot Nothing Then
				' Every double backslash is removed, so a path such as \\Mailbox\Inbox becomes
				' Mailbox\Inbox.
				txtDeletedItemsFolderPath.Text = selecteFolder.GetFolderPath().Replace("\\", "")
			End If
		Catch ex As Exception

		End Try
	End Sub

#End Region


#Region "Special_Editors"

	Private Sub RunAutomaticUserCheckedComboBoxEdit_EditValueChanged(sender As Object, e As EventArgs) Handles RunAutomaticUserCheckedComboBoxEdit.EditValueChanged
		Try
			' Checked items arrive joined as "A; B", and the profile stores them as "A;B".
			currentProfile.RunAutomaticUser = RunAutomaticUserCheckedComboBoxEdit.Text.Replace("; ", ";")
			RunAutomaticUserCheckedComboBoxEdit.ToolTip = RunAutomaticUserCheckedComboBoxEdit.Text

		Catch ex As Exception
		End Try
	End Sub

#End Region



End Class
End Namespace
