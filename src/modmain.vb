''' <summary>
''' Holds shared state and drawing helpers for a grid of 61-by-35-pixel cells drawn during a Windows
''' Forms paint event. DivideTerm splits a term string into up to four tokens in var1 to var4, and
''' Bin2Dec turns a string of 1s and 0s into a number. FakeRectangle draws a rounded, optionally
''' filled outline over a block of cells, and AndSymbol draws a gate outline at a pixel position.
''' DefineColors must run before colors is read, because the entries are otherwise default colors.
''' </summary>
Module modmain
    Public oWrite As System.IO.StreamWriter
    Public oRead As System.IO.StreamReader
    Public randomizer As New System.Random
    ''' <summary>
    ''' Pixel margin that FakeRectangle keeps inside each cell edge; it also sets the gap between
    ''' joined cells.
    ''' </summary>
    Public border As Integer = 5
    Public a = "A"
    Public b = "B"
    Public c = "C"
    Public d = "D"
    ''' <summary>
    ''' Sixteen entries, indices 0 to 15, filled only by DefineColors.
    ''' </summary>
    Public colors(15) As System.Drawing.Color
    Public varcount As Integer = 0
    ''' <summary>
    ''' Token slots written by DivideTerm; an empty slot means no token reached it.
    ''' </summary>
    Public var1 As String = ""
    Public var2 As String = ""
    Public var3 As String = ""
    Public var4 As String = ""
    Public horizontal(3) As String
    Public vertical(3) As String
    ''' <summary>
    ''' Sixteen entries; Bin2Dec of any four-character binary string gives 0 to 15, which fits these
    ''' indices.
    ''' </summary>
    Public truthtable(15) As Integer
    Sub DefineColors()
        ' This loop variable hides the module-level a inside the loop.
        For a As Integer = 0 To 15
            ' Alpha 200 makes every color semi-transparent, and Next(0, 180) excludes 180, so each
            ' channel stays between 0 and 179.
            colors(a) = Color.FromArgb(200, randomizer.Next(0, 180), randomizer.Next(0, 180), randomizer.Next(0, 180))
        Next
    End Sub
    ''' <summary>
    ''' Splits a term into single characters, except that a "|" keeps the character after it. For
    ''' example, "A|BC" gives var1 "A", var2 "|B" and var3 "C". Tokens after the fourth are dropped.
    ''' </summary>
    Sub DivideTerm(ByVal what As String)
        ' The slots must be reset because each token goes into the first empty slot, so old values
        ' would block new ones.
        var1 = ""
        var2 = ""
        var3 = ""
        var4 = ""
        For r As Integer = 0 To what.Length - 1
            If what(r) = "|" Then
                If var1 = "" Then
                    var1 = what(r) & what(r + 1)
                ElseIf var2 = "" Then
                    var2 = what(r) & what(r + 1)
                ElseIf var3 = "" Then
                    var3 = what(r) & what(r + 1)
                ElseIf var4 = "" Then
                    var4 = what(r) & what(r + 1)
                End If
                ' Skips the character already joined to the "|" so it is not read again as its own
                ' token.
                r += 1
            Else
                If var1 = "" Then
                    var1 = what(r)
                ElseIf var2 = "" Then
                    var2 = what(r)
                ElseIf var3 = "" Then
                    var3 = what(r)
                ElseIf var4 = "" Then
                    var4 = what(r)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads the digits left to right, and the leftmost digit has weight 2^(length-1). For "1010",
    ''' Top is 3, so the result is 8+2 = 10. Any character other than "1" counts as zero, and an
    ''' empty string returns 0.
    ''' </summary>
    Function Bin2Dec(ByVal Num As String) As Long

        Dim I As Integer
        Dim K As Long
        Dim Top As Integer = Len(Num) - 1

        For I = Top To 0 Step -1
            Dim Digit As String = Mid(Num, Top + 1 - I, 1)
            K = IIf(Digit = "1", K + 2 ^ I, K)
        Next
        Bin2Dec = K
    End Function
    ''' <summary>
    ''' Converts cell coordinates to pixels and draws edges and corners, each of which can be turned
    ''' off. For cellwidth 2 with border 5, width is (61-10)*2 + 10*1 - 1 = 111. For cellheight 1,
    ''' height is 25, and y is raised 12 px.
    ''' </summary>
    Sub FakeRectangle(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal cellx As Integer, ByVal celly As Integer, ByVal cellwidth As Integer, ByVal cellheight As Integer, ByVal pen_ As System.Drawing.Pen, ByVal brush_ As System.Drawing.Brush, Optional ByVal fill As Boolean = False, Optional ByVal ul As Boolean = True, Optional ByVal u As Boolean = True, Optional ByVal ur As Boolean = True, Optional ByVal r As Boolean = True, Optional ByVal dr As Boolean = True, Optional ByVal d As Boolean = True, Optional ByVal dl As Boolean = True, Optional ByVal l As Boolean = True)
        Dim x As Integer
        x += 61 * cellx + border
        Dim y As Integer
        y += 35 * celly + border
        y -= 12
        Dim width As Integer
        width += 61 - border * 2
        width *= cellwidth
        width += (border * 2) * (cellwidth - 1)
        width -= 1
        Dim height As Integer
        height += 35 - border * 2
        height *= cellheight
        height += (border * 2) * (cellheight - 1)
        ' Each corner is an eight-point curve spanning 6 px; the straight edges start 7 px in, so
        ' they meet these curves.
        If ul = True Then
            Dim p1 As New Point(x + 6, y)
            Dim p2 As New Point(x + 5, y + 1)
            Dim p3 As New Point(x + 4, y + 1)
            Dim p4 As New Point(x + 3, y + 2)
            Dim p5 As New Point(x + 2, y + 3)
            Dim p6 As New Point(x + 1, y + 4)
            Dim p7 As New Point(x + 1, y + 5)
            Dim p8 As New Point(x + 0, y + 6)
            e.Graphics.DrawCurve(pen_, New Point() {p1, p2, p3, p4, p5, p6, p7, p8})
        End If
        If ur = True Then
            Dim p1 As New Point(x + width - 6, y)
            Dim p2 As New Point(x + width - 5, y + 1)
            Dim p3 As New Point(x + width - 4, y + 1)
            Dim p4 As New Point(x + width - 3, y + 2)
            Dim p5 As New Point(x + width - 2, y + 3)
            Dim p6 As New Point(x + width - 1, y + 4)
            Dim p7 As New Point(x + width - 1, y + 5)
            Dim p8 As New Point(x + width - 0, y + 6)
            e.Graphics.DrawCurve(pen_, New Point() {p1, p2, p3, p4, p5, p6, p7, p8})
        End If

        If dl = True Then
            Dim p1 As New Point(x + 6, y + height)
            Dim p2 As New Point(x + 5, y + height - 1)
            Dim p3 As New Point(x + 4, y + height - 1)
            Dim p4 As New Point(x + 3, y + height - 2)
            Dim p5 As New Point(x + 2, y + height - 3)
            Dim p6 As New Point(x + 1, y + height - 4)
            Dim p7 As New Point(x + 1, y + height - 5)
            Dim p8 As New Point(x + 0, y + height - 6)
            e.Graphics.DrawCurve(pen_, New Point() {p1, p2, p3, p4, p5, p6, p7, p8})
        End If

        If dr = True Then
            Dim p1 As New Point(x + width - 6, y + height)
            Dim p2 As New Point(x + width - 5, y + height - 1)
            Dim p3 As New Point(x + width - 4, y + height - 1)
            Dim p4 As New Point(x + width - 3, y + height - 2)
            Dim p5 As New Point(x + width - 2, y + height - 3)
            Dim p6 As New Point(x + width - 1, y + height - 4)
            Dim p7 As New Point(x + width - 1, y + height - 5)
            Dim p8 As New Point(x + width - 0, y + height - 6)
            e.Graphics.DrawCurve(pen_, New Point() {p1, p2, p3, p4, p5, p6, p7, p8})
        End If

        ' The side flags are independent of the corner flags, so touching shapes can leave out
        ' shared sides.
        If u = True Then
            e.Graphics.DrawLine(pen_, x + 7, y, x + width - 7, y)
        End If
        If d = True Then
            e.Graphics.DrawLine(pen_, x + 7, height + y, x + width - 7, y + height)
        End If
        If l = True Then
            e.Graphics.DrawLine(pen_, x, y + 7, x, y + height - 7)
        End If
        If r = True Then
            e.Graphics.DrawLine(pen_, width + x, y + 7, x + width, y + height - 7)
        End If

        ' Five overlapping rectangles, narrower toward the top and bottom, make up the rounded
        ' fill.
        If fill = True Then
            Dim rect1 As New Rectangle(x + 2, y + 2, width - 3, height - 4)
            Dim rect2 As New Rectangle(x + 1, y + 3, width - 2, height - 5)
            Dim rect3 As New Rectangle(x + 1, y + 5, width - 1, height - 9)
            Dim rect4 As New Rectangle(x + 3, y + 1, width - 5, height - 2)
            Dim rect5 As New Rectangle(x + 6, y, width - 11, height)
            e.Graphics.FillRectangle(brush_, rect1)
            e.Graphics.FillRectangle(brush_, rect2)
            e.Graphics.FillRectangle(brush_, rect3)
            e.Graphics.FillRectangle(brush_, rect4)
            e.Graphics.FillRectangle(brush_, rect5)
        End If
    End Sub

    ''' <summary>
    ''' Draws a 26-pixel-wide outline with a flat left side, top and bottom edges out to x+16, and
    ''' stepped segments that round off the right end at x+25. The pen is made on each call and
    ''' disposed at the end.
    ''' </summary>
    Sub AndSymbol(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal x As Integer, ByVal y As Integer)
        Dim pen As New System.Drawing.Pen(System.Drawing.Color.FromArgb(200, 0, 0, 0))
        e.Graphics.DrawLine(pen, x + 0, y + 0, x + 16, y + 0)
        e.Graphics.DrawLine(pen, x + 0, y + 0, x + 0, y + 24)
        e.Graphics.DrawLine(pen, x + 0, y + 24, x + 16, y + 24)

        e.Graphics.DrawLine(pen, x + 17, y + 1, x + 18, y + 1)
        e.Graphics.DrawLine(pen, x + 17, y + 23, x + 18, y + 23)
        e.Graphics.DrawLine(pen, x + 19, y + 22, x + 20, y + 22)
        e.Graphics.DrawLine(pen, x + 19, y + 2, x + 20, y + 2)
        e.Graphics.DrawLine(pen, x + 20, y + 2, x + 23, y + 5)
        e.Graphics.DrawLine(pen, x + 20, y + 22, x + 23, y + 19)
        e.Graphics.DrawLine(pen, x + 23, y + 18, x + 23, y + 19)
        e.Graphics.DrawLine(pen, x + 23, y + 5, x + 23, y + 6)
        e.Graphics.DrawLine(pen, x + 24, y + 7, x + 24, y + 9)
        e.Graphics.DrawLine(pen, x + 24, y + 15, x + 24, y + 17)
        e.Graphics.DrawLine(pen, x + 25, y + 10, x + 25, y + 14)
        pen.Dispose()
    End Sub
End Module
