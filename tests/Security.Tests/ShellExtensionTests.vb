Imports onecrypt

''' <summary>
''' The shell extension driven as Explorer drives it (through the SharpShell stand-in's host entry).
''' A timer plays the user in the modal password dialog.
''' </summary>
Public Class ShellExtensionTests

    Private Shared Function NewDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "shellext_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(d, "sub"))
        File.WriteAllText(Path.Combine(d, "a.txt"), "alpha")
        File.WriteAllText(Path.Combine(d, "sub", "b.txt"), "beta")
        Return d
    End Function

    ' Item n: 0 Encrypt, 1 Decrypt, 2 DecryptAndOpen, 3 Open.
    Private Shared Sub ClickItem(n As Integer, pwd As String, ParamArray paths As String())
        Dim menu As New OneCryptContextMenu With {.SelectedItemPaths = paths}
        Assert.True(menu.HostCanShowMenu())
        Dim root = CType(menu.HostCreateMenu().Items(0), ToolStripMenuItem)
        Using t As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub(s, e)
                                   Dim dlg = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "frmCtxMenuDecrypt" AndAlso f.Visible)
                                   If dlg Is Nothing Then Return
                                   t.Stop()
                                   dlg.Controls("txtPassDecrypt").Text = pwd
                                   dlg.Controls("txtPwdConfirm").Text = pwd
                                   CType(dlg.Controls("btnContinue"), Button).PerformClick()
                               End Sub
            t.Start()
            root.DropDownItems(n).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub Encrypt_WalksFoldersAndSkipsCryptFiles()
        Dim d = NewDir()
        File.WriteAllText(Path.Combine(d, "c.txt.crypt"), "gamma")
        ClickItem(0, "pw1", d)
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
        ClickItem(1, "pw1", a & ".crypt", Path.Combine(d, "sub"))
        Assert.Equal("alpha", File.ReadAllText(a))
        Assert.Equal("beta", File.ReadAllText(Path.Combine(d, "sub", "b.txt")))
        Assert.False(File.Exists(a & ".crypt"))
    End Sub

    <Fact>
    Public Sub DecryptAndOpen_DecryptsTheFile()
        Dim d = NewDir()
        ClickItem(0, "pw1", d)
        ClickItem(2, "pw1", Path.Combine(d, "a.txt.crypt"))
        Assert.Equal("alpha", File.ReadAllText(Path.Combine(d, "a.txt")))
    End Sub

    <Fact>
    Public Sub Open_WritesTheListFileAndStartsTheProgram()
        Dim d = NewDir()
        Dim appDir = New Microsoft.VisualBasic.ApplicationServices.ApplicationBase().Info.DirectoryPath
        Dim before = Directory.GetFiles(appDir, "OC_Ctx_*.ocLibctx")
        ClickItem(3, Nothing, d)
        Dim list = Directory.GetFiles(appDir, "OC_Ctx_*.ocLibctx").Except(before).Single()
        Dim lines = File.ReadAllLines(list)
        ' The menu started Security.exe /open <list>; that run is ended here.
        Dim stopped = False
        For i = 1 To 50
            For Each p In Diagnostics.Process.GetProcesses()
                Try
                    If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(list) Then p.Kill() : stopped = True
                Catch
                End Try
            Next
            If stopped Then Exit For
            Threading.Thread.Sleep(100)
        Next
        File.Delete(list)
        Assert.Equal({Path.Combine(d, "a.txt"), Path.Combine(d, "sub", "b.txt")}, lines)
        Assert.True(stopped)
    End Sub

    <Fact>
    Public Sub IconHandler_GivesAnIconOfTheAskedSize()
        Assert.Equal(New Drawing.Size(48, 48), New OneCryptIconHandler().HostGetIcon(False, 48).Size)
    End Sub

End Class
