''' <summary>
''' Tests for the pixel effects and the Effects dialog. The first test runs the channel swap and
''' sepia on a two-pixel bitmap and checks exact values. The others drive Effects through its
''' private handlers and then wait on its BackgroundWorker before they read the saved frames.
''' </summary>
Public Class EffectTests
    <Fact>
    Sub ChannelCodeAndSepiaChangeEveryPixel()
        Dim frame As New Bitmap(2, 1)
        frame.SetPixel(0, 0, Color.FromArgb(10, 20, 30))
        frame.SetPixel(1, 0, Color.White)

        Dim swapped As Bitmap = New ColorChangedImage(frame).GetImage("RBG")
        ' "RBG" swaps green and blue: (10,20,30) becomes (10,30,20).
        Assert.Equal(Color.FromArgb(10, 30, 20).ToArgb(), swapped.GetPixel(0, 0).ToArgb())
        ' "RGB" has no case of its own and falls back to BGR.
        Assert.Equal(Color.FromArgb(30, 20, 10).ToArgb(), New ColorChangedImage(frame).GetImage("RGB").GetPixel(0, 0).ToArgb())

        ' Sepia clamps the red and green of white at 255.
        Dim sepia As Bitmap = New ImageEffects(frame).getSepiaImage
        Assert.Equal(Color.FromArgb(25, 22, 17).ToArgb(), sepia.GetPixel(0, 0).ToArgb())
        ' White's blue comes out at 239, under the limit, while red and green are clamped.
        Assert.Equal(Color.FromArgb(255, 255, 239).ToArgb(), sepia.GetPixel(1, 0).ToArgb())
    End Sub

    <Fact>
    Sub EffectsPreviewsAndSavesTheChosenEffect()
        Dim source As String = MakeProject(Path.Combine(NewFolder(), "source"), Color.FromArgb(200, 100, 50), Color.FromArgb(200, 100, 50), Color.FromArgb(200, 100, 50))
        Dim saved As String = Path.Combine(NewFolder(), "negative.tl6")
        Using effects As New Effects
            effects.projectpath = source
            effects.Show()
            ' Index 2 is expected to be the negative: 255 minus (200,100,50) gives (55,155,205).
            effects.ComboBox1.SelectedIndex = 2
            AssertNear(Color.FromArgb(55, 155, 205), CType(effects.PictureBox1.BackgroundImage, Bitmap).GetPixel(0, 0))

            effects.SaveFileDialog1.FileName = saved
            ' FileName is set first, and the FileOk handler is then called directly, so no dialog
            ' opens.
            CallPrivate(effects, "SaveFileDialog1_FileOk", Nothing, New ComponentModel.CancelEventArgs())
            WaitForSave(effects)
        End Using
        Assert.True(File.Exists(saved))
        ' The frames sit in the folder named like the .tl6 file without its extension.
        Dim frames() As String = Directory.GetFiles(Path.ChangeExtension(saved, Nothing))
        Assert.Equal(3, frames.Length)
        For Each frame In frames
            AssertNear(Color.FromArgb(55, 155, 205), New Bitmap(frame).GetPixel(0, 0))
        Next
    End Sub

    <Fact>
    Sub PortableSaveWithNoEffectKeepsTheFramesUnderTimelapseProjects()
        Dim source As String = MakeProject(Path.Combine(NewFolder(), "source"), Color.FromArgb(200, 100, 50), Color.FromArgb(200, 100, 50))
        Dim projects As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Timelapse_Projects")
        ' The test expects its own output here and deletes it again at the end.
        If Directory.Exists(projects) Then Directory.Delete(projects, True)
        Using effects As New Effects
            effects.projectpath = source
            effects.Show()
            CallPrivate(effects, "filer_StringOk", "portable save")
            WaitForSave(effects)
        End Using
        Assert.True(File.Exists(Path.Combine(projects, "portable save.tl6")))
        Dim frames() As String = Directory.GetFiles(Path.Combine(projects, "portable save"))
        Assert.Equal(2, frames.Length)
        ' No effect was chosen, so the colour comes through unchanged.
        AssertNear(Color.FromArgb(200, 100, 50), New Bitmap(frames(0)).GetPixel(0, 0))
        Directory.Delete(projects, True)
    End Sub

    Private Sub WaitForSave(ByVal effects As Effects)
        Dim deadline As Date = Now.AddSeconds(30)
        ' DoEvents lets events queued for the UI thread, such as the worker's completion, run
        ' while the test waits.
        Do While effects.BackgroundWorker1.IsBusy AndAlso Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' A full bar shows that the save finished; a wait that times out before that fails here.
        Assert.Equal(effects.ToolStripProgressBar1.Maximum, effects.ToolStripProgressBar1.Value)
    End Sub
End Class
