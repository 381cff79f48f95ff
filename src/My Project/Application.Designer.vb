Namespace My

    ' The start: My.Application opens the main form, and the program ends when it closes.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FVC06_1chSample.Form_FVC061CHSAMPLE
        End Sub

    End Class

End Namespace
