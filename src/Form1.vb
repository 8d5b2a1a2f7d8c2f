''' <summary>
''' Runs a single-form dodging game driven by a 20 ms timer. On each tick it tests the player for
''' overlaps, drops seven blocks down the screen, releases eight side blocks on a schedule read from
''' the stopwatch, and moves the player one step in the held direction. The MakePbx routines send
''' falling blocks back above the top, and the Check…Box routines wrap side blocks; both draw
''' positions through the Random overloads. Key events only write myDirection, which the tick reads,
''' so input takes effect on the next tick. Any overlap stops the timer and stopwatch and shows
''' Form2, and RestartGame puts every block back and re-enables the timer.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Elapsed time is shown as the running score and schedules the side blocks. It is stopped on
    ''' any collision.
    ''' </summary>
    Public stopWatch As System.Diagnostics.Stopwatch
    ''' <summary>
    ''' Shared generator behind both Random overloads. Each MakePbx routine replaces it with a new
    ''' instance before drawing.
    ''' </summary>
    Dim p_Random As Random
    Dim pbSurface As Windows.Forms.PictureBox
    ''' <summary>
    ''' Movement code read by the tick: 1 left, 2 right, 3 up, 4 down, 5 standing still. It starts
    ''' at 5 so the player stays put until a key is pressed.
    ''' </summary>
    Dim myDirection As Integer = 5
    ''' <summary>
    ''' Starts the timer and stopwatch as soon as the form loads, so play begins immediately.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "DodgeBlocks 3.0"

        ' A 20 ms interval gives about 50 ticks per second. Every speed below is in pixels per
        ' tick, so a step of 10 is roughly 500 pixels per second.
        Timer1.Interval = 20
        Timer1.Enabled = True
        stopWatch = New Stopwatch()
        stopWatch.Start()

        p_Random = New Random()

        pbSurface = New Windows.Forms.PictureBox()
        pbSurface.Parent = Me
        pbSurface.BackColor = Color.Black
        pbSurface.Dock = DockStyle.Fill

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label1.Text = stopWatch.Elapsed.ToString()


        ' Collisions are tested before anything moves, so they use the positions left by the
        ' previous tick. A block respawned later in this tick is not tested until the next one.
        Call CheckCollisions()


        PictureBox1.Top += 10
        PictureBox3.Top += 10
        PictureBox2.Top += 10
        PictureBox4.Top += 10
        PictureBox5.Top += 10
        PictureBox6.Top += 10
        PictureBox12.Top += 10

        ' Tested after the move: a block at Y 550 goes to 560, which is past 555, so it is sent
        ' back above the top in this same tick.
        If PictureBox1.Location.Y > 555 Then
            Call MakePbx1()
        End If

        If PictureBox2.Location.Y > 555 Then
            Call MakePbx2()
        End If

        If PictureBox3.Location.Y > 555 Then
            Call MakePbx3()
        End If

        If PictureBox4.Location.Y > 555 Then
            Call MakePbx4()
        End If


        If PictureBox5.Location.Y > 555 Then
            Call MakePbx5()
        End If


        If PictureBox6.Location.Y > 555 Then
            Call MakePbx6()
        End If

        If PictureBox12.Location.Y > 555 Then
            Call MakePbx12()
        End If


        ' Seconds is the seconds part of Elapsed (0 to 59) and stays at 10 for about 50 ticks.
        ' Setting Visible again is harmless, and a shown side block stays visible until
        ' RestartGame hides it, so a new side block joins every five seconds from 10 to 45.
        If stopWatch.Elapsed.Seconds = 10 Then
            PictureBox7.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 15 Then
            PictureBox8.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 20 Then
            PictureBox9.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 25 Then
            PictureBox10.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 30 Then
            PictureBox11.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 35 Then
            PictureBox13.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 40 Then
            PictureBox14.Visible = True
        End If

        If stopWatch.Elapsed.Seconds = 45 Then
            PictureBox15.Visible = True
        End If

        ' Only visible side blocks move and wrap. PictureBox7 to PictureBox11 travel rightwards at
        ' 10 pixels per tick, while the last three move leftwards.
        If PictureBox7.Visible = True Then
            PictureBox7.Left += 10
            Call CheckFirstBox()
        End If

        If PictureBox8.Visible = True Then
            PictureBox8.Left += 10
            Call CheckSecondBox()
        End If

        If PictureBox9.Visible = True Then
            PictureBox9.Left += 10
            Call CheckThirdBox()
        End If

        If PictureBox10.Visible = True Then
            PictureBox10.Left += 10
            Call CheckFourthBox()
        End If

        If PictureBox11.Visible = True Then
            PictureBox11.Left += 10
            Call CheckFifthBox()
        End If

        ' Moves up and left by 10 and 6 pixels per tick, which is why CheckSixthBox watches both
        ' edges.
        If PictureBox13.Visible = True Then
            PictureBox13.Left -= 10
            PictureBox13.Top -= 6
            Call CheckSixthBox()
        End If

        If PictureBox14.Visible = True Then
            PictureBox14.Left -= 8
            PictureBox14.Top += 10
            Call CheckSeventhBox()
        End If

        If PictureBox15.Visible = True Then
            PictureBox15.Left -= 10
            Call CheckEighthBox()
        End If

        ' Moves the player 10 pixels in the held direction and clamps the position to 0..971
        ' horizontally and 0..599 vertically. For example, at X 965 moving right gives 975, which
        ' is set back to 971.
        Select Case myDirection

            Case 1
                PlayerBlock.Left -= 10
                If PlayerBlock.Location.X < 0 Then
                    PlayerBlock.Left = 0
                End If

            Case 2
                PlayerBlock.Left += 10
                If PlayerBlock.Location.X > 971 Then
                    PlayerBlock.Left = 971
                End If

            Case 3
                PlayerBlock.Top -= 10
                If PlayerBlock.Location.Y < 0 Then
                    PlayerBlock.Top = 0
                End If

            Case 4
                PlayerBlock.Top += 10
                If PlayerBlock.Location.Y > 599 Then
                    PlayerBlock.Top = 599
                End If

            ' Assigns the location to itself, leaving the player in place.
            Case 5
                PlayerBlock.Location = PlayerBlock.Location

        End Select

    End Sub

    ''' <summary>
    ''' Wraps the lowest rightward block. Once past X 927 it restarts at a Left of -50 to -1 and a
    ''' Top of 430 to 590, since the upper bound passed to Random is exclusive.
    ''' </summary>
    Sub CheckFirstBox()
        If PictureBox7.Location.X > 927 Then
            PictureBox7.Left = Random(-50, 0)
            PictureBox7.Top = Random(430, 591)
        End If
    End Sub

    Sub CheckSecondBox()
        If PictureBox8.Location.X > 927 Then
            PictureBox8.Left = Random(-49, 0)
            PictureBox8.Top = Random(330, 400)
        End If
    End Sub

    Sub CheckThirdBox()
        If PictureBox9.Location.X > 927 Then
            PictureBox9.Left = Random(-100, 0)
            PictureBox9.Top = Random(200, 292)
        End If
    End Sub

    Sub CheckFourthBox()
        If PictureBox10.Location.X > 927 Then
            PictureBox10.Left = Random(-60, 0)
            PictureBox10.Top = Random(85, 170)
        End If
    End Sub


    Sub CheckFifthBox()
        If PictureBox11.Location.X > 927 Then
            PictureBox11.Left = Random(-30, 0)
            PictureBox11.Top = Random(9, 53)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the block that climbs up and left. As soon as either coordinate drops below zero it
    ''' restarts near the lower right, with Left 850 to 926 and Top 562 to 599.
    ''' </summary>
    Sub CheckSixthBox()
        If PictureBox13.Location.X < 0 Or PictureBox13.Location.Y < 0 Then
            PictureBox13.Left = Random(850, 927)
            PictureBox13.Top = Random(562, 600)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the block that falls down and left. Only its vertical position is tested; past Y 591
    ''' it restarts at the top edge with Left 850 to 926.
    ''' </summary>
    Sub CheckSeventhBox()
        If PictureBox14.Location.Y > 591 Then
            PictureBox14.Left = Random(850, 927)
            PictureBox14.Top = 0
        End If
    End Sub

    ''' <summary>
    ''' Wraps the leftward block back to X 963 with a Top from 0 to 455.
    ''' </summary>
    Sub CheckEighthBox()
        If PictureBox15.Location.X < 0 Then
            PictureBox15.Left = 963
            PictureBox15.Top = Random(0, 456)
        End If
    End Sub


    ''' <summary>
    ''' Sole collision entry point, called once per tick with the player as source.
    ''' </summary>
    Sub CheckCollisions()

        CheckCollision(PlayerBlock, False)

    End Sub

    ''' <summary>
    ''' Runs every test only while src is visible. The seven falling blocks are always tested, but
    ''' side blocks only when visible, so hidden side blocks at their start positions cannot end the
    ''' game. Each hit stops the stopwatch and timer, shows Form2 and resets myDirection. Nothing
    ''' returns early, so several overlaps in one tick each reach Form2.Show.
    ''' </summary>
    Sub CheckCollision(ByRef src As PictureBox, ByVal Hide As Boolean)

        If src.Visible = True Then

            ' Or, unlike OrElse, evaluates every test. The result is true if the player touches
            ' any of the seven falling blocks.
            If PlayerBlock.Bounds.IntersectsWith(PictureBox1.Bounds) Or PlayerBlock.Bounds.IntersectsWith(PictureBox2.Bounds) Or PlayerBlock.Bounds.IntersectsWith(PictureBox3.Bounds) Or PlayerBlock.Bounds.IntersectsWith(PictureBox4.Bounds) _
                    Or PlayerBlock.Bounds.IntersectsWith(PictureBox5.Bounds) Or PlayerBlock.Bounds.IntersectsWith(PictureBox6.Bounds) Or PlayerBlock.Bounds.IntersectsWith(PictureBox12.Bounds) Then
                stopWatch.Stop()
                Timer1.Enabled = False
                Form2.Show()
                myDirection = 5

            End If

            If PictureBox7.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox7.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If


            If PictureBox8.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox8.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

            If PictureBox9.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox9.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

            If PictureBox10.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox10.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

            If PictureBox11.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox11.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

            If PictureBox13.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox13.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

            If PictureBox14.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox14.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

            If PictureBox15.Visible = True Then
                If PlayerBlock.Bounds.IntersectsWith(PictureBox15.Bounds) Then
                    stopWatch.Stop()
                    Timer1.Enabled = False
                    Form2.Show()
                    myDirection = 5
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Arrow keys set the direction read on the next tick. Other keys leave it unchanged, and the
    ''' latest arrow pressed wins.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Left
                myDirection = 1

            Case Keys.Right
                myDirection = 2

            Case Keys.Up
                myDirection = 3

            Case Keys.Down
                myDirection = 4

        End Select

    End Sub

    ''' <summary>
    ''' Releasing any arrow stops the player, even while another arrow is held: holding Left,
    ''' pressing Right, then letting go of Left leaves the player still.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode
            Case Keys.Left
                myDirection = 5

            Case Keys.Right
                myDirection = 5

            Case Keys.Up
                myDirection = 5

            Case Keys.Down
                myDirection = 5
        End Select

    End Sub

    ''' <summary>
    ''' Re-enables the timer, hides all eight side blocks and returns every block and the player to
    ''' fixed starting points.
    ''' </summary>
    Sub RestartGame()
        Timer1.Enabled = True
        PictureBox7.Visible = False
        PictureBox8.Visible = False
        PictureBox9.Visible = False
        PictureBox10.Visible = False
        PictureBox11.Visible = False
        PictureBox13.Visible = False
        PictureBox14.Visible = False
        PictureBox15.Visible = False
        PictureBox1.Location = New Point(93, 42)
        PictureBox2.Location = New Point(208, 88)
        PictureBox3.Location = New Point(330, 21)
        PictureBox4.Location = New Point(450, 111)
        PictureBox5.Location = New Point(598, 64)
        PictureBox6.Location = New Point(757, 100)
        PictureBox7.Location = New Point(0, 500)
        PictureBox8.Location = New Point(0, 376)
        PictureBox9.Location = New Point(0, 246)
        PictureBox10.Location = New Point(0, 100)
        PictureBox11.Location = New Point(0, 42)
        PictureBox12.Location = New Point(891, 64)
        PictureBox13.Location = New Point(927, 591)
        PictureBox14.Location = New Point(927, 0)
        PictureBox15.Location = New Point(963, 176)
        PlayerBlock.Location = New Point(496, 443)


    End Sub


    ''' <summary>
    ''' Respawns a falling block above the top edge, with Top from -100 to -1 and Left from 48 to
    ''' 125. Each MakePbx routine draws Left from its own range, and the seven ranges do not
    ''' overlap.
    ''' </summary>
    Sub MakePbx1()
        p_Random = New Random()
        PictureBox1.Top = Random(-100, 0)
        PictureBox1.Left = Random(48, 126)
    End Sub

    Sub MakePbx2()
        p_Random = New Random()
        PictureBox2.Top = Random(-64, 0)
        PictureBox2.Left = Random(165, 268)
    End Sub

    Sub MakePbx3()
        p_Random = New Random()
        PictureBox3.Top = Random(-20, 0)
        PictureBox3.Left = Random(300, 376)
    End Sub

    Sub MakePbx4()
        p_Random = New Random()
        PictureBox4.Top = Random(-62, 0)
        PictureBox4.Left = Random(415, 520)
    End Sub

    Sub MakePbx5()
        p_Random = New Random()
        PictureBox5.Top = Random(-70, 0)
        PictureBox5.Left = Random(560, 673)
    End Sub

    Sub MakePbx6()
        p_Random = New Random()
        PictureBox6.Top = Random(-50, 0)
        PictureBox6.Left = Random(710, 815)
    End Sub

    Sub MakePbx12()
        p_Random = New Random()
        PictureBox12.Top = Random(-50, 0)
        PictureBox12.Left = Random(875, 951)
    End Sub

    ''' <summary>
    ''' Returns 0 up to max minus 1 by delegating to the two-argument overload.
    ''' </summary>
    Public Function Random(ByVal max As Integer)
        Return Random(0, max)
    End Function

    ''' <summary>
    ''' Draws from p_Random with min inclusive and max exclusive, so Random(-50, 0) gives -50 to -1.
    ''' With no As clause, both overloads return Object, which is converted when assigned to Top or
    ''' Left.
    ''' </summary>
    Public Function Random(ByVal min As Integer, ByVal max As Integer)
        Return p_Random.Next(min, max)
    End Function

End Class
