''' <summary>
''' One saved project or edit as Load_Project and Load_Edit list it.
''' </summary>
Public Class ListItem
    Public filename As String
    Public frames As Integer
    Public pathtoproject As String
End Class
