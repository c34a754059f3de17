Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DRALAFEN.GARVEVEL_APP
        End Sub

    End Class

End Namespace
