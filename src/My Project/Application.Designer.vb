Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Fun_Shoot.Hauptfenster
        End Sub
    End Class
End Namespace
