Public Structure Tmove
    Public x As Integer                    'abscissa
    Public y As Integer                    'ordinate
    ''' <summary>
    ''' A new instance holds ChrW(0), which is neither H nor V.
    ''' </summary>
    Public orientation As Char             'horizontal = H, vertical = V
    Public word As String                  'the word trying to pose
    Public point As Integer                'the number of point that can earn the player by posing the word
    ''' <summary>
    ''' ERR_NONE is 0, so a new Tmove reports no error until err is set.
    ''' </summary>
    Public err As TmoveErrorEnum           'type of error in case move invalid
End Structure

Public Enum TmoveErrorEnum
    ERR_NONE = 0                           'no error
    ERR_NO_TILES_FOUND = 1                 'no tiles has been found on the board at position
    ERR_NOT_CONTINUE = 2                   'tiles found on board, but not alignet
    ERR_SHOULD_START_MIDDLE = 3            'tiles should start by the center of the board
    ERR_NOT_LINKED = 4                     'word tiles are not linked to existing tiles on the board
    ERR_WORD_TO_LONG = 5                   'word is to long
    ERR_LETTER_REPLACE = 6                 'user replacing actual tiles by the move word
    ERR_NOT_HAVE_ALL_TILES = 7             'user not owning all tiles needed for placing the word
End Enum

''' <summary>
''' Fields share the bonusEnum member names, plus UserRack, POSE and MOVE. Each field starts as
''' Color.Empty.
''' </summary>
Public Structure TgridCellColors
    Public NONE As System.Drawing.Color
    Public LCD As System.Drawing.Color
    Public LCT As System.Drawing.Color
    Public MCD As System.Drawing.Color
    Public MCT As System.Drawing.Color
    Public UserRack As System.Drawing.Color
    Public POSE As System.Drawing.Color
    Public MOVE As System.Drawing.Color          ' the cell belong to the current move
End Structure

''' <summary>
''' NONE is 0 and the other members follow as 1 to 4, so a new field defaults to NONE.
''' </summary>
Public Enum bonusEnum
    NONE = 0
    LCD
    LCT
    MCD
    MCT
End Enum
