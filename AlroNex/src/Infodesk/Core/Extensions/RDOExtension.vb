Imports System.Runtime.CompilerServices
Imports Redemption

Namespace Infodesk.Core

  ''' <summary>MAPI sessions, folders and the DASL names of the Outlook Infodesk user properties.</summary>
  Public Module RDOExtension

    ''' <summary>Outlook's property set of the user properties (PS_PUBLIC_STRINGS).</summary>
    Private Const PublicStrings As String = "http://schemas.microsoft.com/mapi/string/{00020329-0000-0000-C000-000000000046}/"

    ''' <summary>A new MAPI session, logged on when logon is set.</summary>
    Public Function CreateRDOSession(Optional logon As Boolean = True) As RDOSession
      Dim session As RDOSession = RDOLoader.CreateRDOSession()
      If logon Then session.Logon(ShowDialog:=False, NewSession:=False)
      Return session
    End Function

    ''' <summary>The DASL name of a user property, e.g. ".../{00020329-...}/VorgangZustaendig/0x0000001F".</summary>
    Public Function GetDASLProp(tagType As TagTypes, name As String) As String
      Return $"{PublicStrings}{name}/0x{CInt(tagType):X8}"
    End Function

    ''' <summary>The DASL name of a user property in quotes, as a filter (WHERE ... = '...') takes it.</summary>
    Public Function GetDASLPropFilter(name As String, tagType As TagTypes) As String
      Return """" & GetDASLProp(tagType, name) & """"
    End Function

    ''' <summary>The folder with this entry id, or Nothing when there is none (or no id).</summary>
    <Extension>
    Public Function GetFolderFromIDEx(session As RDOSession, entryID As String, Optional storeID As String = Nothing) As RDOFolder2
      If String.IsNullOrWhiteSpace(entryID) Then Return Nothing
      Try
        Return TryCast(If(String.IsNullOrEmpty(storeID), session.GetFolderFromID(entryID), session.GetFolderFromID(entryID, storeID)), RDOFolder2)
      Catch ex As Exception
        Return Nothing
      End Try
    End Function

    ''' <summary>
    ''' The folder at the path, with or without the leading "\\" (the configuration stores it without),
    ''' or Nothing when there is none.
    ''' </summary>
    <Extension>
    Public Function GetFolderFromPathEx(session As RDOSession, folderPath As String) As RDOFolder2
      If String.IsNullOrWhiteSpace(folderPath) Then Return Nothing
      Try
        Return TryCast(session.GetFolderFromPath("\\" & folderPath.TrimStart("\"c)), RDOFolder2)
      Catch ex As Exception
        Return Nothing
      End Try
    End Function

  End Module
End Namespace
