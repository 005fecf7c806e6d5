''' <summary>
''' Copies the four channels of one Color when built, then produces new colors whose red, green and
''' blue are rearranged or duplicated from those stored channels, with alpha left as it was. Each To
''' method's three letters name which stored channel feeds the new red, green and blue, in that
''' order. FromString chooses one of these methods from a three-letter code. The stored channels
''' never change after construction, so one instance can produce every variant of the same source
''' color.
''' </summary>
Public Class ColorChanger
    ''' <summary>
    ''' Set only by the constructor and read by every To method.
    ''' </summary>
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
    ''' Color.FromArgb takes alpha, red, green, blue, so for a source with R=10, G=20, B=30, ToRBG
    ''' returns red 10, green 30, blue 20.
    ''' </summary>
    Function ToRBG() As Color
        Return Color.FromArgb(A, R, B, G)
    End Function

    Function ToGBR() As Color
        Return Color.FromArgb(A, G, B, R)
    End Function
    Function ToGRB() As Color
        Return Color.FromArgb(A, G, R, B)
    End Function
    Function ToBGR() As Color
        Return Color.FromArgb(A, B, G, R)

    End Function
    ''' <summary>
    ''' Variants that repeat a letter lose one channel: with the same source, ToRRB returns red 10,
    ''' green 10, blue 30, and the original green is gone.
    ''' </summary>
    Function ToRRB() As Color
        Return Color.FromArgb(A, R, R, B)
    End Function
    Function ToRRG() As Color
        Return Color.FromArgb(A, R, R, G)
    End Function
    Function ToGGB() As Color
        Return Color.FromArgb(A, G, G, B)
    End Function
    Function ToGGR() As Color
        Return Color.FromArgb(A, G, G, R)
    End Function
    Function ToBBR() As Color
        Return Color.FromArgb(A, B, B, R)
    End Function
    Function ToBBG() As Color
        Return Color.FromArgb(A, B, B, G)
    End Function


    Function ToRBR() As Color
        Return Color.FromArgb(A, R, B, R)

    End Function
    
    Function ToRGR() As Color
        Return Color.FromArgb(A, R, G, R)
    End Function
    Function ToGRG() As Color
        Return Color.FromArgb(A, G, R, G)
    End Function
    Function ToGBG() As Color
        Return Color.FromArgb(A, G, B, G)

    End Function

    Function ToRGG() As Color
        Return Color.FromArgb(A, R, G, G)
    End Function
    Function ToRBB() As Color
        Return Color.FromArgb(A, R, B, B)
    End Function
    Function ToGRR() As Color
        Return Color.FromArgb(A, G, R, R)
    End Function
    Function ToGBB() As Color
        Return Color.FromArgb(A, G, B, B)
    End Function
    Function ToBRR() As Color
        Return Color.FromArgb(A, B, R, R)

    End Function
    Function ToBGG() As Color
        Return Color.FromArgb(A, B, G, G)

    End Function

    ''' <summary>
    ''' Codes are matched as whole strings against the twenty cases.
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
            ' Any other code, including "RGB" and "BRG", returns the BGR swap rather than the
            ' unchanged color.
            Case Else
                Return Me.ToBGR
        End Select
    End Function

End Class
