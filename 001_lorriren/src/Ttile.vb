' Represents one letter tile rendered as a one-cell HTML table, carrying its letter, value and the
' cell that holds it. The inherited element is the outer table, and each display change is written
' into its first TD. The style setters skip the DOM when the value is unchanged and ignore errors
' such as an unbound element. containerCell is typed Object and holds either a rack cell or a grid
' cell, told apart by type checks here and in the exchange board's drop code.
Option Compare Text
Imports System.Drawing

Public Class Ttile
    Inherits clsboardElement

    Public x As Integer
    Public tileStyle As objectStyle
    Public lineStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Public letter As Char = " "
    Public value As Integer = 0
    Public containerCell As Object = Nothing
    Public Const emptyText As String = "&nbsp;"


    Public Function toHTML() As String
        Dim currentId As String
        Dim currentIdTD As String

        ' The table id, e.g. tile_2, is used to rebind the element after moves. The TD id is
        ' tileTD_id2 and the TD carries the style.
        currentId = "tile_" & x.ToString
        currentIdTD = "tileTD_id" & x.ToString

        Return "<table class=Tile id=" & currentId & "  align=center cellspacing=0 cellpadding=0 border=0><tr><td class=TileTD id=" & currentIdTD & "  style=""" & tileStyle.toHTML & """>&nbsp;</td></tr></table>"
    End Function
    Public Sub setLetter(newLetter As Char, newValue As Integer)
        ' Letter and value are always stored and the TD rewritten, even when unchanged. element is
        ' not checked for Nothing.
        Me.letter = newLetter
        Me.value = newValue
        Dim tileHTML As String = Me.letter
        tileHTML += "<font size=" & 2 & " ><sub  >" & newValue & "</sub></font>"
        If element.GetElementsByTagName("TD").Count > 0 Then
            element.GetElementsByTagName("TD")(0).InnerHtml = tileHTML
        End If
    End Sub
    Public Sub reset()
        Me.letter = " "
        Me.value = 0
        Try
            If element.GetElementsByTagName("TD").Count > 0 Then
                element.GetElementsByTagName("TD")(0).InnerHtml = emptyText
            End If
        Catch ex As Exception

        End Try


    End Sub
    Public Sub setBackgroundColor(newColor As Color)
        ' Skips when the color is unchanged. Otherwise the cursor is also reset to auto, so a
        ' recolored tile stops showing the hand cursor.
        If Me.tileStyle.backgroundcolor = newColor Then
            Exit Sub
        End If
        Me.tileStyle.backgroundcolor = newColor
        Me.tileStyle.cursor = "auto"
        Try
            If element.GetElementsByTagName("TD").Count > 0 Then
                element.GetElementsByTagName("TD")(0).Style = tileStyle.toHTML
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub setCursor(newCursor As String)
        If Me.tileStyle.cursor = newCursor Then
            Exit Sub
        End If
        Me.tileStyle.cursor = newCursor
        Try
            If element.GetElementsByTagName("TD").Count > 0 Then
                element.GetElementsByTagName("TD")(0).Style = tileStyle.toHTML
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub setTextFamily(newFontFamily As FontFamily)
        ' FontFamily is compared by reference, so an equal but separate object still causes a
        ' rewrite.
        If Me.tileStyle.fontfamily Is newFontFamily Then
            Exit Sub
        End If
        Me.tileStyle.fontfamily = newFontFamily
        Try
            If element.GetElementsByTagName("TD").Count > 0 Then
                element.GetElementsByTagName("TD")(0).Style = tileStyle.toHTML
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub setTextFontSize(newFontSize As Integer)
        If Me.tileStyle.fontsize = newFontSize Then
            Exit Sub
        End If
        Me.tileStyle.fontsize = newFontSize
        Try
            If element.GetElementsByTagName("TD").Count > 0 Then
                element.GetElementsByTagName("TD")(0).Style = tileStyle.toHTML
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the holding cell's HTML and containedTile and blanks the letter. value and this
    ''' tile's containerCell are left as they were, and a tile without a rack or grid container is
    ''' untouched.
    ''' </summary>
    Public Sub removeFromContainer()
        If TypeOf containerCell Is TRackCell Then
            Dim tmpRackCell As TRackCell = CType(containerCell, TRackCell)
            tmpRackCell.element.InnerHtml = tmpRackCell.emptyText
            tmpRackCell.containedTile = Nothing
            Me.letter = " "
        ElseIf TypeOf containerCell Is TGridCell Then
            Dim tmpGridCell As TGridCell = CType(containerCell, TGridCell)
            tmpGridCell.element.InnerHtml = tmpGridCell.emptyText
            tmpGridCell.containedTile = Nothing
            Me.letter = " "
        End If
    End Sub
    Public Property cellSize As Size
        Get
            Return New Size(tileStyle.width, tileStyle.height)
        End Get
        Set(value As Size)
            ' New dimensions are stored even when no element is bound.
            tileStyle.height = value.Height
            tileStyle.width = value.Width
            If Not element Is Nothing Then
                Try
                    If element.GetElementsByTagName("TD").Count > 0 Then
                        element.GetElementsByTagName("TD")(0).Style = tileStyle.toHTML
                    End If
                Catch ex As Exception

                End Try
            End If
        End Set
    End Property
End Class
