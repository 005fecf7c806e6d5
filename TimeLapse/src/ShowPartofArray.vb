''' <summary>
''' Getsmallarray copies the stored list's items from index through index plus count inclusive,
''' dropping any past the end; with count 2, index 3 of five items gives items 3 and 4.
''' </summary>
Public Class ShowPartofArray
    Private harray As List(Of String)
    Private counts As Integer

    Sub New(ByVal array As List(Of String), count As Integer)
        harray = array
        counts = count
    End Sub
    Public Function Getsmallarray(index As Long) As List(Of String)
        Dim ar As New List(Of String)
        For i As Long = index To index + counts
            If i < harray.Count Then


                ar.Add(harray.Item(i))

            End If
        Next
        Return ar
    End Function
   
End Class
