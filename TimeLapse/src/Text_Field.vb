' Renders a text card into a project's frame sequence. It fills a 1920x1080 bitmap with one picked
' colour, draws the typed text in the other colour and the chosen font, and saves it as a JPEG in
' the project's TextDocs folder. It then writes .ref files into NewFrames that point at that
' image. The picture boxes hold the colours and the font button replaces font1. proj must be set
' before the click, and the new .ref paths are kept in createdfiles.
Imports System.IO

Public Class Text_Field
    Public proj As String
    Public createdfiles As New List(Of String)
    Dim font1 As Font = New Font("Arial", 72)
    ''' <summary>
    ''' True when a file named "portable" exists in the working directory; this makes the .ref files
    ''' hold a path within the project instead of the full path.
    ''' </summary>
    Private Function getPortable() As Boolean
        Return File.Exists("portable")
    End Function
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' A frame count that is not a whole number stops the click before anything is written.
        Dim frames As Integer
        If Not Integer.TryParse(TextBox2.Text, frames) Then
            MsgBox("The frame count must be a whole number.")
            Exit Sub
        End If
        ' PictureBox1's colour becomes the background and PictureBox2's the text.
        Dim col1 = PictureBox1.BackColor
        Dim col2 = PictureBox2.BackColor

        Dim image1 As Image = New Bitmap(1920, 1080)

        Dim g As Graphics
        g = Graphics.FromImage(image1)

        Using brush As New SolidBrush(col1)
            g.FillRectangle(brush, New Rectangle(0, 0, 1920, 1080))
        End Using

        Using brush As New SolidBrush(col2)
            g.DrawString(TextBox1.Text, Me.font1, brush, New PointF(0.0F, 0.0F))
        End Using

        g.Flush()
        g.Dispose()

        ' The image is named after the count of files already in TextDocs, e.g. three existing
        ' files give 3.jpg.
        ' Built with Path.Combine, since GDI+ on Mono takes backslashes as part of the file name.
        Dim filein As String = Path.Combine(proj, "TextDocs", My.Computer.FileSystem.GetFiles(proj + "\TextDocs").Count().ToString + ".jpg")
        image1.Save(filein, Imaging.ImageFormat.Jpeg)
        image1.Dispose()

        ' The loop runs from 0 to frames inclusive, so a count of 5 writes six .ref files, and a
        ' negative count writes none.
        For i As Integer = 0 To frames
            Dim final As String
            If getPortable() = False Then
                ' Names come from the current file count, e.g. ten existing files give 10.ref, so
                ' each pass takes the next free number.
                final = proj + "\NewFrames\" + My.Computer.FileSystem.GetFiles(proj + "\NewFrames").Count().ToString + ".ref"
                My.Computer.FileSystem.WriteAllText(final, filein, True)
            Else
                ' The .ref goes in the project's NewFrames, and holds the image's path within the project.
                Dim filein2 As String = "TextDocs\" + My.Computer.FileSystem.GetName(filein)
                final = proj + "\NewFrames\" + My.Computer.FileSystem.GetFiles(proj + "\NewFrames").Count().ToString + ".ref"
                My.Computer.FileSystem.WriteAllText(final, filein2, True)
            End If
            ' Lets the caller find every .ref file this dialog made.
            createdfiles.Add(final)
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PictureBox1.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PictureBox2.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Text_Field_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim f As New FontDialog
        f.Font = font1
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            font1 = f.Font
            ' The button caption shows the chosen font's name.
            Me.Button3.Text = f.Font.Name
        End If
    End Sub
End Class
