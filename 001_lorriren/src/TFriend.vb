''' <summary>
''' Holds a friend's name and their current UserStatusEnum status.
''' </summary>
Public Class TFriend
    Public name As String
    Public status As UserStatusEnum
End Class
