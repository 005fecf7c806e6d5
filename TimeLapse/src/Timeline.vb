''' <summary>
''' Timeline class, used to present time lines of images for comparison in TimeLapse
''' </summary>
''' <remarks>
''' This inherits from a Panel to combine all the different components of this class
''' </remarks>
Public Class Timeline
    Inherits Panel

    'picturebox
    Private picturebox1 As New PictureBox
    'trackbar
    Private WithEvents trackbar1 As New TrackBar
    'bmp's to hold local btimaps
    Private bmp1 As Bitmap
    Private bmp2 As Bitmap
    Private bmp3 As Bitmap
    Private bmp4 As Bitmap

    'constructor: initiate everything, add picturebox and trackbar and set their properties, set size, change other properties to perfect the class
    Public Sub New()
        MyBase.New()
        Me.Size = New Size(200, 200)
        picturebox1.BackgroundImageLayout = ImageLayout.Stretch 'this puts the bitmaps used into the picturebox properly, as we need an empty picturebox with only the background image being the bmp/s
        trackbar1.Dock = DockStyle.Top 'position it correctly
        picturebox1.Dock = DockStyle.Fill 'fill entire panel
        Me.Controls.Add(trackbar1)
        Me.Controls.Add(picturebox1) 'add to panel
        picturebox1.BringToFront() 'trackbar1 appeared to be above picturebox, so we bring it forwards to run the trackbar1_scroll event from now on, trackbar1 was inactive with it at the back for some reason
        ' With no bitmaps yet this gives a blank strip the size of a full one.
        updateimg() 'we want an empty picturebox on creation, so we call the updateimg() code(see code for explanation)
        trackbar1.TickStyle = TickStyle.None 'dont need those bracket/stops on the trackbar line
    End Sub
    'raised when the user moves the trackbar, passing the new trackbar value
    Event onTimeChanged(sender As Object, e As Integer)

    'Bitmap, simple property code, update the bmp and then call updateimg() to draw it
    Public Property Bitmap1 As Bitmap
        Get
            Return bmp1
        End Get
        Set(value As Bitmap)
            bmp1 = value
            ' Each setter redraws the whole strip, so setting all four bitmaps draws it four
            ' times.
            updateimg()
        End Set
    End Property
    Public Property Bitmap2 As Bitmap
        Get
            Return bmp2
        End Get
        Set(value As Bitmap)
            bmp2 = value
            updateimg()
        End Set
    End Property
    Public Property Bitmap3 As Bitmap
        Get
            Return bmp3
        End Get
        Set(value As Bitmap)
            bmp3 = value
            updateimg()
        End Set
    End Property
    Public Property Bitmap4 As Bitmap
        Get
            Return bmp4
        End Get
        Set(value As Bitmap)
            bmp4 = value
            updateimg()
        End Set
    End Property
    'values: these handle value changes by both the event trackbar1_scroll and by the user themselves
    Public Property Value As Integer
        Get
            Return trackbar1.Value
        End Get
        Set(value As Integer)
            ' Setting Value in code does not raise Scroll, so onTimeChanged only fires for user
            ' movement; values outside the trackbar range throw.
            trackbar1.Value = value
        End Set
    End Property
    Public Property Max As Integer
        Get
            Return trackbar1.Maximum
        End Get
        Set(value As Integer)
            ' Lowering Maximum below the current Value pulls Value down to the new Maximum.
            trackbar1.Maximum = value
        End Set
    End Property
    'update the 'timeline' as a picture: Some graph drawing code to put the bmp into one bmp to enable it to be shown as a background image
    Private Sub updateimg()
        ' Four 300x200 slots at x 0, 400, 800 and 1200 leave 100 pixel gaps and 20 empty pixels
        ' below; the whole strip is stretched to the picturebox.
        Dim drwimg As Image = New Bitmap(1500, 220)
        Dim g As Graphics = Graphics.FromImage(drwimg)

        If Not IsNothing(bmp1) Then g.DrawImage(bmp1, New Rectangle(0, 0, 300, 200))
        If Not IsNothing(bmp2) Then g.DrawImage(bmp2, New Rectangle(400, 0, 300, 200))
        If Not IsNothing(bmp3) Then g.DrawImage(bmp3, New Rectangle(800, 0, 300, 200))
        If Not IsNothing(bmp4) Then g.DrawImage(bmp4, New Rectangle(1200, 0, 300, 200))

        g.Flush()
        g.Dispose()
        Dim old As Image = picturebox1.BackgroundImage
        picturebox1.BackgroundImage = drwimg
        If old IsNot Nothing Then old.Dispose()
    End Sub
    'trackbar event: When the user scrolls along the trackbar, raise onTimeChanged with the new 'time'
    Private Sub trackbar1_Scroll(sender As Object, e As System.EventArgs) Handles trackbar1.Scroll
        ' Reports the position as a plain trackbar value from 0 up to Max, with no scaling.
        RaiseEvent onTimeChanged(Me, trackbar1.Value)
    End Sub
End Class
