' Draws the label's text word by word in a shrinking font, placing the words left to right from
' the top edge. A word that would run past the control's width may be split with a line break, but
' only once per paint. After drawing, the label's own font is set to 9pt of the same family. The
' small classes below hold a name and fill a one-item list with it.
Imports System.Drawing.Drawing2D

Public Class MyLabel
    Inherits Label

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim brushlist() As Brush = {Brushes.Red, Brushes.Orange, Brushes.Green, Brushes.Blue}
        Dim currentBrush As Integer = 0
        ' Splitting on single spaces means two spaces in a row give an empty word, which still
        ' uses up one font step.
        Dim parts() As String = Me.Text.Split(" "c)
        Dim xpos As Single = 0
        Dim ypos As Single = 0
        Dim partnum As Integer
        Dim breaklimit As Integer
        For Each part As String In parts
            ' Each word is one point smaller than the one before: the first is 10pt, the second
            ' 9pt, the third 8pt, and no word goes below 1pt.
            Dim f As New Font(Me.Font.FontFamily, Math.Max(1, 10 - (partnum * 1)))
            For nr As Integer = 0 To part.Length - 1
                If (xpos + e.Graphics.MeasureString(part.Substring(0, nr), f).Width) > Me.Width Then
                    ' breaklimit is not reset between words, so only the first overflowing word in
                    ' a paint gets a line break.
                    If breaklimit = 0 Then
                        ' The break goes one character before the overflow point; when nr is 0,
                        ' cut stays 0 and the break comes before the whole word.
                        Dim cut As Integer = Math.Max(0, nr - 1)
                        part = part.Substring(0, cut) & "" & vbNewLine & part.Substring(cut)
                        breaklimit += 1
                        Exit For
                    End If
                End If
            Next
            ' Each word is drawn one pixel lower than the one before it, since y is partnum.
            e.Graphics.DrawString(part, f, Brushes.Black, xpos, 0 + partnum * 1)
            xpos += e.Graphics.MeasureString(part, f).Width
            ypos = Math.Max(ypos, e.Graphics.MeasureString(part, f).Height)
            f.Dispose()
            currentBrush += 1
            If currentBrush >= brushlist.Length Then
                currentBrush = 0
            End If
            partnum += 1
        Next

        Dim nf As New Font(Me.Font.FontFamily, 9)
        ' If the fonts differ, assigning the new one replaces the label's font.
        If nf.Equals(Me.Font) Then
            nf.Dispose()
        Else
            Me.Font = nf
        End If
    End Sub


End Class

Public Class monTest
    Public name As String
End Class

Public Class myList
    Sub b()
        Dim nbList As List(Of monTest) = New List(Of monTest) From {New monTest}
        nbList(0).name = ""
    End Sub
End Class
