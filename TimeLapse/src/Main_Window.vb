''' <summary>
''' The program's start: a Timeline over the frames of the current project, and a button for each
''' dialog that works on it.
''' </summary>
Public Class Main_Window
    Dim project As String
    Dim frames As New List(Of String)
    ' The drive picked with Drive..., where Save Video... starts.
    Dim letter As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim dialog As New Load_Project
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then OpenProject(dialog.FILENAME)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim dialog As New Load_Edit
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then OpenProject(dialog.FILENAME)
    End Sub

    ''' <summary>
    ''' A file x.tl6 or x.tl8ep pairs with the folder x, which becomes the current project; its
    ''' frames go on the Timeline.
    ''' </summary>
    Sub OpenProject(ByVal file As String)
        project = IO.Path.ChangeExtension(file, Nothing)
        frames = Saving_Timelapse.GetFrames(project)
        Timeline1.Value = 0
        Timeline1.Max = Math.Max(frames.Count - 1, 0)
        Timeline1_onTimeChanged(Timeline1, 0)
    End Sub

    ''' <summary>
    ''' Shows the four frames from value; at the end, the slots past the last frame stay empty.
    ''' </summary>
    Private Sub Timeline1_onTimeChanged(sender As Object, value As Integer) Handles Timeline1.onTimeChanged
        Dim part As List(Of String) = New ShowPartofArray(frames, 3).Getsmallarray(value)
        Dim bitmaps(3) As Bitmap
        For i As Integer = 0 To part.Count - 1
            bitmaps(i) = New Bitmap(part(i))
        Next
        Timeline1.Bitmap1 = bitmaps(0)
        Timeline1.Bitmap2 = bitmaps(1)
        Timeline1.Bitmap3 = bitmaps(2)
        Timeline1.Bitmap4 = bitmaps(3)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim dialog As New Effects
        dialog.projectpath = project
        dialog.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Text_Field reads both folders.
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.CombinePath(project, "TextDocs"))
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.CombinePath(project, "NewFrames"))
        Dim dialog As New Text_Field
        dialog.proj = project
        dialog.ShowDialog()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim save As New SaveFileDialog
        save.Filter = "AVI Video|*.avi"
        save.InitialDirectory = letter
        If save.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim size As New InputString
        size.Title = "Timelapse"
        size.Prompt = "Size of the video"
        size.Text = "1920x1080"
        If size.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim saving As New Saving_Timelapse
        saving.proj = project
        saving.video = save.FileName
        saving.videores = size.Text
        saving.ShowDialog()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim dialog As New getDrive
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then letter = dialog.letter
    End Sub
End Class
