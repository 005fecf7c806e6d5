' Makes recolored copies of one stored bitmap: grayscale, negative, sepia, a grayscale negative,
' and red, green or blue channel images. Gray and Neg copy the source and redraw the copy onto
' itself through a GDI+ color matrix. Sep and the channel properties walk every pixel with
' GetPixel and SetPixel. Each property reads the stored bitmap and returns a new Bitmap on every
' access, which the caller then owns. The stored bitmap is never changed or disposed here.
Imports System.Drawing.Imaging

Public Class ImageEffects

    ''' <summary>
    ''' Source for every effect, kept as passed rather than copied, so later changes to that bitmap
    ''' show in later property reads.
    ''' </summary>
    Private bit As Bitmap

#Region "Constructor"
    ''' <summary>
    ''' Stores the reference only; nothing is checked here, so any problem with the bitmap surfaces
    ''' when a property is first read.
    ''' </summary>
    Public Sub New(ByVal b As Bitmap)
        bit = b
    End Sub
#End Region

#Region "Grey Image"
    Private Function Gray(ByVal orgBMP As Bitmap) As Bitmap
        Dim newBitmap As Bitmap
        Dim imgAttrib As ImageAttributes
        Dim colorMtx As ColorMatrix
        Dim gpr As Graphics
        'Filter Value
        Const red As Single = 0.3
        Const green As Single = 0.59
        Const blue As Single = 0.11

        ' GDI+ multiplies each pixel, as a row vector, by this matrix, so every output channel
        ' becomes 0.3R + 0.59G + 0.11B; (200, 100, 50) gives 124.5 in all three. The weights sum
        ' to 1, so white stays white, and alpha passes through unchanged.
        colorMtx = New ColorMatrix(New Single()() {New Single() {red, red, red, 0, 0},
                                                   New Single() {green, green, green, 0, 0},
                                                   New Single() {blue, blue, blue, 0, 0},
                                                   New Single() {0, 0, 0, 1, 0},
                                                   New Single() {0, 0, 0, 0, 1}})
        newBitmap = New Bitmap(orgBMP)
        imgAttrib = New ImageAttributes()
        imgAttrib.SetColorMatrix(colorMtx)

        gpr = Graphics.FromImage(newBitmap)
        Try
            gpr.DrawImage(newBitmap,
                               New Rectangle(0, 0, newBitmap.Width, newBitmap.Height),
                              0, 0,
                               newBitmap.Width,
                               newBitmap.Height,
                               GraphicsUnit.Pixel, imgAttrib)
        Finally
            ' This sits in Finally so the Graphics and the attributes are released even if DrawImage
            ' throws.
            If gpr IsNot Nothing Then gpr.Dispose()
            imgAttrib.Dispose()
        End Try
        
        Return newBitmap
    End Function
#End Region

#Region "Sepia"
    ''' <summary>
    ''' Reads from orgBMP and writes into a separate copy, so each pixel is computed from its
    ''' untouched original values.
    ''' </summary>
    Private Function Sep(ByVal orgBMP As Bitmap) As Bitmap
        Dim newbitmap As Bitmap = New Bitmap(orgBMP)
        Dim alpha, red, green As Integer, blue As Integer
        Dim x, y As Integer
        Dim r, g, b As Integer
        Dim col As Color
        For y = 0 To newbitmap.Height - 1
            For x = 0 To newbitmap.Width - 1
                ' We want the red, green and blue colors saved
                ' so we can set a new setcolor that will actually * CHANGE * what we want to change!
                col = orgBMP.GetPixel(x, y)
                alpha = col.A
                red = col.R
                green = col.G
                blue = col.B
                ' The r and g weights sum to more than 1, so bright pixels overflow. For white, r
                ' = 344.5 and g = 306.8, both clamped to 255 below, while b = 238.935, which CInt
                ' rounds to 239.
                r = CInt(0.393 * red + 0.769 * green + 0.189 * blue)
                g = CInt(0.349 * red + 0.686 * green + 0.168 * blue)
                b = CInt(0.272 * red + 0.534 * green + 0.131 * blue)
                ' Only the upper bound needs clamping: every weight is positive and inputs start
                ' at 0, so no sum is negative.
                If r > 255 Then
                    red = 255
                Else
                    red = r
                End If
                If g > 255 Then
                    green = 255
                Else
                    green = g
                End If
                If b > 255 Then
                    blue = 255
                Else
                    blue = b
                End If
                ' You need to SetPixel with the new RGB values. 
                newbitmap.SetPixel(x, y, Color.FromArgb(alpha, red, green, blue))
            Next
        Next
        Return newbitmap
    End Function
