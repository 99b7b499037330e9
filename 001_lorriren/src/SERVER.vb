''' <summary>
''' langCulture is Nothing in a new instance, and a copied clientConfig shares the same CultureInfo
''' object.
''' </summary>
Public Structure clientConfig
    Public name As String
    Public pass As String
    Public version As String
    Public revision As Integer
    Public lang As String
    Public langCulture As Globalization.CultureInfo
    Public channelMessages_capacity As Integer
    Public channelMessages_reduce As Integer
    Public lusers_frequency As Integer
End Structure
Public Structure ScrabConfig
    Public server1 As String
    Public server2 As String
    Public serverTunnel As String                     'url of the tunnel server
    Public serverTunnel_port As Integer
    Public serverTunnel2 As String                     'url of the tunnel server (in case alternative tunnel)
    Public serverTunnel2_port As Integer
    Public serv_port As Integer
    Public serv2_port As Integer
    Public serv_pass As String
    Public botservName As String
    Public gameservName As String       'Game server name
    Public official_channel_pass As String               'Password for official channels
    ''' <summary>
    ''' botservList is Nothing in a new instance, and a copied ScrabConfig shares the same list
    ''' object.
    ''' </summary>
    Public botservList As List(Of String)                'list of botserv
End Structure

Public Structure userOptions
    Public t As Integer
End Structure
