''' <summary>
''' Shows the cells of the main form's karnaughmap grid as a truth table of 2, 3 or 4 variables,
''' lets the user set each output, and writes the outputs back to the map. On load, the variable
''' count from the main form picks the layout: a Dec column, one read-only bit column per variable
''' headed by the names held in modmain, and a Value column copied from the map. Clicking a Value
''' cell cycles it through 0, 1 and X. Button1 finds each minterm's row by its Dec cell and stores
''' its Value in the same map cell it came from, so the load and write-back mappings must stay
''' mirror images. Every handler works out where the Value column is from ColumnCount, which ties
''' them all to the layout built on load.
''' </summary>
Public Class frmtruthtable

    ''' <summary>
    ''' Closes the dialog without writing anything back, so any values changed since the last
    ''' Button1 click are lost with the grid.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid each time the form loads, so it shows the map as it is when the dialog
    ''' opens. A variable count other than 2, 3 or 4 leaves the grid with no columns. The click and
    ''' write-back handlers then do nothing, because none of their ColumnCount cases match.
    ''' </summary>
    Private Sub frmtruthtable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns and rows are cleared first, so loading the same form instance again does not add
        ' new columns after the old ones.
        Me.DataGridView1.Columns().Clear()
        Me.DataGridView1.Rows().Clear()
        ' NumericUpDown.Value is a Decimal, and Select Case compares it with the whole-number
        ' cases, so only exactly 2, 3 or 4 builds a table.
        Select Case frmmain.NumericUpDown1.Value
            Case 2
                ' Dec and the variable columns are read-only, and Value is added last in every
                ' layout. CellClick and Button1_Click find the Value column by assuming it is
                ' last.
                Me.DataGridView1.Columns.Add("Column1", "Dec")
                Me.DataGridView1.Columns.Item(0).Width = 40
                Me.DataGridView1.Columns.Item(0).ReadOnly = True
                ' Headers take the variable names from modmain. The first variable's column always
                ' holds the most significant bit of the Dec value.
                Me.DataGridView1.Columns.Add("Column2", modmain.a)
                Me.DataGridView1.Columns.Item(1).Width = 20
                Me.DataGridView1.Columns.Item(1).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column3", modmain.b)
                Me.DataGridView1.Columns.Item(2).Width = 20
                Me.DataGridView1.Columns.Item(2).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column4", "Value")
                Me.DataGridView1.Columns.Item(3).Width = 50

                ' Setting RowCount creates 2^2 = 4 empty rows, whose cells are then filled by
                ' index.
                Me.DataGridView1.RowCount = 4
                ' Dec labels each row with its minterm number. MintermRow later finds rows by this
                ' cell, so sorting the rows is allowed but changing this text is not.
                Me.DataGridView1.Rows.Item(0).Cells(0).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(0).Value = "1"
                Me.DataGridView1.Rows.Item(2).Cells(0).Value = "2"
                Me.DataGridView1.Rows.Item(3).Cells(0).Value = "3"
                ' Column a is the high bit: 0 for minterms 0 and 1, and 1 for 2 and 3.
                Me.DataGridView1.Rows.Item(0).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(2).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(3).Cells(1).Value = "1"
                ' Column b is the low bit and alternates 0, 1, 0, 1, so Dec 2 reads a=1, b=0.
                Me.DataGridView1.Rows.Item(0).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(2).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(3).Cells(2).Value = "1"
                ' With two variables, a picks the map row and b picks map column 1 or 2. Minterm 2
                ' (a=1, b=0) therefore comes from row 1, column 1. Map column 0 is never read or
                ' written by this form.
                Me.DataGridView1.Rows.Item(0).Cells(3).Value = frmmain.karnaughmap.Rows.Item(0).Cells(1).Value
                Me.DataGridView1.Rows.Item(1).Cells(3).Value = frmmain.karnaughmap.Rows.Item(0).Cells(2).Value
                Me.DataGridView1.Rows.Item(2).Cells(3).Value = frmmain.karnaughmap.Rows.Item(1).Cells(1).Value
                Me.DataGridView1.Rows.Item(3).Cells(3).Value = frmmain.karnaughmap.Rows.Item(1).Cells(2).Value

            Case 3
                Me.DataGridView1.Columns.Add("Column1", "Dec")
                Me.DataGridView1.Columns.Item(0).Width = 40
                Me.DataGridView1.Columns.Item(0).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column2", modmain.a)
                Me.DataGridView1.Columns.Item(1).Width = 20
                Me.DataGridView1.Columns.Item(1).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column3", modmain.b)
                Me.DataGridView1.Columns.Item(2).Width = 20
                Me.DataGridView1.Columns.Item(2).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column4", modmain.c)
                Me.DataGridView1.Columns.Item(3).Width = 20
                Me.DataGridView1.Columns.Item(3).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column5", "Value")
                Me.DataGridView1.Columns.Item(4).Width = 50

                ' Eight rows for minterms 0 to 7. Columns a, b and c hold the three bits of each
                ' Dec value, with a highest, so Dec 6 reads 1, 1, 0.
                Me.DataGridView1.RowCount = 8
                Me.DataGridView1.Rows.Item(0).Cells(0).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(0).Value = "1"
                Me.DataGridView1.Rows.Item(2).Cells(0).Value = "2"
                Me.DataGridView1.Rows.Item(3).Cells(0).Value = "3"
                Me.DataGridView1.Rows.Item(4).Cells(0).Value = "4"
                Me.DataGridView1.Rows.Item(5).Cells(0).Value = "5"
                Me.DataGridView1.Rows.Item(6).Cells(0).Value = "6"
                Me.DataGridView1.Rows.Item(7).Cells(0).Value = "7"
                Me.DataGridView1.Rows.Item(0).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(2).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(3).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(4).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(5).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(6).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(7).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(0).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(2).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(3).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(4).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(5).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(6).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(7).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(0).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(2).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(3).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(4).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(5).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(6).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(7).Cells(3).Value = "1"
                ' Map columns 1 to 4 hold bc in the order 00, 01, 11, 10. That is why minterm 2
                ' (bc = 10) reads column 4 and minterm 3 (bc = 11) reads column 3, while a picks
                ' row 0 or 1. Example: minterm 6 is a=1, bc=10, so it comes from row 1, column 4.
                Me.DataGridView1.Rows.Item(0).Cells(4).Value = frmmain.karnaughmap.Rows.Item(0).Cells(1).Value
                Me.DataGridView1.Rows.Item(1).Cells(4).Value = frmmain.karnaughmap.Rows.Item(0).Cells(2).Value
                Me.DataGridView1.Rows.Item(2).Cells(4).Value = frmmain.karnaughmap.Rows.Item(0).Cells(4).Value
                Me.DataGridView1.Rows.Item(3).Cells(4).Value = frmmain.karnaughmap.Rows.Item(0).Cells(3).Value
                Me.DataGridView1.Rows.Item(4).Cells(4).Value = frmmain.karnaughmap.Rows.Item(1).Cells(1).Value
                Me.DataGridView1.Rows.Item(5).Cells(4).Value = frmmain.karnaughmap.Rows.Item(1).Cells(2).Value
                Me.DataGridView1.Rows.Item(6).Cells(4).Value = frmmain.karnaughmap.Rows.Item(1).Cells(4).Value
                Me.DataGridView1.Rows.Item(7).Cells(4).Value = frmmain.karnaughmap.Rows.Item(1).Cells(3).Value

            Case 4
                Me.DataGridView1.Columns.Add("Column1", "Dec")
                Me.DataGridView1.Columns.Item(0).Width = 40
                Me.DataGridView1.Columns.Item(0).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column2", modmain.a)
                Me.DataGridView1.Columns.Item(1).Width = 20
                Me.DataGridView1.Columns.Item(1).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column3", modmain.b)
                Me.DataGridView1.Columns.Item(2).Width = 20
                Me.DataGridView1.Columns.Item(2).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column4", modmain.c)
                Me.DataGridView1.Columns.Item(3).Width = 20
                Me.DataGridView1.Columns.Item(3).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column5", modmain.d)
                Me.DataGridView1.Columns.Item(4).Width = 20
                Me.DataGridView1.Columns.Item(4).ReadOnly = True
                Me.DataGridView1.Columns.Add("Column6", "Value")
                Me.DataGridView1.Columns.Item(5).Width = 50

                ' Sixteen rows for minterms 0 to 15, with a as the highest of four bits. Dec 11
                ' reads a=1, b=0, c=1, d=1.
                Me.DataGridView1.RowCount = 16
                Me.DataGridView1.Rows.Item(0).Cells(0).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(0).Value = "1"
                Me.DataGridView1.Rows.Item(2).Cells(0).Value = "2"
                Me.DataGridView1.Rows.Item(3).Cells(0).Value = "3"
                Me.DataGridView1.Rows.Item(4).Cells(0).Value = "4"
                Me.DataGridView1.Rows.Item(5).Cells(0).Value = "5"
                Me.DataGridView1.Rows.Item(6).Cells(0).Value = "6"
                Me.DataGridView1.Rows.Item(7).Cells(0).Value = "7"
                Me.DataGridView1.Rows.Item(8).Cells(0).Value = "8"
                Me.DataGridView1.Rows.Item(9).Cells(0).Value = "9"
                Me.DataGridView1.Rows.Item(10).Cells(0).Value = "10"
                Me.DataGridView1.Rows.Item(11).Cells(0).Value = "11"
                Me.DataGridView1.Rows.Item(12).Cells(0).Value = "12"
                Me.DataGridView1.Rows.Item(13).Cells(0).Value = "13"
                Me.DataGridView1.Rows.Item(14).Cells(0).Value = "14"
                Me.DataGridView1.Rows.Item(15).Cells(0).Value = "15"
                Me.DataGridView1.Rows.Item(0).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(2).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(3).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(4).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(5).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(6).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(7).Cells(1).Value = "0"
                Me.DataGridView1.Rows.Item(8).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(9).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(10).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(11).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(12).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(13).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(14).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(15).Cells(1).Value = "1"
                Me.DataGridView1.Rows.Item(0).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(2).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(3).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(4).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(5).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(6).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(7).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(8).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(9).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(10).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(11).Cells(2).Value = "0"
                Me.DataGridView1.Rows.Item(12).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(13).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(14).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(15).Cells(2).Value = "1"
                Me.DataGridView1.Rows.Item(0).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(2).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(3).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(4).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(5).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(6).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(7).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(8).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(9).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(10).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(11).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(12).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(13).Cells(3).Value = "0"
                Me.DataGridView1.Rows.Item(14).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(15).Cells(3).Value = "1"
                Me.DataGridView1.Rows.Item(0).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(1).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(2).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(3).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(4).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(5).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(6).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(7).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(8).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(9).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(10).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(11).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(12).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(13).Cells(4).Value = "1"
                Me.DataGridView1.Rows.Item(14).Cells(4).Value = "0"
                Me.DataGridView1.Rows.Item(15).Cells(4).Value = "1"
                ' Rows of the map use the same 00, 01, 11, 10 order for ab that its columns use
                ' for cd. Example: minterm 13 is ab = 11, cd = 01, so it comes from row 2, column
                ' 2.
                Me.DataGridView1.Rows.Item(0).Cells(5).Value = frmmain.karnaughmap.Rows.Item(0).Cells(1).Value
                Me.DataGridView1.Rows.Item(1).Cells(5).Value = frmmain.karnaughmap.Rows.Item(0).Cells(2).Value
                Me.DataGridView1.Rows.Item(2).Cells(5).Value = frmmain.karnaughmap.Rows.Item(0).Cells(4).Value
                Me.DataGridView1.Rows.Item(3).Cells(5).Value = frmmain.karnaughmap.Rows.Item(0).Cells(3).Value
                Me.DataGridView1.Rows.Item(4).Cells(5).Value = frmmain.karnaughmap.Rows.Item(1).Cells(1).Value
                Me.DataGridView1.Rows.Item(5).Cells(5).Value = frmmain.karnaughmap.Rows.Item(1).Cells(2).Value
                Me.DataGridView1.Rows.Item(6).Cells(5).Value = frmmain.karnaughmap.Rows.Item(1).Cells(4).Value
                Me.DataGridView1.Rows.Item(7).Cells(5).Value = frmmain.karnaughmap.Rows.Item(1).Cells(3).Value
                ' Minterms 8 to 11 have ab = 10, which sits last in the map's row order, so they
                ' read row 3.
                Me.DataGridView1.Rows.Item(8).Cells(5).Value = frmmain.karnaughmap.Rows.Item(3).Cells(1).Value
                Me.DataGridView1.Rows.Item(9).Cells(5).Value = frmmain.karnaughmap.Rows.Item(3).Cells(2).Value
                Me.DataGridView1.Rows.Item(10).Cells(5).Value = frmmain.karnaughmap.Rows.Item(3).Cells(4).Value
                Me.DataGridView1.Rows.Item(11).Cells(5).Value = frmmain.karnaughmap.Rows.Item(3).Cells(3).Value
                ' Minterms 12 to 15 have ab = 11 and read row 2, even though they follow the
                ' minterms taken from row 3.
                Me.DataGridView1.Rows.Item(12).Cells(5).Value = frmmain.karnaughmap.Rows.Item(2).Cells(1).Value
                Me.DataGridView1.Rows.Item(13).Cells(5).Value = frmmain.karnaughmap.Rows.Item(2).Cells(2).Value
                Me.DataGridView1.Rows.Item(14).Cells(5).Value = frmmain.karnaughmap.Rows.Item(2).Cells(4).Value
                Me.DataGridView1.Rows.Item(15).Cells(5).Value = frmmain.karnaughmap.Rows.Item(2).Cells(3).Value
        End Select
    End Sub
    ''' <summary>
    ''' Turns a click on a Value cell into a three-state toggle instead of typed input. EndEdit
    ''' first commits any edit in progress, so the value read below is the committed cell value and
    ''' not text still held in an editor.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Me.DataGridView1.EndEdit()
        ' A click on the column header row arrives with RowIndex -1, and Rows(-1) would throw.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' ColumnCount is 4, 5 or 6 for 2, 3 or 4 variables. The Value column is the last one in
        ' each layout, so each case tests a different column index. Clicks on the read-only Dec
        ' and bit columns fall through unchanged.
        Select Case Me.DataGridView1.ColumnCount

            Case 4
                If e.ColumnIndex = 3 Then
                    ' z is late-bound. A cell loaded from an empty map cell holds Nothing, and
                    ' VB's late-bound comparison treats Nothing as an empty string, so such a cell
                    ' moves to 1 just as 0 does. The full cycle is blank or 0, then 1, then X,
                    ' then 0.
                    Dim z As Object = Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    If z = "" OrElse z = "0" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "1"
                    ElseIf z = "1" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "X"
                    ElseIf z = "X" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    Else
                        ' Any other content is reset to 0, so after one click the cell always
                        ' holds one of the three states.
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    End If
                    ' Commits the value set in code, so that Button1_Click later reads it from the
                    ' cell.
                    Me.DataGridView1.EndEdit()
                End If
            Case 5
                ' Same cycle for the three-variable layout, whose Value column is index 4.
                If e.ColumnIndex = 4 Then
                    Dim z As Object = Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    If z = "" OrElse z = "0" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "1"
                    ElseIf z = "1" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "X"
                    ElseIf z = "X" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    Else
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    End If
                    Me.DataGridView1.EndEdit()
                End If
            Case 6
                ' Same cycle for the four-variable layout, whose Value column is index 5.
                If e.ColumnIndex = 5 Then
                    Dim z As Object = Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    If z = "" OrElse z = "0" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "1"
                    ElseIf z = "1" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "X"
                    ElseIf z = "X" Then
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    Else
                        Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0"
                    End If
                    Me.DataGridView1.EndEdit()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies each Value cell back to the map cell it was loaded from in frmtruthtable_Load. The
    ''' two mappings must stay mirrored, or values land on the wrong minterms. Rows are found by
    ''' their Dec cell, as a click on a column header may have sorted them. The dialog stays open
    ''' after Insert.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ColumnCount identifies the layout built on load, as in CellClick. A grid with any other
        ' count writes nothing to the map, though the map is still refreshed below.
        Select Case Me.DataGridView1.ColumnCount
            Case 4
                ' Two-variable inverse of the load mapping: minterm 2's value goes back to map row
                ' 1, column 1.
                frmmain.karnaughmap.Rows.Item(0).Cells(1).Value = MintermRow(0).Cells(3).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(2).Value = MintermRow(1).Cells(3).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(1).Value = MintermRow(2).Cells(3).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(2).Value = MintermRow(3).Cells(3).Value
            Case 5
                ' Columns 4 and 3 swap for minterms 2 and 3, so values return to the 00, 01, 11,
                ' 10 order of bc in the map.
                frmmain.karnaughmap.Rows.Item(0).Cells(1).Value = MintermRow(0).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(2).Value = MintermRow(1).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(4).Value = MintermRow(2).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(3).Value = MintermRow(3).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(1).Value = MintermRow(4).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(2).Value = MintermRow(5).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(4).Value = MintermRow(6).Cells(4).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(3).Value = MintermRow(7).Cells(4).Value
            Case 6
                ' Rows 0 and 1 of the map take minterms 0 to 7 exactly as in the three-variable
                ' case. Only the Value column index differs.
                frmmain.karnaughmap.Rows.Item(0).Cells(1).Value = MintermRow(0).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(2).Value = MintermRow(1).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(4).Value = MintermRow(2).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(0).Cells(3).Value = MintermRow(3).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(1).Value = MintermRow(4).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(2).Value = MintermRow(5).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(4).Value = MintermRow(6).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(1).Cells(3).Value = MintermRow(7).Cells(5).Value
                ' Minterms 8 to 11 go to map row 3 and minterms 12 to 15 to row 2, the inverse of
                ' the load mapping. Example: minterm 14 is ab = 11, cd = 10, so it lands in row 2,
                ' column 4.
                frmmain.karnaughmap.Rows.Item(3).Cells(1).Value = MintermRow(8).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(3).Cells(2).Value = MintermRow(9).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(3).Cells(4).Value = MintermRow(10).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(3).Cells(3).Value = MintermRow(11).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(2).Cells(1).Value = MintermRow(12).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(2).Cells(2).Value = MintermRow(13).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(2).Cells(4).Value = MintermRow(14).Cells(5).Value
                frmmain.karnaughmap.Rows.Item(2).Cells(3).Value = MintermRow(15).Cells(5).Value
        End Select
        ' Repaints the map grid so that the written values show on the main form at once.
        frmmain.karnaughmap.Refresh()
    End Sub

    ''' <summary>
    ''' Returns the row whose Dec cell holds the given minterm, wherever a sort has moved it.
    ''' </summary>
    Private Function MintermRow(ByVal minterm As Integer) As DataGridViewRow
        ' Rows are scanned in their current display order. Each lookup is linear, so writing back
        ' four variables costs up to 16 scans of 16 rows.
        For Each row As DataGridViewRow In Me.DataGridView1.Rows
            ' Dec cells hold strings such as "10", while minterm is an Integer. The late-bound =
            ' compares them as numbers, so "10" matches 10 even if a text sort has put that row
            ' before "2".
            If row.Cells(0).Value = minterm Then Return row
        Next
        ' Returns Nothing when no Dec cell holds the minterm. Button1_Click indexes the result
        ' directly, so every minterm from 0 to the last one must still have its row.
        Return Nothing
    End Function
End Class
