Imports System.IO

Public Class ProgressInstall
    Public InstallLocation As String
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer only delays the install by one interval; disabling it first makes the install
        ' run once.
        Timer1.Enabled = False

        ' Every path below is built by plain concatenation, so the location must end with a
        ' backslash. ThankYou relies on this when launching the program.
        If Not InstallLocation.EndsWith("\") Then InstallLocation &= "\"

        File.WriteAllBytes(InstallLocation & "ThumbDesk.exe", My.Resources.ThumbDesk1)

        ' A failure writing or hiding Autorun.inf is ignored, and the rest of the install still
        ' runs.
        Try
            Dim Autorun As String = _
                "[AutoRun]" & vbCrLf & _
                "icon=ThumbDesk.exe" & vbCrLf & _
                "open=ThumbDesk.exe" & vbCrLf & _
                "action=Launch ThumbDesk"
            File.WriteAllText(InstallLocation & "Autorun.inf", Autorun)
            File.SetAttributes(InstallLocation & "Autorun.inf", FileAttributes.Hidden)
        Catch ex As Exception
        End Try

        IO.Directory.CreateDirectory(InstallLocation & "Documents")
        IO.Directory.CreateDirectory(InstallLocation & "Apps\ThumbDesk-Settings\Themes\Default")
        IO.Directory.CreateDirectory(InstallLocation & "Apps\ThumbDesk-Settings\Filetype-Images\Default")
        File.WriteAllBytes(InstallLocation & "Apps\ThumbDesk-Settings\e.txt", My.Resources.e)
        File.WriteAllBytes(InstallLocation & "Apps\ThumbDesk-Settings\e999.txt", My.Resources.e999)

        Dim resources = My.Resources.ResourceManager.GetResourceSet(Globalization.CultureInfo.CurrentCulture, False, True)
        For Each x As DictionaryEntry In resources
            Debug.WriteLine(x.Key)
            ' The ft_ prefix is removed, so a resource named ft_pdf is written as pdf.png.
            If x.Key.StartsWith("ft_") Then
                File.WriteAllBytes(InstallLocation & "Apps\ThumbDesk-Settings\Filetype-Images\Default\" & _
                                   x.Key.ToString.Substring(3) & ".png", x.Value)

            ElseIf x.Key.StartsWith("th_") Then
                ' After the prefix is removed, th_Dark___Blue_x becomes "Dark - Blue-x.png". The
                ' replacements apply to the resource name alone, not to InstallLocation.
                File.WriteAllBytes(InstallLocation & "Apps\ThumbDesk-Settings\Themes\Default\" & _
                                   x.Key.ToString.Substring(3).Replace("___", " - ").Replace("_", "-") & ".png", x.Value)
            End If
        Next


        ' Dividing by 100 and multiplying by 100 leaves the width unchanged, so a Panel3 width of
        ' 380 gives 380.
        Form1.Panel4.Width = Form1.Panel3.Width / 100 * 100
        ' A form must stop being top-level before it can be added to another control's Controls.
        ThankYou.TopLevel = False
        Form1.Panel1.Controls.Add(ThankYou)
        ThankYou.Show()
        ThankYou.BringToFront()
        Me.Hide()
    End Sub
End Class
