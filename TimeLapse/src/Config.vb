''' <summary>
''' Plain holder of capture settings in public fields, with no logic or validation.
''' </summary>
Public Class Config

    Public FPS As Integer
    Public CrossbarIn As Integer
    Public Camera As String
    Public OverlaySize As Size
    Public Username As String
    Public Password As String
    Public CameraType As CameraTypes

    ''' <summary>
    ''' Each source kind has an explicit number, so reordering members keeps its value.
    ''' </summary>
    Public Enum CameraTypes
        Camera = 0
        Screen = 1
        IP = 2
        Kinect = 3
    End Enum

End Class
