Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            If My.Application.CommandLineArgs.Contains("tasks") Then Me.MainForm = Global.TorraRel.tasks Else Me.MainForm = Global.TorraRel.Form2
        End Sub
    End Class
End Namespace
