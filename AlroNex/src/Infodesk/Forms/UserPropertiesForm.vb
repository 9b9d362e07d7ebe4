Imports DevExpress.XtraEditors
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace Infodesk.Forms
  ''' <summary>
  ''' The preview of the user-defined variables: one editor per variable, of the kind its type
  ''' asks for (text, multi-line text or a combo of its values, yes/no, date, time, number).
  ''' </summary>
  Public Class UserPropertiesForm
    Inherits XtraForm

    ''' <summary>
    ''' Each row adds a label and an editor on one line; y moves down by the editor's height plus 8,
    ''' so a taller MemoEdit pushes the following rows further down.
    ''' </summary>
    Public Sub New(table As AlroNex.dsUserProperties.UserPropertyDataTable)
      Text = "Vorschau benutzerdefinierte Variablen"
      StartPosition = FormStartPosition.CenterParent
      Dim panel As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
      Dim y = 10
      For Each row As AlroNex.dsUserProperties.UserPropertyRow In table.Rows
        ' Without a caption, the label shows the name without its first two characters, so a name
        ' shorter than two characters throws here.
        panel.Controls.Add(New LabelControl With {.Text = If(row.IsCaptionNull OrElse row.Caption = "", row.Name.Substring(2), row.Caption), .Location = New Point(10, y + 3), .AutoSize = True})
        Dim editor = CreateEditor(row)
        editor.Name = row.Name
        editor.Location = New Point(160, y)
        editor.Width = 260
        panel.Controls.Add(editor)
        y += editor.Height + 8
      Next
      Dim ok As New SimpleButton With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
      Controls.Add(panel)
      Controls.Add(ok)
      AcceptButton = ok
      ' The 40 leaves room for the OK button; the height is capped at 600 and the panel scrolls
      ' beyond that, e.g. a y of 700 gives 600.
      ClientSize = New Size(440, Math.Min(y + 40, 600))
    End Sub

    Private Shared Function CreateEditor(row As AlroNex.dsUserProperties.UserPropertyRow) As Control
      Select Case CType(row.Type, Outlook.OlUserPropertyType)
        Case Outlook.OlUserPropertyType.olYesNo
          Return New CheckEdit
        Case Outlook.OlUserPropertyType.olDateTime
          ' Only a Format of 16 gets a time editor; any other format gets a date editor.
          If row.Format = 16 Then Return New TimeEdit
          Return New DateEdit
        Case Outlook.OlUserPropertyType.olInteger
          Return New SpinEdit
        Case Outlook.OlUserPropertyType.olNumber, Outlook.OlUserPropertyType.olCurrency
          Return New SpinEdit With {.DecimalPlaces = 2}
        Case Else
          ' Values are split on semicolons, so "a;b" gives two items; combo values take precedence
          ' over Multiline.
          If Not row.IsCBOValuesNull AndAlso row.CBOValues <> "" Then
            Dim combo As New ComboBoxEdit
            combo.Properties.Items.AddRange(row.CBOValues.Split(";"c))
            Return combo
          End If
          If row.Multiline Then Return New MemoEdit With {.Height = 60}
          Return New TextEdit
      End Select
    End Function
  End Class
End Namespace
