Namespace My
    ' Starts the program with Main as its main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.QUAVELOR.Main
            ' Mono drops the quit message when the window closes inside btnRun_Click's DoEvents loop,
            ' which would leave the program running after its window has gone.
            AddHandler Me.MainForm.FormClosed, Sub() System.Windows.Forms.Application.Exit()
        End Sub
    End Class
End Namespace
