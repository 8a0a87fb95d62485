Namespace My

    'The program's start: the form it opens first.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HudShift.frmMain
        End Sub
    End Class
End Namespace
