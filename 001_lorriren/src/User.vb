''' <summary>
''' One user of the lists (connected users, free players, search results, friends) and the infos of
''' the current user: the friend record TFriend (name, status) with what the web site tells of him.
''' </summary>
Public Class User
    Inherits TFriend
    Public classLevel As Integer                   'oper class level (0 = not oper)
    Public className As String                     'oper class name
    Public contribLevel As ContribLevelEnum        'contributor level
    Public PM As Integer                           'points
    Public PMD As Integer                          'points in duplicate
    Public note As Integer                         'note
    Public escape_mark As Integer                  'escape mark
    Public playing_status As UserPlayingstatusEnum 'playing status
End Class
