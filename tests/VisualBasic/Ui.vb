Imports System.Reflection

''' <summary>Reaches a form's controls and plays the user's mouse on a hosted control.</summary>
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
End Module
