''' <summary>
''' Describes a line style (color, width, style)
''' </summary>
Public Class TlineStyle
    ''' <summary>
    ''' border color
    ''' </summary>
    Public bordercolor As Color
    ''' <summary>
    ''' border width
    ''' </summary>
    Public borderwidth As Integer
    Public borderstyle As String
    Public Sub New()

    End Sub
    ''' <summary>
    ''' constructor for a new TlineStyle
    ''' </summary>
    ''' <param name="newcolor">
    ''' color of the border
    '''</param>
    ''' <param name="newwidth">
    ''' width of the border
    '''</param>
    Public Sub New(newcolor As Color, newwidth As Integer, newstyle As String)
        bordercolor = newcolor
        borderwidth = newwidth
        borderstyle = newstyle
    End Sub
    Public Function clone() As TlineStyle
        Dim newStyle As New TlineStyle()
        newStyle.bordercolor = bordercolor
        newStyle.borderwidth = borderwidth
        newStyle.borderstyle = borderstyle
        Return newStyle
    End Function
    ''' <summary>
    ''' introduce this style to a string
    ''' </summary>
    ''' <returns>a String representation of this style (hexacolor width style)</returns>
    Public Overrides Function ToString() As String
        Return ColorTranslator.ToHtml(bordercolor) & " " & borderwidth & "px " & borderstyle
    End Function
End Class
Public Class Player
    Public name As String
    Public PM As Integer
    Public score As Integer
    Public playerNum As Integer
    Public playerStatus As PlayerStatusEnum

    Public nbTop As Integer
    Public timeLimitLeft As Integer
    Public photo As Image
End Class
