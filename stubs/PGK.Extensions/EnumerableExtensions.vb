' Stand-in for the PGK.Extensions library (extension methods for strings and collections): the
' collection and comparison helpers the programs call, with the library's meaning.
Imports System.Runtime.CompilerServices

Namespace PGK.Extensions

    Public Module EnumerableExtensions

        ''' <summary>Runs action for each element, in order.</summary>
        <Extension>
        Public Sub ForEach(Of T)(source As IEnumerable(Of T), action As Action(Of T))
            For Each item As T In source
                action(item)
            Next
        End Sub

    End Module

    Public Module ComparableExtensions

        ''' <summary>True when value lies between minValue and maxValue, both included.</summary>
        <Extension>
        Public Function IsBetween(Of T As IComparable(Of T))(value As T, minValue As T, maxValue As T) As Boolean
            Return value.CompareTo(minValue) >= 0 AndAlso value.CompareTo(maxValue) <= 0
        End Function

    End Module
End Namespace
