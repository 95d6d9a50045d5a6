''' <summary>
''' Button1 carries DialogResult OK and is both the AcceptButton and the CancelButton, so OK,
''' Enter and Escape all close the box.
''' </summary>
Public Class frmabout

    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
