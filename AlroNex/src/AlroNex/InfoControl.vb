' A user control that collects inquiry contact details, checks the required fields, turns them
' into a plain-text mail body and hands it to the host through the SendEmail event. Loading the
' control sets the validation rules and the earliest date that can be chosen. The send button and
' OnSendEmail both run ValidateText, which raises the event only after validation passes.
' IsTextNull lets the host check whether the main inputs are still empty.
Imports Infodesk.Core

Namespace AlroNex
Public Class InfoControl

    Public Event SendEmail(ByVal sender As Object, ByVal e As SendEmailEventArgs)
    Public Event ShowCalender(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' AppointmentStart is only filled when a date was chosen; otherwise SendAsAppointment stays
    ''' False and AppointmentStart keeps the default Date value.
    ''' </summary>
    Public Class SendEmailEventArgs
        Inherits EventArgs

        Property MailText As String
        Property SendAsAppointment As Boolean
        Property AppointmentStart As Date
    End Class


    Property BtnAnfrageVisible As Boolean
        Get
            Return cmdSend.Visible
        End Get
        Set(value As Boolean)
            cmdSend.Visible = value
        End Set
    End Property

    Property TextLabel As String
        Get
            Return LabelControl1.Text
        End Get
        Set(value As String)
            LabelControl1.Text = value
        End Set
    End Property

    Private Sub cmdSend_Click(sender As Object, e As System.EventArgs) Handles cmdSend.Click
        ValidateText()
    End Sub

    ''' <summary>
    ''' Four editors are required: title, last name, phone and found-via. First name, company and
    ''' notes have no rule, so they may be empty in the mail. The German error texts appear next to
    ''' the editor that fails.
    ''' </summary>
    Private Sub InitValidationRules()

        Dim validationRule1 As New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        validationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        validationRule1.ErrorText = "Bitte geben Sie die Anrede ein!"
        DxValidationProvider1.SetValidationRule(TitleComboBoxEdit, validationRule1)


        Dim validationRule9 As New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        validationRule9.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        validationRule9.ErrorText = "Bitte geben Sie Ihren Nachnamene ein!"
        DxValidationProvider1.SetValidationRule(LastNameTextEdit, validationRule9)

        Dim validationRule11 As New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        validationRule11.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        validationRule11.ErrorText = "Bitte geben Sie Ihre Telefonnummer ein!"
        DxValidationProvider1.SetValidationRule(TelefonTextEdit, validationRule11)

        Dim validationRule13 As New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        validationRule13.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        validationRule13.ErrorText = "Bitte geben Sie ein, wie Sie uns gefunden haben!"
        DxValidationProvider1.SetValidationRule(ComboBoxEditFoundVia, validationRule13)

    End Sub


    Private Sub InfoControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        InitValidationRules()

        ' The minimum is computed once, at load, as tomorrow. Today and earlier days cannot be
        ' picked, but a control left open past midnight keeps the old minimum.
        DateEdit1.Properties.MinValue = Today.AddDays(1)

    End Sub

    ''' <summary>
    ''' Returns True only when all five inputs are empty. First name, company, notes and the
    ''' found-via box are not checked. Because VB's And does not short-circuit, every comparison is
    ''' evaluated.
    ''' </summary>
    Public Function IsTextNull() As Boolean
        If LastNameTextEdit.Text = "" And
            TitleComboBoxEdit.Text = "" And
            TelefonTextEdit.Text = "" And
            DateEdit1.EditValue = Nothing And
            chkNewsletter.Checked = False Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True only after SendEmail has been raised. It returns False when validation fails,
    ''' or when an exception occurs; in that case the message is shown and saved before returning.
    ''' </summary>
    Public Function ValidateText() As Boolean

        Try

            If DxValidationProvider1.Validate() Then

                Dim BodyText As String
                BodyText = vbCrLf
                ' Notes come first, under their own heading line and followed by blank lines. For
                ' example, the note "Hallo" produces a CRLF, then "Bemerkungen: ", CRLF, "Hallo"
                ' and three CRLFs.
                If NotizMemoEdit.Text <> "" Then BodyText = BodyText & String.Format("Bemerkungen: {0}{1}{0}{0}{0}", vbCrLf, NotizMemoEdit.Text)


                BodyText = BodyText & String.Format("Anrede: {0}{1}", TitleComboBoxEdit.Text, vbCrLf)
                BodyText = BodyText & String.Format("Vorname: {0}{1}", FirstNameTextEdit.Text, vbCrLf)
                BodyText = BodyText & String.Format("Nachname: {0}{1}", LastNameTextEdit.Text, vbCrLf)
                BodyText = BodyText & String.Format("Firma: {0}{1}", CompanyNameTextEdit.Text, vbCrLf)
                BodyText = BodyText & String.Format("Telefon: {0}{1}", TelefonTextEdit.Text, vbCrLf)
                ' The found-via value is written in its short form rather than the full item text
                ' shown in the box.
                BodyText = BodyText & String.Format("GefundenÜber: {0}{1}", GetFoundViaString, vbCrLf)
                If chkNewsletter.Checked = True Then
                    BodyText = BodyText & String.Format("Newsletter: E-Mail Newsletter{0}", vbCrLf)
                Else
                    BodyText = BodyText & String.Format("Newsletter: kein Newsletter{0}", vbCrLf)
                End If

                Dim EventArgs As New SendEmailEventArgs


                EventArgs.MailText = BodyText

                ' The appointment start is the chosen day plus only the hour and minute from
                ' TimeEdit1; seconds are dropped. For example, a time of 14:37:52 gives 14:37:00
                ' on the selected day.
                If DateEdit1.EditValue IsNot Nothing Then
                    EventArgs.SendAsAppointment = True
                    Dim StartTime As Date = TimeEdit1.EditValue
                    EventArgs.AppointmentStart = CDate(DateEdit1.EditValue).Add(New TimeSpan(StartTime.Hour, StartTime.Minute, 0))
                End If


                ' The handlers run before True is returned, so an exception thrown inside a
                ' handler makes the method return False.
                RaiseEvent SendEmail(Me, EventArgs)
                Return True
            End If

        Catch ex As Exception
            ex.Message.ShowMsgBox()
            ex.Save("")
            Return False
        End Try


        Return False

    End Function

    ''' <summary>
    ''' Maps the combo box's fixed item texts to short labels. Any other text, such as typed input,
    ''' is returned unchanged.
    ''' </summary>
    Private Function GetFoundViaString() As String
        Select Case ComboBoxEditFoundVia.Text
            Case "Suchmaschine (Google, Bing, ...)" : Return "Suchmaschine"
            Case "Softwareportal (Heise, Chip, PinPoint, ...)" : Return "Softwareportal"
            Case "Sonstige Internetseite" : Return "Sonstige"
            Case "Weiterempfehlung" : Return "Empfehlung"
            Case "Messeauftritt Nordwind Werkstatt" : Return "Messe"
            Case "Ich möchte keine Angabe dazu machen" : Return "keine Angabe"

        End Select
        Return ComboBoxEditFoundVia.Text
    End Function

    ''' <summary>
    ''' Lets the host start the same validate-and-send path that the send button uses.
    ''' </summary>
    Function OnSendEmail() As Boolean
        Return ValidateText()
    End Function

End Class
End Namespace
