' Stand-in for the VideoFileWriter of AForge.Video.FFMPEG, which NuGet does not serve and whose
' native build runs only on Windows. It holds only the members that TimeLapse calls, and hands each
' frame, as raw BGR pixels on its standard input, to the ffmpeg program on the PATH, which writes
' the video file.
Namespace AForge.Video.FFMPEG
    Public Class VideoFileWriter
        Private ffmpeg As Process
        Private width As Integer
        Private height As Integer

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return ffmpeg IsNot Nothing
            End Get
        End Property

        Public Sub Open(fileName As String, width As Integer, height As Integer, frameRate As Integer)
            Me.width = width
            Me.height = height
            Dim info As New ProcessStartInfo("ffmpeg", String.Format("-y -loglevel error -f rawvideo -pix_fmt bgr24 -s {0}x{1} -r {2} -i - ""{3}""", width, height, frameRate, fileName))
            info.UseShellExecute = False
            info.RedirectStandardInput = True
            ffmpeg = Process.Start(info)
        End Sub

        ''' <summary>
        ''' The frame must be at least the size given to Open; only that part of it is written.
        ''' </summary>
        Public Sub WriteVideoFrame(frame As Bitmap)
            Dim pixels As BitmapData = frame.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Dim row(width * 3 - 1) As Byte
            For y As Integer = 0 To height - 1
                Marshal.Copy(IntPtr.Add(pixels.Scan0, y * pixels.Stride), row, 0, row.Length)
                ffmpeg.StandardInput.BaseStream.Write(row, 0, row.Length)
            Next
            frame.UnlockBits(pixels)
        End Sub

        ''' <summary>
        ''' Ends the input and waits until ffmpeg has finished the file.
        ''' </summary>
        Public Sub Close()
            ffmpeg.StandardInput.Close()
            ffmpeg.WaitForExit()
            ffmpeg = Nothing
        End Sub
    End Class
End Namespace
