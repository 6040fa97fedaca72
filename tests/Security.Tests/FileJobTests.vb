Imports System.Collections.ObjectModel
Imports System.Diagnostics
Imports ind
Imports ind.crypt
Imports ind.cte
Imports ind.LibraryDataSetTableAdapters
Imports CryptoActionEnum = ind.crypt.Crypto.CryptoActionEnum

''' <summary>
''' File jobs of a library tab in the program's explorer: encrypt/decrypt, compress, open the
''' folder, the /open list file and the error list. WinForms parts need Xvfb (xvfb-run -a dotnet test).
''' </summary>
Public Class FileJobTests
    Inherits ExplorerTestBase

    Private Const Pwd As String = "file-job-pwd"
    Private Shared ReadOnly Data As Byte() = Enumerable.Range(0, 10000).Select(Function(i) CByte((i * 7) Mod 256)).ToArray()

    ''' <summary>
    ''' A new library opened in a tab, with the files dropped on its list and saved, as a user does.
    ''' </summary>
    Private Function LibraryTab(ParamArray files As String()) As UCCryptExplorer
        Dim ucLib = OpenNewLibrary()
        DropFiles(ucLib.lvTreeExp, files)
        ucLib.LibrarySave("")
        For Each item As ListViewItem In ucLib.lvTreeExp.Items
            item.Selected = True
        Next
        Return ucLib
    End Function

    ''' <summary>
    ''' Runs the toolbar's Encrypt or Decrypt on the selected items and waits for the worker to end;
    ''' returns the boxes it opened (the error list), answered by answer.
    ''' </summary>
    Private Shared Function Run(ucLib As UCCryptExplorer, action As CryptoActionEnum, Optional answer As Action(Of Form) = Nothing) As List(Of Form)
        Using boxes As New ModalAnswer(answer)
            ucLib.EncryptOrDecryptSelectedItems(action, UCCryptExplorer.DecryptOpenActionEnum.DecryptAndNoOpen)
            Assert.True(WaitFor(Function() ucLib.lvTreeExp.Enabled))
            Return boxes.Seen
        End Using
    End Function

    Private Shared Function StoredPaths() As IEnumerable(Of String)
        Dim ta As New T_LibraryTableAdapter
        Return New T_FilesTableAdapter().GetDTByLibraryID(ta.GetDataByName("Docs")(0).id).Rows.Cast(Of LibraryDataSet.T_FilesRow)().Select(Function(r) r.FileNamePathQualified)
    End Function

    <Fact>
    Public Sub EncryptThenDecrypt_RestoresTheFileAndItsStoredPath()
        AppVars.AppPassword = Pwd
        Dim plain As String = NewFile("report.pdf", Data)
        Dim ucLib = LibraryTab(plain)
        Assert.Empty(Run(ucLib, CryptoActionEnum.Encrypt))
        Assert.False(File.Exists(plain))
        Assert.NotEqual(Data, File.ReadAllBytes(plain & ".crypt"))
        Assert.Equal({plain & ".crypt"}, StoredPaths())
        Assert.Empty(Run(ucLib, CryptoActionEnum.Decrypt))
        Assert.False(File.Exists(plain & ".crypt"))
        Assert.Equal(Data, File.ReadAllBytes(plain))
        Assert.Equal({plain}, StoredPaths())
    End Sub

    <Fact>
    Public Sub Encrypt_AlreadyEncryptedFile_IsSkipped()
        AppVars.AppPassword = Pwd
        Dim crypted As String = NewFile("doc.txt." & AppConst.fileCryptExtension, Data)
        Assert.Empty(Run(LibraryTab(crypted), CryptoActionEnum.Encrypt))
        Assert.Equal(Data, File.ReadAllBytes(crypted))
        Assert.False(File.Exists(crypted & "." & AppConst.fileCryptExtension))
    End Sub

    ''' <summary>
    ''' Decrypting with another password keeps the encrypted file, writes no plain file and lists
    ''' the file in the error list shown at the end.
    ''' </summary>
    <Fact>
    Public Sub FailedDecrypt_KeepsTheFileAndIsListedInErrorVisor()
        AppVars.AppPassword = Pwd
        Dim plain As String = NewFile("notes.txt", Data)
        Dim ucLib = LibraryTab(plain)
        Run(ucLib, CryptoActionEnum.Encrypt)
        AppVars.AppPassword = "other-pwd"
        Dim row As ListViewItem = Nothing
        Dim boxes = Run(ucLib, CryptoActionEnum.Decrypt, Sub(f)
                                                             row = FindListView(f).Items(0)
                                                             f.Close()
                                                         End Sub)
        Assert.IsType(Of frmErrorVisor)(Assert.Single(boxes))
        Assert.Equal(plain & ".crypt", row.SubItems(frmErrorVisor.lvFieldErrEnum.path).Text)
        Assert.StartsWith(lang.CoreLang.Crypto_EncryptOrDecryptFile_FileNotEncryptedException, row.SubItems(frmErrorVisor.lvFieldErrEnum.error_message).Text)
        Assert.True(File.Exists(plain & ".crypt"))
        Assert.False(File.Exists(plain))
    End Sub

    ''' <summary>Encrypting and decrypting a file onto itself keeps its name.</summary>
    <Fact>
    Public Sub InPlaceEncryptThenDecrypt_KeepsTheFile()
        Dim plain As String = NewFile("inplace.bin", Data)
        Call New Crypto(Pwd).EncryptOrDecryptFile(plain, plain, CryptoActionEnum.Encrypt)
        Assert.NotEqual(Data, File.ReadAllBytes(plain))
        Call New Crypto(Pwd).EncryptOrDecryptFile(plain, plain, CryptoActionEnum.Decrypt)
        Assert.Equal(Data, File.ReadAllBytes(plain))
        Assert.Equal({plain}, Directory.GetFiles(tempDir, "inplace*"))
    End Sub

    ''' <summary>
    ''' Decrypt and open on a selection where one file was encrypted with another password: only the
    ''' file that was decrypted is opened (the xdg-open stand-in logs it); the other keeps its lock.
    ''' </summary>
    <Fact>
    Public Sub DecryptAndOpen_OpensOnlyTheDecryptedFiles()
        AppVars.AppPassword = Pwd
        Dim bad As String = NewFile("bad.txt", Data), good As String = NewFile("good.txt", Data)
        Call New Crypto("other-pwd").EncryptOrDecryptFile(bad, bad & ".crypt", CryptoActionEnum.Encrypt)
        Call New Crypto(Pwd).EncryptOrDecryptFile(good, good & ".crypt", CryptoActionEnum.Encrypt)
        Dim ucLib = LibraryTab(bad & ".crypt", good & ".crypt")
        Dim log As String = Path.Combine(tempDir, "opened.log")
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Try
            Using boxes As New ModalAnswer()
                ucLib.EncryptOrDecryptSelectedItems(CryptoActionEnum.Decrypt, UCCryptExplorer.DecryptOpenActionEnum.DecryptAndOpen)
                Assert.True(WaitFor(Function() ucLib.lvTreeExp.Enabled))
            End Using
            Assert.True(WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains(good)))
        Finally
            Environment.SetEnvironmentVariable("STUB_LOG", Nothing)
        End Try
        Assert.Equal({"xdg-open " & good}, File.ReadAllLines(log))
        Assert.Equal(0, ucLib.lvTreeExp.Items(0).StateImageIndex)
    End Sub

    ''' <summary>Compress: the archive named in the save dialog holds the selected files (7z.exe on PATH).</summary>
    <Fact>
    Public Sub Compress_PutsTheSelectedFilesInTheArchive()
        Dim ucLib = LibraryTab(NewFile("a.txt"), NewFile("b.txt"))
        Dim archive As String = Path.Combine(tempDir, "both.7z")
        Using answer As New ModalAnswer(Sub(f)
                                            Dim names = AllControls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                                            If names Is Nothing Then f.Close() : Return
                                            names.Text = archive
                                            AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                        End Sub)
            ucLib.mniZip.PerformClick()
            Assert.Equal(2, answer.Seen.Count)
        End Using
        Dim listing As String = ""
        Assert.True(WaitFor(Function()
                                listing = SevenZipList(archive)
                                Return listing.Contains("a.txt") AndAlso listing.Contains("b.txt")
                            End Function), listing)
    End Sub

    ''' <summary>Open containing folder hands the file's folder to explorer.exe (its stand-in logs it).</summary>
    <Fact>
    Public Sub OpenFolder_HandsTheFilesFolderToExplorer()
        Dim log As String = Path.Combine(tempDir, "opened.log")
        Dim ucLib = LibraryTab(NewFile(Path.Combine("sub", "a.txt")))
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Try
            ucLib.mniFolderOpen.PerformClick()
            Assert.True(WaitFor(Function() File.Exists(log)))
        Finally
            Environment.SetEnvironmentVariable("STUB_LOG", Nothing)
        End Try
        Assert.Equal("explorer.exe " & Path.Combine(tempDir, "sub"), File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Public Sub OpenListFile_AddsItsFilesAndDeletesIt()
        Dim a As String = NewFile("a.txt")
        Dim b As String = NewFile("b.pdf")
        Dim list As String = Path.Combine(tempDir, "OC_Ctx_test.ocLibctx")
        File.WriteAllLines(list, {a, b})
        Using ucx As New UCCryptExplorer
            ucx.LoadListOfFilesFile(list)
            Assert.False(File.Exists(list))
            Assert.Equal(2, ucx.LibraryFilesAddedList.Count)
            Assert.True(ucx.LibraryFilesAddedList.Contains(b))
        End Using
        ' The shared collection keys a file and its encrypted name alike
        Assert.True(OCGlobal.FileObjCollection.Contains(a & "." & AppConst.fileCryptExtension))
    End Sub

    <Fact>
    Public Sub OpenArgument_BeforeSignIn_WarnsAndDeletesListFile()
        Dim list As String = NewFile("OC_Ctx_early.ocLibctx")
        AppVars.UserValidated = False
        Using answer As New ModalAnswer()
            Call New ArgumentController().ArgumentSwitch(New ReadOnlyCollection(Of String)({"/open", list}))
            Assert.Single(answer.Seen)
        End Using
        Assert.False(File.Exists(list))
    End Sub

    Private Shared Function SevenZipList(archive As String) As String
        If Not File.Exists(archive) Then Return ""
        Dim psi As New ProcessStartInfo("7z.exe", "l """ & archive & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function

    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Shared Function FindListView(parent As Control) As ListView
        Return AllControls(parent).OfType(Of ListView)().First()
    End Function
End Class
