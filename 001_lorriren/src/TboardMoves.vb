''' <summary>
''' Reset of the whole grid and display of a played word, on the cell routines of Tboard.
''' </summary>
Partial Public Class Tboard

    ''' <summary>
    ''' Empties every square and gives it back its premium colour.
    ''' </summary>
    Public Sub Grid_reset()
        For x = 0 To 14
            For y = 0 To 14
                If grid(x, y) IsNot Nothing Then grid_reset_cell(grid(x, y))
            Next
        Next
        GridFixed = False
    End Sub

    ''' <summary>
    ''' Shows a word on the grid from (x, y), to the right for H and downwards for V; a lower case
    ''' letter is a joker and is worth nothing.
    ''' </summary>
    Public Sub grid_addMove(ByVal m As Tmove)
        Dim x As Integer = m.x, y As Integer = m.y
        For Each c As Char In m.word
            If x > 14 Or y > 14 Then Exit For
            grid_setLetter(grid(x, y), c, letterValue(c))
            If m.orientation = "V"c Then x += 1 Else y += 1
        Next
    End Sub

End Class
