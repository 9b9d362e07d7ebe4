' Stand-in for OLXScript's registry component (Registry / RegistryClass), which is not to be had here.
' Open selects one key of HKEY_LOCAL_MACHINE (or HKEY_CURRENT_USER) through Microsoft.Win32.Registry,
' for reading or for writing; QueryStringValue and SetStringValue work on that key until Close.
Public Enum RegSysParents
    ROOT_HKCU = 1
    ROOT_HKLM = 2
End Enum

Public Enum RegSysAccessModes
    KEY_READ = 1
    KEY_WRITE = 2
End Enum

Public Enum TriStateBoolean
    triTrue = -1
    triFalse = 0
End Enum

Public Class RegistryClass
    Private key As Microsoft.Win32.RegistryKey

    ''' <summary>Opens the key under the given root, read-only for KEY_READ. False when it is missing.</summary>
    Public Function Open(ByVal keyPath As String, ByVal parent As RegSysParents, ByVal access As RegSysAccessModes) As Boolean
        Return Open(keyPath, If(parent = RegSysParents.ROOT_HKLM, TriStateBoolean.triTrue, TriStateBoolean.triFalse),
                    If(access = RegSysAccessModes.KEY_READ, TriStateBoolean.triTrue, TriStateBoolean.triFalse))
    End Function

    ''' <summary>Opens the key under HKLM (localMachine) or HKCU, read-only when readOnly is triTrue.</summary>
    Public Function Open(ByVal keyPath As String, ByVal localMachine As TriStateBoolean, ByVal [readOnly] As TriStateBoolean) As Boolean
        Close()
        Dim root = If(localMachine = TriStateBoolean.triTrue, Microsoft.Win32.Registry.LocalMachine, Microsoft.Win32.Registry.CurrentUser)
        key = root.OpenSubKey(keyPath, [readOnly] = TriStateBoolean.triFalse)
        Return key IsNot Nothing
    End Function

    Public Function QueryStringValue(ByVal name As String) As String
        Return CStr(If(key.GetValue(name), ""))
    End Function

    Public Sub SetStringValue(ByVal value As String, ByVal name As String)
        key.SetValue(name, value)
    End Sub

    Public Sub Close()
        If key IsNot Nothing Then key.Close()
        key = Nothing
    End Sub
End Class

Public Class Registry
    Inherits RegistryClass
End Class
