''' <summary>
''' Preview form that shows one captured frame at a time with the chosen colour effect and saves the
''' project in the background.
''' </summary>
Public Class Effects


    Public projectpath As String
    Dim frames As Integer
    WithEvents filer As New InputString

    Dim portableTLProjectFolders As String = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Timelapse_Projects")
    Function getPortable() As Boolean
        ' The path is relative, so the "portable" marker file is looked for in the current working
        ' directory.
        If IO.File.Exists("portable") Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Portable mode asks for a bare project name instead of a full file path.
        If getPortable() = False Then
            SaveFileDialog1.ShowDialog()
        Else
            filer.Prompt = "Type The Name Of The Project"
            filer.Title = "Timelapse"
            filer.ShowDialog()




        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    Private Sub Effects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Frames are expected as 0.jpg, 1.jpg and so on, with no other files in the folder; 10
        ' files give a highest frame index of 9.
        frames = System.IO.Directory.GetFiles(projectpath).Length - 1
        NumericUpDown1.Maximum = frames
        ' Throws if 0.jpg is missing.
        PictureBox1.BackgroundImage = New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, "0.jpg"))
        ToolStripProgressBar1.Maximum = frames
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, NumericUpDown1.ValueChanged
        ' An index of -1, nothing chosen, leaves the picture as it is.
        If ComboBox1.SelectedIndex <> -1 Then
            Dim old As Image = PictureBox1.BackgroundImage
            PictureBox1.BackgroundImage = GetEffectImage(NumericUpDown1.Value, ComboBox1.SelectedIndex, ComboBox1.SelectedItem)
            If old IsNot Nothing Then old.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Frame number frame of projectpath with the effect at index effect of the effect list, whose
    ''' text is item; the preview handler and the save both use it. None, or
    ''' an index of -1, gives the frame as it is.
    ''' </summary>
    Function GetEffectImage(ByVal frame As Integer, ByVal effect As Integer, ByVal item As String) As Bitmap
        ' Frame 3 gives "3.jpg".
        Dim img As New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, frame & ".jpg"))
        Dim effected As Bitmap = img
        Select Case effect
            Case 1
                effected = New ImageEffects(img).getGrayedImage
            Case 2
                effected = New ImageEffects(img).getNegativeImage
            Case 3
                effected = New ImageEffects(img).getNegativeGrayedImage
            Case 4
                effected = New ImageEffects(img).getSepiaImage
            Case 5
                effected = New ImageEffects(img).getRedImage
            Case 6
                effected = New ImageEffects(img).getGreenImage
            Case 7
                effected = New ImageEffects(img).getBlueImage
            ' These items pass their own text, such as "RBG", to GetImage.
            Case 8 To 28
                effected = New ColorChangedImage(img).GetImage(item)
        End Select
        ' An effect returns a new bitmap, so the loaded frame is released.
        If effected IsNot img Then img.Dispose()
        Return effected
    End Function

    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' Runs only when the user confirms a name; cancelling starts nothing.
        outpath = SaveFileDialog1.FileName
        ' RunWorkerAsync throws if a previous save is still running.
        BackgroundWorker1.RunWorkerAsync({ComboBox1.SelectedIndex, ComboBox1.SelectedItem})


    End Sub
    Dim outpath As String
    Private Sub filer_StringOk(value As String) Handles filer.StringOk
        ' The typed name gets the .tl6 extension and goes under Timelapse_Projects beside the
        ' executable.
        outpath = My.Computer.FileSystem.CombinePath(portableTLProjectFolders, value & ".tl6")
        BackgroundWorker1.RunWorkerAsync({ComboBox1.SelectedIndex, ComboBox1.SelectedItem})


    End Sub

    ''' <summary>
    ''' Writes the project file outpath and, beside it, the folder of the same name less the
    ''' extension, holding frames 0 to frames with the effect chosen when Save was confirmed; the
    ''' argument holds that effect's index and text. The folder's parents, such as
    ''' Timelapse_Projects, are made where they are missing.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim folder As String = IO.Path.ChangeExtension(outpath, Nothing)
        My.Computer.FileSystem.CreateDirectory(folder)
        My.Computer.FileSystem.WriteAllText(outpath, folder, False)
        For i As Integer = 0 To frames
            Using frame As Bitmap = GetEffectImage(i, e.Argument(0), e.Argument(1))
                frame.Save(My.Computer.FileSystem.CombinePath(folder, i & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
            BackgroundWorker1.ReportProgress(i)
        Next
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ToolStripProgressBar1.Value = e.ProgressPercentage
    End Sub
End Class
