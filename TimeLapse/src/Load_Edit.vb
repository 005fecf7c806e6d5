' Lists each file in the Timelapse_Edits folder beside the application as a row showing its name,
' the number of files in a same-named sibling folder as the frame count, and that folder's path.
' Double-clicking a row stores a file path in FILENAME and closes the form with OK, so callers
' read FILENAME only after the dialog returns OK.
Imports System.IO
Public Class Load_Edit
    Public FILENAME As String = ""

    Private Sub Load_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each file As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Timelapse_Edits"))
            ' The folder is the file's path without its extension, e.g.
            ' ...\Timelapse_Edits\walk.tl8ep gives ...\Timelapse_Edits\walk, and it must exist
            ' because its files are counted next.
            Dim folder = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.GetParentPath(file), IO.Path.GetFileNameWithoutExtension(file))
            Dim projectitem As New ListItem
            projectitem.filename = file
            projectitem.frames = My.Computer.FileSystem.GetFiles(folder).Count
            projectitem.pathtoproject = folder
            Dim lvi As New ListViewItem(New String() {Path.GetFileNameWithoutExtension(projectitem.filename), projectitem.frames, projectitem.pathtoproject, Nothing}, 0)
            ListView1.Items.Add(lvi)
        Next
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            ' Column 2 holds the folder path, so the file path is rebuilt from it: ...\walk gives
            ' ...\walk.tl8ep.
            FILENAME = ListView1.SelectedItems(0).SubItems(2).Text + ".tl8ep"
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
