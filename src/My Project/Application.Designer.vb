Namespace My

    ' The compiler writes Main and My.Forms for MyType WindowsForms; this names the start form.
    ' The default shutdown style ends the program when frmMain closes.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Cleanse.frmMain
        End Sub

    End Class

End Namespace
