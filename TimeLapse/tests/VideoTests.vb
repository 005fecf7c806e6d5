''' <summary>
''' Tests that frames are ordered by number and that Saving_Timelapse turns a project into a video
''' of the requested size. The video check runs the ffprobe program from the PATH on the finished
''' file.
''' </summary>
Public Class VideoTests
    <Fact>
    Sub FramesComeInFrameNumberOrder()
        Dim folder As String = NewFolder()
        ' Empty files are enough because only the names are sorted; "10.jpg" after "2.jpg" shows
        ' numeric, not text, order.
        For Each name In {"10.jpg", "2.jpg", "0.jpg", "1.jpg"}
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Assert.Equal({"0.jpg", "1.jpg", "2.jpg", "10.jpg"}, Saving_Timelapse.GetFrames(folder).Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Sub SavingTimelapseWritesEveryFrameAtTheGivenSize()
        Dim video As String = Path.Combine(NewFolder(), "out.avi")
        Using saving As New Saving_Timelapse
            saving.proj = MakeProject(Path.Combine(NewFolder(), "walk"), Color.Red, Color.Lime, Color.Blue)
            saving.video = video
            saving.videores = "64x48"
            saving.Show()
            ' The timer's own ticks would end in a modal "Done"; the test ticks by hand instead.
            saving.Timer1.Stop()
            ' One tick per frame is expected, so three frames take three ticks.
            For i As Integer = 1 To 3
                CallPrivate(saving, "Timer1_Tick", Nothing, EventArgs.Empty)
            Next
            ' Close ends ffmpeg's input and waits until the file is complete, so ffprobe can read
            ' it.
            GetPrivate(saving, "videofile").Close()
        End Using

        Dim probe As New ProcessStartInfo("ffprobe", "-v error -count_frames -select_streams v:0 -show_entries stream=width,height,nb_read_frames -of csv=p=0 """ & video & """")
        probe.UseShellExecute = False
        probe.RedirectStandardOutput = True
        Dim answer As String = Process.Start(probe).StandardOutput.ReadToEnd().Trim()
        ' ffprobe prints width, height and decoded frame count as one CSV line.
        Assert.Equal("64,48,3", answer)
    End Sub
End Class
