Imports Infodesk.Core.Configuration

Namespace Infodesk.Core.Documents
  ''' <summary>
  ''' The parts a document's file name is made of, read from the positions in
  ''' Config.DocumentConfig.DocNameConfig (0 = the part is not used).
  ''' </summary>
  Public Class FileNameOptions

    Public Enum NameParts
      Firma
      Datum
      Index1
      Index2
      Index3
      Index4
      Index5
      Index6
      Nachname
      Betreff
      Vorlage
      SubjectDocument
      OITaskID
      EntryDate
    End Enum

    Public Class FileNamePart
      Public Property Name As NameParts
      ''' <summary>Place in the file name, from 1; 0 = not used.</summary>
      Public Property Position As Integer
      Public Property Caption As String
    End Class

    Private ReadOnly parts As List(Of FileNamePart)

    Public Sub New(docNameConfig As Config.DocumentConfig.DocNameConfig)
      Dim c = If(docNameConfig, New Config.DocumentConfig.DocNameConfig)
      parts = New List(Of FileNamePart) From {
        Part(NameParts.Firma, c.Firma, "Firma"),
        Part(NameParts.Datum, c.Datum, "Datum"),
        Part(NameParts.Index1, c.Index1, "Index1"),
        Part(NameParts.Index2, c.Index2, "Index2"),
        Part(NameParts.Index3, c.Index3, "Index3"),
        Part(NameParts.Index4, c.Index4, "Index4"),
        Part(NameParts.Index5, c.Index5, "Index5"),
        Part(NameParts.Index6, c.Index6, "Index6"),
        Part(NameParts.Nachname, c.Lastname, "Nachname"),
        Part(NameParts.Betreff, c.Subject, "Betreff"),
        Part(NameParts.Vorlage, c.Vorlage, "Vorlage"),
        Part(NameParts.SubjectDocument, c.SubjectDocument, "Betreff des Dokuments"),
        Part(NameParts.OITaskID, c.OITaskID, "Vorgangs-ID"),
        Part(NameParts.EntryDate, c.EntryDate, "Eingangsdatum")}
    End Sub

    Private Shared Function Part(name As NameParts, position As Integer, caption As String) As FileNamePart
      Return New FileNamePart With {.Name = name, .Position = position, .Caption = caption}
    End Function

    ''' <summary>
    ''' The used parts by their position first, then the unused parts (position 0 or less) in the
    ''' order of NameParts.
    ''' </summary>
    Public Function GetFileNamePartsSorted() As List(Of FileNamePart)
      Return parts.Where(Function(p) p.Position > 0).OrderBy(Function(p) p.Position).
        Concat(parts.Where(Function(p) p.Position <= 0)).ToList()
    End Function

  End Class
End Namespace
