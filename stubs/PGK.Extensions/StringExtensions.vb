' Stand-in for the PGK.Extensions library (extension methods for strings and collections): the
' string helpers the programs call, with the library's meaning.
Imports System.Runtime.CompilerServices

Namespace PGK.Extensions

    Public Module StringExtensions

        ''' <summary>True for Nothing or "".</summary>
        <Extension>
        Public Function IsEmpty(value As String) As Boolean
            Return String.IsNullOrEmpty(value)
        End Function

        <Extension>
        Public Function IsNotEmpty(value As String) As Boolean
            Return Not String.IsNullOrEmpty(value)
        End Function

        ''' <summary>True for Nothing, "" or only white space.</summary>
        <Extension>
        Public Function IsEmptyOrWhiteSpace(value As String) As Boolean
            Return String.IsNullOrWhiteSpace(value)
        End Function

        <Extension>
        Public Function IsNotEmptyOrWhiteSpace(value As String) As Boolean
            Return Not String.IsNullOrWhiteSpace(value)
        End Function

        ''' <summary>The value, or defaultValue when the value is Nothing or "".</summary>
        <Extension>
        Public Function IfEmpty(value As String, defaultValue As String) As String
            Return If(String.IsNullOrEmpty(value), defaultValue, value)
        End Function

        ''' <summary>String.Format with the value as format.</summary>
        <Extension>
        Public Function FormatWith(value As String, ParamArray parameters As Object()) As String
            Return String.Format(value, parameters)
        End Function

        ''' <summary>The value with suffix appended unless it already ends with it (Nothing stays Nothing).</summary>
        <Extension>
        Public Function EnsureEndsWith(value As String, suffix As String) As String
            If value Is Nothing OrElse value.EndsWith(suffix, StringComparison.Ordinal) Then Return value
            Return value & suffix
        End Function

        ''' <summary>Equal apart from upper and lower case.</summary>
        <Extension>
        Public Function EquivalentTo(value As String, other As String) As Boolean
            Return String.Equals(value, other, StringComparison.OrdinalIgnoreCase)
        End Function

    End Module
End Namespace
