''' <summary>
''' Plays the game's default Form1, as Form2 reaches it, through its own Timer1 ticks and key events.
''' </summary>
Module Game

    ReadOnly Property Field As Form1
        Get
            Return DodgeBlocks_3._0__revised_again_.My.MyProject.Forms.Form1
        End Get
    End Property

    ReadOnly Property GoodJob As Form2
        Get
            Return DodgeBlocks_3._0__revised_again_.My.MyProject.Forms.Form2
        End Get
    End Property

    ''' <summary>
    ''' Shows Form1 (its Load starts clock and timer) and begins a round from the start positions.
    ''' The tests pump no messages, so Timer1 ticks only through Tick. A "Good Job" window that an
    ''' earlier test left open is closed, as the player's answer would.
    ''' </summary>
    Sub NewRound()
        ' ToList copies the open Form2 windows before any is closed, because closing a form
        ' removes it from Application.OpenForms and would change the collection while it is being
        ' walked.
        Application.OpenForms.OfType(Of Form2)().ToList().ForEach(Sub(w) w.Close())
        Field.Show()
        Field.RestartGame()
        ' The stopwatch is restarted here so that elapsed-time checks, such as the 10-second wait
        ' and the under-200 ms check, count from this round.
        Field.stopWatch.Restart()
        ' A key-up for Left releases that key if an earlier test left it held, so the first Tick
        ' of a round does not move the player.
        Press("OnKeyUp", Keys.Left)
    End Sub

    Function RedBlocks() As PictureBox()
        ' The order matters: the column test expects each block in this array to lie wholly to the
        ' left of the next one.
        Return {Field.PictureBox1, Field.PictureBox2, Field.PictureBox3, Field.PictureBox4, Field.PictureBox5, Field.PictureBox6, Field.PictureBox12}
    End Function

    Sub Tick()
        ' OnTick is protected, so reflection calls it; it raises Timer1's Tick on this thread, and
        ' each call runs exactly one game step with no message loop.
        Field.Timer1.GetType().GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Field.Timer1, {EventArgs.Empty})
    End Sub

    Sub Press(keyEvent As String, key As Keys)
        ' keyEvent must name a protected instance method of Control, such as OnKeyDown or OnKeyUp;
        ' invoking it on Form1 raises that form's key handlers as a real key event would.
        GetType(Control).GetMethod(keyEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Field, {New KeyEventArgs(key)})
    End Sub

End Module

