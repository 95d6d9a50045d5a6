''' <summary>
''' Shows a help manual in an embedded web browser, beside a tree of topics, loading a local HTML
''' page from the application's folder. Loading the form maximizes it, expands every tree node and
''' opens the page. Selecting a tree node reopens the page. Each button handler opens the same page
''' at a different named anchor.
''' </summary>
Public Class frmhelp

    Private Sub frmhelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        TreeView1.ExpandAll()
        ' The path is built from the application's folder, so the page must sit beside the
        ' executable.
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm")

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim selected As String
        ' Only a node whose text is exactly "Users' Manual" changes the page; any other selection
        ' leaves the browser where it is.
        selected = TreeView1.SelectedNode.Text
        Select Case selected
            Case "Users' Manual"
                WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm")
        End Select
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The text after # names an anchor inside the page, and the browser scrolls to it.
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm#inputvalue")
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm#changevar")
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm#fillmap")
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm#clearmap")
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm#save")
    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WebBrowser1.Navigate(My.Application.Info.DirectoryPath & "\getinfo.htm#open")
    End Sub
End Class
