''' <summary>
''' Calls board_init_values, then checks word and letter multipliers at sample coordinates: corners
''' and edge middles triple the word, the centre doubles it, ordinary squares stay at 1.
''' </summary>
Public Class BoardTests

    <Fact>
    Public Sub Premium_squares_follow_the_standard_board()
        board_init_values()
        Assert.Equal(3, boardWordValue(0, 0))
        Assert.Equal(3, boardWordValue(7, 14))
        Assert.Equal(2, boardWordValue(7, 7))
        Assert.Equal(2, boardWordValue(13, 1))
        Assert.Equal(3, boardLetterValue(5, 1))
        Assert.Equal(2, boardLetterValue(3, 0))
        Assert.Equal(2, boardLetterValue(8, 8))
        Assert.Equal(1, boardLetterValue(7, 7))
        Assert.Equal(1, boardWordValue(1, 0))
    End Sub

End Class
