''' <summary>
''' Tests for the project and edit lists, the main window's Timeline, the drive picker and the text
''' screen. Each test shows a form and calls its private handlers through CallPrivate, so it needs
''' no real clicks. Frames come from MakeProject, either in fresh temp folders or, for the lists,
''' under the executable's folder, which the list test wipes before it starts.
''' </summary>
Public Class DialogTests
    ReadOnly exeFolder As String = AppDomain.CurrentDomain.BaseDirectory

    <Fact>
    Sub LoadProjectAndLoadEditListThePairsAndReturnTheChosenFile()
        ' Leftovers from earlier runs would break the Single() calls below, which expect exactly
        ' one listed item.
        For Each kind In {"Timelapse_Projects", "Timelapse_Edits"}
            If Directory.Exists(Path.Combine(exeFolder, kind)) Then Directory.Delete(Path.Combine(exeFolder, kind), True)
        Next
        ' park gets two frames and beach three, so the frame-count columns should read "2" and
        ' "3".
        Dim park As String = MakeProject(Path.Combine(exeFolder, "Timelapse_Projects", "park"), Color.Red, Color.Blue)
        ' The file only has to exist; it is written empty.
        File.WriteAllText(park & ".tl6", "")
        Dim beach As String = MakeProject(Path.Combine(exeFolder, "Timelapse_Edits", "beach"), Color.Red, Color.Blue, Color.Lime)
        File.WriteAllText(beach & ".tl8ep", "")

        Using load As New Load_Project
            load.Show()
            Dim item As ListViewItem = load.ListView1.Items.Cast(Of ListViewItem).Single()
            ' The first three columns are expected to be the name, the frame count and the folder
            ' path.
            Assert.Equal({"park", "2", park}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text))
            item.Selected = True
            ' The item is selected first so the handler has something to return; the sender is
            ' Nothing.
            CallPrivate(load, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
            ' OpenProject turns this back into the folder by dropping the extension.
            Assert.Equal(park & ".tl6", load.FILENAME)
        End Using
        Using load As New Load_Edit
            load.Show()
            Dim item As ListViewItem = load.ListView1.Items.Cast(Of ListViewItem).Single()
            Assert.Equal({"beach", "3", beach}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text))
            item.Selected = True
            CallPrivate(load, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
            Assert.Equal(beach & ".tl8ep", load.FILENAME)
        End Using
    End Sub

    <Fact>
    Sub MainWindowShowsFourFramesFromWhereTheTrackbarMoves()
        ' Five frames give a Max of 4, since OpenProject sets Max to frames.Count - 1.
        Dim walk As String = MakeProject(Path.Combine(NewFolder(), "walk"), Color.Red, Color.Lime, Color.Blue, Color.Yellow, Color.White)
        Using main As New Main_Window
            ' ChangeExtension only edits the string, so walk.tl6 never has to exist.
            main.OpenProject(walk & ".tl6")
            Assert.Equal(4, main.Timeline1.Max)
            AssertNear(Color.Red, main.Timeline1.Bitmap1.GetPixel(0, 0))
            AssertNear(Color.Yellow, main.Timeline1.Bitmap4.GetPixel(0, 0))

            Dim trackbar As TrackBar = main.Timeline1.Controls.OfType(Of TrackBar).Single()
            trackbar.Value = 3
            ' OnScroll is the path a user's drag takes, so the Timeline sees the new value as if
            ' it had been scrolled.
            CallPrivate(trackbar, "OnScroll", EventArgs.Empty)
            AssertNear(Color.Yellow, main.Timeline1.Bitmap1.GetPixel(0, 0))
            AssertNear(Color.White, main.Timeline1.Bitmap2.GetPixel(0, 0))
            ' From value 3 only frames 3 and 4 remain, so onTimeChanged leaves bitmaps(2) and
            ' bitmaps(3) as Nothing.
            Assert.Null(main.Timeline1.Bitmap3)
            Assert.Null(main.Timeline1.Bitmap4)
        End Using
    End Sub

    <Fact>
    Sub GetDriveListsNoCdOrUnknownDriveAndReturnsThePickedLetter()
        Using drives As New getDrive
            drives.Show()
            Dim items = drives.ListView1.Items.Cast(Of ListViewItem)()
            Assert.DoesNotContain(items, Function(i) i.SubItems(3).Text = "CDRom" OrElse i.SubItems(3).Text = "Unknown")
            ' The drive listed as "/" is picked, and the same text is expected back in letter.
            items.First(Function(i) i.SubItems(1).Text = "/").Selected = True
            CallPrivate(drives, "ListView1_DoubleClick", Nothing, EventArgs.Empty)
            Assert.Equal("/", drives.letter)
        End Using
    End Sub

    <Fact>
    Sub TextScreenWritesItsImageAndOneRefFramePerCount()
        Dim proj As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(proj, "TextDocs"))
        Directory.CreateDirectory(Path.Combine(proj, "NewFrames"))
        Using text As New Text_Field
            text.proj = proj
            text.TextBox1.Text = "Hello"
            ' With a count of "2", three .ref files, 0 to 2, are expected, and each holds the
            ' image's full path.
            text.TextBox2.Text = "2"
            text.Show()
            text.Button1.PerformClick()

            Dim image As String = Path.Combine(proj, "TextDocs", "0.jpg")
            Using img As New Bitmap(image)
                Assert.Equal(New Size(1920, 1080), img.Size)
                AssertNear(Color.White, img.GetPixel(1919, 1079))
            End Using
            For i As Integer = 0 To 2
                Assert.Equal(image, File.ReadAllText(Path.Combine(proj, "NewFrames", i & ".ref")))
            Next
            Assert.Equal({0, 1, 2}.Select(Function(i) proj & "\NewFrames\" & i & ".ref"), text.createdfiles)
        End Using

        ' A frame count that is not a whole number writes nothing.
        Using text As New Text_Field
            text.proj = proj
            text.TextBox2.Text = "many"
            text.Show()
            ' The non-numeric count raises a modal message that would block PerformClick, so the
            ' timer is armed before the click.
            CloseNextDialog()
            text.Button1.PerformClick()
        End Using
        ' Only the first run's 0.jpg remains.
        Assert.Single(Directory.GetFiles(Path.Combine(proj, "TextDocs")))

        ' In portable mode the .ref holds the image's path within the project.
        File.WriteAllText("portable", "")
        Try
            Using text As New Text_Field
                text.proj = proj
                ' Numbering goes on from what is already there: the next image is 1.jpg and the
                ' next frame is 3.ref.
                text.TextBox2.Text = "0"
                text.Show()
                text.Button1.PerformClick()
            End Using
            Assert.Equal("TextDocs\1.jpg", File.ReadAllText(Path.Combine(proj, "NewFrames", "3.ref")))
        Finally
            ' The marker file is in the current directory, so it is removed even if the test
            ' fails, so that later tests do not run in portable mode.
            File.Delete("portable")
        End Try
    End Sub
End Class
