Imports onecrypt

''' <summary>
''' The shell extension driven as Explorer drives it (through the SharpShell stand-in's host entry).
''' </summary>
Public Class ShellExtensionTests

    Private Shared Function NewDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "shellext_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(d, "sub"))
        File.WriteAllText(Path.Combine(d, "a.txt"), "alpha")
        File.WriteAllText(Path.Combine(d, "sub", "b.txt"), "beta")
        Return d
    End Function

    ' Clicks item n (0 Encrypt, 1 Decrypt, 2 DecryptAndOpen, 3 Open) for the paths, typing pwd into
    ' the password dialog; other boxes are closed and counted.
    Private Shared Function ClickItem(n As Integer, pwd As String, ParamArray paths As String()) As Integer
        Dim menu As New OneCryptContextMenu With {.SelectedItemPaths = paths}
        Assert.True(menu.HostCanShowMenu())
        Dim root = CType(menu.HostCreateMenu().Items(0), ToolStripMenuItem)
        Dim boxes = 0
        Using answer As New ModalAnswer(Sub(f)
                                            If f.Name <> "frmCtxMenuDecrypt" Then boxes += 1 : f.Close() : Return
                                            f.Controls("txtPassDecrypt").Text = pwd
                                            f.Controls("txtPwdConfirm").Text = pwd
                                            CType(f.Controls("btnContinue"), Button).PerformClick()
                                        End Sub)
            root.DropDownItems(n).PerformClick()
        End Using
        Return boxes
    End Function

    <Fact>
    Public Sub Encrypt_WalksFoldersAndSkipsCryptFiles()
        Dim d = NewDir()
        File.WriteAllText(Path.Combine(d, "c.txt.crypt"), "gamma")
        Assert.Equal(0, ClickItem(0, "pw1", d))
        Assert.False(File.Exists(Path.Combine(d, "a.txt")))
        Assert.True(File.Exists(Path.Combine(d, "a.txt.crypt")))
        Assert.True(File.Exists(Path.Combine(d, "sub", "b.txt.crypt")))
        Assert.Equal("gamma", File.ReadAllText(Path.Combine(d, "c.txt.crypt")))
        Assert.False(File.Exists(Path.Combine(d, "c.txt.crypt.crypt")))
    End Sub

    <Fact>
    Public Sub Decrypt_RestoresFilesWithTheRightPasswordOnly()
        Dim d = NewDir()
        Dim a = Path.Combine(d, "a.txt")
        ClickItem(0, "pw1", d)
        ClickItem(1, "wrong", a & ".crypt")
        Assert.True(File.Exists(a & ".crypt"))
        Assert.False(File.Exists(a))
        Assert.Equal(0, ClickItem(1, "pw1", a & ".crypt", Path.Combine(d, "sub")))
        Assert.Equal("alpha", File.ReadAllText(a))
        Assert.Equal("beta", File.ReadAllText(Path.Combine(d, "sub", "b.txt")))
        Assert.False(File.Exists(a & ".crypt"))
    End Sub

    ' A file that fails (wrong password) is listed in the error viewer at the end, and a walk that
    ' fails (a path gone since the selection) shows its error instead of throwing into the host.
    <Fact>
    Public Sub Failures_AreShownToTheUser()
        Dim d = NewDir()
        ClickItem(0, "pw1", d)
        Assert.Equal(1, ClickItem(1, "wrong", Path.Combine(d, "a.txt.crypt")))
        Assert.Equal(1, ClickItem(3, Nothing, Path.Combine(d, "gone")))
    End Sub

    ' The file is opened through xdg-open: the stand-in on PATH (stubs/bin) records it in STUB_LOG.
    <Fact>
    Public Sub DecryptAndOpen_DecryptsAndOpensTheFile()
        Dim d = NewDir()
        Dim log = Path.Combine(d, "opened.log")
        ClickItem(0, "pw1", d)
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Assert.Equal(0, ClickItem(2, "pw1", Path.Combine(d, "a.txt.crypt")))
        Environment.SetEnvironmentVariable("STUB_LOG", Nothing)
        Assert.Equal("alpha", File.ReadAllText(Path.Combine(d, "a.txt")))
        For i = 1 To 50
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(Path.Combine(d, "a.txt"), File.ReadAllText(log))
    End Sub

    ''' <summary>
    ''' Open writes the list file in My.Application.Info.DirectoryPath (the host's folder; here the
    ''' DLL's, where Security.exe lies too) and starts Security.exe /open with it. The started
    ''' program is ended here.
    ''' </summary>
    <Fact>
    Public Sub Open_WritesTheListFileAndStartsTheProgram()
        Dim d = NewDir()
        Dim appDir = Path.GetDirectoryName(GetType(OneCryptContextMenu).Assembly.Location)
        Assert.True(File.Exists(Path.Combine(appDir, "Security.exe")))
        Dim before = Directory.GetFiles(appDir, "OC_Ctx_*.ocLibctx")
        Assert.Equal(0, ClickItem(3, Nothing, d))
        Dim list = Directory.GetFiles(appDir, "OC_Ctx_*.ocLibctx").Except(before).Single()
        Assert.Equal({Path.Combine(d, "a.txt"), Path.Combine(d, "sub", "b.txt")}, File.ReadAllLines(list))
        Dim started As Diagnostics.Process = Nothing
        Assert.True(WaitFor(Function()
                                started = Diagnostics.Process.GetProcesses().FirstOrDefault(Function(p) CommandLine(p).Contains(list))
                                Return started IsNot Nothing
                            End Function))
        started.Kill()
        File.Delete(list)
    End Sub

    Private Shared Function CommandLine(p As Diagnostics.Process) As String
        Try
            Return File.ReadAllText("/proc/" & p.Id & "/cmdline")
        Catch
            Return ""
        End Try
    End Function

End Class
