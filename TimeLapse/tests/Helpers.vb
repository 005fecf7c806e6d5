''' <summary>
''' Frames and folders that the tests make, and calls to the handlers that a user's click or a
''' modal dialog would reach.
''' </summary>
Module Helpers
    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ''' <summary>
    ''' Writes 0.jpg, 1.jpg ... into folder, one solid colour each.
    ''' </summary>
    Function MakeProject(ByVal folder As String, ByVal ParamArray colours() As Color) As String
        Directory.CreateDirectory(folder)
        For i As Integer = 0 To colours.Length - 1
            Using frame As New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(frame)
                    g.Clear(colours(i))
                End Using
                frame.Save(Path.Combine(folder, i & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Return folder
    End Function

    ''' <summary>
    ''' JPEG moves a solid colour by a few steps.
    ''' </summary>
    Sub AssertNear(ByVal expected As Color, ByVal actual As Color)
        Assert.True(Math.Abs(CInt(expected.R) - actual.R) <= 4 AndAlso Math.Abs(CInt(expected.G) - actual.G) <= 4 AndAlso Math.Abs(CInt(expected.B) - actual.B) <= 4, expected.ToString & " <> " & actual.ToString)
    End Sub

    ''' <summary>
    ''' Closes the modal dialog, such as a MsgBox, that the next call opens.
    ''' </summary>
    Sub CloseNextDialog()
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                       timer.Dispose()
                                       dialog.Close()
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    Function GetPrivate(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function
End Module
