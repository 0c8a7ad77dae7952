Namespace My
    ' The start: Visual Basic's application class opens Form1 as the main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FendaNix.Form1
        End Sub
    End Class
End Namespace
