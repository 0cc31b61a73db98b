''' <summary>
''' Renames dropped files and folders by replacing text in each name and adding the prefix and
''' suffix typed into the form. Each dropped path goes to Renamer, which sends files to FileRenamer;
''' for folders it first recurses into the contents when 再帰 is checked, then calls DirectoryRenamer,
''' which only acts when フォルダ is checked. The form is disabled while a drop is processed. An item
''' whose new name is already taken, or whose move fails, is reported in a message box and left as
''' is.
''' </summary>
Public Class Form1
	Private Sub Form1_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
		Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
		' Renamer traps exceptions itself, so the loop finishes and the form is re-enabled.
		Me.Enabled = False
		For Each path In files
			Renamer(path)
		Next
		Me.Enabled = True
	End Sub
	Private Sub Form1_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			' Without this the effect stays None and DragDrop is never raised.
			e.Effect = DragDropEffects.Copy
		End If
	End Sub
	Private Sub Renamer(path As String)
		' A folder that can't be listed is reported and left as is, like a failed move, and the rest still run.
		Try
			If System.IO.File.Exists(path) Then
				'ファイル
				FileRenamer(path)
			ElseIf System.IO.Directory.Exists(path) Then
				'フォルダ
				If 再帰.Checked = True Then
					' Contents are renamed before the folder itself, so their paths are still
					' valid; renaming the parent first would leave the child paths stale.
					For Each item In System.IO.Directory.GetFiles(path)
						Renamer(item)
					Next
					For Each item In System.IO.Directory.GetDirectories(path)
						Renamer(item)
					Next
				End If
				DirectoryRenamer(path)
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub
	Private Sub FileRenamer(path As String)
		Dim name As String = System.IO.Path.GetFileNameWithoutExtension(path)
		Dim extension As String = System.IO.Path.GetExtension(path)
		Dim directoryname As String = System.IO.Path.GetDirectoryName(path)
		If 置換元.Text <> "" Then
			' Only the name before the extension changes: with 置換元 "old", 置換先 "new" and prefix
			' "x", "a_old.txt" becomes "xa_new.txt".
			name = Replace(name, 置換元.Text, 置換先.Text)
		End If
		name = 先頭付加.Text & name
		name = name & 末尾付加.Text
		If path <> System.IO.Path.Combine(directoryname, name & extension) Then
			If System.IO.File.Exists(System.IO.Path.Combine(directoryname, name & extension)) Then
				MsgBox("「" & System.IO.Path.GetFileName(path) & "」を「" & name & extension & "」に改名しようと思ったら同じ名前のやつがありました。")
			Else
				Try
					System.IO.File.Move(path, System.IO.Path.Combine(directoryname, name & extension))
				Catch ex As Exception
					MsgBox(ex.Message)
				End Try
			End If
		End If
	End Sub
	Private Sub DirectoryRenamer(path As String)
		If フォルダ.Checked = True Then
			Dim name As String = System.IO.Path.GetFileName(path)
			Dim directoryname As String = System.IO.Path.GetDirectoryName(path)
			If 置換元.Text <> "" Then
				name = Replace(name, 置換元.Text, 置換先.Text)
			End If
			name = 先頭付加.Text & name
			name = name & 末尾付加.Text
			If name <> System.IO.Path.GetFileName(path) Then
				If System.IO.Directory.Exists(System.IO.Path.Combine(directoryname, name)) Then
					MsgBox("「" & System.IO.Path.GetFileName(path) & "」を「" & name & "」に改名しようと思ったら同じ名前のやつがありました。")
				Else
					Try
						System.IO.Directory.Move(path, System.IO.Path.Combine(directoryname, name))
					Catch ex As Exception
						MsgBox(ex.Message)
					End Try
				End If
			End If
		End If
	End Sub
End Class
