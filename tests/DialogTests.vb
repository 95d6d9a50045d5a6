Imports System.IO

''' <summary>
''' Variable Names, About, Help, and saving and opening a map.
''' </summary>
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' Clears the My.Forms instances after each test, so dialogs and the main form from this test
    ''' are not reused.
    ''' </summary>
    Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
    End Sub

    <Fact>
    Sub VariableNamesRenameTheMapTermsAndTruthTable()
        Dim form As frmmain = MainForm()
        ' Before the rename, row 0 of ones reads |A|B.
        SetCells(form, "1", "1", "1", "1")
        ' The menu click blocks while the modal dialog is open. Answer's timer finds that dialog
        ' and hands it to the reply, which types the names and presses OK by its text.
        Answer(Sub() form.OptionsToolStripMenuItem.PerformClick(),
               Sub(dialog)
                   Dim names As frmchangename = dialog
                   names.TextBox1.Text = "P" : names.TextBox2.Text = "Q" : names.TextBox3.Text = "R" : names.TextBox4.Text = "S"
                   Press(dialog, "OK")
               End Sub)
        ' The map has four variables, so Button1_Click builds the header as a & b & "\" & c & d.
        Assert.Equal("PQ\RS", form.karnaughmap.Columns(0).HeaderText)
        Assert.Equal("F = |P|Q", form.TreeView1.Nodes("A").Text)
        Dim headers As String() = Nothing
        Answer(Sub() form.ValuesFromTruthTableToolStripMenuItem.PerformClick(),
               Sub(dialog)
                   ' The headers are read inside the reply, while the truth table dialog is still
                   ' open, and Close is pressed afterwards.
                   headers = CType(dialog, frmtruthtable).DataGridView1.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToArray()
                   Press(dialog, "Close")
               End Sub)
        Assert.Equal({"Dec", "P", "Q", "R", "S", "Value"}, headers)

        ' An empty name is refused with a message, and the dialog stays open.
        Dim stayed As Boolean
        Answer(Sub() form.OptionsToolStripMenuItem.PerformClick(),
               Sub(dialog)
                   CType(dialog, frmchangename).TextBox2.Text = ""
                   ' The outer Answer has one reply and has already used it on this dialog, so
                   ' only the inner Answer's timer takes the message that the empty name raises.
                   Answer(Sub() Press(dialog, "OK"), Sub(box) Press(box, "OK"))
                   ' Visible is read after the message is dismissed. It proves that Button1_Click
                   ' left through Exit Sub instead of Me.Close.
                   stayed = dialog.Visible
                   Press(dialog, "Cancel")
               End Sub)
        Assert.True(stayed)
        ' Cancel stored nothing, so the header and the terms still carry the names from the first
        ' rename.
        Assert.Equal("PQ\RS", form.karnaughmap.Columns(0).HeaderText)
        Assert.Equal("F = |P|Q", form.TreeView1.Nodes("A").Text)
    End Sub

    <Fact>
    Sub AboutShowsTheVersion()
        Dim form As frmmain = MainForm()
        Dim shown As String = Nothing
        Answer(Sub() form.AboutToolStripMenuItem.PerformClick(),
               Sub(dialog)
                   shown = CType(dialog, frmabout).Label2.Text
                   Press(dialog, "OK")
               End Sub)
        ' The expected text is built from the same assembly's version that frmabout_Load reads
        ' through My.Application.Info.
        Assert.Equal("Version " & GetType(frmmain).Assembly.GetName().Version.ToString(), shown)
    End Sub

    <Fact>
    Sub HelpOpensOnTheManualThatShipsBesideTheProgram()
        Dim form As frmmain = MainForm()
        ' Help opens without blocking, because Visible is checked right after the click with no
        ' Answer around it.
        form.ContentsToolStripMenuItem.PerformClick()
        Dim help As frmhelp = Global.Karnaugh.NET.My.MyProject.Forms.frmhelp
        Assert.True(help.Visible)
        Assert.True(help.TreeView1.Nodes(0).IsExpanded)
        help.Close()
        Dim manual As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(frmmain).Assembly.Location), "getinfo.htm"))
        For Each anchor As String In {"inputvalue", "changevar", "fillmap", "clearmap", "save", "open"}
            Assert.Contains("<a name=""" & anchor & """>", manual)
        Next
    End Sub

    <Fact>
    Sub SaveThenOpenRestoresTheMapAndItsOptions()
        Dim file As String = Path.Combine(Path.GetTempPath(), "roundtrip.kmap")
        ' Deleting any earlier file means the open below can only read what this save writes.
        IO.File.Delete(file)
        Dim form As frmmain = MainForm()
        form.NumericUpDown1.Value = 3
        SetCells(form, "1", "X", "", "1",
                       "", "", "X", "1")
        ' Each click flips a default: zeroes go from hidden to shown, addresses from on to off,
        ' groupings from on to off. These are the settings expected back after opening.
        form.ShowAddressToolStripMenuItem.PerformClick()
        form.ShowZeroesToolStripMenuItem.PerformClick()
        form.ShowGroupingsToolStripMenuItem.PerformClick()
        form.SaveFileDialog1.FileName = file
        ' The reply accepts the save dialog, which keeps the FileName set just before.
        Answer(Sub() form.SaveToolStripMenuItem.PerformClick(), Sub(dialog) dialog.AcceptButton.PerformClick())

        ' A second MainForm replaces the first, so the open starts from the default four-variable
        ' map.
        form = MainForm()
        form.OpenFileDialog1.FileName = file
        Answer(Sub() form.OpenToolStripMenuItem.PerformClick(), Sub(dialog) dialog.AcceptButton.PerformClick())
        Assert.Equal(3D, form.NumericUpDown1.Value)
        ' Zeroes were shown when saved, so the empty cells come back as "0", not as empty.
        Assert.Equal({"1", "X", "0", "1", "0", "0", "X", "1"}, form.karnaughmap.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) Enumerable.Range(1, 4).Select(Function(c) CStr(r.Cells(c).Value))))
        Assert.Equal({True, True, False, False, False, False}, {form.ShowZeroesToolStripMenuItem.Checked, form.CheckBox1.Checked, form.ShowAddressToolStripMenuItem.Checked, form.CheckBox2.Checked, form.ShowGroupingsToolStripMenuItem.Checked, form.CheckBox3.Checked})
        ' Ones at 000 and 010 give |A|C, and ones at 010 and 110 give B|C. Neither X is needed.
        Assert.Equal("F = |A|C + B|C", form.TreeView1.Nodes("A").Text)
    End Sub

    <Fact>
    Sub OpenRefusesAFileThatIsNoMap()
        Dim file As String = Path.Combine(Path.GetTempPath(), "notamap.kmap")
        ' The file holds only two lines, so it cannot describe a map.
        IO.File.WriteAllText(file, "3" & vbCrLf & "True" & vbCrLf)
        Dim form As frmmain = MainForm()
        form.karnaughmap.Rows(0).Cells(1).Value = "1"
        form.OpenFileDialog1.FileName = file
        Dim refused As Boolean
        ' Two replies, in turn: the first accepts the open dialog, and the second dismisses the
        ' message that refuses the file.
        Answer(Sub() form.OpenToolStripMenuItem.PerformClick(),
               Sub(dialog) dialog.AcceptButton.PerformClick(),
               Sub(box)
                   refused = True
                   Press(box, "OK")
               End Sub)
        Assert.True(refused)
        ' After the refusal the map keeps its four variables and the cell set before the open.
        Assert.Equal(4D, form.NumericUpDown1.Value)
        Assert.Equal("1", form.karnaughmap.Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Sub AddressesAreDrawnOnlyWhileShowAddressIsOn()
        Dim form As frmmain = MainForm()
        ' Groupings are turned off first, so only the address text differs between the two
        ' snapshots.
        form.ShowGroupingsToolStripMenuItem.PerformClick()
        Dim shown As Bitmap = Snapshot(form.karnaughmap)
        form.ShowAddressToolStripMenuItem.PerformClick()
        Dim hidden As Bitmap = Snapshot(form.karnaughmap)
        ' The address of the first cell goes at its lower right corner.
        Dim changed As Integer = 0
        For x As Integer = 100 To 120
            For y As Integer = 44 To 56
                If shown.GetPixel(x, y) <> hidden.GetPixel(x, y) Then changed += 1
            Next
        Next
        ' The pixels are counted only in the small box near the first cell. Several must differ,
        ' so that a single changed pixel is not taken for the drawn address.
        Assert.True(changed > 5)
    End Sub
End Class
