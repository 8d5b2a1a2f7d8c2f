''' <summary>
''' Starts the built game as the README does, under the tests' display and FONTCONFIG_FILE, and
''' plays it with xdotool.
''' </summary>
Public Class ProgramTests

    Private Shared Function Run(program As String, args As String) As String
        ' Output is read to the end before WaitForExit, because a child that fills the redirected
        ' pipe would otherwise block while this side waits for it to exit.
        Dim info As New ProcessStartInfo(program, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    Private Shared Function Windows(title As String) As String()
        ' The ^ and $ anchors make xdotool's name pattern match only the exact title; its output
        ' is one window id per line.
        Return Run("xdotool", "search --name ""^" & title & "$""").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Starts the game and waits for its new window of this title; the in-process tests' forms
    ''' have the same titles. Returns the window's screen bounds.
    ''' </summary>
    Private Shared Function StartGame(title As String, ByRef game As Process) As Rectangle
        ' Windows that already carry this title, such as forms from the in-process tests, are
        ' noted first so that only the new window counts.
        Dim before = Windows(title)
        game = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DodgeBlocks30revisedagain.exe") & """")
        ' The search polls up to 200 times at 100 ms intervals, about 20 seconds, then kills the
        ' game and throws.
        For i = 1 To 200
            Dim found = Windows(title).Except(before).FirstOrDefault()
            If found IsNot Nothing Then
                ' The --shell output has KEY=value lines; only the lines with "=" become entries,
                ' keyed X, Y, WIDTH and HEIGHT.
                Dim geometry = Run("xdotool", "getwindowgeometry --shell " & found).Split(ControlChars.Lf).Where(Function(l) l.Contains("=")).ToDictionary(Function(l) l.Split("="c)(0), Function(l) CInt(l.Split("="c)(1)))
                Return New Rectangle(geometry("X"), geometry("Y"), geometry("WIDTH"), geometry("HEIGHT"))
            End If
            Threading.Thread.Sleep(100)
        Next
        game.Kill()
        Throw New TimeoutException("no """ & title & """ window")
    End Function

    Private Shared Function Screen(area As Rectangle) As Bitmap
        Dim shot As New Bitmap(area.Width, area.Height)
        Using g = Graphics.FromImage(shot)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
        End Using
        Return shot
    End Function

    <Fact>
    Sub StartOpensTheBlackFieldWithARunningClock()
        Dim game As Process = Nothing
        Dim window = StartGame("DodgeBlocks 3.0", game)
        Try
            Assert.Equal(New Size(992, 619), window.Size)
            Threading.Thread.Sleep(300)
            ' The clock area is an offset inside the game window, so the two captures 300 ms apart
            ' cover the same pixels.
            Dim clock As New Rectangle(window.X + 411, window.Y + 9, 193, 40)
            Dim first = Screen(clock)
            Threading.Thread.Sleep(300)
            Dim later = Screen(clock)
            Assert.Equal(Color.Black.ToArgb(), Screen(window).GetPixel(10, 610).ToArgb())
            ' The clock counts as running if any pixel differs between the two captures.
            Assert.True(Enumerable.Range(0, clock.Width * clock.Height).Any(Function(i) first.GetPixel(i Mod clock.Width, i \ clock.Width) <> later.GetPixel(i Mod clock.Width, i \ clock.Width)), "the clock stands still")
        Finally
            game.Kill()
        End Try
    End Sub

    <Fact>
    Sub NoEndsTheProgram()
        Dim game As Process = Nothing
        Dim window = StartGame("Good Job", game)
        Try
            ' The click lands at offset (176, 102) inside the Good Job window, where the test
            ' expects the No button.
            Run("xdotool", String.Format("mousemove {0} {1} click 1", window.X + 176, window.Y + 102))
            Assert.True(game.WaitForExit(10000), "the game still runs after ""No""")
        Finally
            ' Kill is skipped once the game has exited, since killing a process that has already
            ' ended can throw.
            If Not game.HasExited Then game.Kill()
        End Try
    End Sub

End Class
