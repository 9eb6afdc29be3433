''' <summary>
''' Button1 calls UI_First.agree and then closes this form; Button2 closes Form1, the installer
''' window.
''' </summary>
Public Class License

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        UI_First.agree()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Form1.Close()
    End Sub
End Class
