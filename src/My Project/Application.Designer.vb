Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FSDamage.frmFSD
        End Sub
    End Class
End Namespace
