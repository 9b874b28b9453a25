''' <summary>
''' A notification window that plays a resource sound on load and closes on Enter, Escape, its OK
''' control, or a seven-second timer when AutoClose is True. Holding the left button over the top
''' panel or label drags the window via Module_App.xDrag. Every close path ends in FormClosing,
''' which disposes the form, so an instance cannot be shown twice.
''' </summary>
Public Class Form_Message

    ''' <summary>
    ''' Read only in the Load handler, so set it before showing the form; later changes neither
    ''' start nor stop the timer.
    ''' </summary>
    Public AutoClose As Boolean = True

    Private Sub Form_Message_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Me.Dispose()

    End Sub

    Private Sub Form_Message_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    Private Sub Form_Message_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        My.Computer.Audio.Play(Resource_UI.효과음_알림, AudioPlayMode.Background)

        If AutoClose = True Then
            ' 7000 milliseconds gives the seven-second auto-close.
            Timer_01.Interval = 7000
            Timer_01.Start()
        End If

    End Sub

    Private Sub Timer_01_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_01.Tick

        Me.Close()

    End Sub

#Region "타이틀바 드래그 & 타이틀바 버튼"

    Private Sub Label_Up_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label_Up.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Module_App.xDrag(Me.Handle)
        End If
    End Sub

    Private Sub Panel_Up_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_Up.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Module_App.xDrag(Me.Handle)
        End If
    End Sub

#End Region

    Private Sub Ux_Ok_UxClick(sender As Object) Handles Ux_Ok.UxClick

        Me.Close()

    End Sub
End Class
