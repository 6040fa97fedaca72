Imports System.Collections.ObjectModel
Imports ind.crypt
Imports ind.cte
Imports ind.exceptions
Imports ind.tools.[error]
Imports ind.win

''' <summary>
''' File jobs of a library tab: encrypt/decrypt, the /open list file and the error list.
''' WinForms parts need Xvfb (xvfb-run -a dotnet test).
''' </summary>
Public Class FileJobTests
    Implements IDisposable

    Private Const Pwd As String = "file-job-pwd"
    Private Shared ReadOnly Data As Byte() = Enumerable.Range(0, 10000).Select(Function(i) CByte((i * 7) Mod 256)).ToArray()
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "filejobs-" & Guid.NewGuid().ToString("N"))).FullName

    Private Function WriteFile(name As String) As String
        Dim p As String = Path.Combine(dir, name)
        File.WriteAllBytes(p, Data)
        Return p
    End Function

    Private Function EncryptedFile() As String
        Dim plain As String = WriteFile("notes.txt")
        Call New Crypto(Pwd).EncryptOrDecryptFile(plain, plain & "." & AppConst.fileCryptExtension, Crypto.CryptoActionEnum.ActionEncrypt)
        Return plain & "." & AppConst.fileCryptExtension
    End Function

    <Fact>
    Public Sub EncryptThenDecrypt_RestoresFileByteForByte()
        Dim plain As String = WriteFile("report.pdf")
        Dim crypted As String = plain & "." & AppConst.fileCryptExtension
        Assert.EndsWith("report.pdf.crypt", crypted)
        Call New Crypto(Pwd).EncryptOrDecryptFile(plain, crypted, Crypto.CryptoActionEnum.ActionEncrypt)
        Assert.False(File.Exists(plain))
        Assert.NotEqual(Data, File.ReadAllBytes(crypted))
        Call New Crypto(Pwd).EncryptOrDecryptFile(crypted, plain, Crypto.CryptoActionEnum.ActionDecrypt)
        Assert.False(File.Exists(crypted))
        Assert.Equal(Data, File.ReadAllBytes(plain))
    End Sub

    <Fact>
    Public Sub Decrypt_WithWrongPassword_ThrowsAndKeepsCryptFile()
        Dim crypted As String = EncryptedFile()
        Dim plain As String = Path.Combine(dir, "notes.txt")
        Assert.Throws(Of FileNotDecryptedException)(Sub() Call New Crypto("other-pwd").EncryptOrDecryptFile(crypted, plain, Crypto.CryptoActionEnum.ActionDecrypt))
        Assert.True(File.Exists(crypted))
        Assert.False(File.Exists(plain))
    End Sub

    <Fact>
    Public Sub Encrypt_AlreadyEncryptedFile_IsSkipped()
        Dim crypted As String = WriteFile("doc.txt." & AppConst.fileCryptExtension)
        Using ucx As New UCCryptExplorer
            Dim item As New UCCryptExplorer.ItemBagCls With {.FilePathTo = crypted, .co = New FileObject(New FileInfo(crypted))}
            Dim fileEncrypt = GetType(UCCryptExplorer).GetMethod("FileEncrypt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(CBool(fileEncrypt.Invoke(ucx, New Object() {item})))
        End Using
        Assert.Equal(Data, File.ReadAllBytes(crypted))
        Assert.False(File.Exists(crypted & "." & AppConst.fileCryptExtension))
    End Sub

    <Fact>
    Public Sub OpenListFile_AddsItsFilesAndDeletesIt()
        Dim a As String = WriteFile("a.txt")
        Dim b As String = WriteFile("b.pdf")
        Dim list As String = Path.Combine(dir, "OC_Ctx_test.ocLibctx")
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
        Dim list As String = WriteFile("OC_Ctx_early.ocLibctx")
        AppVars.UserValidated = False
        Dim boxes As Integer = CloseModalBoxes(Sub() Call New ArgumentController().ArgumentSwitch(New ReadOnlyCollection(Of String)({"/open", list})))
        Assert.Equal(1, boxes)
        Assert.False(File.Exists(list))
    End Sub

    <Fact>
    Public Sub FailedDecrypt_IsListedInErrorVisor()
        Dim crypted As String = EncryptedFile()
        Dim lvi As ListViewItemEx = ListViewHelper.CreateLViEmpty()
        ListViewHelper.ListViewItemFillByObject(lvi, New FileObject(New FileInfo(crypted)))
        Dim errors As New ErrorVisorHelper
        Try
            Call New Crypto("other-pwd").EncryptOrDecryptFile(crypted, Path.Combine(dir, "notes.txt"), Crypto.CryptoActionEnum.ActionDecrypt)
        Catch ex As Exception
            errors.add(ex, lvi)
        End Try
        Dim eh As ErrorHelper = DirectCast(Assert.Single(errors.errorList), ErrorHelper)
        Assert.Equal(ErrorHelper.errorTypeEnum.FileNotDecryptedException, eh.errType)
        Assert.Equal(crypted, eh.fileObj.FullPath)
        Using visor As frmErrorVisor = frmErrorVisor.ShowVisor(errors)
            Dim row As ListViewItem = FindListView(visor).Items(0)
            Assert.Equal(crypted, row.SubItems(frmErrorVisor.lvFieldErrEnum.path).Text)
            Assert.Equal(eh.getErrMsg(), row.SubItems(frmErrorVisor.lvFieldErrEnum.error_message).Text)
        End Using
    End Sub

    ''' <summary>
    ''' Msg boxes are modal: close each one that opens while action runs and count them.
    ''' </summary>
    Private Shared Function CloseModalBoxes(action As Action) As Integer
        Using answer As New ModalAnswer()
            action()
            Return answer.Seen.Count
        End Using
    End Function

    Private Shared Function FindListView(parent As Control) As ListView
        For Each c As Control In parent.Controls
            Dim lv As ListView = If(TryCast(c, ListView), FindListView(c))
            If lv IsNot Nothing Then Return lv
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(dir, True)
        Catch
        End Try
    End Sub
End Class
