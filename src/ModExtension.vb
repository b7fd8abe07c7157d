''' <summary>
''' Extension [get] on arrays and lists returns the element at an index, or T's default when the
''' collection is Nothing or the index is past the end.
''' </summary>
Module ModExtension

    <Extension>
    Public Function [get](Of T)(value() As T, index As Integer) As T
        If value Is Nothing Then Return Nothing
        ' An empty array has UBound -1, so index 0 returns the default.
        If UBound(value, 1) >= index Then
            Return value(index)
        Else
            Return Nothing
        End If
    End Function

    <Extension>
    Public Function [get](Of T)(value As List(Of T), index As Integer) As T
        If value Is Nothing Then Return Nothing
        If value.Count - 1 >= index Then
            Return value(index)
        Else
            Return Nothing
        End If
    End Function
End Module
