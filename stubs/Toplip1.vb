' Stand-in for the CAD system's LIP compiler (resource toplip_1), which can't be had here.
' It checks for the syntax file and the .lip as the real one needs them, and writes the .lob
' beside the .lip, holding the .lip's content: no real compiling is done.
Module Toplip1
    Function Main(args As String()) As Integer
        Dim lip As String = args(0)
        If Not IO.File.Exists("c:\toplip.syn") Then
            Console.Error.WriteLine("c:\toplip.syn not found")
            Return 1
        End If
        If Not IO.File.Exists(lip) Then
            Console.Error.WriteLine(lip & " not found")
            Return 1
        End If
        IO.File.Copy(lip, lip.Substring(0, lip.Length - 3) & "lob", True)
        Return 0
    End Function
End Module
