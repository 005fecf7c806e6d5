''' <summary>
''' Holds one pixel's channels, captured once; every method builds a new Color from them, so the
''' object can be reused for several codes.
''' </summary>
Public Class ColorChanger
    Private R As Byte
    Private G As Byte
    Private B As Byte
    Private A As Byte

    Sub New(ByVal col As Color)

        R = col.R
        G = col.G
        B = col.B
        A = col.A

    End Sub

    ''' <summary>
    ''' Letter i names the source channel for output slot i (red, green, blue): R=10, G=20, B=30
    ''' gives (10, 30, 20).
    ''' </summary>
    Function ToRBG() As Color
        Dim bc As Color = Color.FromArgb(A, R, B, G)
        Return bc
    End Function

    Function ToGBR() As Color
        Dim bc As Color = Color.FromArgb(A, G, B, R)
        Return bc
    End Function
    Function ToGRB() As Color
        Dim bc As Color = Color.FromArgb(A, G, R, B)
        Return bc
    End Function
    Function ToBGR() As Color
        Dim bc As Color = Color.FromArgb(A, B, G, R)
        Return bc

    End Function
    ''' <summary>
    ''' A repeated letter copies that channel twice and drops the unnamed one: R=10, G=20, B=30
    ''' gives (10, 10, 30).
    ''' </summary>
    Function ToRRB() As Color
        Dim bc As Color = Color.FromArgb(A, R, R, B)
        Return bc
    End Function
    Function ToRRG() As Color
        Dim bc As Color = Color.FromArgb(A, R, R, G)
        Return bc
    End Function
    Function ToGGB() As Color
        Dim bc As Color = Color.FromArgb(A, G, G, B)
        Return bc
    End Function
    Function ToGGR() As Color
        Dim bc As Color = Color.FromArgb(A, G, G, R)
        Return bc
    End Function
    Function ToBBR() As Color
        Dim bc As Color = Color.FromArgb(A, B, B, R)
        Return bc
    End Function
    Function ToBBG() As Color
        Dim bc As Color = Color.FromArgb(A, B, B, G)
        Return bc
    End Function


    Function ToRBR() As Color
        Dim bc As Color = Color.FromArgb(A, R, B, R)
        Return bc

    End Function
    
    Function ToRGR() As Color
        Dim bc As Color = Color.FromArgb(A, R, G, R)
        Return bc
    End Function
    Function ToGRG() As Color
        Dim bc As Color = Color.FromArgb(A, G, R, G)
        Return bc
    End Function
    Function ToGBG() As Color
        Dim bc As Color = Color.FromArgb(A, G, B, G)
        Return bc

    End Function

    Function ToRGG() As Color
        Dim bc As Color = Color.FromArgb(A, R, G, G)
        Return bc
    End Function
    Function ToRBB() As Color
        Dim bc As Color = Color.FromArgb(A, R, B, B)
        Return bc
    End Function
    Function ToGRR() As Color
        Dim bc As Color = Color.FromArgb(A, G, R, R)
        Return bc
    End Function
    Function ToGBB() As Color
        Dim bc As Color = Color.FromArgb(A, G, B, B)
        Return bc
    End Function
    Function ToBRR() As Color
        Dim bc As Color = Color.FromArgb(A, B, R, R)
        Return bc

    End Function
    Function ToBGG() As Color
        Dim bc As Color = Color.FromArgb(A, B, G, G)
        Return bc

    End Function

    ''' <summary>
    ''' The match is exact, so a lower-case or padded code is treated as unknown.
    ''' </summary>
    Function FromString(ByVal value As String) As Color
        Select Case value
            Case "RBG"
                Return Me.ToRBG
            Case "GBR"
                Return Me.ToGBR
            Case "GRB"
                Return Me.ToGRB
            Case "BGR"
                Return Me.ToBGR
            Case "RRB"
                Return Me.ToRRB
            Case "RRG"
                Return Me.ToRRG
            Case "GGB"
                Return Me.ToGGB
            Case "GGR"
                Return Me.ToGGR
            Case "BBR"
                Return Me.ToBBR
            Case "BBG"
                Return Me.ToBBG
            Case "RBR"
                Return Me.ToRBR
            Case "RGR"
                Return Me.ToRGR
            Case "GRG"
                Return Me.ToGRG
            Case "GBG"
                Return Me.ToGBG
            Case "RGG"
                Return Me.ToRGG
            Case "RBB"
                Return Me.ToRBB
            Case "GRR"
                Return Me.ToGRR
            Case "GBB"
                Return Me.ToGBB
            Case "BRR"
                Return Me.ToBRR
            Case "BGG"
                Return Me.ToBGG
            ' "RGB" has no case, so it also lands here and comes back with red and blue swapped
            ' rather than unchanged.
            Case Else
                Return Me.ToBGR
        End Select
    End Function

End Class
