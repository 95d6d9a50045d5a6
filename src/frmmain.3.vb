Option Explicit On
Imports System.IO
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowGroupingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox

    Private Sub karnaughmap_CellValueChanged(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles karnaughmap.CellValueChanged
        ' Validation runs before Analyze on every cell edit.
        ValidateContents()
        Analyze()
    End Sub

    Private Sub karnaughmap_Validating(ByVal sender As Object, _
    ByVal e As System.ComponentModel.CancelEventArgs) Handles karnaughmap.Validating
        karnaughmap.Refresh()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        karnaughmap.Refresh()
    End Sub

    Private Sub ShowGroupingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGroupingsToolStripMenuItem.Click
        ' The menu item only flips the checkbox, and CheckBox3_CheckedChanged mirrors the state
        ' back to the menu, so both stay in step.
        If CheckBox3.Checked = True Then
            CheckBox3.Checked = False
        Else
            CheckBox3.Checked = True
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ShowGroupingsToolStripMenuItem.Checked = CheckBox3.Checked
        karnaughmap.Refresh()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Analyze()
        karnaughmap.Refresh()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        frmchangename.ShowDialog()
    End Sub

    Private Sub ValuesFromTruthTableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValuesFromTruthTableToolStripMenuItem.Click
        frmtruthtable.ShowDialog()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        ' Cells are cleared only after the user confirms, and column 0 is left untouched.
        If NewToolStripMenuItem.Pressed = True Then
            If MsgBox("This will replace the inputs in the Karnaugh Map! ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim row, col As Integer
                If NumericUpDown1.Value = 4 Then
                    For row = 0 To karnaughmap.RowCount - 1
                        For col = 1 To karnaughmap.ColumnCount - 1
                            karnaughmap.Rows(row).Cells(col).Value = ""
                        Next
                    Next
                    Me.Text = "Karnaugh Map Simulator - [new*]"
                ElseIf NumericUpDown1.Value = 3 Then
                    For row = 0 To karnaughmap.RowCount - 1
                        For col = 1 To karnaughmap.ColumnCount - 1
                            karnaughmap.Rows(row).Cells(col).Value = ""
                        Next
                    Next
                    Me.Text = "Karnaugh Map Simulator - [new*]"
                Else
                    For row = 0 To karnaughmap.RowCount - 1
                        For col = 1 To karnaughmap.ColumnCount - 1
                            karnaughmap.Rows(row).Cells(col).Value = ""
                        Next
                    Next
                    Me.Text = "Karnaugh Map Simulator - [new*]"
                End If
            End If
        End If
    End Sub


    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' File layout, which Open reads back in the same order: the "karnaugh" header, the
            ' variable count, the three checkbox states, then one line per cell, row by row, from
            ' column 1 onward.
            oWrite = New StreamWriter(SaveFileDialog1.FileName)
            oWrite.Flush()
            oWrite.WriteLine("karnaugh")
            oWrite.WriteLine(NumericUpDown1.Value)
            oWrite.WriteLine(CheckBox1.Checked)
            oWrite.WriteLine(CheckBox2.Checked)
            oWrite.WriteLine(CheckBox3.Checked)
            Dim row, col As Integer
            For row = 0 To karnaughmap.RowCount - 1
                For col = 1 To karnaughmap.ColumnCount - 1
                    ' Empty cells are written as "0", so a saved map never has blank cell lines.
                    oWrite.WriteLine(IIf(karnaughmap.Rows(row).Cells(col).Value = "", "0", karnaughmap.Rows(row).Cells(col).Value))
                Next
            Next
            oWrite.Close()
            Me.Text = "Karnaugh Map Simulator - [" & SaveFileDialog1.FileName & "]"
        End If
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            oRead = New StreamReader(OpenFileDialog1.FileName)
            ' A file without the header is rejected before any control changes, and the reader is
            ' closed.
            If oRead.ReadLine <> "karnaugh" Then MsgBox("Invalid file!") : oRead.Close() : Exit Sub
            Dim s As String
            s = oRead.ReadLine
            ' Stepping through 2 and 3 first makes the value change at least once before the saved
            ' count is set, so ValueChanged always fires, even when the count is the same as
            ' before.
            NumericUpDown1.Value = 2
            NumericUpDown1.Value = 3
            NumericUpDown1.Value = s
            ' The saved "True" or "False" text is converted to Boolean when assigned.
            CheckBox1.Checked = oRead.ReadLine
            CheckBox2.Checked = oRead.ReadLine
            CheckBox3.Checked = oRead.ReadLine
            Dim row, col As Integer
            ' The map has already been resized by the count above, so the cells are read in the
            ' order Save wrote them.
            For row = 0 To karnaughmap.RowCount - 1
                For col = 1 To karnaughmap.ColumnCount - 1
                    s = oRead.ReadLine
                    karnaughmap.Rows(row).Cells(col).Value = s
                Next
            Next
            oRead.Close()
            Me.Text = "Karnaugh Map Simulator - [" & OpenFileDialog1.FileName & "]"
        End If
    End Sub

    ''' <summary>
    ''' End stops the program at once, without raising the form closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmabout.ShowDialog()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Show keeps help non-modal, and Activate brings an open help window to the front.
        frmhelp.Show()
        frmhelp.Activate()
    End Sub

    Private Sub frmmain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Set only once the form has first been displayed.
        okna = True
    End Sub

End Class
