Public Structure Oper
    Public name As String          'Oper command
    Public className As String     'Associated class
End Structure

''' <summary>
''' A new WebConfig holds Nothing in every String field and BLOWFISH, value 0, as crypt_method until
''' assigned.
''' </summary>
Public Structure WebConfig
    Public serv_url As String          'Url of the webserver
    Public serv_auth As String          'Url of the webserver
    Public serv_selfcert As String          'Url of the webserver (for test purpose)
    Public authPage As String          'url for authentification page (with resource returned)
    Public picturePage As String       'url for download picture
    Public operListPage As String           'url for download Operator list
    Public viewProfilePage As String       'url for display a profile
    Public motdPage As String       'url for display public message of the day
    Public chanListPage As String       'url for get channel list
    Public adsPage As String       'url for get advertisement about the app
    Public small_adsPage As String       'url for get small advertisement about the app
    Public miniFichePage As String       'url for get a user mini fiche
    Public server2_url As String          'Url of webserver used to update the change_log box
    Public userListPage As String       'url for get user list
    Public defaultChanListPage As String       'url for get default channels
    Public queryPage As String       'url for access the query API
    Public crypt_method As CryptAlgorithmEnum              'crypt method
    Public strkey As String             'string that is used to initiate encryption between webserver and client
End Structure

Public Structure TProtoclConfig
    Public friends_limit As Integer             'number of friends thats is allowed for a user
    Public ignore_limit As Integer              'number of ignore thats is allowed for a user
    Public chan_create As Integer               'minimal cost of channel creation
    Public rand_word As String                  'random word for security
    Public helpChannel As String                'channel for user help
    Public opersChannel As String               'channel for all opers
    Public official_chan_pref As String         'official channel name prefix
    Public game_room_pref As String             'game room prefix
    Public duplic_room_pref As String                'game duplic creation
    Public botscrab_pref As String              'bot scrab prefix
    Public can_kban As Boolean                  'if kick and ban option is opened or not
    Public can_admin As Boolean                  'if admin option is opened or not
End Structure

''' <summary>
''' As a Structure this is copied on assignment, but the copy shares the same User and Image objects
''' through infos and picture, so changes made to those objects show in both copies.
''' </summary>
Public Structure TcurrentUser
    Public name As String                     'nickname
    Public pass As String                     'password
    ''' <summary>
    ''' A new instance starts at NOT_CONNECTED, value 0, and playing_status starts at U_FREE, value
    ''' 0.
    ''' </summary>
    Public state As UserStatusEnum            'User state
    Public connecting As Boolean              'is in the connection process
    Public playing_status As UserPlayingstatusEnum      'Playing status
    Public playerNum As Integer               'Player number
    Public infos As User                   'User object that contain user infos
    Public picture As System.Drawing.Image         'user picture
    Public lang As String                     'user emotion language "fr" or "eng"
    Public duplic_turn_validated As Boolean     'if the current player validated this turn of the game
    Public event_detect_sent As Boolean         'if the user already sent event detect message
    Public event_detect_warn As Boolean         'if the user ask DD to warn him in case of event detection
    Public allow_auto_reconnect As Boolean         'if the user allowing the auto-reconnect when disconnected
    ''' <summary>
    ''' Holds Date.MinValue in a new instance.
    ''' </summary>
    Public last_Greceive As Date         'the last recetion time from gameserver
    Public default_chan As String         'the default channel used on application launching
End Structure
''' <summary>
''' playerList and observerList are Nothing in a new TGame and must be created before items are
''' added; copying a TGame copies the list references, not the lists.
''' </summary>
Public Structure TGame
    Public gameID As String                         'identifier of the game
    Public gameType As GameTypeEnum                 'type of game
    Public gameStatus As GameStatusEnum             'status of the game
    Public creatorName As String                    'playerName of the creator
    Public minUser As Integer                       'minimal number of user who can play
    Public turnTimeLimit As Integer                 'Turn time limit in minutes (0 = unlimited)
    Public playerTimeLimit As Integer               'payerTimeLimit in minutes (0 = unlimited)
    Public gameTimeLimit As Integer                 'gameTime limit in minutes (0 = unlimited)
    ''' <summary>
    ''' A new instance holds ChrW(0), which matches none of Y, y, N or n.
    ''' </summary>
    Public contestMode As Char                      'contest mode YyNn
    Public description As String                    'welcome message desctiption of this game
    Public Goptions As String                       'option string
    Public nbUser As Integer                        'number of user of this game
    Public gameRoom As String                       'Room name of this game
    Public sack_count As Integer                    'Number of tile in the sack
    ''' <summary>
    ''' Declared Long while the limits beside it are Integer, so copying this value into an Integer
    ''' field can overflow.
    ''' </summary>
    Public startedTurnTime As Long                  'Start date of playing the current turn
    Public turnNumber As Integer                    'The current number of played turn for this game (reset to 0 in case of Pass)
    Public consecutivePass As Integer               'The current number of consecutive passes
    Public currentPlayerNum As Integer              'The player that is currently playing
    Public turnTimeLeft As Integer                  'The time left for playing current turn
    Public gameTimeLeft As Integer                  'The time left for the game
    ''' <summary>
    ''' Defaults to DUPLIC_USER, value 0.
    ''' </summary>
    Public gameDuplicType As GameDuplicType           'if this game is a duplic 1 or 2
    Public remaining_contestation_time As Integer      'Remaining time for contestation of the last turn
    Public playerList As List(Of Player)            'player list that participate to this game
    Public observerList As List(Of String)            'observer list that observe (watch) this game
    Public waiting_time As Integer                  'time of game server inactivity
End Structure

''' <summary>
''' Values are distinct powers of two from 1 to 64, so they combine with Or and are tested with And.
''' For example, NWMF_UNLOADING Or NWMF_SHOWHELP = 17. There is no Flags attribute, so ToString
''' shows a combined value as a number.
''' </summary>
Public Enum NWMF
    NWMF_UNLOADING = 1 'page is unloading
    NWMF_USERINITED = 2 'binding has been initialized
    NWMF_FIRST_USERINITED = 4 'returned only once for one binder
    NWMF_OVERRIDEKEY = 8 'set when the current key is not enforced
    NWMF_SHOWHELP = 16 'help is shown
    NWMF_HTMLDIALOG = 32
    NWMF_FROMPROXY = 64
End Enum

''' <summary>
''' Defaults to Disconnected, value 0.
''' </summary>
Public Enum TorvenexSocketState
    Disconnected = 0
    Resolving = 1
    Listening = 2
    Connecting = 3
    Connected = 4
End Enum

''' <summary>
''' Value type: an item read from a List(Of GFileData) is a copy, so setting busy or data on it
''' leaves the stored item unchanged until the copy is written back.
''' </summary>
Public Structure GFileData
    Public fid As String          'File identifier
    Public ftype As Char          'File type
    Public nbPacket As Integer    'message number
    Public data As String         'file data
    Public busy As Boolean        'if this downloading process is busy or not
End Structure

Public Structure systConfig
    Public os As String
    Public MAC As String
    Public VSN As String
    Public HSN As String
End Structure

Public Structure latestClientConfig
    Public name As String
    Public version As String
    Public Revision As Integer
    Public allowUpdate_from As String
    Public MinAllowedVersion As String
    Public download_link As String
    Public update_link As String
End Structure
