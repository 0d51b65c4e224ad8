Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Starts the application with the default instance of 資料整理新.Form1.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.資料整理新.Form1
        End Sub
    End Class
End Namespace
