''' <summary>
''' Reports whether a file exists at the given path; MainForm calls it to check for c:\toplip.syn
''' before and after writing that file.
''' </summary>
Module Functions
    Function checkSYN(path As String) As Boolean
		If (System.IO.File.Exists(path)) Then
			return True
		Else
			Return False
		End If
	End Function
    
End Module
