Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    Private Sub karnaughmap_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles karnaughmap.Paint

        Dim i3 As Integer
        Dim inumber As Integer = 0
        Dim iwidth As Integer
        Dim iheight As Integer
        Dim x As Integer
        Dim y As Integer
        ' Alpha 30 out of 255 leaves this brush mostly transparent. The same brush goes to every
        ' term, and only the pen colour changes from one term to the next.
        Dim brett As New SolidBrush(Color.FromArgb(30, 116, 236, 113))
        Dim pen As Pen

        'Draw addresses
        If ShowAddressToolStripMenuItem.Checked Then
            For x = 0 To karnaughmap.RowCount - 1
                For y = 1 To karnaughmap.ColumnCount - 1
                    Dim gg As String, nn As Font, map As Point

                    ' The row label in column 0 comes first and the column header second, so the
                    ' row's bits lead the text handed to Bin2Dec. Column 0 holds only that label
                    ' and gets no address, which is why y starts at 1.
                    gg = Bin2Dec(karnaughmap.Rows(x).Cells(0).Value & karnaughmap.Columns(y).HeaderText)
                    nn = Me.Font
                    ' The vertical position is (x + 1) * 35 + 9, so row 0 gives 44 and row 2 gives
                    ' 114. The horizontal position starts at (y + 1) * 60, which is 120 for the
                    ' first data column. It then moves left by DavidBlaine's result for the same
                    ' address, plus 3.
                    map = New Point((y + 1) * 60 - (DavidBlaine(Bin2Dec(karnaughmap.Rows(x).Cells(0).Value & karnaughmap.Columns(y).HeaderText)) + 3), (x + 1) * 35 + 23 - 14)
                    TextRenderer.DrawText(e.Graphics, gg, nn, map, Color.FromArgb(9540253))
                Next y
            Next x
        End If

        ' Outlines are drawn only while CheckBox3 is ticked, and only for 2, 3 or 4 inputs. Any
        ' other NumericUpDown1 value draws no outlines.
        If CheckBox3.Checked Then
            Select Case NumericUpDown1.Value
                Case 4
                    ' The 4-input terms are visited last to first, unlike the 3- and 2-input maps,
                    ' so earlier terms are handled after later ones wherever groups overlap.
                    ' colors must hold an entry for every term index, or colors(i3) throws.
                    For i3 = TreeView1.Nodes("A").Nodes.Count - 1 To 0 Step -1
                        ' Each term gets a new 2-pixel pen in the colour at its own index in
                        ' colors.
                        pen = New Pen(colors(i3), 2)

                        ' Terms are matched by exact text. Literals must come in a, b, c, d order,
                        ' with "|" directly before a negated one. Any other order, or added
                        ' spacing, falls through to Case Else. In the calls, x is the column from
                        ' c and d in the order |c|d, |cd, cd, c|d. y is the row from a and b in
                        ' the order |a|b, |ab, ab, a|b. Width and height follow, counted in cells.
                        ' Example: a|bc|d is column 4, row 4, one cell.
                        Select Case TreeView1.Nodes("A").Nodes(i3).Text
                            Case a & "|" & b & c & "|" & d
                                FakeRectangle(e, 4, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & c & d
                                FakeRectangle(e, 3, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c & d
                                FakeRectangle(e, 2, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case a & b & c & "|" & d
                                FakeRectangle(e, 4, 3, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & c & d
                                FakeRectangle(e, 3, 3, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c & d
                                FakeRectangle(e, 2, 3, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 3, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & a & b & c & "|" & d
                                FakeRectangle(e, 4, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & c & d
                                FakeRectangle(e, 3, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c & d
                                FakeRectangle(e, 2, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & a & "|" & b & c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & c & d
                                FakeRectangle(e, 3, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & b & c & "|" & d
                                ' A group that wraps from the top row to the bottom row is drawn
                                ' as two separate pieces, one in each edge row. Their flag sets
                                ' are a pair. Flags one to three are off in the top piece and on
                                ' in the bottom piece, and flags five to seven are the reverse.
                                ' Add or change both calls together.
                                FakeRectangle(e, 4, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 4, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & c & "|" & d
                                FakeRectangle(e, 4, 3, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & c & "|" & d
                                FakeRectangle(e, 4, 2, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & c & d
                                FakeRectangle(e, 3, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 3, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & c & d
                                FakeRectangle(e, 3, 3, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & c & d
                                FakeRectangle(e, 3, 2, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & c & d
                                FakeRectangle(e, 3, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 2, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & "|" & c & d
                                FakeRectangle(e, 2, 3, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c & d
                                FakeRectangle(e, 2, 2, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 1, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & "|" & c & "|" & d
                                FakeRectangle(e, 1, 3, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c & "|" & d
                                FakeRectangle(e, 1, 2, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & d
                                ' A group that wraps from the left column to the right column is
                                ' split the same way. The left piece (x = 1) takes False, True,
                                ' True, True, True, True, False, False. The right piece (x = 4)
                                ' takes True, True, False, False, False, True, True, True. Every
                                ' left-right wrap in the 3- and 4-input maps uses this same pair.
                                FakeRectangle(e, 1, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & "|" & b & c
                                FakeRectangle(e, 3, 4, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & d
                                FakeRectangle(e, 2, 4, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 4, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & d
                                FakeRectangle(e, 1, 3, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 3, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & b & c
                                FakeRectangle(e, 3, 3, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & d
                                FakeRectangle(e, 2, 3, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c
                                FakeRectangle(e, 1, 3, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & d
                                FakeRectangle(e, 1, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & b & c
                                FakeRectangle(e, 3, 2, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & d
                                FakeRectangle(e, 2, 2, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c
                                FakeRectangle(e, 1, 2, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & d
                                FakeRectangle(e, 1, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & "|" & b & c
                                FakeRectangle(e, 3, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & d
                                FakeRectangle(e, 2, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            ' A term with only c and d literals covers one full column (height 4).
                            ' Below, a term with only a and b literals covers one full row (width
                            ' 4).
                            Case c & "|" & d
                                FakeRectangle(e, 4, 1, 1, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case c & d
                                FakeRectangle(e, 3, 1, 1, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & c & d
                                FakeRectangle(e, 2, 1, 1, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & c & "|" & d
                                FakeRectangle(e, 1, 1, 1, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case a & "|" & b
                                FakeRectangle(e, 1, 4, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b
                                FakeRectangle(e, 1, 3, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b
                                FakeRectangle(e, 1, 2, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b
                                FakeRectangle(e, 1, 1, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)

                            Case "|" & b & "|" & d
                                ' The four corner cells make one group, so it is drawn as four
                                ' one-cell pieces, each with its own flag set. These four sets
                                ' appear nowhere else.
                                FakeRectangle(e, 1, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, False, False, True, True, True)
                                FakeRectangle(e, 1, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, False, False, False, False)
                                FakeRectangle(e, 4, 4, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, False, False, True)
                            Case "|" & b & c
                                FakeRectangle(e, 3, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 3, 4, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case "|" & b & d
                                FakeRectangle(e, 2, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 2, 4, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 1, 4, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a & "|" & d
                                FakeRectangle(e, 1, 3, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 3, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & c
                                FakeRectangle(e, 3, 3, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & d
                                FakeRectangle(e, 2, 3, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & c
                                FakeRectangle(e, 1, 3, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & d
                                FakeRectangle(e, 1, 2, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 2, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case b & c
                                FakeRectangle(e, 3, 2, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & d
                                FakeRectangle(e, 2, 2, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c
                                FakeRectangle(e, 1, 2, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & d
                                FakeRectangle(e, 1, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & c
                                FakeRectangle(e, 3, 1, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & d
                                FakeRectangle(e, 2, 1, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c
                                FakeRectangle(e, 1, 1, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & d
                                FakeRectangle(e, 1, 1, 1, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case c
                                FakeRectangle(e, 3, 1, 2, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case d
                                FakeRectangle(e, 2, 1, 2, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & c
                                FakeRectangle(e, 1, 1, 2, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b
                                FakeRectangle(e, 1, 1, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, False, False, True, True, True, True, True)
                                FakeRectangle(e, 1, 4, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, True, True, False, False, False, True)
                            Case a
                                FakeRectangle(e, 1, 3, 4, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b
                                FakeRectangle(e, 1, 2, 4, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a
                                FakeRectangle(e, 1, 1, 4, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case Else

                                ' Text that matches no case, including an empty one, outlines all
                                ' sixteen cells. The 3- and 2-input maps do the same for their
                                ' whole grids.
                                FakeRectangle(e, 1, 1, 4, 4, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                        End Select
                    Next
                Case 3
                    ' These terms are visited first to last, the reverse of the 4-input order.
                    For i3 = 0 To TreeView1.Nodes("A").Nodes.Count - 1
                        pen = New Pen(colors(i3), 2)
                        ' This map has two rows and four columns. y is 1 for |a and 2 for a, and x
                        ' follows b and c in the order |b|c, |bc, bc, b|c. Example: |ab|c is
                        ' column 4, row 1. With only two rows, the only wraps are left-right.
                        Select Case TreeView1.Nodes("A").Nodes(i3).Text
                            Case "|" & a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b & c
                                FakeRectangle(e, 2, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & "|" & c
                                FakeRectangle(e, 4, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & "|" & c
                                FakeRectangle(e, 1, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b & c
                                FakeRectangle(e, 3, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & "|" & c
                                FakeRectangle(e, 4, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b & c
                                FakeRectangle(e, 2, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b & c
                                FakeRectangle(e, 3, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & c
                                FakeRectangle(e, 1, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case "|" & a & c
                                FakeRectangle(e, 2, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & c
                                FakeRectangle(e, 1, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 2, 1, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a & c
                                FakeRectangle(e, 2, 2, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & "|" & c
                                FakeRectangle(e, 1, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b & c
                                FakeRectangle(e, 2, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & "|" & c
                                FakeRectangle(e, 4, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b & c
                                FakeRectangle(e, 3, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & "|" & b
                                FakeRectangle(e, 1, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a & b
                                FakeRectangle(e, 3, 1, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & "|" & b
                                FakeRectangle(e, 1, 2, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case a & b
                                FakeRectangle(e, 3, 2, 2, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & a
                                FakeRectangle(e, 1, 1, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & b
                                FakeRectangle(e, 1, 1, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case "|" & c
                                FakeRectangle(e, 1, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, False, True, True, True, True, True, False, False)
                                FakeRectangle(e, 4, 1, 1, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected, True, True, False, False, False, True, True, True)
                            Case a
                                FakeRectangle(e, 1, 2, 4, 1, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case b
                                FakeRectangle(e, 3, 1, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case c
                                FakeRectangle(e, 2, 1, 2, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                            Case Else
                                FakeRectangle(e, 1, 1, 4, 2, pen, brett, TreeView1.Nodes("A").Nodes(i3).IsSelected)
                        End Select
                    Next
                Case 2

                    ' This branch reads the first root node, while the 3- and 4-input branches
                    ' look it up by the key "A". Both expect the term nodes under that same root.
                    ' x follows b and y follows a, and each is 1 for the negated literal.
                    For i3 = 0 To TreeView1.Nodes(0).Nodes.Count - 1
                        pen = New Pen(colors(i3), 2)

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
                        ' Only the selected term passes True. Otherwise the argument is left out
                        ' and FakeRectangle's own default applies.
                        If TreeView1.Nodes(0).Nodes(i3).IsSelected = True Then
                            FakeRectangle(e, x, y, iwidth, iheight, pen, brett, True)
                        Else
                            FakeRectangle(e, x, y, iwidth, iheight, pen, brett)
                        End If

                    Next
            End Select
        End If
    End Sub
End Class
