Option Compare Text
Option Explicit On

Module modProtocl

    ''' <summary>
    ''' Called from Config_init_default. protocl_reset_session_old later clears only the two
    ''' permission flags.
    ''' </summary>
    Public Sub protocl_init_default()
        protoclConf.chan_create = 0
        protoclConf.friends_limit = 5
        protoclConf.ignore_limit = 5
        protoclConf.rand_word = "Lorriren"
        protoclConf.helpChannel = "#Aide"
        protoclConf.opersChannel = "#Operateur"
        protoclConf.official_chan_pref = "#lorriren"
        protoclConf.game_room_pref = "#Partie"
        protoclConf.duplic_room_pref = "#Duplic"
        protoclConf.botscrab_pref = "ORDI"
        protoclConf.can_kban = False
        protoclConf.can_admin = False
    End Sub

    ''' <summary>
    ''' Parses one key=value line; for example " friends_limit=10 " sets friends_limit to 10. Keys
    ''' match regardless of case. Unknown keys and lines without = are ignored. Splitting on every =
    ''' cuts a value at its first =. CInt throws on a non-numeric value for a numeric key, and
    ''' nothing here catches it.
    ''' </summary>
    Public Sub protocl_load_value(ByVal str As String)
        Dim values() As String
        Dim key As String
        str = str.Trim
        values = str.Split("="c)
        If values.Length >= 2 Then
            key = values(0).ToLower
            If key = "chan_create" Then
                protoclConf.chan_create = CInt(values(1))
            ElseIf key = "friends_limit" Then
                protoclConf.friends_limit = CInt(values(1))
            ElseIf key = "ignore_limit" Then
                protoclConf.ignore_limit = CInt(values(1))
            ElseIf key = "official_chan_pref" Then
                protoclConf.official_chan_pref = values(1)
            ElseIf key = "game_room_pref" Then
                ' Underscores are removed; for example "#Partie_" becomes "#Partie".
                protoclConf.game_room_pref = values(1).Replace("_", "")
            ElseIf key = "duplic_room_pref" Then
                protoclConf.duplic_room_pref = values(1)
            ElseIf key = "botscrab_pref" Then
                protoclConf.botscrab_pref = values(1)
            ElseIf key = "rand_word" Then
                protoclConf.rand_word = values(1)
            ElseIf key = "can_kban" Then
                ' Any nonzero integer grants the right. CInt rounds, so "0.4" counts as 0 and
                ' grants nothing.
                If CInt(values(1)) = 0 Then
                    protoclConf.can_kban = False
                Else
                    protoclConf.can_kban = True
                End If
            ElseIf key = "can_admin" Then
                If CInt(values(1)) = 0 Then
                    protoclConf.can_admin = False
                Else
                    protoclConf.can_admin = True
                End If
            End If
        End If
    End Sub 'protocl_load_value

    Public Sub protocl_reset_session_old()
        protoclConf.can_kban = False
        protoclConf.can_admin = False
    End Sub 'protocl_reset_session_old

End Module
