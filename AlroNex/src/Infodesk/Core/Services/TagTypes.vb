Namespace Infodesk.Core

  ''' <summary>The MAPI type of a property in a DASL name (its PT_ tag).</summary>
  Public Enum TagTypes
    [String] = &H1F
  End Enum
End Namespace
