''' <summary>
''' The installer window. Each step is a form placed in Panel1, License in Panel2; Panel4 fills
''' Panel3 as the install goes on.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        UI_First.TopLevel = False
        Panel1.Controls.Add(UI_First)
        UI_First.Show()
    End Sub
End Class