Public Class GameTests

    <Fact>
    Sub ArrowKeyMovesThePlayerAndReleaseStopsIt()
        NewRound()
        Press("OnKeyDown", Keys.Left)
        Tick()
        ' From the start point (496, 443), one tick with Left held moves the player 10 pixels to
        ' (486, 443).
        Assert.Equal(New Point(486, 443), Field.PlayerBlock.Location)
        Press("OnKeyUp", Keys.Left)
        Tick()
        Assert.Equal(New Point(486, 443), Field.PlayerBlock.Location)
    End Sub

    <Theory>
    <InlineData(Keys.Left, 5, 300, 0, 300)>
    <InlineData(Keys.Right, 965, 300, 971, 300)>
    <InlineData(Keys.Up, 300, 5, 300, 0)>
    <InlineData(Keys.Down, 300, 595, 300, 599)>
    Sub PlayerStopsAtTheFieldsEdges(key As Keys, x As Integer, y As Integer, endX As Integer, endY As Integer)
        NewRound()
        Field.PlayerBlock.Location = New Point(x, y)
        Press("OnKeyDown", key)
        Tick()
        Assert.Equal(New Point(endX, endY), Field.PlayerBlock.Location)
    End Sub

    <Fact>
    Sub RedBlocksFallAndComeBackAboveTheTop()
        NewRound()
        Dim f = Field
        Dim reds = RedBlocks()
        ' The expected tops are each red block's current Top plus 10, which is one tick's fall.
        Dim tops = reds.Select(Function(b) b.Top + 10).ToArray()
        Tick()
        Assert.Equal(tops, reds.Select(Function(b) b.Top).ToArray())
        ' At Top 550 the next tick carries PictureBox3 past the bottom, so it must reappear above
        ' the top, between -20 and -1, and within the x range 300 to 375.
        f.PictureBox3.Top = 550
        Tick()
        Assert.InRange(f.PictureBox3.Top, -20, -1)
        Assert.InRange(f.PictureBox3.Left, 300, 375)
    End Sub

    <Fact>
    Sub EachRedBlockComesBackInItsOwnColumn()
        NewRound()
        Dim f = Field
        Dim reds = RedBlocks()
        For i = 1 To 200
            ' Each pass respawns every red block. It then checks that all of them sit above the
            ' field and inside its width, and that neighbouring blocks in RedBlocks order do not
            ' overlap horizontally.
            f.MakePbx1()
            f.MakePbx2()
            f.MakePbx3()
            f.MakePbx4()
            f.MakePbx5()
            f.MakePbx6()
            f.MakePbx12()
            Assert.All(reds, Sub(b) Assert.True(b.Top < 0 AndAlso b.Left >= 0 AndAlso b.Right <= f.ClientSize.Width))
            For c = 1 To reds.Length - 1
                Assert.True(reds(c - 1).Right < reds(c).Left, "red blocks share a column")
            Next
        Next
    End Sub

    <Fact>
    Sub TimedObstaclesJoinAtTheirTimeAndComeBackWhenTheyLeave()
        NewRound()
        Dim f = Field
        ' This moves the player away from PictureBox7's entry point (10, 500), so that obstacle's
        ' arrival does not end the round.
        f.PlayerBlock.Location = New Point(300, 300)
        ' The wait lasts until the round's clock reads 10 seconds, the moment at which PictureBox7
        ' has joined and PictureBox8 has not.
        Threading.Thread.Sleep(TimeSpan.FromSeconds(10) - f.stopWatch.Elapsed)
        Tick()
        Assert.True(f.PictureBox7.Visible)
        Assert.False(f.PictureBox8.Visible)
        Assert.Equal(New Point(10, 500), f.PictureBox7.Location)
        ' PictureBox7, PictureBox14 and PictureBox15 are set beside the far edges so one tick
        ' takes each one off the field. PictureBox7 comes back off the left side, PictureBox14
        ' comes back at the top (0), and PictureBox15 comes back at x 963.
        f.PictureBox14.Visible = True
        f.PictureBox15.Visible = True
        f.PictureBox7.Left = 925
        f.PictureBox14.Top = 590
        f.PictureBox15.Left = 5
        Tick()
        Assert.InRange(f.PictureBox7.Left, -50, -1)
        Assert.InRange(f.PictureBox7.Top, 430, 590)
        Assert.Equal(0, f.PictureBox14.Top)
        Assert.Equal(963, f.PictureBox15.Left)
    End Sub

    <Fact>
    Sub AHitStopsTheClockAndShowsTheTime()
        NewRound()
        Dim f = Field
        ' Putting PictureBox1 on the player's spot makes the next tick register a hit.
        f.PictureBox1.Location = f.PlayerBlock.Location
        Tick()
        Assert.False(f.stopWatch.IsRunning)
        Assert.False(f.Timer1.Enabled)
        Assert.True(GoodJob.Visible)
        ' The clock has stopped, so its Elapsed read now equals the value shown in Label3.
        Assert.Equal(f.stopWatch.Elapsed.ToString(), GoodJob.Label3.Text)
    End Sub

    <Fact>
    Sub AHiddenTimedBoxNeverEndsARoundAndAShownOneDoes()
        NewRound()
        Dim f = Field
        ' In a fresh round PictureBox7 is hidden, so overlapping it must leave the timer and the
        ' clock running.
        f.PlayerBlock.Location = f.PictureBox7.Location
        Tick()
        Assert.True(f.Timer1.Enabled)
        Assert.True(f.stopWatch.IsRunning)
        f.PictureBox7.Visible = True
        Tick()
        Assert.False(f.Timer1.Enabled)
    End Sub

    <Fact>
    Sub YesStartsANewRoundFromTheStart()
        NewRound()
        Dim f = Field
        ' Holding Up and showing PictureBox7 before the hit lets the test check that Yes clears
        ' both: after the restart, PictureBox7 is hidden and a further tick leaves the player in
        ' place.
        Press("OnKeyDown", Keys.Up)
        f.PictureBox7.Visible = True
        ' The 200 ms wait makes the later check, under 200 ms, prove that the clock was reset
        ' rather than resumed.
        Threading.Thread.Sleep(200)
        f.PictureBox2.Location = f.PlayerBlock.Location
        Tick()
        Dim window = GoodJob
        window.Button2.PerformClick()
        Assert.True(window.IsDisposed)
        Assert.True(f.Timer1.Enabled)
        Assert.True(f.stopWatch.IsRunning)
        Assert.True(f.stopWatch.ElapsedMilliseconds < 200)
        Assert.False(f.PictureBox7.Visible)
        Assert.Equal(New Point(496, 443), f.PlayerBlock.Location)
        Assert.Equal(New Point(208, 88), f.PictureBox2.Location)
        Tick()
        Assert.Equal(New Point(496, 443), f.PlayerBlock.Location)
    End Sub

End Class
