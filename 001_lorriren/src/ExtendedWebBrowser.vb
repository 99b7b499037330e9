Imports System.ComponentModel

''' <summary>
''' WebBrowser that tells the URL of a new window it is asked to open: NewWindowExtended is raised
''' before the standard NewWindow event, and cancelling it cancels NewWindow too.
''' </summary>
Public Class ExtendedWebBrowser
    Inherits WebBrowser

    Public Event NewWindowExtended As EventHandler(Of WebBrowserNewWindowExtendedEventArgs)

    Protected Overrides Sub OnNewWindow(ByVal e As CancelEventArgs)
        Dim target As Uri = Nothing
        If Not Uri.TryCreate(Me.StatusText, UriKind.Absolute, target) Then target = Me.Url
        Dim args As New WebBrowserNewWindowExtendedEventArgs(target, Me.Url, NWMF.NWMF_USERINITED)
        RaiseEvent NewWindowExtended(Me, args)
        e.Cancel = args.Cancel
        If Not e.Cancel Then MyBase.OnNewWindow(e)
    End Sub
End Class

Public Class WebBrowserNewWindowExtendedEventArgs
    Inherits CancelEventArgs

    Public ReadOnly Url As Uri
    Public ReadOnly UrlContext As Uri
    Public ReadOnly Flags As NWMF

    Public Sub New(ByVal url As Uri, ByVal urlContext As Uri, ByVal flags As NWMF)
        Me.Url = url
        Me.UrlContext = urlContext
        Me.Flags = flags
    End Sub
End Class
