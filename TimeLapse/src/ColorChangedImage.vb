''' <summary>
''' Gives a copy of a bitmap in which every pixel has gone through ColorChanger with one channel code,
''' such as "RBG".
''' </summary>
Public Class ColorChangedImage
    Private bit As Bitmap

    Public Sub New(ByVal b As Bitmap)
        bit = b
    End Sub

    Public Function GetImage(ByVal code As String) As Bitmap
        Dim bm As Bitmap = New Bitmap(bit)
        For i As Integer = 0 To bm.Height - 1
            For j As Integer = 0 To bm.Width - 1
                bm.SetPixel(j, i, New ColorChanger(bit.GetPixel(j, i)).FromString(code))
            Next
        Next
        Return bm
    End Function
End Class
