Public Class UI_First

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub Label3_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This fires once, two seconds after the form is shown.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        ' A form must stop being top-level before Panel2 can hold it.
        License.TopLevel = False
        Form1.Panel2.Controls.Add(License)
        ' This centres License in Panel2: a panel height of 200 and a License height of 100 give a
        ' top of 50.
        License.Top = 0.5 * Form1.Panel2.Height - 0.5 * License.Height
        License.Left = 0.5 * Form1.Panel2.Width - 0.5 * License.Width
        License.Show()
        License.Opacity = 0.5
        License.BringToFront()


    End Sub

    ''' <summary>
    ''' The location step appears one Timer2 interval (2 seconds) after the licence is agreed.
    ''' </summary>
    Public Sub agree()
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False


        Loc.TopLevel = False
        Form1.Panel1.Controls.Add(Loc)
        Loc.Show()
        Loc.BringToFront()
        Me.Close()
    End Sub
End Class
