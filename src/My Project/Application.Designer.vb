Namespace My

    ' The application framework starts the program; MainFrm is its main window.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Tablan.MainFrm
        End Sub

    End Class

End Namespace
