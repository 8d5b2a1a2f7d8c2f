Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DodgeBlocks_3._0__revised_again_.Form1
        End Sub
    End Class
End Namespace
