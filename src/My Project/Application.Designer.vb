Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Windows_Grep_Command.Main
        End Sub
    End Class
End Namespace
