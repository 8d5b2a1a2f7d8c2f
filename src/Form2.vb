''' <summary>
''' Shows Form1's stopwatch time when loaded, then either restarts the game with a fresh timer or
''' ends the program.
''' </summary>
Public Class Form2

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form1.RestartGame()
        ' Reset comes before Start so the new game's time begins at zero instead of continuing
        ' from the last run.
        Form1.stopWatch.Reset()
        Form1.stopWatch.Start()
        Me.Close()
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Text = Form1.stopWatch.Elapsed.ToString()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        End
    End Sub
End Class
