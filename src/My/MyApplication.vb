Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' Form1's default instance becomes the main form the application starts with.
            Me.MainForm = Global._87k_ai.Form1
        End Sub
    End Class
End Namespace
