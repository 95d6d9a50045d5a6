' Runs an interactive Karnaugh map editor for two, three or four inputs, built on a DataGridView
' whose column 0 holds row labels and whose other cells hold "1", "X", "0" or "". Menu items,
' check boxes and mouse clicks change the cells, and changes reach Analyze either through
' CellValueChanged or by a direct call. Analyze turns the map into truthtable, finds a minimal sum
' of products, writes it under the TreeView1 node keyed "A" and regenerates circuit.htm.
' karnaughmap_Paint then reads those node texts back to draw coloured group outlines and cell
' addresses over the grid. Menu items and their check boxes are kept in step by the handlers, and
' size changes take effect only once the form has been shown.
Option Explicit On
Imports System.IO
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region "Field Declarations"
    Friend WithEvents ShowZeroesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Column 0 holds the row labels, and columns 1 and up hold the cell values, with the column
    ''' labels in their header text. Every loop over cell values therefore starts its column index
    ''' at 1.
    ''' </summary>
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
    ''' <summary>
    ''' Displays circuit.htm, which DrawCircuit rewrites after every analysis.
    ''' </summary>
    Friend WithEvents webbrowsers As System.Windows.Forms.WebBrowser
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Becomes True in frmmain_Shown. Until then NumericUpDown1_ValueChanged ignores size changes,
    ''' so values set before the form is first shown neither rebuild the grid nor run Analyze.
    ''' </summary>
    Private formshown As Boolean
#End Region

#Region "Form Load"
    Private Sub frmmain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The form opens on the four-input layout. Its rows are labelled in the order 00, 01, 11,
        ' 10, so neighbouring rows differ in exactly one bit, which is what lets adjacent cells be
        ' grouped.
        karnaughmap.RowCount = 4
        With karnaughmap
            .Rows(0).Cells(0).Value = "00"
            .Rows(1).Cells(0).Value = "01"
            .Rows(2).Cells(0).Value = "11"
            .Rows(3).Cells(0).Value = "10"
            ' The corner header names the row inputs before the backslash and the column inputs
            ' after it. NumericUpDown1_ValueChanged writes the same pattern for each map size.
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
    ''' Sets every value cell to the current zero form and leaves the label column alone.
    ''' </summary>
    Private Sub FillWithZeroes()
        ' Commits an open cell edit first, so an edit in progress can't later be committed over
        ' the value written by the loop.
        karnaughmap.EndEdit()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                ' The zero state depends on Show Zeroes: "0" while zeroes are shown and "" while
                ' they are hidden. ValidateContents, the invert handler and the save file all
                ' treat both forms as zero.
                If ShowZeroesToolStripMenuItem.Checked = True Then
                    karnaughmap.Rows(i).Cells(j).Value = "0"
                Else
                    karnaughmap.Rows(i).Cells(j).Value = ""
                End If
            Next
        Next
    End Sub
    Private Sub ShowZeroesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowZeroesToolStripMenuItem.Click
        ' The menu item is toggled by hand and CheckBox1 is set to match, so both controls end up
        ' showing the same state. CheckBox1_Click is routed through this handler.
        If ShowZeroesToolStripMenuItem.Checked = True Then
            ShowZeroesToolStripMenuItem.Checked = False
            CheckBox1.Checked = False
        Else
            ShowZeroesToolStripMenuItem.Checked = True
            CheckBox1.Checked = True
        End If
        ' Rewrites every zero cell to the new zero form: switching to hidden turns each "0" into
        ' "", and switching back turns each "" into "0".
        ValidateContents()
    End Sub
    ''' <summary>
    ''' Only "1" and "X" are kept. "0" and any other content, including a missing value, become the
    ''' zero state that Show Zeroes asks for: "0" when zeroes are shown and "" when they are hidden.
    ''' </summary>
    Private Sub ValidateContents()
        ' Column 0 is skipped, so the row labels are never rewritten as zero states.
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                Dim s As Object = karnaughmap.Rows(i).Cells(j).Value
                If s = "1" Then
                    karnaughmap.Rows(i).Cells(j).Value = "1"
                ElseIf s = "0" Then
                    karnaughmap.Rows(i).Cells(j).Value = IIf(ShowZeroesToolStripMenuItem.Checked, "0", "")
                ElseIf s = "X" Then
                    karnaughmap.Rows(i).Cells(j).Value = "X"
                Else
                    karnaughmap.Rows(i).Cells(j).Value = IIf(ShowZeroesToolStripMenuItem.Checked, "0", "")
                End If
            Next
        Next
    End Sub
#End Region

#End Region

