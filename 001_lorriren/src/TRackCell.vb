' Represents one slot of the exchange row or rack as an HTML table cell, identified by its index
' x. Its style is cellStyle followed by a full border from lineStyle, both in toHTML and when
' cellSize restyles the bound element.
Imports System.Drawing

Public Class TRackCell
    Inherits clsboardElement
    Public cellStyle As objectStyle
    Public x As Integer
    Public containedTile As Ttile
    Public emptyText As String
    Public lineStyle As TlineStyle = New TlineStyle(Color.White, 1, "solid")
    Private _letter As Char = " "


    Public Sub New()
        emptyText = "&nbsp"
        containedTile = Nothing
    End Sub

    Public Overloads Function toHTML() As String

        Dim currentId As String
        Dim bordersHTMLcode As String = ""
        ' The id is "rack_" plus the index, e.g. "rack_9". The exchange board uses it to bind
        ' elements after drawing, and hit-testing matches the class RackCell.
        currentId = "rack_" & x.ToString
        bordersHTMLcode = bordersHTMLcode + "BORDER: " & lineStyle.ToString() & ";"

        Return "<td class=RackCell id=" & currentId & "  align=left valign=top style=""" & cellStyle.toHTML & bordersHTMLcode & """>&nbsp;</td>"
    End Function
    Public Property cellSize As Size
        Get
            Return New Size(cellStyle.width, cellStyle.height)
        End Get
        Set(value As Size)
            cellStyle.height = value.Height
            cellStyle.width = value.Width
            If Not element Is Nothing Then
                ' Errors while restyling the bound element are ignored.
                Try
                    element.Style = cellStyle.toHTML & "BORDER: " & lineStyle.ToString() & ";"
                Catch ex As Exception

                End Try

            End If

        End Set
    End Property

End Class
