Imports System.IO

''' <summary>
''' The minimised sum of products in the tree, and the circuit drawn from it.
''' </summary>
Public Class AnalyzeTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after every test and drops each My.Forms instance through CloseForms, so the next
    ''' test's MainForm builds a fresh main window instead of reusing this one.
    ''' </summary>
    Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
    End Sub

    <Fact>
    Sub EnteringOnesListsTheMinimalTerms()
        Dim form As frmmain = MainForm()
        Assert.Equal("F = 0", form.TreeView1.Nodes("A").Text)
        ' The four values fill only row 0 (AB = 00), which is one group of four giving |A|B. The
        ' double click at column 3, row 2 sets the cell AB = 11, CD = 11. None of that cell's
        ' neighbours is set, so it stays as the four-letter term ABCD.
        SetCells(form, "1", "1", "1", "1")
        Raise(form.karnaughmap, "OnCellDoubleClick", New DataGridViewCellEventArgs(3, 2))
        Assert.Equal("F = |A|B + ABCD", form.TreeView1.Nodes("A").Text)
        Assert.Equal({"|A|B", "ABCD"}, Terms(form))
        ' The terms are child nodes of node A, read by Terms. The test also checks that the node
        ' ends up expanded, so the terms show without a click.
        Assert.True(form.TreeView1.Nodes("A").IsExpanded)
    End Sub

    <Fact>
    Sub DontCaresOnlyEnlargeGroups()
        Dim form As frmmain = MainForm()
        SetCells(form, "X", "", "", "",
                       "", "1", "1", "",
                       "", "X", "X", "",
                       "", "", "", "")
        ' The X cells at 1101 and 1111 let the ones at 0101 and 0111 grow into the quad BD. The
        ' lone X at 0000 joins no group and yields no term.
        Assert.Equal({"BD"}, Terms(form))
        form.DontCareXToolStripMenuItem.PerformClick()
        ' With only X cells and no 1 the function is 0, and no term nodes are left.
        Assert.Equal("F = 0", form.TreeView1.Nodes("A").Text)
        Assert.Equal(0, form.TreeView1.Nodes("A").Nodes.Count)
        form.karnaughmap.Rows(2).Cells(3).Value = "1"
        ' A single 1 among fifteen X cells lets the whole map form one group, so F = 1.
        Assert.Equal("F = 1", form.TreeView1.Nodes("A").Text)
        Assert.Equal({"1"}, Terms(form))
    End Sub

    <Fact>
    Sub GroupsWrapAroundTheEdges()
        Dim form As frmmain = MainForm()
        SetCells(form, "1", "", "", "1",
                       "", "", "", "",
                       "", "", "", "",
                       "1", "", "", "1")
        Assert.Equal({"|B|D"}, Terms(form))
        ' SetCells rewrites all sixteen cells, so the four corners from before are cleared. The
        ' new pair is column CD = 01 in rows AB = 00 and AB = 10, joined across the top and bottom
        ' edges.
        SetCells(form, "", "1", "", "",
                       "", "", "", "",
                       "", "", "", "",
                       "", "1", "", "")
        Assert.Equal({"|B|CD"}, Terms(form))
        form.karnaughmap.Rows(1).Cells(1).Value = "1"
        form.karnaughmap.Rows(1).Cells(4).Value = "1"
        ' Cells 0100 and 0110 share row AB = 01 and join across the left and right edges into
        ' |AB|D.
        Assert.Equal({"|B|CD", "|AB|D"}, Terms(form))
    End Sub

    <Fact>
    Sub ChoosesTheFewestPrimesInThreeAndTwoVariables()
        Dim form As frmmain = MainForm()
        form.NumericUpDown1.Value = 3
        ' |AC, AB and BC are all prime; BC is left out.
        SetCells(form, "", "1", "1", "",
                       "", "", "1", "1")
        Assert.Equal("F = |AC + AB", form.TreeView1.Nodes("A").Text)
        form.NumericUpDown1.Value = 2
        SetCells(form, "", "1", "1", "1")
        ' In two variables, row A = 0 holds 0 and 1, and row A = 1 holds 1 and 1. That gives the
        ' pair B (column B = 1) and the pair A (row 1).
        Assert.Equal({"B", "A"}, Terms(form))
    End Sub

    <Fact>
    Sub ChangingTheNumberOfVariablesAnalysesTheNewMap()
        Dim form As frmmain = MainForm()
        form.NumericUpDown1.Value = 3
        SetCells(form, "1", "1", "", "")
        Assert.Equal("F = |A|B", form.TreeView1.Nodes("A").Text)
        ' The row labels stay 0 and 1, so no cell value changes on the way.
        form.NumericUpDown1.Value = 2
        ' In two variables the same two cells are A = 0 with B = 0 and with B = 1, which merge
        ' into |A.
        Assert.Equal("F = |A", form.TreeView1.Nodes("A").Text)
    End Sub

    <Fact>
    Sub CircuitHasAnAndGateForEachTermAndOneOrGate()
        Dim form As frmmain = MainForm()
        ' Row 0 gives |A|B and column 3 (CD = 11) in every row gives CD.
        SetCells(form, "1", "1", "1", "1",
                       "", "", "1", "",
                       "", "", "1", "",
                       "", "", "1", "")
        ' circuit.htm is read from beside the program's assembly, after the analysis that the
        ' SetCells changes trigger.
        Dim page As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(frmmain).Assembly.Location), "circuit.htm"))
        ' Each term gets an AND row, and a variable marked | in the term is written there as NOT.
        Assert.Contains("<tr><td>AND</td><td>NOT A, NOT B</td><td>OR</td></tr>", page)
        Assert.Contains("<tr><td>AND</td><td>C, D</td><td>OR</td></tr>", page)
        ' The OR row lists the terms as the map writes them and feeds F.
        Assert.Contains("<tr><td>OR</td><td>|A|B, CD</td><td>F</td></tr>", page)
    End Sub
End Class
