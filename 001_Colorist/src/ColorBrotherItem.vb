''' <summary>
''' Holds a named color with its nearness score, and sorts such items by that score in ascending
''' order, so the smallest value comes first.
''' </summary>
Public Class ColorBrotherItem
    Public ColorName As String
    Public NearnessValue As Double

    Public Overrides Function ToString() As String
        Return ColorName
    End Function
End Class

Public Class ColorBrotherSorter
    Implements System.Collections.IComparer

    Public Function Compare(ByVal ObjectX As Object, ByVal ObjectY As Object) As Integer Implements System.Collections.IComparer.Compare
        ' DirectCast throws on any non-item object.
        Return DirectCast(ObjectX, ColorBrotherItem).NearnessValue.CompareTo(DirectCast(ObjectY, ColorBrotherItem).NearnessValue)
    End Function
End Class
