Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports vb
Imports Xunit

' Drives the form as a user does: its own On... methods raise the events that its Handles clauses
' take, and the results are read from the readouts, the title and the commands that the controller
' stand-in writes to standard output.
Public Class mainFormTests
    Implements IDisposable

    Private ReadOnly output As New StringWriter()
    Private ReadOnly form As mainForm
    Private ReadOnly timer As Timer
    Private ReadOnly timerStarted As Boolean

    Public Sub New()
        ' Output is redirected before the form is built, so any command sent while the form starts
        ' up also lands in the writer.
        Console.SetOut(output)
        form = New mainForm()
        form.Show()
        ' Timer1 is read as a non-public instance property through reflection; if it were not
        ' found, GetProperty would return Nothing and the constructor would fail.
        timer = CType(GetType(mainForm).GetProperty("Timer1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), Timer)
        ' Whether the timer is running is recorded before stopping it, so the start-up test can
        ' still check that the form started it.
        timerStarted = timer.Enabled
        ' With the timer stopped, speeds change only when a test calls Tick, so the counts of
        ' steps in each test are exact.
        timer.Stop()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' Calls the protected On... method by name on the runtime type, so the event is raised and
        ' the form's handlers run as if the user acted.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Private Sub Tick(Optional ByVal times As Integer = 1)
        For i = 1 To times
            Raise(timer, "OnTick", EventArgs.Empty)
        Next
    End Sub

    Private Sub Press(ByVal key As Keys)
        Raise(form, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Private Sub Release(ByVal key As Keys)
        Raise(form, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    Private Sub Mouse(ByVal method As String, ByVal ParamArray boxes() As String)
        For Each box In boxes
            ' Each named box gets a left-button event at point (5,5), one box after another in the
            ' order given.
            Raise(form.Controls(box), method, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Next
    End Sub

    Private Function Speeds() As String
        Return form.Controls("X_velocity_display").Text & "," & form.Controls("Y_velocity_display").Text
    End Function

    Private Function Sent() As String()
        Dim lines = output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        ' Clearing the writer means the next call returns only commands sent after this one.
        output.GetStringBuilder().Clear()
        Return lines
    End Function

    <Fact>
    Public Sub Start_ShowsConnectionTurnsArrowsAndSendsZeroSpeeds()
        Assert.Equal("Controller stand-in, address """"", form.Text)
        Assert.Equal("0,0", Speeds())
        Assert.True(timerStarted)
        ' The arrow image is wider than high, so only the boxes turned by a quarter are higher.
        For Each box In {"up_arrow", "down_arrow", "left_arrow", "right_arrow"}
            Dim image = CType(form.Controls(box), PictureBox).Image
            Assert.Equal(box = "up_arrow" OrElse box = "down_arrow", image.Width > image.Height)
        Next
        ' Discards the commands sent during start-up, so the assertion below sees only what this
        ' tick sends.
        Sent()
        Tick()
        Assert.Equal({"JG 0,0"}, Sent())
    End Sub

    <Fact>
    Public Sub KeyboardJog_ArrowKeysSetSpeedsAndEachTickSendsThem()
        Press(Keys.Right)
        Press(Keys.Down)
        Sent()
        Tick()
        Assert.Equal("400,-400", Speeds())
        Assert.Equal({"JG 400,-400"}, Sent())
        ' Keys released in another window send no key-up: losing the focus ends the hold.
        Raise(form, "OnDeactivate", EventArgs.Empty)
        Tick()
        Assert.Equal("0,0", Speeds())
    End Sub

    <Fact>
    Public Sub MouseJog_HoldingAnArrowBoxJogsUntilReleased()
        Mouse("OnMouseDown", "right_arrow", "down_arrow")
        Tick()
        Assert.Equal("400,-400", Speeds())
        Mouse("OnMouseUp", "right_arrow", "down_arrow")
        Tick()
        Assert.Equal("0,0", Speeds())
        Mouse("OnMouseDown", "left_arrow", "up_arrow")
        Tick()
        Assert.Equal("-400,400", Speeds())
        Mouse("OnMouseUp", "left_arrow", "up_arrow")
        Tick()
        Assert.Equal("0,0", Speeds())
    End Sub

    <Fact>
    Public Sub BeginJog_SendsShThenBg()
        Sent()
        Raise(form.Controls("begin_jog"), "OnClick", EventArgs.Empty)
        Assert.Equal({"SH XY", "BG XY"}, Sent())
    End Sub

    <Fact>
    Public Sub StopJog_SendsSt()
        Sent()
        Raise(form.Controls("stop_jog"), "OnClick", EventArgs.Empty)
        Assert.Equal({"ST XY"}, Sent())
    End Sub

    <Fact>
    Public Sub Speed_ClimbsBy400AndStopsAt10000()
        Press(Keys.Right)
        Press(Keys.Down)
        ' Three ticks of 400 each give 1200 on X and -1200 on Y.
        Tick(3)
        Assert.Equal("1200,-1200", Speeds())
        ' Twenty-six ticks in all would reach 10400, but the speed stays at 10000, which is first
        ' reached on the twenty-fifth tick.
        Tick(23)
        Assert.Equal("10000,-10000", Speeds())
    End Sub

    <Fact>
    Public Sub Speed_FallsBy800AndSnapsToZeroBelow800()
        Press(Keys.Left)
        Press(Keys.Up)
        Tick(3)
        Release(Keys.Left)
        Release(Keys.Up)
        ' From -1200 and 1200, one tick falls by 800, giving -400 and 400.
        Tick()
        Assert.Equal("-400,400", Speeds())
        ' Left at 400 in size, below 800, the next tick sets both speeds to 0.
        Tick()
        Assert.Equal("0,0", Speeds())
    End Sub

    <Fact>
    Public Sub Speed_BothKeysOfAnAxisHeldLeaveItUnchanged()
        Press(Keys.Right)
        Press(Keys.Up)
        Tick(2)
        Press(Keys.Left)
        Press(Keys.Down)
        ' After two ticks at 800 each, holding both keys on each axis keeps 800 through three more
        ' ticks.
        Tick(3)
        Assert.Equal("800,800", Speeds())
    End Sub

    <Fact>
    Public Sub Buttons_LetArrowKeysThrough()
        For Each button In {"begin_jog", "stop_jog"}
            For Each key In {Keys.Left, Keys.Right, Keys.Up, Keys.Down}
                ' IsInputKey starts False, so True after the call shows that the button marked the
                ' arrow key as an input key.
                Dim e As New PreviewKeyDownEventArgs(key)
                Raise(form.Controls(button), "OnPreviewKeyDown", e)
                Assert.True(e.IsInputKey, button & " " & key.ToString())
            Next
        Next
    End Sub
End Class
