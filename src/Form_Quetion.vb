''' <summary>
''' A question dialog that plays a notification sound on load and records the answer in the public
''' Result field. Enter or the OK control sets True; Escape, the Cancel control or the timer tick
''' sets False. When AutoClose is set before loading, a seven-second timer closes the dialog.
''' Closing disposes the form.
''' </summary>
Public Class Form_Quetion

#Region "Var"
    ''' <summary>
    ''' Defaults to False, so any close path that does not set it counts as a rejection.
    ''' </summary>
    Public Result As Boolean = False
    ''' <summary>
    ''' Read only in Load, so setting it after the form has loaded has no effect.
    ''' </summary>
    Public AutoClose As Boolean = False
#End Region

#Region "이벤트"
    ''' <summary>
    ''' Disposing here means an instance cannot be shown again after it closes.
    ''' </summary>
    Private Sub Form_Question_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Form_Question_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Result = True
            Me.Close()
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Result = False
            Me.Close()
        End If
    End Sub

    Private Sub Form_Question_Load(sender As Object, e As EventArgs) Handles Me.Load
        My.Computer.Audio.Play(Resource_UI.효과음_알림, AudioPlayMode.Background)
        If Me.AutoClose = True Then
            ' 7000 ms gives the user seven seconds to answer.
            Me.Timer_01.Interval = 7000
            Me.Timer_01.Start()
        End If
    End Sub
    Private Sub Timer_01_Tick(sender As Object, e As EventArgs) Handles Timer_01.Tick
        Me.Result = False
        Me.Close()
    End Sub

    ' Label Drag
    Private Sub Label_Up_MouseMove(sender As Object, e As MouseEventArgs) Handles Label_Up.MouseMove
        ' Only a left-button move calls xDrag with the form's handle; the panel handler below does
        ' the same.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            xDrag(Me.Handle)
        End If
    End Sub
    Private Sub Panel_Up_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_Up.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            xDrag(Me.Handle)
        End If
    End Sub
    Private Sub Ux_Ok_UxClick(sender As Object) Handles Ux_Ok.UxClick
        Me.Result = True
        Me.Close()
    End Sub
    Private Sub Ux_Cancel_UxClick(sender As Object) Handles Ux_Cancel.UxClick
        Me.Result = False
        Me.Close()
    End Sub

#End Region

End Class