#Region "Karnaugh Map Cell Editing"
    Private Sub karnaughmap_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles karnaughmap.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex > 0 Then
            ' Shows zero-based cell coordinates as column, row, without counting the label column.
            ' For example, the first value cell of the second row reads "0, 1".
            locationlbl.Text = e.ColumnIndex - 1 & ", " & e.RowIndex

            ' The binary address is the row label followed by the column header, the same order
            ' Analyze uses for minterms. Row "01" with column "11" gives "0111".
            binaddresslbl.Text = karnaughmap.Rows(e.RowIndex).Cells(0).Value & karnaughmap.Columns(e.ColumnIndex).HeaderText

            ' Bin2Dec receives the same joined string that karnaughmap_Paint uses, so this label
            ' matches the address drawn on the cell when Show Address is on.
            decaddresslbl.Text = Bin2Dec(karnaughmap.Rows(e.RowIndex).Cells(0).Value & karnaughmap.Columns(e.ColumnIndex).HeaderText)

            Dim s As String
            ' An empty cell is reported as "0", so the value label shows zero whether zeroes are
            ' shown or hidden. "1" and "X" are shown as stored.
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
    ''' content becomes "0". ValidateContents then shows that "0" as "" while zeroes are hidden.
    ''' </summary>
    Private Sub karnaughmap_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles karnaughmap.CellDoubleClick
        ' A pending edit is committed before the cell is cycled, so it can't overwrite the new value.
        ' This runs even when a header cell was double-clicked.
        karnaughmap.EndEdit()
        ' Row -1 is the header row and column 0 holds the labels; neither is cycled.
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
        ' Analyze runs even when no cell changed, for example after a header was double-clicked.
        Analyze()
        ' Repaints at once, so the outlines and addresses drawn in karnaughmap_Paint follow the
        ' new value.
        karnaughmap.Refresh()
    End Sub

#End Region

#Region "Cell Enter"
    Private Sub karnaughmap_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles karnaughmap.CellEnter
        ' Only cells of the label column are affected: their background is set to the system
        ' control colour when the cell is entered.
        If e.ColumnIndex = 0 Then
            karnaughmap.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = SystemColors.Control
        End If
    End Sub

#End Region

#Region "Karnaugh Map"
#Region "All 1"
    Private Sub Ones1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ones1ToolStripMenuItem.Click
        ' Commits any open edit, so it can't later replace the "1" written into the edited cell.
        karnaughmap.EndEdit()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                karnaughmap.Rows(i).Cells(j).Value = "1"
            Next
        Next
        ' Repaints so that groupings and addresses reflect the filled map at once.
        karnaughmap.Refresh()
    End Sub

#End Region

#Region "All X"
    Private Sub DontCareXToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DontCareXToolStripMenuItem.Click
        ' When analysed, a map of only don't cares gives F = 0, because ones then holds no bits
        ' and no prime has to be chosen.
        karnaughmap.EndEdit()
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                karnaughmap.Rows(i).Cells(j).Value = "X"
            Next
        Next
    End Sub

#End Region

#Region "Show Address"
    Private Sub ShowAddressToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowAddressToolStripMenuItem.Click
        ' Mirrors the Show Zeroes toggle: the menu item and CheckBox2 are set together, and
        ' CheckBox2_Click is routed here.
        If ShowAddressToolStripMenuItem.Checked = True Then
            ShowAddressToolStripMenuItem.Checked = False
            CheckBox2.Checked = False
        Else
            ShowAddressToolStripMenuItem.Checked = True
            CheckBox2.Checked = True
        End If
        ' Show Address only changes what karnaughmap_Paint draws, so a repaint is enough and no
        ' analysis is needed.
        karnaughmap.Refresh()
    End Sub

#End Region

