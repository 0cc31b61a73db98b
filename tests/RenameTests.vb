' Mono's Windows Forms crashes when forms are made on several threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class RenameTests
	' Form1 with its drop raised as the file manager would, and its fields set through its controls.
	Private Class DropForm
		Inherits ReN.Form1
		Public Sub New(find As String, replaceWith As String, prefix As String, suffix As String, Optional folders As Boolean = False, Optional inside As Boolean = False)
			Controls("置換元").Text = find
			Controls("置換先").Text = replaceWith
			Controls("先頭付加").Text = prefix
			Controls("末尾付加").Text = suffix
			CType(Controls("フォルダ"), CheckBox).Checked = folders
			CType(Controls("再帰"), CheckBox).Checked = inside
		End Sub
		Public Sub Drop(ParamArray paths() As String)
			OnDragDrop(New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
		End Sub
	End Class

	' A fresh temporary folder holding the given files, each with its own name as its contents.
	Private Shared Function NewFolder(ParamArray files() As String) As String
		Dim folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ReN-" & Guid.NewGuid().ToString("N"))
		For Each file In files
			System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(System.IO.Path.Combine(folder, file)))
			System.IO.File.WriteAllText(System.IO.Path.Combine(folder, file), file)
		Next
		Return folder
	End Function

	' Every file under the folder, relative to it, sorted and joined with "|".
	Private Shared Function Listing(folder As String) As String
		Return String.Join("|", System.IO.Directory.GetFiles(folder, "*", System.IO.SearchOption.AllDirectories).Select(Function(f) f.Substring(folder.Length + 1)).OrderBy(Function(f) f, StringComparer.Ordinal))
	End Function

	' Runs the action, closing each window that shows meanwhile (MsgBox and Application.Run block until then)
	' from a timer in their own message loop; returns the windows closed.
	Private Shared Function ClosingEachWindow(action As Action) As List(Of Form)
		Dim closed As New List(Of Form)
		Using timer As New Timer With {.Interval = 100}
			AddHandler timer.Tick, Sub()
									   For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
										   closed.Add(window)
										   window.Close()
									   Next
								   End Sub
			timer.Start()
			action()
		End Using
		Return closed
	End Function

	<Fact>
	Public Sub ProgramStartsAndShowsItsWindow()
		Dim shown = ClosingEachWindow(Sub() GetType(ReN.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
		Assert.Equal("ReN", Assert.IsType(Of ReN.Form1)(Assert.Single(shown)).Text)
	End Sub

	<Fact>
	Public Sub DroppedFilesAreRenamedKeepingTheirExtension()
		Dim folder = NewFolder("cat.txt", "dog.log")
		Using form As New DropForm("a", "b", "x_", "_1")
			form.Drop(System.IO.Path.Combine(folder, "cat.txt"), System.IO.Path.Combine(folder, "dog.log"))
			Assert.Equal("x_cbt_1.txt|x_dog_1.log", Listing(folder))
		End Using
		Using form As New DropForm("", "z", "", "_2")
			form.Drop(System.IO.Path.Combine(folder, "x_cbt_1.txt"))
			Assert.Equal("x_cbt_1_2.txt|x_dog_1.log", Listing(folder))
		End Using
	End Sub

	<Theory>
	<InlineData(False, False, "d/a.txt|d/s/b.txt")>
	<InlineData(False, True, "d/s/x_b.txt|d/x_a.txt")>
	<InlineData(True, False, "x_d/a.txt|x_d/s/b.txt")>
	<InlineData(True, True, "x_d/x_a.txt|x_d/x_s/x_b.txt")>
	Public Sub DroppedFoldersAreRenamedAndWalkedIntoAsTicked(folders As Boolean, inside As Boolean, expected As String)
		Dim folder = NewFolder("d/a.txt", "d/s/b.txt")
		Using form As New DropForm("", "", "x_", "", folders, inside)
			form.Drop(System.IO.Path.Combine(folder, "d"))
		End Using
		Assert.Equal(expected, Listing(folder))
	End Sub

	' libc: chmod, and setfsuid, which gives this thread's file access to another user, as root may list any folder.
	<System.Runtime.InteropServices.DllImport("libc")>
	Private Shared Function chmod(path As String, mode As Integer) As Integer
	End Function
	<System.Runtime.InteropServices.DllImport("libc")>
	Private Shared Function setfsuid(uid As Integer) As Integer
	End Function

	<Fact>
	Public Sub ClashAndFailedMoveAreReportedAndTheRestStillRuns()
		' a.txt clashes with b.txt; folder "a" cannot be moved onto the file "b"; ca.txt is free.
		Dim folder = NewFolder("a.txt", "b.txt", "b", "a/keep.txt", "ca.txt")
		Dim shown As List(Of Form)
		Using form As New DropForm("a", "b", "", "", folders:=True)
			shown = ClosingEachWindow(Sub() form.Drop(System.IO.Path.Combine(folder, "a.txt"), System.IO.Path.Combine(folder, "a"), System.IO.Path.Combine(folder, "ca.txt")))
		End Using
		Assert.Equal(2, shown.Count)
		Assert.Equal("a.txt|a/keep.txt|b|b.txt|cb.txt", Listing(folder))
		Assert.Equal("a.txt", System.IO.File.ReadAllText(System.IO.Path.Combine(folder, "a.txt")))
		Assert.Equal("b.txt", System.IO.File.ReadAllText(System.IO.Path.Combine(folder, "b.txt")))

		' The subfolder "s" can't be listed: it is reported and left as is, the rest is renamed and the form is usable again.
		folder = NewFolder("d/a.txt", "d/s/b.txt", "d/t/c.txt")
		For Each path In {"", "d", "d/t"}
			chmod(System.IO.Path.Combine(folder, path), &O777)
		Next
		chmod(System.IO.Path.Combine(folder, "d/s"), 0)
		Using form As New DropForm("", "", "x_", "", folders:=True, inside:=True)
			setfsuid(65534)
			Try
				shown = ClosingEachWindow(Sub() form.Drop(System.IO.Path.Combine(folder, "d")))
			Finally
				setfsuid(0)
			End Try
			Assert.True(form.Enabled)
		End Using
		Assert.Single(shown)
		Assert.Equal("x_d/s/b.txt|x_d/x_a.txt|x_d/x_t/x_c.txt", Listing(folder))
	End Sub
End Class
