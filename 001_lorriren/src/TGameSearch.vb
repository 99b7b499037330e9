''' <summary>
''' Plain data record for one game listing: its ID, type character, creator and creator PM, current
''' and minimum player counts, turn, player and game time limits, contest mode, PM range, option
''' string, sujet and room, plus turn number, sack count and last turn for spectating or replay.
''' </summary>
Public Class TGameSearch

    Public gameID As String
    Public gameType As Char
    Public creator As String
    Public creatorPM As Integer
    Public nbUser As Integer
    Public minUser As Integer
    Public turnTimeLimit As Long
    Public playerTimeLimit As Long
    Public GameTimeLimit As Long
    Public contestMode As Char
    Public minPM As Integer
    Public maxPM As Integer
    Public Goptions As String
    Public sujet As String
    Public gameRoom As String

    'pour le spec/replay
    Public turnNumber As Integer
    Public sack_count As Integer
    Public last_turn As String

End Class