#Region "Invert Values"
    Private Sub InvertValuesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InvertValuesToolStripMenuItem.Click
        For i As Integer = 0 To karnaughmap.RowCount - 1
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                ' Both zero forms become "1", a "1" becomes the current zero form, and "X" is left
                ' alone. For example, "0", "1", "X" with zeroes hidden become "1", "", "X".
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
    ''' Returns the horizontal offset that karnaughmap_Paint uses for an address label: 13 for
    ''' numbers above 9 and 7 otherwise. Two-digit labels therefore start further left.
    ''' </summary>
    Private Function DavidBlaine(ByVal number As Integer) As Integer
        If number > 9 Then
            Return 13
        Else
            Return 7
        End If
    End Function
    Private Sub Panel1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Panel1.Resize
        ' Keeps Panel6 and GradientPanel3 at fixed distances from the bottom of Panel1 and gives
        ' Panel5 the rest. With Panel1 700 high, Panel6.Top is 574, GradientPanel3.Top is 562 and
        ' Panel5.Height is 400.
        Panel6.Top = Panel1.Height - 126
        GradientPanel3.Top = Panel1.Height - 138
        Panel5.Height = Panel1.Height - 300
    End Sub

#End Region

#Region "Karnaugh Map Size"
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.Click
        ' Runs the menu handler, which toggles the menu item and then sets CheckBox1.Checked to
        ' match it.
        ShowZeroesToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.Click
        ' Same routing as CheckBox1, through the Show Address handler.
        ShowAddressToolStripMenuItem_Click(sender, e)
    End Sub
#End Region

#Region "Change Map Size"
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' Size changes are ignored while formshown is False.
        If formshown = True Then
            With karnaughmap
                ' Only the values 2, 3 and 4 rebuild the grid. Any other value leaves the grid as
                ' it is and only reruns Analyze.
                Select Case NumericUpDown1.Value
                    Case 2
                        .Columns(0).HeaderText = a & "\" & b
                        .RowCount = 2
                        ' One label column plus two value columns; the 2×2 value cells give the
                        ' four minterms of two inputs.
                        .ColumnCount = 3
                        For i As Integer = 0 To .ColumnCount - 1
                            ' Columns are 60 pixels wide, which matches the column step
                            ' karnaughmap_Paint uses when it places address text.
                            .Columns(i).Width = 60
                        Next

                        .Rows(0).Cells(0).Value = "0"
                        .Rows(1).Cells(0).Value = "1"

                        .Columns(1).HeaderText = "0"
                        .Columns(2).HeaderText = "1"
                    Case 3
                        .Columns(0).HeaderText = a & "\" & b & c
                        .RowCount = 2
                        ' One label column plus four value columns over two rows: 2×4 = 8 cells,
                        ' one for each minterm of three inputs.
                        .ColumnCount = 5
                        For i As Integer = 0 To .ColumnCount - 1
                            .Columns(i).Width = 60
                        Next
                        For i As Integer = 0 To .RowCount - 1
                            For j As Integer = 1 To .ColumnCount - 1
                                With .Rows(i).Cells(j)
                                    ' Value cells get a large centred font, and their selection
                                    ' colours equal the normal window colours, so a selected cell
                                    ' looks like the others.
                                    .Style.Font = New Font("Microsoft Sans Serif", 15.7!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                                    .Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                                    .Style.SelectionBackColor = SystemColors.Window
                                    .Style.SelectionForeColor = SystemColors.WindowText
                                End With
                            Next
                        Next

                        .Rows(0).Cells(0).Value = "0"
                        .Rows(1).Cells(0).Value = "1"

                        ' The columns follow the same one-bit-change order as the rows of the
                        ' four-input map.
                        .Columns(1).HeaderText = "00"
                        .Columns(2).HeaderText = "01"
                        .Columns(3).HeaderText = "11"
                        .Columns(4).HeaderText = "10"
                    Case 4
                        .Columns(0).HeaderText = a & b & "\" & c & d
                        ' The 4×4 value cells give the sixteen minterms of four inputs.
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
            ' The cells were relabelled after their last value change, so the new map is analysed
            ' once it is complete.
            Analyze()
        End If
    End Sub
#End Region

#Region "Analysis"
    ''' <summary>
    ''' Minimises the map into a sum of products with the fewest terms, then the fewest literals.
    ''' Don't cares join a group where they make it larger, but are never covered for their own
    ''' sake. The terms go under the root node "A" of TreeView1, spelled as karnaughmap_Paint
    ''' matches them, and the circuit is drawn from them.
    ''' </summary>
    Friend Sub Analyze()
        ' varcount sets both the minterm count and the bit width of every term. With three inputs,
        ' size is 8.
        varcount = NumericUpDown1.Value
        Dim size As Integer = 2 ^ varcount
        ' A cell's minterm is its row label followed by its column header, read as binary.
        ' truthtable holds 1 for a one, 2 for a don't care and 0 for anything else.
        For i As Integer = 0 To karnaughmap.RowCount - 1
            ' For the layouts built in NumericUpDown1_ValueChanged, the grid has exactly size
            ' value cells, so entries 0 to size-1 of truthtable are all refreshed. Higher entries
            ' left over from a larger map are never read, because every later loop stops at
            ' size-1.
            vertical(i) = karnaughmap.Rows(i).Cells(0).Value
            For j As Integer = 1 To karnaughmap.ColumnCount - 1
                horizontal(j - 1) = karnaughmap.Columns(j).HeaderText
                Select Case karnaughmap.Rows(i).Cells(j).Value
                    Case "1"
                        ' For example, row "10" with column "01" gives "1001", which is minterm 9.
                        truthtable(Bin2Dec(vertical(i) & horizontal(j - 1))) = 1
                    Case "X"
                        truthtable(Bin2Dec(vertical(i) & horizontal(j - 1))) = 2
                    Case Else
                        truthtable(Bin2Dec(vertical(i) & horizontal(j - 1))) = 0
                End Select
            Next
        Next

        ' A group fixes the variables whose bits are set in mask to the bits of value. It is prime
        ' when freeing any one of those variables would take in a zero. Each prime is kept as its
        ' cells, mask, value and number of literals.
        Dim primes As New List(Of Integer())
        ' Every pair of mask and value below size is tried, which is 256 pairs for four inputs,
        ' and each is checked with a full scan in GroupCells.
        For mask As Integer = 0 To size - 1
            For value As Integer = 0 To size - 1
                ' Values with bits outside mask are rejected, so each group is tried only once.
                ' With two inputs, mask 2 admits values 0 and 2 but not 1 or 3.
                If (value And Not mask) = 0 AndAlso GroupCells(mask, value) <> -1 Then
                    Dim prime As Boolean = True
                    Dim literals As Integer = 0
                    For bit As Integer = 0 To varcount - 1
                        If ((mask >> bit) And 1) = 1 Then
                            literals += 1
                            ' Clearing bit from both mask and value doubles the group. If the
                            ' doubled group still has no zero, the current group isn't prime. With
                            ' three inputs and ones at minterms 1 and 3, mask 7 with value 1 is
                            ' not prime, because mask 5 with value 1 covers cells 1 and 3. Mask 5
                            ' with value 1 is prime, because both mask 1 with value 1 and mask 4
                            ' with value 0 take in a zero.
                            If GroupCells(mask And Not (1 << bit), value And Not (1 << bit)) <> -1 Then prime = False
                        End If
                    Next
                    ' Groups made only of don't cares are kept too, but FindCover never picks
                    ' them, because it only takes primes that hold an uncovered one.
                    If prime Then primes.Add(New Integer() {GroupCells(mask, value), mask, value, literals})
                End If
            Next
        Next

        ' Only real ones go into the bitmask to be covered. Ones at minterms 1 and 3 give 2 + 8 =
        ' 10, and sixteen minterms fit within an Integer.
        Dim ones As Integer = 0
        For m As Integer = 0 To size - 1
            If truthtable(m) = 1 Then ones = ones Or (1 << m)
        Next
        Dim best As List(Of Integer) = Nothing
        ' best is always set on return. With no ones, the first call accepts the empty cover.
        ' Otherwise every single cell holding a one is a zero-free group, and any such group lies
        ' inside some prime, so a cover exists.
        FindCover(ones, primes, New List(Of Integer), 0, best, 0)

        ' Literals come in a, b, c, d order, with "|" directly before a negated one. A group
        ' without literals is the whole map, which is written "1".
        Dim names() As Object = {a, b, c, d}
        Dim terms As New List(Of String)
        For Each p As Integer In best
            Dim term As String = ""
            For k As Integer = 0 To varcount - 1
                ' k walks the inputs from the highest minterm bit down, so names(0) pairs with the
                ' first digit of the row label. With three inputs, mask 5 with value 1 gives "|" &
                ' a for bit 2 and c for bit 0, which is spelled "|" & a & c.
                Dim bit As Integer = varcount - 1 - k
                If ((primes(p)(1) >> bit) And 1) = 1 Then term &= IIf(((primes(p)(2) >> bit) And 1) = 1, "", "|") & names(k)
            Next
            ' A prime with no literals covers the whole map and is written "1". karnaughmap_Paint
            ' draws such a term over all cells through its Case Else.
            terms.Add(IIf(term = "", "1", term))
        Next

        TreeView1.Nodes.Clear()
        ' The root gets the key "A" because DrawCircuit and karnaughmap_Paint look it up by that
        ' key. With no terms, its text is "F = 0".
        Dim root As TreeNode = TreeView1.Nodes.Add("A", "F = " & IIf(terms.Count = 0, "0", String.Join(" + ", terms)))
        For Each term As String In terms
            root.Nodes.Add(term)
        Next
        root.Expand()
        ' DrawCircuit reads the root text just written, so it has to run after the tree is
        ' rebuilt.
        DrawCircuit()
        ' Queues a repaint so that the outlines follow the new terms.
        karnaughmap.Invalidate()
    End Sub

    ''' <summary>
    ''' Returns the cells of a group as bits numbered by minterm, or -1 when it holds a zero.
    ''' </summary>
    Private Function GroupCells(ByVal mask As Integer, ByVal value As Integer) As Integer
        Dim cells As Integer = 0
        For m As Integer = 0 To 2 ^ varcount - 1
            ' With three inputs, mask 6 and value 2 match minterms 2 and 3, whose two high bits
            ' are 0 and 1.
            If (m And mask) = value Then
                ' Don't cares (2) and ones (1) both pass, while a single zero rejects the whole
                ' group.
                If truthtable(m) = 0 Then Return -1
                cells = cells Or (1 << m)
            End If
        Next
        ' A valid pair always has at least minterm value itself in its group, so only -1 signals a
        ' rejected group.
        Return cells
    End Function

    ''' <summary>
    ''' Every cover holds a prime for the lowest uncovered one, so each such prime is tried in
    ''' turn. best keeps the cover with the fewest terms, then the fewest literals.
    ''' </summary>
    Private Sub FindCover(ByVal uncovered As Integer, ByVal primes As List(Of Integer()), ByVal chosen As List(Of Integer), ByVal literals As Integer, ByRef best As List(Of Integer), ByRef bestliterals As Integer)
        If uncovered = 0 Then
            ' Because of the pruning below, a complete cover reached here never has more terms
            ' than best, so the literal comparison only decides between covers with equal term
            ' counts.
            If best Is Nothing OrElse chosen.Count < best.Count OrElse literals < bestliterals Then
                ' chosen is copied because the caller keeps adding and removing entries while it
                ' backtracks.
                best = New List(Of Integer)(chosen)
                bestliterals = literals
            End If
            Exit Sub
        End If
        ' Covering the rest takes at least one more term.
        If best IsNot Nothing AndAlso chosen.Count >= best.Count Then Exit Sub
        ' uncovered is non-zero here, so this scan stops at its lowest set bit. A value of 10
        ' (ones at 1 and 3) gives cell 1.
        Dim cell As Integer = 0
        Do Until ((uncovered >> cell) And 1) = 1
            cell += 1
        Loop
        For p As Integer = 0 To primes.Count - 1
            If ((primes(p)(0) >> cell) And 1) = 1 Then
                chosen.Add(p)
                ' The prime's cells are cleared from uncovered, so cells it shares with other
                ' primes are never required again in this branch.
                FindCover(uncovered And Not primes(p)(0), primes, chosen, literals + primes(p)(3), best, bestliterals)
                ' Restores chosen for the next candidate. Without this, the list would keep primes
                ' from abandoned branches.
                chosen.RemoveAt(chosen.Count - 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the circuit of the function in TreeView1 to circuit.htm beside the program and shows
    ''' it in the Dynamic Circuit panel. A term of two or more literals gets an AND gate, a negated
    ''' literal goes through a NOT gate, and one OR gate takes every term to F. A single term, or
    ''' the constant 0 or 1, goes to F directly.
    ''' </summary>
    Private Sub DrawCircuit()
        ' Mid from position 5 drops the four characters "F = " at the start of the root text, and
        ' a root text "F = T1 + T2" then splits into T1 and T2. "F = 0" and "F = 1" each yield one
        ' term.
        Dim terms() As String = Split(Mid(TreeView1.Nodes("A").Text, 5), " + ")
        ' The file sits in the program's directory and is overwritten on every analysis.
        Dim path As String = My.Application.Info.DirectoryPath & "\circuit.htm"
        ' oWrite is a field that SaveToolStripMenuItem_Click also uses; here it is closed at the
        ' end of this method.
        oWrite = New StreamWriter(path)
        oWrite.WriteLine("<html><body><table border=""1"">")
        oWrite.WriteLine("<tr><th>Gate</th><th>Inputs</th><th>Output</th></tr>")
        For Each term As String In terms
            DivideTerm(term)
            ' The inputs come from var1 to var4 as they stand after DivideTerm(term). Empty ones
            ' are dropped, and each "|" is printed as "NOT ".
            Dim inputs As String = String.Join(", ", New String() {var1, var2, var3, var4}.Where(Function(v) v <> "")).Replace("|", "NOT ")
            ' AND is named only when var2 is filled. The output goes straight to F when there is a
            ' single term, and to the OR gate otherwise.
            oWrite.WriteLine("<tr><td>" & IIf(var2 = "", "", "AND") & "</td><td>" & inputs & "</td><td>" & IIf(terms.Length = 1, "F", "OR") & "</td></tr>")
        Next
        ' The OR row lists the raw term texts, still spelled with "|".
        If terms.Length > 1 Then oWrite.WriteLine("<tr><td>OR</td><td>" & String.Join(", ", terms) & "</td><td>F</td></tr>")
        oWrite.WriteLine("</table></body></html>")
        oWrite.Close()
        ' Navigate loads the rewritten file into the panel.
        webbrowsers.Navigate(path)
    End Sub
#End Region


    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowGroupingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox

    Private Sub karnaughmap_CellValueChanged(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles karnaughmap.CellValueChanged
        ' Assignments made from code raise this event as well as user edits do, so bulk fills and
        ' Open are normalised and analysed cell by cell.
        ValidateContents()
        Analyze()
    End Sub

    Private Sub karnaughmap_Validating(ByVal sender As Object, _
    ByVal e As System.ComponentModel.CancelEventArgs) Handles karnaughmap.Validating
        ' Validating fires as focus leaves the grid, and the repaint keeps outlines and addresses
        ' current.
        karnaughmap.Refresh()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Selecting a term node changes which group karnaughmap_Paint draws as selected, through
        ' each node's IsSelected.
        karnaughmap.Refresh()
    End Sub

    Private Sub ShowGroupingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGroupingsToolStripMenuItem.Click
        ' Only CheckBox3 is toggled here. Its CheckedChanged handler copies the state to this menu
        ' item and repaints.
        If CheckBox3.Checked = True Then
            CheckBox3.Checked = False
        Else
            CheckBox3.Checked = True
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Runs both for user clicks and for the value set by OpenToolStripMenuItem_Click, so the
        ' menu item and the drawing follow either.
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
        ' Clearing happens only when the item reports Pressed and the user confirms with OK.
        If NewToolStripMenuItem.Pressed = True Then
            If MsgBox("This will replace the inputs in the Karnaugh Map! ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim row, col As Integer
                ' Every branch clears all value cells of the current grid to "" and marks the
                ' title as new; the label column stays.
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
            ' The file holds one item per line: the word "karnaugh", the map size, the Show
            ' Zeroes, Show Address and Show Groupings states, then each value cell row by row,
            ' left to right. OpenToolStripMenuItem_Click reads them back in exactly this order.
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
                    ' Empty cells are saved as "0", so a file holds no blank value lines, while
                    ' "1" and "X" are written as they are.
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
            ' The first line must be "karnaugh"; any other file is rejected before anything on the
            ' form changes.
            If oRead.ReadLine <> "karnaugh" Then MsgBox("Invalid file!") : oRead.Close() : Exit Sub
            Dim s As String
            s = oRead.ReadLine
            ' ValueChanged fires only on a real change, so stepping through 2 and 3 before the
            ' stored size makes sure the grid is rebuilt for it even when the size is unchanged.
            ' Starting from 2 with a stored 2, the first step is no change, 3 rebuilds, and then 2
            ' rebuilds again.
            NumericUpDown1.Value = 2
            NumericUpDown1.Value = 3
            NumericUpDown1.Value = s
            ' The Boolean lines are converted from their "True" and "False" text. CheckBox1 and
            ' CheckBox2 only handle Click, so setting them here doesn't reach the menu items; the
            ' next two lines copy their states across.
            CheckBox1.Checked = oRead.ReadLine
            CheckBox2.Checked = oRead.ReadLine
            ShowZeroesToolStripMenuItem.Checked = CheckBox1.Checked
            ShowAddressToolStripMenuItem.Checked = CheckBox2.Checked
            ' CheckBox3 handles CheckedChanged, so its menu item follows automatically.
            CheckBox3.Checked = oRead.ReadLine
            Dim row, col As Integer
            For row = 0 To karnaughmap.RowCount - 1
                For col = 1 To karnaughmap.ColumnCount - 1
                    s = oRead.ReadLine
                    ' Each assignment goes through CellValueChanged, which turns a saved "0" into
                    ' "" while zeroes are hidden.
                    karnaughmap.Rows(row).Cells(col).Value = s
                Next
            Next
            oRead.Close()
            Me.Text = "Karnaugh Map Simulator - [" & OpenFileDialog1.FileName & "]"
        End If
    End Sub

    ''' <summary>
    ''' End stops the program at once, without the usual form closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmabout.ShowDialog()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ' Show leaves the help window modeless, and Activate brings it to the front when it is
        ' already open.
        frmhelp.Show()
        frmhelp.Activate()
    End Sub

    Private Sub frmmain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' From here on, NumericUpDown1_ValueChanged rebuilds the grid.
        formshown = True
    End Sub


    ''' <summary>
    ''' Draws on top of the finished grid: decimal addresses in each value cell when Show Address is
    ''' on, then one outline per term under node "A" when CheckBox3 is checked. Each term text picks
    ''' a one-based value column x, a row y, a width in columns and a height in rows, which are
    ''' passed to FakeRectangle with the term's pen and the node's IsSelected.
    ''' </summary>
    Private Sub karnaughmap_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles karnaughmap.Paint

        Dim i3 As Integer
        Dim iwidth As Integer
        Dim iheight As Integer
        Dim x As Integer
        Dim y As Integer
        ' A low-alpha fill shared by all outlines, so cell text stays visible under it.
        Dim brush As New SolidBrush(Color.FromArgb(30, 116, 236, 113))
        Dim pen As Pen

        'Draw addresses
        If ShowAddressToolStripMenuItem.Checked Then
            For x = 0 To karnaughmap.RowCount - 1
                For y = 1 To karnaughmap.ColumnCount - 1
                    Dim address As String, position As Point

                    ' Here x runs over rows and y over value columns, the opposite of the
                    ' FakeRectangle arguments below.
                    address = Bin2Dec(karnaughmap.Rows(x).Cells(0).Value & karnaughmap.Columns(y).HeaderText)
                    ' The text is placed from the right edge of the column: (y + 1) * 60, less the
                    ' DavidBlaine offset and 3. For the first value column, address 0 gives 120 −
                    ' 10 = 110 and address 13 gives 104. The vertical position is (x + 1) * 35 +
                    ' 9.
                    position = New Point((y + 1) * 60 - (DavidBlaine(Bin2Dec(karnaughmap.Rows(x).Cells(0).Value & karnaughmap.Columns(y).HeaderText)) + 3), (x + 1) * 35 + 9)
                    TextRenderer.DrawText(e.Graphics, address, Me.Font, position, Color.FromArgb(255, Color.FromArgb(9540253)))
                Next y
            Next x
        End If

        If CheckBox3.Checked Then
            Select Case NumericUpDown1.Value
                Case 4
                    ' Four-input terms are walked from last to first, so the first term's outline
                    ' is painted last and lies on top. The three-input and two-input cases go from
                    ' first to last.
                    For i3 = TreeView1.Nodes("A").Nodes.Count - 1 To 0 Step -1
                        ' The pen colour follows the term's position in the tree, so the same
                        ' index gets the same colour in every map size.
                        pen = New Pen(colors(i3), 2)

                        ' Term texts must be spelled exactly as Analyze builds them: inputs in a,
                        ' b, c, d order, with "|" directly before a negated one. Rows are ab and
                        ' columns are cd, each in the order 00, 01, 11, 10, which gives y and x
                        ' from 1 to 4.
                        Select Case TreeView1.Nodes("A").Nodes(i3).Text
                            ' Single-cell terms: a & "|" & b means row 10, so y = 4, and c & "|" &
                            ' d means column 10, so x = 4.
                            Case a & "|" & b & c & "|" & d
                                FakeRectangle(e, 4, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & c & d
                                FakeRectangle(e, 3, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c & d
                                FakeRectangle(e, 2, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case a & b & c & "|" & d
                                FakeRectangle(e, 4, 3, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & c & d
                                FakeRectangle(e, 3, 3, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c & d
                                FakeRectangle(e, 2, 3, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 3, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & a & b & c & "|" & d
                                FakeRectangle(e, 4, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & c & d
                                FakeRectangle(e, 3, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c & d
                                FakeRectangle(e, 2, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & a & "|" & b & c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & c & d
                                FakeRectangle(e, 3, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            ' Rows 00 and 10 lie at the top and bottom edges, so a group that
                            ' spans both wraps around. It is drawn as two pieces, at y = 1 and y =
                            ' 4, with extra Boolean arguments passed for each piece.
                            Case "|" & b & c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 4, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & c & "|" & d
                                FakeRectangle(e, 4, 3, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & c & "|" & d
                                FakeRectangle(e, 4, 2, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & c & d
                                FakeRectangle(e, 3, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 3, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & c & d
                                FakeRectangle(e, 3, 3, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & c & d
                                FakeRectangle(e, 3, 2, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & c & d
                                FakeRectangle(e, 3, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 2, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & "|" & c & d
                                FakeRectangle(e, 2, 3, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c & d
                                FakeRectangle(e, 2, 2, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 1, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & "|" & c & "|" & d
                                FakeRectangle(e, 1, 3, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 2, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            ' Columns 00 and 10 lie at the left and right edges, so groups that
                            ' fix d to 0 and leave c free wrap sideways. They are drawn as pieces
                            ' at x = 1 and x = 4.
                            Case a & "|" & b & "|" & d
                                FakeRectangle(e, 1, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & "|" & b & c
                                FakeRectangle(e, 3, 4, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & d
                                FakeRectangle(e, 2, 4, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 4, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & d
                                FakeRectangle(e, 1, 3, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 3, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & b & c
                                FakeRectangle(e, 3, 3, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & d
                                FakeRectangle(e, 2, 3, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c
                                FakeRectangle(e, 1, 3, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & d
                                FakeRectangle(e, 1, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & b & c
                                FakeRectangle(e, 3, 2, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & d
                                FakeRectangle(e, 2, 2, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c
                                FakeRectangle(e, 1, 2, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & "|" & b & c
                                FakeRectangle(e, 3, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & d
                                FakeRectangle(e, 2, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            ' Two-literal terms on c and d cover one whole column, four cells
                            ' high.
                            Case c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case c & d
                                FakeRectangle(e, 3, 1, 1, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            ' Two-literal terms on a and b cover one whole row, four cells wide.
                            Case a & "|" & b
                                FakeRectangle(e, 1, 4, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b
                                FakeRectangle(e, 1, 3, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b
                                FakeRectangle(e, 1, 2, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b
                                FakeRectangle(e, 1, 1, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            ' These are the four corners: b = 0 picks rows 00 and 10, and d = 0
                            ' picks columns 00 and 10. The group is therefore drawn as four
                            ' single-cell pieces.
                            Case "|" & b & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, False, False, True, True, True)
                                FakeRectangle(e, 1, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, False, False, False, False)
                                FakeRectangle(e, 4, 4, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, False, False, True)
                            Case "|" & b & c
                                FakeRectangle(e, 3, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 3, 4, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case "|" & b & d
                                FakeRectangle(e, 2, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 2, 4, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 1, 4, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & "|" & d
                                FakeRectangle(e, 1, 3, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 3, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & c
                                FakeRectangle(e, 3, 3, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & d
                                FakeRectangle(e, 2, 3, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & c
                                FakeRectangle(e, 1, 3, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & d
                                FakeRectangle(e, 1, 2, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 2, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case b & c
                                FakeRectangle(e, 3, 2, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & d
                                FakeRectangle(e, 2, 2, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c
                                FakeRectangle(e, 1, 2, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & d
                                FakeRectangle(e, 1, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & c
                                FakeRectangle(e, 3, 1, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & d
                                FakeRectangle(e, 2, 1, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c
                                FakeRectangle(e, 1, 1, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & d
                                FakeRectangle(e, 1, 1, 1, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case c
                                FakeRectangle(e, 3, 1, 2, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case d
                                FakeRectangle(e, 2, 1, 2, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & c
                                FakeRectangle(e, 1, 1, 2, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b
                                FakeRectangle(e, 1, 1, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 1, 4, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a
                                FakeRectangle(e, 1, 3, 4, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b
                                FakeRectangle(e, 1, 2, 4, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a
                                FakeRectangle(e, 1, 1, 4, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            ' Anything unmatched, including the constant term "1", is outlined
                            ' over the whole 4×4 map.
                            Case Else

                                FakeRectangle(e, 1, 1, 4, 4, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                        End Select
                    Next
                Case 3
                    ' The three-input map has rows a = 0 and 1 (y = 1 and 2) and columns bc in the
                    ' order 00, 01, 11, 10 (x = 1 to 4).
                    For i3 = 0 To TreeView1.Nodes("A").Nodes.Count - 1
                        pen = New Pen(colors(i3), 2)
                        Select Case TreeView1.Nodes("A").Nodes(i3).Text
                            Case "|" & a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & c
                                FakeRectangle(e, 2, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c
                                FakeRectangle(e, 4, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & c
                                FakeRectangle(e, 3, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c
                                FakeRectangle(e, 4, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & c
                                FakeRectangle(e, 2, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & c
                                FakeRectangle(e, 3, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            ' c = 0 picks the edge columns 00 and 10, so groups with c negated and
                            ' b free wrap around and are drawn as two pieces, at x = 1 and x = 4.
                            Case "|" & a & "|" & c
                                FakeRectangle(e, 1, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & c
                                FakeRectangle(e, 2, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & c
                                FakeRectangle(e, 1, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 2, 1, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & c
                                FakeRectangle(e, 2, 2, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & c
                                FakeRectangle(e, 2, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c
                                FakeRectangle(e, 4, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & c
                                FakeRectangle(e, 3, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b
                                FakeRectangle(e, 1, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b
                                FakeRectangle(e, 3, 1, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b
                                FakeRectangle(e, 1, 2, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b
                                FakeRectangle(e, 3, 2, 2, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a
                                FakeRectangle(e, 1, 1, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b
                                FakeRectangle(e, 1, 1, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & c
                                FakeRectangle(e, 1, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a
                                FakeRectangle(e, 1, 2, 4, 1, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b
                                FakeRectangle(e, 3, 1, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case c
                                FakeRectangle(e, 2, 1, 2, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            ' Unmatched terms, including "1", cover the whole 4×2 map.
                            Case Else
                                FakeRectangle(e, 1, 1, 4, 2, pen, brush, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                        End Select
                    Next
                Case 2

                    ' Nodes(0) is the same root as Nodes("A"), since Analyze clears the tree and
                    ' adds only that node.
                    For i3 = 0 To TreeView1.Nodes(0).Nodes.Count - 1
                        pen = New Pen(colors(i3), 2)

                        ' Rows are a and columns are b, so x is b + 1 and y is a + 1. For "|" & a
                        ' & b, that is x = 2 and y = 1.
                        Select Case TreeView1.Nodes(0).Nodes(i3).Text
                            Case "|" & a & "|" & b
                                x = 1
                                y = 1
                                iwidth = 1
                                iheight = 1
                            Case "|" & a & b
                                x = 2
                                y = 1
                                iwidth = 1
                                iheight = 1
                            Case "" & a & "|" & b
                                x = 1
                                y = 2
                                iwidth = 1
                                iheight = 1
                            Case "" & a & b
                                x = 2
                                y = 2
                                iwidth = 1
                                iheight = 1

                            Case "|" & a
                                x = 1
                                y = 1
                                iwidth = 2
                                iheight = 1
                            Case "" & a
                                x = 1
                                y = 2
                                iwidth = 2
                                iheight = 1
                            Case "|" & b
                                x = 1
                                y = 1
                                iwidth = 1
                                iheight = 2
                            Case b
                                x = 2
                                y = 1
                                iwidth = 1
                                iheight = 2
                            Case Else
                                x = 1
                                y = 1
                                iwidth = 2
                                iheight = 2
                        End Select
                        ' Both branches call FakeRectangle; the selected node passes True for the
                        ' highlight argument, which the other two sizes take from IsSelected.
                        If TreeView1.Nodes(0).Nodes(i3).IsSelected = True Then
                            FakeRectangle(e, x, y, iwidth, iheight, pen, brush, True)
                        Else
                            FakeRectangle(e, x, y, iwidth, iheight, pen, brush)
                        End If

                    Next
            End Select
        End If
    End Sub
End Class
