Namespace My

    'Starts the launcher form from the compiler's Main
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.frmLauncher
        End Sub

    End Class

End Namespace
