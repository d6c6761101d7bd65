Public Partial Class MainForm
	Public Sub new()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	
	Public Sub LinkLabel1LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
		LinkLabel1.LinkVisited = True
		System.Diagnostics.Process.Start("http://www.bluefield-labs.example")
	End Sub
	
	Sub MainFormLoad(ByVal sender As Object, ByVal e As EventArgs)
		pictureBox1.Image = Resource1.logo
		
		' The checkbox is display-only, with AutoCheck and Enabled off, so code alone sets it.
		If (checkSYN("c:\toplip.syn")) Then			
			checkBox1.Checked = True
		End If
	End Sub
	Sub Button1Click(ByVal sender As Object, ByVal e As EventArgs)
		If (checkSYN("c:\toplip.syn")) Then
			'Has file
			checkBox1.Checked = True
		Else
			' Where c:\ can't be written (no rights, no such drive), nothing is written and the box stays unticked.
			Try
				System.IO.File.WriteAllBytes  ( "c:\toplip.syn", Resource1.toplip )
				'file not exists >> copy from resource >> 
			Catch ex As UnauthorizedAccessException
			Catch ex As System.IO.IOException
			End Try
		End If
		' Checked again after writing, so the box shows whether the copy really landed.
		If (checkSYN("c:\toplip.syn")) Then
			'Has file
			checkBox1.Checked = True
		End If	
	End Sub
	
	Sub ButtonLOBClick(ByVal sender As Object, ByVal e As EventArgs)
		If (openFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK) Then
			TextBox2.Text = System.IO.Path.GetFullPath(openFileDialog2.FileName)
		End If
	End Sub
	Sub ButtonLIPClick(ByVal sender As Object, ByVal e As EventArgs)
		If (openFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
			TextBox1.Text = System.IO.Path.GetFullPath(openFileDialog1.FileName)
		End If
	End Sub
	Sub CompilerClick(ByVal sender As Object, ByVal e As EventArgs)
		' The leading backslash puts the compiler at the current drive's root; each click
		' overwrites it, unless a compiler started by an earlier click still runs from it.
		Dim nameExport As String ="\toplip_1.exe"
		Dim myProcessStartInfo As New ProcessStartInfo 	
		'Open exe from resource
		Try
			Using FS As New System.IO.FileStream(nameExport, System.IO.FileMode.Create)
				'Tworzymy juz na dysku plik ...
				FS.Write(Resource1.toplip_1, 0, Resource1.toplip_1.Length)
			End Using
		Catch ex As System.IO.IOException
			' Still in use: it holds the same compiler, so it is started again as it is.
		End Try
		myProcessStartInfo.FileName = nameExport
		' Quoted so a path with spaces reaches the compiler as one argument.
		myProcessStartInfo.Arguments = " """ & TextBox1.Text & """"
		' Start does not wait, so the name below appears before compiling ends, success or not.
		System.Diagnostics.Process.Start(myProcessStartInfo)	
		' Swaps the last three characters: D:\a\test.lip gives D:\a\test.lob; a shorter text gives no name.
		If Me.TextBox1.Text.Length >= 3 Then TextBox2.Text = Me.TextBox1.Text.Substring(0, Me.TextBox1.Text.Length - 3) & "lob"
	End Sub
	Public Sub TextBox1TextChanged(ByVal sender As Object, ByVal e As EventArgs)
	End Sub
End Class
