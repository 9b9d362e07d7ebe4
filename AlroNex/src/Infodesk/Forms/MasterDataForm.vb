Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports Infodesk.Core
Imports Infodesk.Core.Items

Namespace Infodesk.Forms
  ''' <summary>
  ''' Edits the master data that the configuration names (MasterDataPath): the users with their
  ''' rights, the workings, the subjects and the value lists of the six indexes and the eight address
  ''' fields, one tab each. Speichern writes them to that file (a missing file is made) and loads
  ''' them as Common.MDB; rows without a name are dropped.
  ''' </summary>
  Public Class MasterDataForm
    Inherits XtraForm

    ''' <summary>The value lists of MasterData, in the order of the tabs after the users.</summary>
    Private Shared ReadOnly ListNames As String() = {"Workings", "Subjects", "Index1", "Index2", "Index3", "Index4", "Index5", "Index6",
                                                     "AdrField1", "AdrField2", "AdrField3", "AdrField4", "AdrField5", "AdrField6", "AdrField7", "AdrField8"}
    Private Shared ReadOnly Serializer As New XmlSerializer(GetType(MasterData))

    Private ReadOnly tabs As New XtraTabControl With {.Dock = DockStyle.Fill, .Multiline = True}
    Private ReadOnly grids As New List(Of DataGridView)
    Private ReadOnly cmdSave As New SimpleButton With {.Text = "Speichern", .Width = 100}
    Private ReadOnly cmdClose As New SimpleButton With {.Text = "Schließen", .Width = 100, .DialogResult = DialogResult.Cancel}

    Private masterDataPath As String
    ''' <summary>The data the grids edit: loaded by this form, not Common.MDB.</summary>
    Private data As MasterData
    ''' <summary>The cleaned data as last loaded or saved, to see whether anything changed.</summary>
    Private savedXml As String

    Public Sub New()
      Text = "Stammdaten"
      Size = New Size(640, 480)
      MinimumSize = New Size(420, 300)
      StartPosition = FormStartPosition.CenterParent
      ShowInTaskbar = False
      Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 38, .Padding = New Padding(4)}
      buttons.Controls.AddRange({cmdClose, cmdSave})
      Controls.Add(tabs)
      Controls.Add(buttons)
      AddHandler cmdSave.Click, Sub() If SaveData() Then DialogResult = DialogResult.OK
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
      MyBase.OnLoad(e)
      Try
        masterDataPath = If(Common.OIConfig?.MasterDataPath, "").Trim()
        If masterDataPath = "" Then
          Common.ShowMsgBox(Me, "In der Konfiguration ist keine Stammdaten-Datei (MasterData.xml) angegeben.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          BeginInvoke(New MethodInvoker(AddressOf Close))
          Return
        End If
        data = If(File.Exists(masterDataPath), MasterData.LoadMasterData(masterDataPath), New MasterData)
        Text = $"Stammdaten - {masterDataPath}"

        AddPage("Benutzer", data.Users,
                New DataGridViewTextBoxColumn With {.DataPropertyName = "Name", .HeaderText = "Benutzer", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill},
                CheckColumn("AdminModus", "Administrator"), CheckColumn("Inactiv", "Inaktiv"), CheckColumn("DummyUser", "Dummy-Benutzer"))
        For Each listName In ListNames
          AddPage(ListTitle(listName), DirectCast(data.GetPropertyValue(listName), List(Of MasterData.Entry)),
                  New DataGridViewTextBoxColumn With {.DataPropertyName = "Name", .HeaderText = "Wert", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        Next
        savedXml = ToXml(Cleaned())
      Catch ex As Exception
        data = Nothing
        Common.ShowError(ex, True, $"Die Stammdaten konnten nicht geladen werden:{vbNewLine}{masterDataPath}")
        BeginInvoke(New MethodInvoker(AddressOf Close))
      End Try
    End Sub

    ''' <summary>Unsaved changes are offered for saving before the form closes.</summary>
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
      If data IsNot Nothing AndAlso DialogResult <> DialogResult.OK Then
        CommitEdits()
        If ToXml(Cleaned()) <> savedXml Then
          Select Case Common.ShowMsgBox(Me, "Die Stammdaten wurden geändert. Sollen die Änderungen gespeichert werden?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case DialogResult.Yes : e.Cancel = Not SaveData()
            Case DialogResult.Cancel : e.Cancel = True
          End Select
        End If
      End If
      MyBase.OnFormClosing(e)
    End Sub

    ''' <summary>A tab with a grid over list: rows can be edited, added and deleted.</summary>
    Private Sub AddPage(Of T)(title As String, list As List(Of T), ParamArray columns As DataGridViewColumn())
      list.RemoveAll(Function(x) x Is Nothing)
      Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = True, .AllowUserToDeleteRows = True,
                                         .RowHeadersWidth = 24, .BackgroundColor = SystemColors.Window}
      grid.Columns.AddRange(columns)
      grid.DataSource = New BindingList(Of T)(list)
      Dim page As New XtraTabPage With {.Text = title}
      page.Controls.Add(grid)
      tabs.TabPages.Add(page)
      grids.Add(grid)
    End Sub

    Private Shared Function CheckColumn(prop As String, header As String) As DataGridViewColumn
      Return New DataGridViewCheckBoxColumn With {.DataPropertyName = prop, .HeaderText = header, .Width = 110}
    End Function

    ''' <summary>"Index 2 (Projekt)", "Adressfeld 5 (Branche)": the number with the configured label.</summary>
    Private Shared Function ListTitle(name As String) As String
      Dim cfg = Common.OIConfig
      If name = "Workings" Then Return "Tätigkeiten"
      If name = "Subjects" Then Return "Betreffe"
      Dim isIndex As Boolean = name.StartsWith("Index")
      Dim nr As Integer = CInt(name.Substring(If(isIndex, 5, 8)))
      Dim label As String = If(isIndex, cfg?.Documents?.Index?.ElementAtOrDefault(nr - 1)?.Name, cfg?.AdrFeld?.AdrFeldBez?.ElementAtOrDefault(nr - 1)?.Name)
      Return If(isIndex, "Index ", "Adressfeld ") & nr & If(String.IsNullOrWhiteSpace(label), "", $" ({label.Trim()})")
    End Function

    ''' <summary>Takes the value being typed and the row being added into the lists.</summary>
    Private Sub CommitEdits()
      For Each grid In grids
        grid.EndEdit()
        TryCast(grid.BindingContext?(grid.DataSource), CurrencyManager)?.EndCurrentEdit()
      Next
    End Sub

    ''' <summary>Writes the cleaned data to the file and loads them as Common.MDB. False (after the message) on failure.</summary>
    Private Function SaveData() As Boolean
      Try
        CommitEdits()
        Dim result As MasterData = Cleaned()
        Dim folder As String = Path.GetDirectoryName(masterDataPath)
        If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)
        result.Save(masterDataPath)
        Common.GetCurrentMDB(masterDataPath)
        savedXml = ToXml(result)
        Return True
      Catch ex As Exception
        Common.ShowError(ex, True, $"Die Stammdaten konnten nicht gespeichert werden:{vbNewLine}{masterDataPath}")
        Return False
      End Try
    End Function

    ''' <summary>A copy of the edited data with names trimmed and rows without a name left out.</summary>
    Private Function Cleaned() As MasterData
      Dim copy As MasterData
      Using reader As New StringReader(ToXml(data))
        copy = DirectCast(Serializer.Deserialize(reader), MasterData)
      End Using
      copy.Users.RemoveAll(Function(u) u Is Nothing OrElse String.IsNullOrWhiteSpace(u.Name))
      copy.Users.ForEach(Sub(u) u.Name = u.Name.Trim())
      For Each listName In ListNames
        Dim list = DirectCast(copy.GetPropertyValue(listName), List(Of MasterData.Entry))
        list.RemoveAll(Function(x) x Is Nothing OrElse String.IsNullOrWhiteSpace(x.Name))
        list.ForEach(Sub(x) x.Name = x.Name.Trim())
      Next
      Return copy
    End Function

    Private Shared Function ToXml(md As MasterData) As String
      Using writer As New StringWriter
        Serializer.Serialize(writer, md)
        Return writer.ToString()
      End Using
    End Function

  End Class
End Namespace
