Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region "Field Declarations"
    Friend WithEvents ShowZeroesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents karnaughmap As System.Windows.Forms.DataGridView
    Friend WithEvents locationlbl As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GradientPanel3 As GradientPanel.GradientPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents valuelbl As System.Windows.Forms.Label
    Friend WithEvents decaddresslbl As System.Windows.Forms.Label
    Friend WithEvents binaddresslbl As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ValuesFromTruthTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents webbrowsers As System.Windows.Forms.WebBrowser
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private okna As Boolean
#End Region

#Region "Form Load"
    Private Sub frmmain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The map starts with four variables: four rows in Gray-code order, with the label column
        ' showing the row and column variable names.
        karnaughmap.RowCount = 4
        With karnaughmap
            .Rows(0).Cells(0).Value = "00"
            .Rows(1).Cells(0).Value = "01"
            .Rows(2).Cells(0).Value = "11"
            .Rows(3).Cells(0).Value = "10"
            .Columns(0).HeaderText = a & b & "\" & c & d
        End With
        DefineColors()
        WindowState = FormWindowState.Maximized
    End Sub
#End Region

#Region "States"
#Region "Zeros"
    Private Sub Zeroes0ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Zeroes0ToolStripMenuItem.Click
        FillWithZeroes()
    End Sub
    ''' <summary>
    ''' The zero state depends on Show Zeroes. It is stored as "0" when zeroes are shown and as ""
    ''' when they are hidden.
    ''' </summary>
    Private Sub FillWithZeroes()
        ' The pending edit is committed first so the cell being typed in does not keep its old
        ' text.
        karnaughmap.EndEdit()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                If ShowZeroesToolStripMenuItem.Checked = True Then
                    karnaughmap.Rows(i).Cells(j).Value = "0"
                Else
                    karnaughmap.Rows(i).Cells(j).Value = ""
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' The menu item's checked state decides the new state, and CheckBox1 is set to match it.
    ''' CheckBox1_Click routes here, so both controls always end up agreeing.
    ''' </summary>
    Private Sub ShowZeroesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowZeroesToolStripMenuItem.Click
        If ShowZeroesToolStripMenuItem.Checked = True Then
            ShowZeroesToolStripMenuItem.Checked = False
            CheckBox1.Checked = False
        Else
            ShowZeroesToolStripMenuItem.Checked = True
            CheckBox1.Checked = True
        End If
        ValidateContents()
    End Sub
    ''' <summary>
    ''' Only "1", "0" and "X" are kept. Any other content, including a missing value, is cleared to
    ''' "".
    ''' </summary>
    Private Sub ValidateContents()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                Dim s As Object = karnaughmap.Rows(i).Cells(j).Value
                If s = "1" Then
                    karnaughmap.Rows(i).Cells(j).Value = "1"
                ElseIf s = "0" Then
                    karnaughmap.Rows(i).Cells(j).Value = "0"
                ElseIf s = "X" Then
                    karnaughmap.Rows(i).Cells(j).Value = "X"
                Else
                    karnaughmap.Rows(i).Cells(j).Value = ""
                End If
            Next
        Next
    End Sub
#End Region

#End Region

#Region "Karnaugh Map Cell Editing"
    Private Sub karnaughmap_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles karnaughmap.CellClick
        ' Column 0 holds the row labels, so only clicks on data cells (column 1 and up) are
        ' reported.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex > 0 Then
            ' The location is shown as x, y, where x is the data column, which is why 1 is
            ' subtracted to skip the label column.
            locationlbl.Text = e.ColumnIndex - 1 & ", " & e.RowIndex

            ' The binary address is the row label followed by the column header. For example, row
            ' "01" with column "11" gives "0111".
            binaddresslbl.Text = karnaughmap.Rows(e.RowIndex).Cells(0).Value & karnaughmap.Columns(e.ColumnIndex).HeaderText

            decaddresslbl.Text = Bin2Dec(karnaughmap.Rows(e.RowIndex).Cells(0).Value & karnaughmap.Columns(e.ColumnIndex).HeaderText)

            ' An empty cell counts as 0, because hiding zeroes stores them as empty strings.
            Dim s As String
            Select Case karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                Case ""
                    s = "0"
                Case Else
                    s = karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            End Select
            Me.valuelbl.Text = s
        End If
    End Sub

