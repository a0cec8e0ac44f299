' Drives Form1 as a user would: shows it as the program does, selects an export method and clicks
' a button, and answers the modal box that the click opens.
Friend Module Driver

    Function ShowForm1() As WindowsApplication1.Form1
        Dim Main As New WindowsApplication1.Form1
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Function Find(Of T As Control)(ByVal Owner As Form, ByVal Name As String) As T
        Return CType(Owner.Controls.Find(Name, True)(0), T)
    End Function

    ' Answer is given the modal box and must close it; by default it is closed as it is.
    Sub Click(ByVal Main As Form, ByVal ButtonName As String, Optional ByVal Answer As Action(Of Form) = Nothing)
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick,
            Sub()
                Dim Box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot Main AndAlso f.Modal)
                If Box Is Nothing Then Return
                Closer.Stop()
                If Answer Is Nothing Then Box.Close() Else Answer(Box)
            End Sub
        Closer.Start()
        Try
            Find(Of Button)(Main, ButtonName).PerformClick()
        Finally
            Closer.Dispose()
        End Try
    End Sub
End Module
