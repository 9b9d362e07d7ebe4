Imports System.Runtime.CompilerServices

Namespace Infodesk.Core

  ''' <summary>Checks on any object.</summary>
  Public Module ObjectExtension

    <Extension>
    Public Function IsNull(obj As Object) As Boolean
      Return obj Is Nothing
    End Function

    <Extension>
    Public Function IsNotNull(obj As Object) As Boolean
      Return obj IsNot Nothing
    End Function

    ''' <summary>
    ''' Throws ArgumentNullException when obj is Nothing and ArgumentException when it is an empty
    ''' string or collection, each with message and the name of the checked parameter.
    ''' </summary>
    <Extension>
    Public Sub ExceptionIfNullOrEmpty(obj As Object, message As String, paramName As String)
      If obj Is Nothing Then Throw New ArgumentNullException(paramName, message)
      If (TypeOf obj Is String AndAlso CStr(obj) = "") OrElse (TypeOf obj Is ICollection AndAlso DirectCast(obj, ICollection).Count = 0) Then
        Throw New ArgumentException(message, paramName)
      End If
    End Sub

  End Module
End Namespace
