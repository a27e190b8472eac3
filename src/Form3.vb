Public Class Form3

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The fourth line of the settings file, read by the main form.
        TextBox1.Text = Form1.GateList.Items(3)
    End Sub
End Class
