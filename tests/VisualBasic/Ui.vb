Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection

''' <summary>Reaches a form's controls, plays the user's mouse and keys, watches menus and answers modal dialogs.</summary>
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

    ''' <summary>Calls a control's protected On* method, as the user's action would.</summary>
    Public Sub [On](control As Object, method As String, e As EventArgs)
        Dim found As MethodInfo = Nothing
        Dim type As Type = control.GetType()
        Do While found Is Nothing
            found = type.GetMethod(method, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            type = type.BaseType
        Loop
        found.Invoke(control, New Object() {e})
    End Sub

    ''' <summary>A new folder under $HOME holding the given files and (ending in "/") folders.</summary>
    Public Function Folder(name As String, ParamArray entries As String()) As String
        Dim dir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), name)
        Directory.CreateDirectory(dir)
        For Each entry As String In entries
            If entry.EndsWith("/") Then Directory.CreateDirectory(Path.Combine(dir, entry)) Else File.WriteAllText(Path.Combine(dir, entry), entry)
        Next
        Return dir
    End Function

    Public Function Names(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Whether the action shows the context menu (Mono runs it modal); a shown menu is closed again.</summary>
    Public Function Shows(menu As ContextMenu, action As Action) As Boolean
        Dim shown As Boolean = False
        Dim popup As EventHandler = Sub(s, e)
                                        shown = True
                                        menu.SourceControl.BeginInvoke(New Action(Sub() GetType(ContextMenu).GetMethod("Hide", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(menu, Nothing)))
                                    End Sub
        AddHandler menu.Popup, popup
        action()
        RemoveHandler menu.Popup, popup
        Return shown
    End Function

    ''' <summary>The context menu strip on screen (Mono keeps every tool strip in ToolStripManager's list).</summary>
    Public Function ShownMenu() As ContextMenuStrip
        Dim strips = DirectCast(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of WeakReference))
        Return strips.Select(Function(r) r.Target).OfType(Of ContextMenuStrip)().Last(Function(m) m.Visible)
    End Function

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (name As IntPtr) As IntPtr
    Private Declare Function XFlush Lib "libX11.so.6" (display As IntPtr) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (display As IntPtr) As Integer
    Private Declare Function XTestFakeMotionEvent Lib "libXtst.so.6" (display As IntPtr, screen As Integer, x As Integer, y As Integer, delay As ULong) As Integer
    Private Declare Function XTestFakeButtonEvent Lib "libXtst.so.6" (display As IntPtr, button As UInteger, press As Boolean, delay As ULong) As Integer

    ''' <summary>
    ''' Plays the real left button through the X server (XTest), as the user's hand does it: pressed at the
    ''' first screen point, moved on through the others, released at the last; this thread pumps meanwhile.
    ''' </summary>
    Public Sub Press(ParamArray points As Point())
        Dim hand As New Threading.Thread(
            Sub()
                Dim display = XOpenDisplay(IntPtr.Zero)
                Dim moveTo = Sub(p As Point)
                                 XTestFakeMotionEvent(display, -1, p.X, p.Y, 0)
                                 XFlush(display)
                                 Threading.Thread.Sleep(100)
                             End Sub
                moveTo(points(0))
                XTestFakeButtonEvent(display, 1, True, 0)
                For i = 1 To points.Length - 1
                    For [step] = 1 To 8
                        moveTo(New Point(points(i - 1).X + (points(i).X - points(i - 1).X) * [step] \ 8, points(i - 1).Y + (points(i).Y - points(i - 1).Y) * [step] \ 8))
                    Next
                Next
                Threading.Thread.Sleep(300)
                XTestFakeButtonEvent(display, 1, False, 0)
                XFlush(display)
                Threading.Thread.Sleep(500)
                XCloseDisplay(display)
            End Sub)
        hand.Start()
        Do While hand.IsAlive
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Application.DoEvents()
    End Sub

    ''' <summary>Once a dialog with this title shows (it runs modal), hands it to answer.</summary>
    Public Sub Answer(title As String, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = title AndAlso f.Visible)
                                   If dialog Is Nothing Then Return
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub
End Module
