' Runs a Flappy Bird style game on this form, where the bird and the pipes are controls inside
' GroupBox1 and three timers drive play. PlayTimer counts down while GlobalVariables.active is
' True, then sets playing and starts MoveTimer. Each MoveTimer tick moves the top pipes, re-aligns
' each bottom pipe under its top pipe, applies gravity and checks for hits. Space, Up or a click
' starts JumpTimer, which lifts the bird while jumping holds off the fall. Hitting a pipe or the
' ceiling ends play, and reaching the floor opens GameOver and closes this form.
Imports System.IO
Namespace FlappyBird
Public Class Form1
    Dim playerX As Integer
    Dim playerY As Integer
    ''' <summary>
    ''' Counts JumpTimer ticks in the current jump and is reset to 0 when the jump ends.
    ''' </summary>
    Dim jumpTime As Integer
    Dim tickSpeed As Integer = 1
    ''' <summary>
    ''' Pixels the bird moves per tick, both rising and falling. It is doubled each time play is
    ''' lost, so the dead bird drops faster.
    ''' </summary>
    Dim moveDistance As Integer = 10
    ''' <summary>
    ''' Largest Y the bird can have before it sits on the floor of GroupBox1. It is set in
    ''' Form1_Load.
    ''' </summary>
    Dim stageMaxY As Integer
    ''' <summary>
    ''' While True, MoveTimer skips gravity, so only JumpTimer moves the bird.
    ''' </summary>
    Dim jumping As Boolean
    ''' <summary>
    ''' Gates input: no jump can start until the countdown sets this, and a crash clears it again.
    ''' </summary>
    Dim playing As Boolean = False
    ''' <summary>
    ''' Countdown value shown in lblSeconds, lowered by one on each PlayTimer tick.
    ''' </summary>
    Dim seconds As Integer = 3
    ''' <summary>
    ''' Vertical space between a top pipe's lower edge and the top of its bottom pipe.
    ''' </summary>
    Dim gapSize As Integer = 150
    ''' <summary>
    ''' Space and Up start the same jump as a click, and they are ignored before the countdown ends
    ''' and after a crash.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                If playing Then
                    jumping = True
                    JumpTimer.Enabled = True
                End If
            Case Keys.Up
                If playing Then
                    jumping = True
                    JumpTimer.Enabled = True
                End If
        End Select
    End Sub

    Private Sub Form1_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        If playing Then
            jumping = True
            JumpTimer.Enabled = True
        End If
    End Sub 'lets the jump timer know when to jump

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        playerX = picPlayer.Location.X
        playerY = picPlayer.Location.Y
        JumpTimer.Interval = tickSpeed 'these 2 lines set each interval to the tick speed, so if i ever change the tick speed I don't have to manually change each interval
        MoveTimer.Interval = tickSpeed 'I could use them to slow down / speed up the game speed
        stageMaxY = GroupBox1.Size.Height - picPlayer.Size.Height

        ' Controls at Y 0 count as top pipes, and anything else keeps its size here. Int(Rnd() *
        ' 335) + 1 gives a height from 1 to 335.
        For Each control As Object In GroupBox1.Controls
            If control IsNot picPlayer Then 'just makes sure the top pipes start with different heights
                If control.location.Y = 0 Then
                    control.size = New Size(control.size.width, Int(Rnd() * 335) + 1)
                End If
            End If
        Next

        ' Each bottom pipe is built from its paired top pipe, and MoveTimer recomputes the same
        ' six pairs on every tick.
        picPipeB1.Location = New Point(picPipeT1.Location.X, picPipeT1.Size.Height + gapSize)
        ' The bottom pipe starts gapSize below the top pipe and reaches the box floor: a top
        ' height of 165 gives Y 315 and height 484 - 315 = 169.
        picPipeB1.Size = New Size(picPipeT1.Size.Width, GroupBox1.Size.Height - (picPipeT1.Size.Height + gapSize))


        picPipeB2.Location = New Point(picPipeT2.Location.X, picPipeT2.Size.Height + gapSize)
        picPipeB2.Size = New Size(picPipeT2.Size.Width, GroupBox1.Size.Height - (picPipeT2.Size.Height + gapSize))


        picPipeB3.Location = New Point(picPipeT3.Location.X, picPipeT3.Size.Height + gapSize)
        picPipeB3.Size = New Size(picPipeT3.Size.Width, GroupBox1.Size.Height - (picPipeT3.Size.Height + gapSize))


        picPipeB4.Location = New Point(picPipeT4.Location.X, picPipeT4.Size.Height + gapSize)
        picPipeB4.Size = New Size(picPipeT4.Size.Width, GroupBox1.Size.Height - (picPipeT4.Size.Height + gapSize))

        picPipeB5.Location = New Point(picPipeT5.Location.X, picPipeT5.Size.Height + gapSize)
        picPipeB5.Size = New Size(picPipeT5.Size.Width, GroupBox1.Size.Height - (picPipeT5.Size.Height + gapSize))


        picPipeB6.Location = New Point(picPipeT6.Location.X, picPipeT6.Size.Height + gapSize)
        picPipeB6.Size = New Size(picPipeT6.Size.Width, GroupBox1.Size.Height - (picPipeT6.Size.Height + gapSize))
    End Sub

    ''' <summary>
    ''' While jumpTime is at most 50 / moveDistance, the bird rises moveDistance pixels per tick.
    ''' With 10, that is 5 ticks and a 50 pixel rise, and the sixth tick clears jumping so gravity
    ''' takes over again.
    ''' </summary>
    Private Sub JumpTimer_Tick(sender As Object, e As EventArgs) Handles JumpTimer.Tick
        jumpTime += 1
        If jumpTime <= 50 / moveDistance Then
            picPlayer.BackgroundImage = Image.FromFile(Path.Combine(Application.StartupPath, "Flappy Bird Up.png"))
            playerY = playerY - moveDistance
            picPlayer.Location = New Point(playerX, playerY)
        Else
            jumping = False
            jumpTime = 0
            JumpTimer.Enabled = False
        End If
    End Sub

    Private Sub MoveTimer_Tick(sender As Object, e As EventArgs) Handles MoveTimer.Tick
        For Each control In GroupBox1.Controls 'this if statement checks if the player is hitting the pipes
            ' Every control in the box other than the bird counts as an obstacle. Losing here does
            ' not stop MoveTimer, so the bird keeps falling until it reaches the floor.
            If control IsNot picPlayer AndAlso picPlayer.Bounds.IntersectsWith(control.Bounds) Then
                playing = False
                moveDistance *= 2
                Exit For
            End If
        Next

        For Each control As Object In GroupBox1.Controls 'this moves the pipes (simply it reduces the x co-ordinate)
            ' Only top pipes move here, and the bottom pipes are placed from them after these
            ' loops.
            If control IsNot picPlayer AndAlso control.location.Y = 0 Then
                control.location = New Point(control.location.X - 2, control.location.Y)

                ' A point is scored only when a top pipe's left edge lands exactly on the bird's
                ' X. X only ever drops by 2 here, so one pass can score at most once.
                If control.location.x = picPlayer.Location.X Then
                    GlobalVariables.score += 1
                    lblScore.Text = "Score: " & GlobalVariables.score
                End If
            End If
        Next

        ' A top pipe that is fully off the left edge wraps to X 1150 with a fresh random height,
        ' so the six pairs cycle without end.
        For Each control As Object In GroupBox1.Controls
            ' Check if the control is a top pipe that has moved past the left edge
            If control IsNot picPlayer AndAlso control.location.Y = 0 AndAlso control.location.x + control.size.width <= 0 Then
                ' Set a new location for the control
                control.location = New Point(1150, control.location.Y)
                control.size = New Size(control.size.width, Int(Rnd() * 335) + 1)
            End If
        Next

        ' Runs after the move and the wrap, so each bottom pipe takes this tick's X and height
        ' from its top pipe.
        picPipeB1.Location = New Point(picPipeT1.Location.X, picPipeT1.Size.Height + gapSize)
        picPipeB1.Size = New Size(picPipeT1.Size.Width, GroupBox1.Size.Height - (picPipeT1.Size.Height + gapSize))


        picPipeB2.Location = New Point(picPipeT2.Location.X, picPipeT2.Size.Height + gapSize)
        picPipeB2.Size = New Size(picPipeT2.Size.Width, GroupBox1.Size.Height - (picPipeT2.Size.Height + gapSize))


        picPipeB3.Location = New Point(picPipeT3.Location.X, picPipeT3.Size.Height + gapSize)
        picPipeB3.Size = New Size(picPipeT3.Size.Width, GroupBox1.Size.Height - (picPipeT3.Size.Height + gapSize))


        picPipeB4.Location = New Point(picPipeT4.Location.X, picPipeT4.Size.Height + gapSize)
        picPipeB4.Size = New Size(picPipeT4.Size.Width, GroupBox1.Size.Height - (picPipeT4.Size.Height + gapSize))

        picPipeB5.Location = New Point(picPipeT5.Location.X, picPipeT5.Size.Height + gapSize)
        picPipeB5.Size = New Size(picPipeT5.Size.Width, GroupBox1.Size.Height - (picPipeT5.Size.Height + gapSize))


        picPipeB6.Location = New Point(picPipeT6.Location.X, picPipeT6.Size.Height + gapSize)
        picPipeB6.Size = New Size(picPipeT6.Size.Width, GroupBox1.Size.Height - (picPipeT6.Size.Height + gapSize))
        ' The bird falls moveDistance per tick unless a jump is running or it is at the floor. The
        ' image shows Dead once playing is False.
        If (jumping = False And playerY < stageMaxY) Then
            If playing Then
                picPlayer.BackgroundImage = Image.FromFile(Path.Combine(Application.StartupPath, "Flappy Bird Down.png"))
            Else
                picPlayer.BackgroundImage = Image.FromFile(Path.Combine(Application.StartupPath, "Flappy Bird Dead.png"))
            End If

            playerY = playerY + moveDistance
            picPlayer.Location = New Point(playerX, playerY)
        End If
        ' Flying above the top of the box ends play in the same way as a pipe hit.
        If playerY < 0 Then
            playing = False
            moveDistance *= 2
        End If
        ' A fall can pass stageMaxY by up to moveDistance - 1 pixels, and this check then stops
        ' the game loop, shows GameOver and closes the form.
        If playerY >= stageMaxY Then
            MoveTimer.Enabled = False
            GameOver.Show()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until GlobalVariables.active is True. Starting from 3, it shows 2, 1 and 0 on
    ''' three ticks, and on the fourth it clears the label, starts MoveTimer, sets playing and
    ''' disables itself.
    ''' </summary>
    Private Sub PlayTimer_Tick(sender As Object, e As EventArgs) Handles PlayTimer.Tick
        If GlobalVariables.active = True Then
            If seconds > 0 Then
                seconds -= 1
                lblSeconds.Text = seconds
            Else
                lblSeconds.ForeColor = Color.FromArgb(0, 192, 192)
                lblSeconds.Text = ""
                lblSeconds.SendToBack()
                lblSeconds.Location = New Point(0, 0)
                MoveTimer.Enabled = True
                playing = True
                PlayTimer.Enabled = False
            End If
        End If
    End Sub
End Class
End Namespace
