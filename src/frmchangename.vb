''' <summary>
''' Names the four variables, one character each, as the map, the truth table and the terms show
''' them.
''' </summary>
Public Class frmchangename

    Private Sub frmchangename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = modmain.a
        TextBox2.Text = modmain.b
        TextBox3.Text = modmain.c
        TextBox4.Text = modmain.d
    End Sub

    ''' <summary>
    ''' An empty name is refused and the dialog stays open. Otherwise the names are stored, the
    ''' map's corner header is rewritten as NumericUpDown1_ValueChanged writes it, and the map is
    ''' analysed again so the terms take the new names.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" OrElse TextBox2.Text = "" OrElse TextBox3.Text = "" OrElse TextBox4.Text = "" Then
            MsgBox("Each variable needs a name!")
            Exit Sub
        End If
        modmain.a = TextBox1.Text
        modmain.b = TextBox2.Text
        modmain.c = TextBox3.Text
        modmain.d = TextBox4.Text
        Select Case frmmain.NumericUpDown1.Value
            Case 2
                frmmain.karnaughmap.Columns(0).HeaderText = a & "\" & b
            Case 3
                frmmain.karnaughmap.Columns(0).HeaderText = a & "\" & b & c
            Case 4
                frmmain.karnaughmap.Columns(0).HeaderText = a & b & "\" & c & d
        End Select
        frmmain.Analyze()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button2 carries DialogResult Cancel and is the form's CancelButton, so Escape closes the
    ''' dialog too, with nothing changed.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
