Imports DevExpress.XtraEditors
Imports Infodesk.Core

Namespace Infodesk.Forms
  ''' <summary>
  ''' Shows a LicenceInfo on the licence tab: name, code, whether the licence check accepted it,
  ''' the licensed users and the month it runs to, and a hint text below.
  ''' </summary>
  Public Class LicenceInfoControl
    Inherits XtraUserControl

    Private ReadOnly lblName As New LabelControl
    Private ReadOnly lblCode As New LabelControl
    Private ReadOnly lblStatus As New LabelControl
    Private ReadOnly lblUser As New LabelControl
    Private ReadOnly lblValidTo As New LabelControl
    Private ReadOnly lblText As New LabelControl

    Public Sub New()
      Dim y = 0
      For Each lbl In {lblName, lblCode, lblStatus, lblUser, lblValidTo, lblText}
        lbl.Location = New Point(0, y)
        lbl.AutoSize = True
        Controls.Add(lbl)
        y += 20
      Next
      Size = New Size(400, y)
      SetLicenceInfo(New LicenceInfo)
    End Sub

    Public Sub SetLicenceInfo(info As LicenceInfo)
      lblName.Text = "Lizenzname: " & info.LizenzName
      lblCode.Text = "Lizenzcode: " & info.LizenzCode
      lblStatus.Text = "Status: " & If(info.IsValid, "gültig", "keine gültige Lizenz")
      lblUser.Text = "Lizenzierte Benutzer: " & If(info.IsValid, info.LizenzUser.ToString(), "-")
      lblValidTo.Text = "Gültig bis: " & If(info.IsValid, $"{info.LizenzMonat}/{info.LizenzJahr}", "-")
      lblText.Text = ""
    End Sub

    Public Sub SetLicenceInfoText(text As String)
      lblText.Text = text
    End Sub
  End Class
End Namespace
