Imports System.Linq
Imports System.Reflection

''' <summary>Reaches a form's controls, plays the user's mouse on a hosted control, answers modal dialogs and finds shown menus.</summary>
Friend Module Ui
    Public Function Field(Of T)(owner As Object, name As String) As T
        Return CType(owner.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(owner), T)
    End Function

    Public Sub Click(control As Object, button As MouseButtons, Optional x As Integer = 5, Optional y As Integer = 5)
        Dim e As New MouseEventArgs(button, 1, x, y, 0)
        For Each method As String In New String() {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, New Object() {e})
        Next
    End Sub

    ''' <summary>Once a dialog with this title shows (it runs modal), hands it to reply.</summary>
    Public Sub Answer(title As String, reply As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub(s, e)
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = title AndAlso f.Visible)
                                   If dialog Is Nothing Then Return
                                   timer.Dispose()
                                   reply(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The context menu on screen, from Mono's own list of tool strips (WinForms offers none).</summary>
    Public Function ShownMenu() As ContextMenuStrip
        Dim strips = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), System.Collections.IEnumerable)
        Return strips.Cast(Of WeakReference)().Select(Function(r) TryCast(r.Target, ContextMenuStrip)).First(Function(m) m IsNot Nothing AndAlso m.Visible)
    End Function
End Module
