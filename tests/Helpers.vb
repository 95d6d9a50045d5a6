Imports System.Reflection

''' <summary>
''' Drives the program as a user does: the main form made through My.Forms, cells clicked through
''' the grid's own events, and modal windows answered when they open.
''' </summary>
Module Helpers
    ''' <summary>
    ''' Disposes the windows the last test opened, on the thread that made them, before the
    ''' test domain unloads.
    ''' </summary>
    Sub CloseForms()
        With Global.Karnaugh.NET.My.MyProject.Forms
            .frmmain = Nothing
            .frmchangename = Nothing
            .frmabout = Nothing
            .frmtruthtable = Nothing
            .frmhelp = Nothing
        End With
    End Sub

    ''' <summary>
    ''' A fresh main form, shown, with the variables named A to D as at start.
    ''' </summary>
    Function MainForm() As frmmain
        Global.Karnaugh.NET.My.MyProject.Forms.frmmain = Nothing
        modmain.a = "A" : modmain.b = "B" : modmain.c = "C" : modmain.d = "D"
        Dim form As frmmain = Global.Karnaugh.NET.My.MyProject.Forms.frmmain
        form.Show()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
        Return form
    End Function

    ''' <summary>
    ''' Fills the map row by row from the given values, one a cell.
    ''' </summary>
    Sub SetCells(ByVal form As frmmain, ByVal ParamArray values() As String)
        Dim columns As Integer = form.karnaughmap.ColumnCount - 1
        For k As Integer = 0 To values.Length - 1
            form.karnaughmap.Rows(k \ columns).Cells(k Mod columns + 1).Value = values(k)
        Next
    End Sub

    Function Terms(ByVal form As frmmain) As String()
        Return form.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>
    ''' Raises a protected On... method of a control, as the mouse would.
    ''' </summary>
    Sub Raise(ByVal target As Object, ByVal name As String, ByVal args As EventArgs)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Runs act, and hands each modal window that opens meanwhile to the next reply, in turn.
    ''' </summary>
    Sub Answer(ByVal act As Action, ByVal ParamArray replies() As Action(Of Form))
        Dim answered As New List(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If dialog IsNot Nothing AndAlso Not answered.Contains(dialog) AndAlso answered.Count < replies.Length Then
                                       answered.Add(dialog)
                                       replies(answered.Count - 1)(dialog)
                                   End If
                               End Sub
        timer.Start()
        act()
        timer.Dispose()
    End Sub

    Function Snapshot(ByVal control As Control) As Bitmap
        Dim picture As New Bitmap(control.Width, control.Height)
        control.DrawToBitmap(picture, New Rectangle(0, 0, control.Width, control.Height))
        Return picture
    End Function

    ''' <summary>
    ''' Clicks the button with the given text on a window.
    ''' </summary>
    Sub Press(ByVal window As Control, ByVal text As String)
        For Each child As Control In window.Controls
            If TypeOf child Is IButtonControl AndAlso child.Text.Replace("&", "") = text Then
                CType(child, IButtonControl).PerformClick()
                Exit Sub
            End If
            Press(child, text)
        Next
    End Sub
End Module
