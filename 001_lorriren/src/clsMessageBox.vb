' Shows a standard message box a short, fixed delay after it is requested rather than at once.
' Each show overload stores its arguments in private fields, records which overload was used and
' enables the timer. The tick handler counts remaining_time down and then replays the matching
' MessageBox.Show call. The fields are shared between calls, so a later show before the box
' appears overwrites the earlier settings, and only the last one is shown.
Option Compare Text

Public Class clsMessageBox


    ''' <summary>
    ''' Defaults give a delay of five 10 ms ticks, so the box appears at least 50 ms after show. The
    ''' buttons, icon and default button start as OK, None and Button1 for overloads that leave them
    ''' unset.
    ''' </summary>
    Public Sub New()
        Me.timer1.Interval = 10
        Me.remaining_time = 5
        Me.timer1.Enabled = False

        Me._owner = Nothing
        Me._text = Nothing
        Me._caption = Nothing

        Me._msgBoxButtons = MessageBoxButtons.OK
        Me._msgBoxIcon = MessageBoxIcon.None
        Me._msgBoxDefaultButton = MessageBoxDefaultButton.Button1
    End Sub
    Public max_time As Integer = 5
    Public WithEvents timer1 As New System.Windows.Forms.Timer
    Public remaining_time As Integer
    Private _owner As Form
    Private _text As String
    Private _caption As String
    Private _msgBoxButtons As MessageBoxButtons
    Private _msgBoxIcon As MessageBoxIcon
    Private _msgBoxDefaultButton As MessageBoxDefaultButton
    ''' <summary>
    ''' Holds 0 to 4, one per show overload, so the tick handler replays the same overload. Any
    ''' other value shows nothing.
    ''' </summary>
    Public _type_call As Integer
    ''' <summary>
    ''' Runs once per tick. With remaining_time at 5, ticks take it to 4, 3, 2, 1 and 0, so the
    ''' fifth tick shows the box.
    ''' </summary>
    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        If Me.remaining_time > 0 Then
            Me.remaining_time -= 1
            ' Only the tick that reaches zero shows the box. The countdown then starts again on a
            ' fresh timer that the next show enables.
            If Me.remaining_time = 0 Then
                Me.timer1.Enabled = False
                Me.timer1.Dispose()
                ' Because timer1 is declared WithEvents, assigning the new timer moves the Handles
                ' binding to it, so its ticks still reach this handler.
                Me.timer1 = New System.Windows.Forms.Timer
                Me.timer1.Interval = 10
                Me.remaining_time = 5
                ' If the owner or text is Nothing, no box is shown, but the countdown has already
                ' been reset.
                If Not Me._owner Is Nothing AndAlso Not Me._text Is Nothing Then
                    Select Case Me._type_call
                        Case 0
                            MessageBox.Show(Me._owner, Me._text)
                        Case 1
                            MessageBox.Show(Me._owner, Me._text, Me._caption)

                        Case 2
                            MessageBox.Show(Me._owner, Me._text, Me._caption, Me._msgBoxButtons)

                        Case 3
                            MessageBox.Show(Me._owner, Me._text, Me._caption, Me._msgBoxButtons, Me._msgBoxIcon)

                        Case 4
                            MessageBox.Show(Me._owner, Me._text, Me._caption, Me._msgBoxButtons, Me._msgBoxIcon, Me._msgBoxDefaultButton)

                    End Select
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Passes no caption, so a caption stored by an earlier call stays in the field but is not
    ''' used.
    ''' </summary>
    Public Sub show(owner As Form, Text As String)
        Me._owner = owner
        Me._text = Text
        Me._type_call = 0
        Me.timer1.Enabled = True
    End Sub

    Public Sub show(owner As Form, Text As String, caption As String)
        Me._owner = owner
        Me._text = Text
        Me._caption = caption
        Me._type_call = 1
        Me.timer1.Enabled = True
    End Sub

    Public Sub show(owner As Form, Text As String, caption As String, msgBoxButtons As MessageBoxButtons)
        Me._owner = owner
        Me._text = Text
        ' In Visual Basic an empty string also equals Nothing, so both an empty and a missing
        ' caption keep the caption stored by an earlier call.
        If Not caption = Nothing Then
            Me._caption = caption
        End If

        Me._msgBoxButtons = msgBoxButtons
        Me._type_call = 2
        Me.timer1.Enabled = True
    End Sub


    Public Sub show(owner As Form, Text As String, caption As String, msgBoxButtons As MessageBoxButtons, msgboxIcon As MessageBoxIcon)
        Me._owner = owner
        Me._text = Text
        If Not caption = Nothing Then
            Me._caption = caption
        End If

        Me._msgBoxButtons = msgBoxButtons
        Me._msgBoxIcon = msgboxIcon
        Me._type_call = 3
        Me.timer1.Enabled = True
    End Sub


    Public Sub show(owner As Form, Text As String, caption As String, msgBoxButtons As MessageBoxButtons, msgboxIcon As MessageBoxIcon, msgboxDefaultButton As MessageBoxDefaultButton)
        Me._owner = owner
        Me._text = Text
        If Not caption = Nothing Then
            Me._caption = caption
        End If

        Me._msgBoxButtons = msgBoxButtons
        Me._msgBoxIcon = msgboxIcon
        Me._msgBoxDefaultButton = msgboxDefaultButton
        Me._type_call = 4

        Me.timer1.Enabled = True
    End Sub

End Class
