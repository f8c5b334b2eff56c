Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ObvaRel.FormMain
        End Sub

    End Class

End Namespace
