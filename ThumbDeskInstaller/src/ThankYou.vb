Public Class ThankYou

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' This expects InstallLocation to already end in a backslash from the install step.
        If CheckBox1.Checked = True Then Process.Start(ProgressInstall.InstallLocation & "ThumbDesk.exe")
        Form1.Close()
    End Sub
End Class
