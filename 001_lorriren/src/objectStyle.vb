' Holds inline CSS settings for board elements and turns them into a style string. Integers use -1
' and strings an empty value to mean unset, and only set values are written. clone copies every
' field into a new object, sharing only the FontFamily reference, so callers can adjust a copy
' without touching the original.
Option Compare Text
Imports System.Drawing

Public Class objectStyle
    ''' <summary>
    ''' Since -1 marks unset, a real value of -1 can never be emitted, while 0 is written out.
    ''' </summary>
    Public Const empty_int As Integer = -1
    Public height As Integer = empty_int
    Public width As Integer = empty_int
    Public textAlign As String = ""
    Public backgroundcolor As Color
    Public margin As Integer = empty_int
    Public padding As Integer = empty_int
    Public position As String = ""
    Public left As Integer = empty_int
    Public top As Integer = empty_int
    Public cursor As String = ""
    Public fontfamily As FontFamily = Nothing
    Public fontsize As Integer = empty_int

    ''' <summary>
    ''' Declarations come out in a fixed order. For example, height 26, width 26 and fontsize 14
    ''' with all else unset give "height:26px;width:26px;font-size:14px;".
    ''' </summary>
    Public Overloads Function toHTML() As String
        Dim HTML As String = ""
        If Not height = empty_int Then
            HTML += "height:" & height & "px;"
        End If
        If Not width = empty_int Then
            HTML += "width:" & width & "px;"
        End If
        If Not textAlign = "" Then
            HTML += "text-align:" & textAlign & ";"
        End If
        ' Comparing with a default Color leaves an unassigned background out.
        If Not backgroundcolor = Nothing Then
            HTML += "background-color:" & ColorTranslator.ToHtml(backgroundcolor) & ";"
        End If
        If Not margin = empty_int Then
            HTML += "margin:" & margin & "px;"
        End If
        If Not padding = empty_int Then
            HTML += "padding:" & padding & "px;"
        End If
        If Not left = empty_int Then
            HTML += "left:" & left & "px;"
        End If
        If Not top = empty_int Then
            HTML += "top:" & top & "px;"
        End If
        If Not position = "" Then
            HTML += "position:" & position & ";"
        End If
        If Not cursor = "" Then
            HTML += "cursor:" & cursor & ";"
        End If
        If Not fontfamily Is Nothing Then
            HTML += "font-family:" & fontfamily.Name & ";"
        End If
        If Not fontsize = empty_int Then
            ' Font size is written in pixels.
            HTML += "font-size:" & fontsize & "px;"
        End If
        Return HTML
    End Function
    Public Function clone() As objectStyle
        Return New objectStyle With {.height = height, .width = width, .textAlign = textAlign, .backgroundcolor = backgroundcolor, .margin = margin, .padding = padding, .left = left, .top = top, .position = position, .cursor = cursor, .fontfamily = fontfamily, .fontsize = fontsize}
    End Function
End Class
