Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Form1's default instance is the main window, the one that the Advanced window writes to.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Open_i_Source_Code.Form1
        End Sub
    End Class
End Namespace
