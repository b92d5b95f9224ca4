Namespace My

    'The start: Form1 is the My application's main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MyFTPCloud.Form1
        End Sub
    End Class
End Namespace
