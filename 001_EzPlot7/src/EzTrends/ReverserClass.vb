Imports System.Collections

Namespace EzTrends
    ''' <summary>
    ''' Sorts an array in decreasing order: Array.Sort(arr, New ReverserClass).
    ''' </summary>
    Public Class ReverserClass
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return Comparer.Default.Compare(y, x)
        End Function
    End Class
End Namespace
