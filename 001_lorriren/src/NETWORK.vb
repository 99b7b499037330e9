''' <summary>
''' Values run from -2 to 4 and only UNKNOWN and DISCONNECTED are negative. A new field of this type
''' starts at NOT_CONNECTED, value 0.
''' </summary>
Public Enum UserStatusEnum
    UNKNOWN = -2               'Unknown status
    DISCONNECTED = -1          'user disconnected
    NOT_CONNECTED = 0          'user not connected
    NOT_AUTHENTIFIED = 1       'user not authentified
    CONNECTED = 2              'user connected (non authentified) => or away from clt
    AWAY = 3                   'user marked as away
    AUTHENTIFIED = 4           'user authentified
End Enum
Public Enum UserPlayingstatusEnum
    U_UNKNOWN = -1          'unknown status
    ''' <summary>
    ''' Implicit numbering after U_UNKNOWN gives U_FREE the value 0, which is also the default of a
    ''' new field, and U_BUSY the value 3.
    ''' </summary>
    U_FREE                  'free of playing
    U_PLAYING               'is currently playing
    U_WAITING_PM            'is waiting a PM before starting a game
    U_BUSY                  'is busy
End Enum
Public Enum CryptAlgorithmEnum
    BLOWFISH = 0
    RC4
    RC4_B64
End Enum
Public Enum PlayerStatusEnum
    P_NOT_CONNECTED = 0        'player is not connected
    P_INACTIVE = 1             'player is inactive
    P_WAIT = 2                 'player wait for turn
    P_ACTIVE = 3                'Current Player
    P_OTHERS = 4
End Enum
Public Enum GameStatusEnum
    G_NOT_STARTED = 0
    G_INITIALIZE = 1
    G_ACTIVE = 2
    G_AWAY = 3
    G_INACTIVE = 4
    G_FINISHED = 5
    G_OTHERS = 6
End Enum

Public Enum GameTypeEnum
    G_CLASSIC = 0
    G_BOT = 1
    G_TOURNAMENT = 2
    G_DUPLIC = 3
End Enum
Public Enum GameDuplicType
    DUPLIC_USER = 0
    DUPLIC_A = 1
    DUPLIC_B = 2
    DUPLIC_O = 3
End Enum
Public Enum ContribLevelEnum
    ''' <summary>
    ''' Implicit numbering gives U_NONE 0 through U_TEAM 6, so reordering shifts every later value.
    ''' </summary>
    U_NONE = 0                 'user is not contributor
    U_EXPIRED                  'user was contributor but its account is expired
    U_CONTRIB_EXPIRE_2WEEK     'user expire in 2 weeks
    U_CONTRIB                  'user is contributor and account not expired
    U_SUBSCRIBER               'user is contributor aswell as subscriber = 2 clients
    U_VIP                      'user is VIP contributor
    U_TEAM                     'user is a team member
End Enum
Public Enum MessageType
    ''' <summary>
    ''' Numbered implicitly from 0, so inserting a member changes every later value.
    ''' </summary>
    MSG_USER                   'message from a user
    MSG_PRIVATE                'private message
    MSG_JOIN
    MSG_PART
    MSG_QUIT
    MSG_KICK
    MSG_KBAN
    MSG_PRIVATE_INFO
    MSG_INFO
    MSG_ME_TO_USER
    MSG_ME_TO_ROOM
End Enum
