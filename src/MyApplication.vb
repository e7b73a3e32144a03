Namespace My
    ' The program starts through My.Application, with ICATer's default instance as its main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.ICATer
        End Sub
    End Class
End Namespace