#End Region

#Region "Negative"
    Private Function Neg(ByVal orgBMP As Bitmap) As Bitmap
        Dim newBitmap As Bitmap
        Dim imgAttrib As ImageAttributes
        Dim colorMtx As ColorMatrix
        Dim gpr As Graphics

        ' The -1 diagonal flips each color channel, and the last row adds 1 on GDI+'s 0-to-1
        ' scale, so each channel becomes 1 - c; 51 (0.2) becomes 204 (0.8). Alpha keeps its factor
        ' of 1.
        colorMtx = New ColorMatrix(New Single()() {New Single() {-1, 0, 0, 0, 0},
                                                   New Single() {0, -1, 0, 0, 0},
                                                   New Single() {0, 0, -1, 0, 0},
                                                   New Single() {0, 0, 0, 1, 0},
                                                   New Single() {1, 1, 1, 0, 1}})
        newBitmap = New Bitmap(orgBMP)
        imgAttrib = New ImageAttributes()
        imgAttrib.SetColorMatrix(colorMtx)

        gpr = Graphics.FromImage(newBitmap)
        Try
            gpr.DrawImage(newBitmap,
                               New Rectangle(0, 0, newBitmap.Width, newBitmap.Height),
                               0, 0,
                                newBitmap.Width,
                                newBitmap.Height,
                                GraphicsUnit.Pixel, imgAttrib)
        Finally
            If gpr IsNot Nothing Then gpr.Dispose()
            imgAttrib.Dispose()
        End Try

        Return newBitmap
    End Function
#End Region

    Public ReadOnly Property getGrayedImage() As Bitmap
        Get
            Return Gray(bit)
        End Get
    End Property

    Public ReadOnly Property getNegativeImage() As Bitmap
        Get
            Return Neg(bit)
        End Get
    End Property

#Region "Red"
    ''' <summary>
    ''' Keeps each pixel's alpha and red and zeroes green and blue; the green and blue properties do
    ''' the same for their own channel.
    ''' </summary>
    Public ReadOnly Property getRedImage() As Bitmap
        Get
            Dim bm As Bitmap = New Bitmap(bit)
            Dim i, j As Integer
            For i = 0 To bm.Height - 1
                For j = 0 To bm.Width - 1
                    ' i is the row (y) and j the column (x), hence the (j, i) order.
                    bm.SetPixel(j, i, Color.FromArgb(bit.GetPixel(j, i).A, bit.GetPixel(j, i).R, 0, 0))
                Next
            Next
            Return bm
        End Get
    End Property
#End Region

#Region "Green"
    Public ReadOnly Property getGreenImage() As Bitmap
        Get
            Dim bm As Bitmap = New Bitmap(bit)
            Dim i, j As Integer
            For i = 0 To bm.Height - 1
                For j = 0 To bm.Width - 1
                    bm.SetPixel(j, i, Color.FromArgb(bit.GetPixel(j, i).A, 0, bit.GetPixel(j, i).G, 0))
                Next
            Next
            Return bm
        End Get
    End Property
#End Region

#Region "Blue"
    Public ReadOnly Property getBlueImage() As Bitmap
        Get
            Dim bm As Bitmap = New Bitmap(bit)
            Dim i, j As Integer
            For i = 0 To bm.Height - 1
                For j = 0 To bm.Width - 1
                    bm.SetPixel(j, i, Color.FromArgb(bit.GetPixel(j, i).A, 0, 0, bit.GetPixel(j, i).B))
                Next
            Next
            Return bm
        End Get
    End Property
#End Region

    Public ReadOnly Property getNegativeGrayedImage() As Bitmap
        Get
            ' Gray copies its input into a new Bitmap, so disposing the intermediate negative here
            ' leaves the returned image intact.
            Using negative As Bitmap = Neg(bit)
                Return Gray(negative)
            End Using
        End Get
    End Property

    Public ReadOnly Property getSepiaImage() As Bitmap
        Get
            Return Sep(bit)
        End Get
    End Property

End Class
