Imports System.Reflection

' WinForms under Mono has one UI thread: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test drives a new Form1 as the program shows it, raising its timers' ticks and its key
' and click events in place of the clock and the user.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own fresh
    ''' Form1, which Dispose releases afterwards.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        ' The module's fields are shared and outlive each form, so a score or an inactive flag
        ' left by an earlier test would carry over without this reset.
        GlobalVariables.score = 0
        GlobalVariables.active = True
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' Calling the protected On method raises the event to the form's handlers as a real tick
        ' or keypress would; a misspelt name makes GetMethod return Nothing and Invoke then
        ' throws.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Raising OnTick does not check Enabled, so tests can tick a timer the form has stopped, as
    ''' the falling tests do.
    ''' </summary>
    Private Shared Sub Tick(timer As Timer, Optional times As Integer = 1)
        For i = 1 To times
            Raise(timer, "OnTick", EventArgs.Empty)
        Next
    End Sub

    Private Sub Press(key As Keys)
        Raise(form, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Private ReadOnly Property Playing As Boolean
        Get
            ' GetValue returns an Object, which is converted to Boolean on return.
            Return GetType(Form1).GetField("playing", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
        End Get
    End Property

    Private Sub StartPlay()
        ' Three ticks count down 2, 1, 0 and the fourth starts play, as CountdownThenPlay checks.
        Tick(form.PlayTimer, 4)
    End Sub

    <Fact>
    Public Sub CountdownThenPlay()
        For Each shown In {"2", "1", "0"}
            Tick(form.PlayTimer)
            Assert.Equal(shown, form.lblSeconds.Text)
            Assert.False(form.MoveTimer.Enabled)
        Next
        Tick(form.PlayTimer)
        Assert.Equal("", form.lblSeconds.Text)
        Assert.True(form.MoveTimer.Enabled)
        Assert.True(Playing)
        Assert.False(form.PlayTimer.Enabled)
    End Sub

    <Fact>
    Public Sub JumpLiftsBirdOnlyWhilePlaying()
        ' Before play starts, a jump key must not start the jump timer.
        Press(Keys.Space)
        Assert.False(form.JumpTimer.Enabled)
        StartPlay()
        Dim y = form.picPlayer.Top
        Press(Keys.Space)
        ' Six jump ticks lift the bird 50 in all, and the jump timer then stops itself.
        Tick(form.JumpTimer, 6)
        Assert.Equal(y - 50, form.picPlayer.Top)
        Assert.False(form.JumpTimer.Enabled)
        Press(Keys.Up)
        Assert.True(form.JumpTimer.Enabled)
        Tick(form.JumpTimer, 6)
        ' The jump timer was stopped by the last six ticks, so being enabled again shows that a
        ' click also starts a jump.
        Raise(form, "OnClick", EventArgs.Empty)
        Assert.True(form.JumpTimer.Enabled)
    End Sub

    <Fact>
    Public Sub MoveTickScrollsPipesAndDropsBird()
        StartPlay()
        ' At -64, one tick of 2 moves the pipe further off the left edge, and it is expected to
        ' wrap to 1150.
        form.picPipeT1.Left = -64
        Dim tops = {form.picPipeT2, form.picPipeT3, form.picPipeT4, form.picPipeT5, form.picPipeT6}
        Dim xs = tops.Select(Function(p) p.Left).ToArray()
        Dim y = form.picPlayer.Top
        Tick(form.MoveTimer)
        Assert.Equal(xs.Select(Function(x) x - 2), tops.Select(Function(p) p.Left))
        Assert.Equal(1150, form.picPipeT1.Left)
        Dim pairs = {(form.picPipeT1, form.picPipeB1), (form.picPipeT2, form.picPipeB2), (form.picPipeT3, form.picPipeB3),
                     (form.picPipeT4, form.picPipeB4), (form.picPipeT5, form.picPipeB5), (form.picPipeT6, form.picPipeB6)}
        For Each pair In pairs
            Dim top = pair.Item1
            ' For example, a top pipe 200 high needs a bottom pipe from y 350 with height 134,
            ' ending at 484.
            Assert.Equal(New Rectangle(top.Left, top.Height + 150, top.Width, 484 - top.Height - 150), pair.Item2.Bounds)
        Next
        Assert.Equal(y + 10, form.picPlayer.Top)
        Assert.True(Playing)
    End Sub

    <Fact>
    Public Sub PipeReachingBirdScores()
        StartPlay()
        ' One tick moves the pipe to 210, which must score exactly one point.
        form.picPipeT1.Left = 212
        Tick(form.MoveTimer)
        Assert.Equal(1, GlobalVariables.score)
        Assert.Equal("Score: 1", form.lblScore.Text)
    End Sub

    <Fact>
    Public Sub HittingPipeEndsPlayAndDoublesFall()
        StartPlay()
        form.picPipeT1.Bounds = New Rectangle(210, 0, 65, 300)
        Dim y = form.picPlayer.Top
        Tick(form.MoveTimer)
        Assert.False(Playing)
        Assert.Equal(y + 20, form.picPlayer.Top)
    End Sub

    <Fact>
    Public Sub FlyingAboveTopEndsPlayAndDoublesFall()
        StartPlay()
        For i = 1 To 5
            Press(Keys.Space)
            Tick(form.JumpTimer, 6)
        Next
        ' Five jumps of 50 from a start of 231 give -19.
        Assert.Equal(-19, form.picPlayer.Top)
        Tick(form.MoveTimer) ' falls 10 to -9, still above the top
        Assert.False(Playing)
        Tick(form.MoveTimer)
        ' Once play has ended, the bird falls 20 per tick instead of 10, reaching 11.
        Assert.Equal(-9 + 20, form.picPlayer.Top)
    End Sub

    <Fact>
    Public Sub FallingToFloorShowsGameOverWithScore()
        StartPlay()
        form.picPipeT1.Left = 212
        ' The bound keeps a broken game from looping forever, and the loop exits once the form has
        ' closed itself.
        For i = 1 To 100
            If form.IsDisposed Then Exit For
            Tick(form.MoveTimer)
        Next
        Assert.True(form.IsDisposed)
        ' Single fails unless exactly one GameOver form is open.
        Dim over = Application.OpenForms.OfType(Of GameOver)().Single()
        Assert.Equal("Score: 1", over.lblScore.Text)
        ' Closing it keeps the form from staying open into later tests.
        over.Close()
    End Sub
End Class
