' TEMPORARY declarations while the pieces are written (not to be committed)
Public Class frmSearchList
    Inherits Form
    Public gridSearchList As New DataGridView
    Public pictDesc As New PictureBox
    Public lblDesc As New Label
    Public Sub getList_searchAvailable()
    End Sub
    Public Sub getList_searchByName(ByVal pseudo As String)
    End Sub
    Public Sub gridSearchList_update()
    End Sub
    Public Sub gridUserAvailableList_update()
    End Sub
End Class
Public Class frmAbout
    Inherits Form
End Class
Public Class frmParamBackground
    Inherits Form
End Class
Public Class frmChannelCreate
    Inherits Form
End Class
Public Class frmChanHelp
    Inherits Form
End Class
Public Module modComputerInfo
    Public Function MC_V3() As String
        Return ""
    End Function
    Public Function VSN(ByVal d As String) As String
        Return ""
    End Function
End Module
Public Module modParseGameData
    Public Sub parseGameData(ByVal data As String)
    End Sub
End Module
