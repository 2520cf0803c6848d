Imports System.IO
Imports welrelix.scpax

Public Class NewFileEditTests
    <Fact>
    Public Sub N1_TheButtonMakesNewFileNAndEditsItsNameSkippingATakenName()
        ' NewFile2 already exists, so the second click has to skip that name.
        Dim dir As String = Folder("N1vb", "NewFile2")
        Using form As New NewFileEdit_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            Dim button = Field(Of Button)(form, "_button1")
            button.PerformClick()
            Assert.True(File.Exists(Path.Combine(dir, "NewFile1")))
            ' After the click, the name editor holds focus and so is the form's active control.
            Dim editor = DirectCast(form.ActiveControl, TextBox)
            Assert.Equal("NewFile1", editor.Text)
            ' Enter commits the name unchanged and ends the edit before the next click.
            [On](editor, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            button.PerformClick()
            ' NewFile1 is taken by the first click and NewFile2 existed beforehand, so the next
            ' name is NewFile3.
            Assert.Equal("NewFile3", DirectCast(form.ActiveControl, TextBox).Text)
            Assert.Equal({"NewFile1", "NewFile2", "NewFile3"}, Names(DirectCast(list.GetOcx(), ListView)))
        End Using
    End Sub

    <Fact>
    Public Sub N1_ANewFileTheListAddsOnlyAfterTheClickIsStillEdited()
        Dim dir As String = Folder("N1late")
        Using form As New NewFileEdit_VB.NET.Form1()
            form.Show()
            Dim list = Field(Of AxDorraFenShList)(form, "_AxDorraFenShList1")
            list.Folder.PathName = dir
            ' The *.txt filter keeps NewFile1 out of the list at the moment the button makes it.
            list.FileFilter = "*.txt"
            Field(Of Button)(form, "_button1").PerformClick()
            Assert.Empty(Names(DirectCast(list.GetOcx(), ListView)))
            ' Clearing the filter lets the list pick up the file later, and the editor is still
            ' expected to open on it then.
            list.FileFilter = ""
            Assert.Equal("NewFile1", DirectCast(form.ActiveControl, TextBox).Text)
        End Using
    End Sub
End Class
