''' <summary>
''' One room of the room lists (all rooms, default rooms).
''' </summary>
Public Class TChannelInfo
    Public name As String          'room name
    Public nbUser As Integer       'number of users in the room
    Public mode As String          'room modes
    Public topic As String         'room topic
End Class
