Namespace My
    Partial Friend Class MyApplication
        ' Opens Main as the program's main form.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Main
        End Sub
    End Class
End Namespace
