''' <summary>
''' Wraps InputBox in a dialog-like object whose Text, Prompt and Title are set before ShowDialog.
''' </summary>
Public Class InputString
    Private textValue As String
    Private promptValue As String
    Private titleValue As String
    ''' <summary>
    ''' Gets or sets the default text
    ''' </summary>
    Public Property Text() As String
        Get
            Text = textValue
        End Get
        Set(ByVal value As String)
            textValue = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the prompt
    ''' </summary>
    Public Property Prompt() As String
        Get
            Prompt = promptValue
        End Get
        Set(ByVal value As String)
            promptValue = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the title
    ''' </summary>
    Public Property Title() As String
        Get
            Title = titleValue
        End Get
        Set(ByVal value As String)
            titleValue = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the input box
    ''' </summary>
    Public Function ShowDialog() As System.Windows.Forms.DialogResult
        ' The arguments are prompt, title and default text, and -1 for both positions centres the
        ' box.
        Dim ans As String = InputBox(promptValue, titleValue, textValue, -1, -1)
        ' InputBox gives an empty string on Cancel, so an empty entry also counts as Cancel and
        ' Text keeps its old value.
        If ans <> "" Then
            textValue = ans
            ' Text is already updated when StringOk runs, so handlers reading Text see the new
            ' value.
            RaiseEvent StringOk(ans)
            Return Windows.Forms.DialogResult.OK
        End If
        Return Windows.Forms.DialogResult.Cancel
    End Function
    ''' <summary>
    ''' Event raised when string entered in input string and ok selected
    ''' </summary>
    ''' <param name="value">The new string value</param>
    Public Event StringOk(ByVal value As String)
End Class
