Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ALTATOR.ALTATOR
        End Sub

    End Class

End Namespace
