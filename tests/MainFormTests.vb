' Each test runs in a new temporary working folder holding an empty "c:" folder, so that
' c:\toplip.syn (under MONO_IOMAP=drive) is a file of that folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xunit makes a new instance for each test, so the constructor and Dispose bracket every test with
''' its own form and folder; parallel runs are off because each test changes the process-wide
''' current directory.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A random name keeps each test's folder apart from those of earlier or failed runs.
    ''' </summary>
    Private ReadOnly workDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As New Topsolid_LTL_lip_t_lob_.MainForm()

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(workDir, "c:"))
        ' After this, relative paths such as "c:\toplip.syn" resolve inside workDir.
        Environment.CurrentDirectory = workDir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The old directory is restored before the folder is deleted, so the process no longer
        ' works inside it.
        Environment.CurrentDirectory = oldDir
        Directory.Delete(workDir, True)
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' Searches nested controls too; a missing name makes the (0) index throw, and a wrong
        ' control type makes the cast throw.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub ProgramStartsAndStaysUp()
        ' The built program itself, as the README starts it; xunit's shadow copy lacks its .config.
        Dim program As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TopsolidLTLliptlob.exe")
        Dim info As New ProcessStartInfo("mono", """" & program & """")
        info.WorkingDirectory = workDir
        info.EnvironmentVariables("MONO_IOMAP") = "drive"
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Using running As Process = Process.Start(info)
            ' Success means the program is still running after 8 seconds; killing it ends its
            ' output streams so ReadToEnd can return.
            Dim ended As Boolean = running.WaitForExit(8000)
            If Not ended Then running.Kill()
            Dim output As String = running.StandardOutput.ReadToEnd() & running.StandardError.ReadToEnd()
            Assert.False(ended, "the program ended by itself: " & output)
            Assert.DoesNotContain("Exception", output)
        End Using
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub LoadShowsLogoAndTicksBoxIffSyntaxFileExists(synExists As Boolean)
        If synExists Then File.WriteAllText("c:\toplip.syn", "syn")
        form.Show()
        ' The logo is expected whether or not the syntax file exists; only the check box depends
        ' on it.
        Assert.NotNull(Find(Of PictureBox)("pictureBox1").Image)
        Assert.Equal(synExists, Find(Of CheckBox)("checkBox1").Checked)
    End Sub

    <Fact>
    Public Sub CompileWritesLobBesideLip()
        File.WriteAllText("c:\toplip.syn", "syn")
        Dim lip As String = Path.Combine(workDir, "part one.lip")
        Dim lob As String = Path.Combine(workDir, "part one.lob")
        File.WriteAllText(lip, "lip source")
        form.Show()
        Find(Of TextBox)("textBox1").Text = lip
        ' The handler is called directly with Nothing for sender and arguments.
        form.CompilerClick(Nothing, Nothing)
        ' The .lob path is shown at once, before the file exists, with the name and its space
        ' kept: "part one.lip" gives "part one.lob".
        Assert.Equal(lob, Find(Of TextBox)("textBox2").Text)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' The compiler runs as a separate process, so this polls up to 20 seconds for the .lob,
        ' then waits 200 ms more so its content is complete before it is read.
        While Not File.Exists(lob) AndAlso waited.ElapsedMilliseconds < 20000
            Threading.Thread.Sleep(100)
        End While
        Threading.Thread.Sleep(200)
        Assert.Equal("lip source", File.ReadAllText(lob))
    End Sub

    <Fact>
    Public Sub CompileWithEmptyLipLeavesLobBox()
        form.Show()
        Find(Of TextBox)("textBox1").Text = ""
        form.CompilerClick(Nothing, Nothing)
        ' An empty .lip path produces no .lob path.
        Assert.Equal("", Find(Of TextBox)("textBox2").Text)
    End Sub

    <Fact>
    Public Sub CopyWritesSyntaxFileFromResourceAndTicksBox()
        form.Show()
        form.Button1Click(Nothing, Nothing)
        ' The expected bytes are the "toplip" resource embedded in the form's own assembly.
        Dim resources As New Resources.ResourceManager("Topsolid_LTL_lip_t_lob_.Resource1", GetType(Topsolid_LTL_lip_t_lob_.MainForm).Assembly)
        Assert.Equal(CType(resources.GetObject("toplip"), Byte()), File.ReadAllBytes("c:\toplip.syn"))
        Assert.True(Find(Of CheckBox)("checkBox1").Checked)
    End Sub

    <Fact>
    Public Sub CopyLeavesExistingSyntaxFileAndTicksBox()
        File.WriteAllText("c:\toplip.syn", "user's own")
        form.Show()
        form.Button1Click(Nothing, Nothing)
        ' An existing syntax file is kept, not overwritten.
        Assert.Equal("user's own", File.ReadAllText("c:\toplip.syn"))
        Assert.True(Find(Of CheckBox)("checkBox1").Checked)
    End Sub

    <Fact>
    Public Sub CopyWhereCannotWriteLeavesBoxUnticked()
        ' Removing the empty "c:" folder makes the syntax file unwritable; the test passes only if
        ' the click neither throws nor ticks the box.
        Directory.Delete("c:")
        form.Show()
        form.Button1Click(Nothing, Nothing)
        Assert.False(Find(Of CheckBox)("checkBox1").Checked)
    End Sub

    ' Answers Mono's file dialog once it is up, as a user would: gives its focused "File name"
    ' box the answer and clicks Open, or clicks Cancel when answer is Nothing.
    ' The dialog opens in the last folder it saw, or in the Desktop when that folder is gone,
    ' and stops on an error box when the Desktop is missing too, as it is on a headless machine.
    Private Sub AnswerFileDialog(answer As String)
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        ' Tick handlers of this Windows Forms timer run on the UI message loop, which keeps
        ' running while the modal dialog is shown.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing Then Return
                ' Stopped first so the dialog is answered only once.
                timer.Stop()
                If answer Is Nothing Then
                    dialog.CancelButton.PerformClick()
                Else
                    dialog.ActiveControl.Text = answer
                    dialog.AcceptButton.PerformClick()
                End If
            End Sub
        timer.Start()
    End Sub

    <Theory>
    <InlineData("buttonLIP", "textBox1", "part.lip")>
    <InlineData("buttonLOB", "textBox2", "part.lob")>
    Public Sub BrowseShowsChosenFullPath(button As String, textBox As String, chosen As String)
        ' Written relative to workDir, so the dialog is given a file that exists.
        File.WriteAllText(chosen, "")
        form.Show()
        ' Set up before the click, because PerformClick blocks until the dialog closes.
        AnswerFileDialog(Path.Combine(workDir, chosen))
        Find(Of Button)(button).PerformClick()
        Assert.Equal(Path.Combine(workDir, chosen), Find(Of TextBox)(textBox).Text)
    End Sub

    <Fact>
    Public Sub BrowseCancelledLeavesTextBox()
        form.Show()
        Dim before As String = Find(Of TextBox)("textBox1").Text
        AnswerFileDialog(Nothing)
        Find(Of Button)("buttonLIP").PerformClick()
        Assert.Equal(before, Find(Of TextBox)("textBox1").Text)
    End Sub
End Class
