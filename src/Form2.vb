''' <summary>
''' This is the Advanced window. It gives Form1 the paths of iTunes.exe and plutil.exe when check()
''' cannot find them.
''' </summary>
Public Class Form2
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
            Form1.itunespath = OpenFileDialog1.FileName
            ' As in Start, iTunes is run only to turn carrier testing on.
            Process.Start(Form1.itunespath, "/setPrefInt carrier-testing 1")
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            TextBox2.Text = OpenFileDialog2.FileName
            Form1.plutilpath = OpenFileDialog2.FileName
        End If
    End Sub
End Class
