Namespace My

    ' The compiler supplies MyApplication and its Sub Main for MyType WindowsForms; this part
    ' names the form that the program starts with.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Form1
        End Sub
    End Class
End Namespace
