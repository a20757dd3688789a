' Makes CommForm the main form, shown first when the application starts.
Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            MainForm = CommForm
        End Sub
    End Class
End Namespace
