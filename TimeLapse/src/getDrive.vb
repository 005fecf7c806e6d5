Imports System.IO
Public Class getDrive
    ''' <summary>
    ''' Stays "E:\" if the dialog closes without a double-click. A picked value keeps the drive's
    ''' trailing backslash, as in "C:\".
    ''' </summary>
    Public letter As String = "E:\"
    Private Sub getDrive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        For Each item As IO.DriveInfo In My.Computer.FileSystem.Drives()
            ' CD-ROM and unknown drives are never listed, so they cannot be picked; nor are drives that
            ' are not ready, such as an empty card reader, whose label and size cannot be read.
            If item.IsReady AndAlso Not (item.DriveType = DriveType.CDRom Or item.DriveType = DriveType.Unknown) Then
                Dim lvi As New ListViewItem({item.VolumeLabel, item.ToString, item.TotalSize.ToString, item.DriveType.ToString})
                ListView1.Items.Add(lvi)
            End If

        Next
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count > 0 Then
            ' Sub-item 1 is the Letter column.
            letter = ListView1.SelectedItems(0).SubItems(1).Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
