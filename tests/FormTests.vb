''' <summary>Ux_Button, the dialogs and the window helpers.</summary>
Public Class FormTests
    <Fact>
    Public Sub Title_bar_drags_each_form()
        ' The test expects each form to move 40, 30, which is the last pointer position less the
        ' first small move's (45 − 5, 35 − 5), so the form should follow the pointer only from
        ' that first move on.
        For Each Shown As Form In New Form() {New Form_Main, New Form_Message, New Form_Quetion}
            Shown.Show()
            ' A condition that is never true makes Pump a plain wait that keeps the message loop
            ' running, so the form is mapped before its location is read.
            Pump(Function() False, 0.5)
            Dim Before As Point = Shown.Location
            Dim At As Point = Center(Shown.Controls.Find("Label_Up", True)(0))
            ' Xdo does not wait, so the script plays out while this thread pumps the events the
            ' form's drag handling needs.
            Dim Drag As Process = Xdo(MoveTo(At) & $" mousedown 1 sleep 0.3 mousemove {At.X + 5} {At.Y + 5} sleep 0.3 mousemove {At.X + 45} {At.Y + 35} sleep 0.3 mouseup 1")
            Pump(Function() Drag.HasExited, 5)
            ' The extra pause lets the last move reach the form before its location is compared.
            Pump(Function() False, 0.3)
            Assert.Equal(New Point(Before.X + 40, Before.Y + 30), Shown.Location)
            Shown.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub Message_shows_its_lines_and_closes_on_ok_enter_escape_and_by_itself()
        ' Each of the three answers gets a fresh message, and each must close it well before the
        ' automatic close.
        For Each Answer As Action(Of Form_Message) In New Action(Of Form_Message)() {Sub(Message) Click(Message.Ux_Ok), Sub(Message) Press(Message, "Return"), Sub(Message) Press(Message, "Escape")}
            Dim Lines As String() = Nothing
            ' The poll is armed before ShowMessage because ShowDialog blocks; its ticks then run
            ' inside the dialog's own loop.
            WhenOpen(Of Form_Message)(Sub(Message)
                                          Lines = {Message.Label_Up.Text, Message.Label_01.Text, Message.Label_02.Text}
                                          Answer(Message)
                                      End Sub)
            Dim Watch As Stopwatch = Stopwatch.StartNew()
            ShowMessage(Nothing, "알림", "첫 줄", "둘째 줄", True)
            Assert.InRange(Watch.Elapsed.TotalSeconds, 0, 5)
            Assert.Equal({"알림", "첫 줄", "둘째 줄"}, Lines)
        Next
        ' With nothing answering, AutoClose alone must close the message, and the test expects
        ' this between 6.9 and 9 seconds.
        Dim Alone As Stopwatch = Stopwatch.StartNew()
        ShowMessage(Nothing, "알림", "첫 줄", "둘째 줄", True)
        Assert.InRange(Alone.Elapsed.TotalSeconds, 6.9, 9)
    End Sub

    Private Function Ask(ByVal Answer As Action(Of Form_Quetion), ByRef Seconds As Double) As Boolean
        Dim Question As New Form_Quetion With {.AutoClose = True}
        ' Nothing arms no answer, which leaves the form's own timer to close it.
        If Answer IsNot Nothing Then WhenOpen(Of Form_Quetion)(Answer)
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Question.ShowDialog()
        Seconds = Watch.Elapsed.TotalSeconds
        Return Question.Result
    End Function

    <Fact>
    Public Sub Question_is_true_on_ok_or_enter_and_false_on_cancel_escape_or_its_timer()
        Dim Seconds As Double
        ' Each answer is paired with the Result it should give; the four lambdas are distinct
        ' instances, so each is a separate key.
        For Each Answer As KeyValuePair(Of Action(Of Form_Quetion), Boolean) In New Dictionary(Of Action(Of Form_Quetion), Boolean) From {
                {Sub(Question) Click(Question.Ux_Ok), True}, {Sub(Question) Press(Question, "Return"), True},
                {Sub(Question) Click(Question.Ux_Cancel), False}, {Sub(Question) Press(Question, "Escape"), False}}
            Assert.Equal(Answer.Value, Ask(Answer.Key, Seconds))
            Assert.InRange(Seconds, 0, 5)
        Next
        Assert.False(Ask(Nothing, Seconds))
        Assert.InRange(Seconds, 6.9, 9)
    End Sub

    <Fact>
    Public Sub Button_raises_UxClick_on_a_click_and_not_while_disabled()
        Dim Message As New Form_Message With {.AutoClose = False}
        Dim Clicks As Integer
        AddHandler Message.Ux_Ok.UxClick, Sub(Sender) Clicks += 1
        Message.Show()
        Pump(Function() False, 0.5)
        ' A disabled control gets no mouse events, so this click must neither count nor close the
        ' form.
        Message.Ux_Ok.Enabled = False
        Click(Message.Ux_Ok)
        Pump(Function() False, 1)
        Assert.Equal(0, Clicks)
        Assert.False(Message.IsDisposed)
        Message.Ux_Ok.Enabled = True
        Click(Message.Ux_Ok)
        ' The enabled click must both raise the counted UxClick and close the form; Pump returns
        ' the final IsDisposed.
        Assert.True(Pump(Function() Message.IsDisposed, 3))
        Assert.Equal(1, Clicks)
    End Sub
End Class
