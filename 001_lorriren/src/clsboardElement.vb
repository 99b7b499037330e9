''' <summary>
''' Base of the board's cells and tiles: the HTML element that shows them in the board's document.
''' </summary>
Public Class clsboardElement
    Public element As HtmlElement
End Class