#End Region

#Region "Double Click Cell"
    ''' <summary>
    ''' Each double click cycles the cell through "" or "0", then "1", then "X", then "0". Any other
    ''' content becomes "0".
    ''' </summary>
    Private Sub karnaughmap_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles karnaughmap.CellDoubleClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex > 0 Then
            Select Case karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                Case "1"
                    karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "X"
                Case "0"
                    karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "1"
                Case ""
                    karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "1"
                Case Else
                    karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
            End Select
        End If
        ' The edit is committed before Analyze reads the grid. This runs even when a header cell
        ' was double-clicked.
        karnaughmap.EndEdit()
        Analyze()
        karnaughmap.Refresh()
    End Sub

#End Region

#Region "Cell Enter"
    ''' <summary>
    ''' Entering a row-label cell gives it the control background color, so it stays distinct from
    ''' the data cells.
    ''' </summary>
    Private Sub karnaughmap_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles karnaughmap.CellEnter
        If e.ColumnIndex = 0 Then
            karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = SystemColors.Control
        End If
    End Sub

#End Region

#Region "Karnaugh Map"
#Region "All 1"
    ''' <summary>
    ''' This overwrites every data cell, including don't-care cells.
    ''' </summary>
    Private Sub Ones1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ones1ToolStripMenuItem.Click
        karnaughmap.EndEdit()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                karnaughmap.Rows(i).Cells(j).Value = "1"
            Next
        Next
        karnaughmap.Refresh()
    End Sub

#End Region

#Region "All X"
    Private Sub DontCareXToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DontCareXToolStripMenuItem.Click
        karnaughmap.EndEdit()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                karnaughmap.Rows(i).Cells(j).Value = "X"
            Next
        Next
    End Sub

#End Region

#Region "Show Address"
    ''' <summary>
    ''' This works like the Show Zeroes toggle: CheckBox2 follows the menu item, and the grid is
    ''' repainted so the change shows.
    ''' </summary>
    Private Sub ShowAddressToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowAddressToolStripMenuItem.Click
        If ShowAddressToolStripMenuItem.Checked = True Then
            ShowAddressToolStripMenuItem.Checked = False
            CheckBox2.Checked = False
        Else
            ShowAddressToolStripMenuItem.Checked = True
            CheckBox2.Checked = True
        End If
        karnaughmap.Refresh()
    End Sub

#End Region

#Region "Invert Values"
    ''' <summary>
    ''' Empty cells are treated as 0. Cells holding "X" keep their value.
    ''' </summary>
    Private Sub InvertValuesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InvertValuesToolStripMenuItem.Click
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                If karnaughmap.Rows(i).Cells(j).Value = "0" Or karnaughmap.Rows(i).Cells(j).Value = "" Then
                    karnaughmap.Rows(i).Cells(j).Value = "1"
                ElseIf karnaughmap.Rows(i).Cells(j).Value = "1" Then
                    If ShowZeroesToolStripMenuItem.Checked = True Then
                        karnaughmap.Rows(i).Cells(j).Value = "0"
                    Else
                        karnaughmap.Rows(i).Cells(j).Value = ""
                    End If
                End If
            Next
        Next
    End Sub

#End Region
#End Region

