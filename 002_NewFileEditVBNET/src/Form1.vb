Imports System
Imports System.Drawing
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

'/ <summary>
'/ This example shows how to force a DorraFenShList control to show a recently added
'/ file, and edit that file's caption.
'/ An efficient algorithm is used which avoids scanning the Items collection.
'/ </summary>
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Private IsCreatingNewFile As Boolean ' true if creating new file
	Private NewFileName As String ' full path name of file we're creating
	''' <summary>
	''' Starts at 0 for each form instance, so the first file is NewFile1. A name that is already
	''' taken, e.g. by a file left from an earlier run, is skipped.
	''' </summary>
	Private FileNumber As Integer ' required to create unique file names

	'// Entry point
	<STAThread()>
	Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New Form1)
	End Sub

	Public Sub New()
		MyBase.New
		InitializeComponent
	End Sub

	Private Sub MakeNewFile()
		Try

			' Restored in the Finally block, even when file creation throws.
			AxDorraFenShList1.DynamicRefresh = false 'stop dynamic refresh

			' NOTE: We are assuming a file dir with no subdirs to traverse. In
			' a 'real' app you'd do a recursive search. In any case there's no
			' need to rescan the DorraFenShList's Items collection. Since we know
			' the name of the new file (and whether we injected it into a
			' compressed zip folder, for example), we simply poll until that file
			' is found. See OnAfterAddItem() for the other half of this algorithm.

			IsCreatingNewFile = true 'indicate we're in the middle of creating a file
			Do
				FileNumber += 1 'increment ensures unique file name
				NewFileName = System.IO.Path.Combine(AxDorraFenShList1.Folder.PathName, "NewFile" + FileNumber.ToString())
			Loop While System.IO.File.Exists(NewFileName) OrElse System.IO.Directory.Exists(NewFileName)
			Dim fs As System.IO.FileStream = New System.IO.FileStream(NewFileName, System.IO.FileMode.CreateNew)
			fs.Close 'create a new file

			' We now need to force the control to refresh, so that it scans
			' and finds the new file. This will raise an OnAfterAddItem event if
			' and when the new file is actually added to the DorraFenShList's Items
			' collection. That event handler handles editing the item caption.

			DirectCast(AxDorraFenShList1.GetOcx(), welrelix.scpax.interop.IPTxShList).Refresh()
		Finally
			AxDorraFenShList1.DynamicRefresh = true 'restore dynamic refresh
		End Try
	End Sub

	''' <summary>
	''' Paths are compared case-insensitively, so a difference only in letter case still counts
	''' as a match.
	''' </summary>
	Private Sub AxDorraFenShList1_OnAfterAddItem(sender As Object, e As welrelix.scpax.IPTxShListEvents_OnAfterAddItemEvent) Handles AxDorraFenShList1.OnAfterAddItem
		' When the file is fully constructed, and ready for human interaction,
		' this event will be fired. Note that the DorraFenShList control, by default,
		' is in Mode_Automatic; thus, it will have already added this item to its
		' list say that this event is the first place we actual get to see the
		' added item (e.aItem).

		If ((IsCreatingNewFile = true) _
					AndAlso NewFileName.ToLower().Equals(e.aItem.PathName.ToLower())) Then
			' This is the new file we just created. First, ensure it is
			' visible in the control (in case it is filtered out, for example)
			e.aItem.EnsureVisible(false)

			' Now, edit that sucker!
			e.aItem.EditText
			IsCreatingNewFile = false 'found it, which may be after Refresh() returned
		End If
	End Sub

	Private Sub button1_Click(sender As Object, e As System.EventArgs) Handles button1.Click
		MakeNewFile
	End Sub
End Class
