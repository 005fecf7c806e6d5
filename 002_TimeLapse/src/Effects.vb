''' <summary>
''' Preview form that shows one captured frame at a time with the chosen colour effect and saves the
''' project in the background.
''' </summary>
Public Class Effects


    Public projectpath As String
    Dim frames As Integer
    WithEvents filer As InputString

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

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' An index of -1, nothing chosen, matches no case and leaves the picture as it is.
        Select Case ComboBox1.SelectedIndex
            Case 0
                ' Value is a Decimal; with no decimal places, frame 3 gives "3.jpg".
                PictureBox1.BackgroundImage = New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg"))
            Case 1
                Dim cerg As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg.getGrayedImage
            Case 2
                Dim cerg2 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg2.getNegativeImage
            Case 3
                Dim cerg3 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg3.getNegativeGrayedImage
            Case 4
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getSepiaImage
            Case 5
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getRedImage
            Case 6
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getGreenImage
            Case 7
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getBlueImage
            ' These items pass their own text, such as "RBG", to GetImage.
            Case 8 To 28
                Dim cerg4 As New ColorChangedImage(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.GetImage(ComboBox1.SelectedItem)
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping as the effect list handler; change both together.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Select Case ComboBox1.SelectedIndex
            Case 0
                PictureBox1.BackgroundImage = New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg"))
            Case 1
                Dim cerg As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg.getGrayedImage
            Case 2
                Dim cerg2 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg2.getNegativeImage
            Case 3
                Dim cerg3 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg3.getNegativeGrayedImage
            Case 4
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getSepiaImage
            Case 5
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getRedImage
            Case 6
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getGreenImage
            Case 7
                Dim cerg4 As New ImageEffects(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.getBlueImage
            Case 8 To 28
                Dim cerg4 As New ColorChangedImage(New Bitmap(My.Computer.FileSystem.CombinePath(projectpath, NumericUpDown1.Value & ".jpg")))
                PictureBox1.BackgroundImage = cerg4.GetImage(ComboBox1.SelectedItem)

        End Select
    End Sub

    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' Runs only when the user confirms a name; cancelling starts nothing.
        outpath = SaveFileDialog1.FileName
        ' RunWorkerAsync throws if a previous save is still running.
        BackgroundWorker1.RunWorkerAsync()


    End Sub
    Dim outpath As String
    Private Sub filer_StringOk(value As String) Handles filer.StringOk
        ' The typed name gets the .tl6 extension and goes under Timelapse_Projects beside the
        ' executable.
        outpath = My.Computer.FileSystem.CombinePath(portableTLProjectFolders, value & ".tl6")
        BackgroundWorker1.RunWorkerAsync()


    End Sub

    
End Class
