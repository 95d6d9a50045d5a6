''' <summary>
''' The jobs of the main window: the map, its cells, the Map menu, the options and File > New.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Clears the My.Forms instances after each test, so every test starts on a new main window.
    ''' </summary>
    Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
    End Sub

    <Fact>
    Sub StartsWithTheFourVariableMap()
        Dim form As frmmain = MainForm()
        Dim map As DataGridView = form.karnaughmap
        ' Rows and columns follow the order 00, 01, 11, 10, so cells side by side differ in one
        ' variable. That is what lets groups form across neighbouring cells.
        Assert.Equal({"00", "01", "11", "10"}, Enumerable.Range(0, map.RowCount).Select(Function(r) CStr(map.Rows(r).Cells(0).Value)))
        Assert.Equal({"AB\CD", "00", "01", "11", "10"}, map.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
        Assert.Equal({"File", "Map", "Tools", "Help"}, form.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Sub ClickingACellShowsItsLocationAddressAndValue()
        Dim form As frmmain = MainForm()
        ' The location is the column less the label column, then the row: column 4, row 2 gives 3,
        ' 2. Row 2 is AB = 11 and column 4 is CD = 10, so the address is 1110, which is 14. The
        ' value reads 0 even while zeroes are hidden.
        Raise(form.karnaughmap, "OnCellClick", New DataGridViewCellEventArgs(4, 2))
        Assert.Equal({"3, 2", "1110", "14", "0"}, {form.locationlbl.Text, form.binaddresslbl.Text, form.decaddresslbl.Text, form.valuelbl.Text})
        form.karnaughmap.Rows(1).Cells(2).Value = "X"
        ' Column 2, row 1 is AB = 01 and CD = 01, giving 0101, which is 5, and the X set just
        ' before.
        Raise(form.karnaughmap, "OnCellClick", New DataGridViewCellEventArgs(2, 1))
        Assert.Equal({"1, 1", "0101", "5", "X"}, {form.locationlbl.Text, form.binaddresslbl.Text, form.decaddresslbl.Text, form.valuelbl.Text})
        ' The label column is no cell of the map.
        Raise(form.karnaughmap, "OnCellClick", New DataGridViewCellEventArgs(0, 3))
        ' A click on column 0 leaves the labels as the last map cell set them.
        Assert.Equal("1, 1", form.locationlbl.Text)
    End Sub

    <Fact>
    Sub DoubleClickCyclesACellAndTypingKeepsOnly1_0AndX()
        Dim form As frmmain = MainForm()
        Dim seen As New List(Of String)
        For i As Integer = 1 To 4
            Raise(form.karnaughmap, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
            ' Starting from an empty cell, each double click moves it one step: 1, then X, then 0,
            ' then back to 1.
            seen.Add(form.karnaughmap.Rows(0).Cells(1).Value)
        Next
        ' Zeroes are hidden, so the zero after X shows as an empty cell.
        Assert.Equal({"1", "X", "", "1"}, seen)
        ' Under Mono the second press of a real double click opens the editing box first.
        form.karnaughmap.CurrentCell = form.karnaughmap.Rows(2).Cells(3)
        form.karnaughmap.BeginEdit(True)
        Raise(form.karnaughmap, "OnCellDoubleClick", New DataGridViewCellEventArgs(3, 2))
        ' Cell column 3, row 2 is 1111, so its 1 shows up as the term ABCD.
        Assert.Equal("1", form.karnaughmap.Rows(2).Cells(3).Value)
        Assert.Contains("ABCD", Terms(form))
        form.karnaughmap.Rows(0).Cells(2).Value = "7"
        ' Any value other than 1, 0 or X is replaced by a zero, and a hidden zero shows as empty.
        Assert.Equal("", form.karnaughmap.Rows(0).Cells(2).Value)
        form.karnaughmap.Rows(0).Cells(2).Value = "X"
        Assert.Equal("X", form.karnaughmap.Rows(0).Cells(2).Value)
    End Sub

    <Fact>
    Sub FillWithAndInvertValues()
        Dim form As frmmain = MainForm()
        ' Flattens all sixteen map cells and keeps the distinct values, so a fill must leave
        ' exactly one value.
        Dim cells = Function() form.karnaughmap.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) Enumerable.Range(1, 4).Select(Function(c) CStr(r.Cells(c).Value))).Distinct().ToArray()
        form.Ones1ToolStripMenuItem.PerformClick()
        Assert.Equal({"1"}, cells())
        form.Zeroes0ToolStripMenuItem.PerformClick()
        ' Zeroes are hidden by default, so filling with zeroes shows empty cells.
        Assert.Equal({""}, cells())
        form.ShowZeroesToolStripMenuItem.PerformClick()
        form.Zeroes0ToolStripMenuItem.PerformClick()
        Assert.Equal({"0"}, cells())
        form.DontCareXToolStripMenuItem.PerformClick()
        Assert.Equal({"X"}, cells())

        SetCells(form, "1", "0", "", "X")
        form.InvertValuesToolStripMenuItem.PerformClick()
        ' Inverting swaps 1 and 0, treats the empty cell as a 0 and leaves X as it is.
        Assert.Equal({"0", "1", "1", "X"}, Enumerable.Range(1, 4).Select(Function(c) CStr(form.karnaughmap.Rows(0).Cells(c).Value)))
    End Sub

    <Fact>
    Sub OptionsStayInStepBetweenMenuAndCheckBoxes()
        Dim form As frmmain = MainForm()
        Dim pairs = Function() {form.ShowZeroesToolStripMenuItem.Checked, form.CheckBox1.Checked, form.ShowAddressToolStripMenuItem.Checked, form.CheckBox2.Checked, form.ShowGroupingsToolStripMenuItem.Checked, form.CheckBox3.Checked}
        ' By default zeroes are hidden, while addresses and groupings are shown. Each menu item
        ' matches its check box.
        Assert.Equal({False, False, True, True, True, True}, pairs())
        form.karnaughmap.Rows(0).Cells(1).Value = "1"
        form.ShowZeroesToolStripMenuItem.PerformClick()
        form.ShowAddressToolStripMenuItem.PerformClick()
        form.ShowGroupingsToolStripMenuItem.PerformClick()
        Assert.Equal({True, True, False, False, False, False}, pairs())
        ' Showing zeroes rewrites the empty cells as "0", as Rows(3).Cells(4) shows, and leaves
        ' the 1 alone.
        Assert.Equal({"1", "0"}, {form.karnaughmap.Rows(0).Cells(1).Value, form.karnaughmap.Rows(3).Cells(4).Value})
        Raise(form.CheckBox1, "OnClick", EventArgs.Empty)
        Raise(form.CheckBox2, "OnClick", EventArgs.Empty)
        Raise(form.CheckBox3, "OnClick", EventArgs.Empty)
        Assert.Equal({False, False, True, True, True, True}, pairs())
        ' Clicking the check boxes moves the menu items back too, and hiding zeroes turns the "0"
        ' back into an empty cell.
        Assert.Equal({"1", ""}, {form.karnaughmap.Rows(0).Cells(1).Value, form.karnaughmap.Rows(3).Cells(4).Value})
    End Sub

    <Fact>
    Sub NumberOfVariablesResizesTheMap()
        Dim form As frmmain = MainForm()
        Dim map As DataGridView = form.karnaughmap
        Dim shape = Function() String.Join(" ", map.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText)) & " / " & String.Join(" ", map.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
        form.NumericUpDown1.Value = 2
        ' Two variables leave one label row per value of A and one column per value of B. The
        ' corner reads A\B.
        Assert.Equal("A\B 0 1 / 0 1", shape())
        form.NumericUpDown1.Value = 3
        Assert.Equal("A\BC 00 01 11 10 / 0 1", shape())
        form.NumericUpDown1.Value = 4
        ' Four variables bring back the two-bit labels on both axes and the AB\CD corner.
        Assert.Equal("AB\CD 00 01 11 10 / 00 01 11 10", shape())
    End Sub

    <Fact>
    Sub TruthTableListsCyclesAndInsertsValues()
        Dim form As frmmain = MainForm()
        form.karnaughmap.Rows(0).Cells(4).Value = "1"
        form.karnaughmap.Rows(2).Cells(2).Value = "X"
        Dim listed As String() = Nothing
        Answer(Sub() form.ValuesFromTruthTableToolStripMenuItem.PerformClick(),
               Sub(dialog)
                   Dim table As DataGridView = CType(dialog, frmtruthtable).DataGridView1
                   ' Column 5 is the Value column. Its rows are read in Dec order, 0 to 15, before
                   ' any sorting.
                   listed = Enumerable.Range(0, 16).Select(Function(r) CStr(table.Rows(r).Cells(5).Value)).ToArray()
                   ' A click on a Value cell cycles it as a double click cycles a map cell. Row 11
                   ' goes from empty to 1.
                   Raise(table, "OnCellClick", New DataGridViewCellEventArgs(5, 11))
                   Raise(table, "OnCellClick", New DataGridViewCellEventArgs(5, 2))
                   ' A click on the Dec header sorts the rows; Insert must still find each minterm.
                   table.Sort(table.Columns(0), ComponentModel.ListSortDirection.Descending)
                   ' Insert writes the table's values back into the map.
                   Press(dialog, "Insert")
                   Press(dialog, "Close")
               End Sub)
        ' Minterm 2 lies in column 10 and minterm 13 in row 11, column 01.
        Assert.Equal("1", listed(2))
        Assert.Equal("X", listed(13))
        ' Zeroes are hidden, so the fourteen minterms that were never set read as empty.
        Assert.Equal(14, listed.Count(Function(v) v = ""))
        ' Minterm 11 (1011) goes back to row 10, column 11, and minterm 2 went on from 1 to X.
        Assert.Equal("1", form.karnaughmap.Rows(3).Cells(3).Value)
        Assert.Equal("X", form.karnaughmap.Rows(0).Cells(4).Value)
    End Sub

    <Fact>
    Sub NewClearsTheMapOnlyAfterOk()
        Dim form As frmmain = MainForm()
        form.Ones1ToolStripMenuItem.PerformClick()
        ' The question comes when the item is clicked with the mouse.
        Raise(form.NewToolStripMenuItem, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        ' Cancel leaves the map filled with ones.
        Answer(Sub() form.NewToolStripMenuItem.PerformClick(), Sub(box) Press(box, "Cancel"))
        Assert.Equal("1", form.karnaughmap.Rows(3).Cells(4).Value)
        Answer(Sub() form.NewToolStripMenuItem.PerformClick(), Sub(box) Press(box, "OK"))
        Assert.Equal("", form.karnaughmap.Rows(3).Cells(4).Value)
        ' After OK the map is cleared and the title marks it as a new, unsaved map.
        Assert.Equal("Karnaugh Map Simulator - [new*]", form.Text)
    End Sub
End Class
