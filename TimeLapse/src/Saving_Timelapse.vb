Imports System.IO
Imports AForge.Video.FFMPEG
Public Class Overlays
    Public Content As String
    Public Color As String
    Public Size As String
    Public Location As Point
    Public Typ As Integer
End Class
Partial Public Class Saving_Timelapse
    Dim files As New List(Of String) 'All files for the video
    Public video As String
    Public proj As String
    Public videores As String
    Dim frame As Integer = 0
    Dim siz As Size 'Size of the Video
    Dim videofile As New VideoFileWriter 'Videostream

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf Saving_Timelapse_Load
    End Sub

    ''' <summary>
    ''' The frames of a folder, N.jpg, in frame-number order: 2.jpg comes before 10.jpg.
    ''' </summary>
    Public Shared Function GetFrames(ByVal folder As String) As List(Of String)
        Return Directory.GetFiles(folder, "*.jpg").OrderBy(Function(f) Val(Path.GetFileNameWithoutExtension(f))).ToList()
    End Function

    Private Sub Saving_Timelapse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        files = GetFrames(proj)
        ' videores is written as WIDTHxHEIGHT, for example 1920x1080.
        Dim res() As String = videores.Split("x"c)
        siz = New Size(Integer.Parse(res(0)), Integer.Parse(res(1)))
        videofile.Open(video, siz.Width, siz.Height, 25)
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' The stream stays open because the bitmap reads from it; the file itself is closed, so it
    ''' stays unlocked.
    ''' </summary>
    Public Function readimg(ByVal imgfile As String) As Bitmap 'Reads images from Harddrive
        Dim img As Bitmap
        Dim b() As Byte 'Byte array for speed
        b = File.ReadAllBytes(imgfile)
        Dim ms As New IO.MemoryStream(b)
        img = Image.FromStream(ms)
        Return img
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stops one tick after the last file; an empty list finishes on the first tick.
        If frame > files.Count - 1 Then 'All timer jobs are done
            Timer1.Stop()
            videofile.Close()
            MsgBox("Done")
            Me.Close()
            Exit Sub
        End If
        ' While the writer is closed, frame does not advance and the timer keeps waiting.
        If videofile.IsOpen = True Then
            ProgressBar1.Maximum = files.Count - 1
            ProgressBar1.Value = frame
            'load Image without Overlays
            Dim bmpdraw As New Bitmap(siz.Width, siz.Height)

            Dim img = readimg(files.Item(frame))
            Dim g As Graphics = Graphics.FromImage(bmpdraw)
            ' Stretches to siz without keeping the aspect ratio.
            g.DrawImage(img, New Rectangle(0, 0, siz.Width, siz.Height)) 'Draws the loaded img in the View
            videofile.WriteVideoFrame(bmpdraw)
            frame += 1
            If Not IsNothing(bmpdraw) Then
                bmpdraw.Dispose()
            End If
            If Not IsNothing(img) Then
                img.Dispose()
            End If
            If Not IsNothing(g) Then
                g.Dispose()
                g = Nothing
            End If

        End If
    End Sub
End Class
