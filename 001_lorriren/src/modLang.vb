Option Compare Text
Option Explicit On

Module modLang

    ' here is only about the user interface, traditionnal strings are put in string table
    Public Const NEW_GAME As String = "Nouvelle partie"
    Public Const NEW_GAME_EN As String = "New game"

    Public Function lang(ByVal word As String) As String
        If clientConf.lang = "EN" Then
            If word = NEW_GAME Then Return NEW_GAME_EN
        End If
        Return word
    End Function
End Module