#Region "Resize Panels in Analysis Section"
    ''' <summary>
    ''' Numbers above 9 give 13, and all others, including negatives, give 7.
    ''' </summary>
    Private Function DavidBlaine(ByVal number As Integer) As Integer
        If number > 9 Then
            Return 13
        Else
            Return 7
        End If
    End Function
    ''' <summary>
    ''' These offsets keep Panel6 and GradientPanel3 near the bottom of Panel1, with GradientPanel3
    ''' 12 pixels above Panel6. For example, a height of 700 puts Panel6 at 574, GradientPanel3 at
    ''' 562, and makes Panel5 400 tall.
    ''' </summary>
    Private Sub Panel1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Panel1.Resize
        Panel6.Top = Panel1.Height - 126
        GradientPanel3.Top = Panel1.Height - 138
        Panel5.Height = Panel1.Height - 300
    End Sub

#End Region

#Region "Karnaugh Map Size"
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.Click
        ShowZeroesToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.Click
        ShowAddressToolStripMenuItem_Click(sender, e)
    End Sub
#End Region

#Region "Change Map Size"
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' Size changes are ignored while okna is False.
        If okna = True Then
            With karnaughmap
                ' Rows times data columns always gives 2^n cells: 2x2 for two variables, 2x4 for
                ' three and 4x4 for four. Values other than 2, 3 and 4 leave the map as it is.
                Select Case NumericUpDown1.Value
                    Case 2
                        .Columns(0).HeaderText = a & "\" & b
                        .RowCount = 2
                        .ColumnCount = 3
                        ' Column widths are reset for every column, including any that were just
                        ' added.
                        For i As Integer = 0 To .ColumnCount - 1
                            .Columns(i).Width = 60
                        Next

                        .Rows(0).Cells(0).Value = "0"
                        .Rows(1).Cells(0).Value = "1"

                        .Columns(1).HeaderText = "0"
                        .Columns(2).HeaderText = "1"
                    Case 3
                        .Columns(0).HeaderText = a & "\" & b & c
                        .RowCount = 2
                        .ColumnCount = 5
                        For i As Integer = 0 To .ColumnCount - 1
                            .Columns(i).Width = 60
                        Next
                        ' Styles are set per cell, so every data cell, including ones just added,
                        ' is styled again here.
                        For i As Integer = 0 To .RowCount - 1
                            For j As Integer = 1 To .ColumnCount - 1
                                With .Rows(i).Cells(j)
                                    .Style.Font = New Font("Microsoft Sans Serif", 15.7!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                                    .Style.SelectionBackColor = SystemColors.Window
                                    .Style.SelectionForeColor = SystemColors.WindowText
                                End With
                            Next
                        Next

                        .Rows(0).Cells(0).Value = "0"
                        .Rows(1).Cells(0).Value = "1"

                        ' Headers follow Gray-code order (00, 01, 11, 10), so neighboring cells
                        ' differ in exactly one variable.
                        .Columns(1).HeaderText = "00"
                        .Columns(2).HeaderText = "01"
                        .Columns(3).HeaderText = "11"
                        .Columns(4).HeaderText = "10"
                    Case 4
                        .Columns(0).HeaderText = a & b & "\" & c & d
                        .RowCount = 4
                        .ColumnCount = 5
                        For i As Integer = 0 To karnaughmap.ColumnCount - 1
                            .Columns(i).Width = 60
                        Next
                        For i As Integer = 0 To .RowCount - 1
                            For j As Integer = 1 To .ColumnCount - 1
                                With .Rows(i).Cells(j)
                                    .Style.Font = New Font("Microsoft Sans Serif", 15.7!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                                    .Style.SelectionBackColor = SystemColors.Window
                                    .Style.SelectionForeColor = SystemColors.WindowText
                                End With
                            Next
                        Next

                        .Rows(0).Cells(0).Value = "00"
                        .Rows(1).Cells(0).Value = "01"
                        .Rows(2).Cells(0).Value = "11"
                        .Rows(3).Cells(0).Value = "10"

                        .Columns(1).HeaderText = "00"
                        .Columns(2).HeaderText = "01"
                        .Columns(3).HeaderText = "11"
                        .Columns(4).HeaderText = "10"
                End Select
            End With
        End If
    End Sub
#End Region

End Class
