' Adds an Explorer context menu, for any selection of files or folders, whose items encrypt,
' decrypt, decrypt-and-open, or hand the selection to the main application. Each action walks the
' selected paths recursively, so a folder expands into every file beneath it, and Crypto handles
' one file at a time. Encrypt and decrypt take a password from a dialog into a shared field, start
' a fresh error collector, process the files, show the collected errors, then blank the password.
' Open in UI instead writes the expanded file list to a text file and starts the application
' executable with it.
Imports System.Collections.Generic
Imports System.Linq
Imports SharpShell.Attributes
Imports SharpShell.SharpContextMenu
Imports System.Runtime.InteropServices
Imports SharpShell.SharpIconHandler
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports ind.crypt
Imports ind.tools
Imports ind.cte
Imports System.Linq.Expressions
Imports ind.settings
Imports ind.win
Imports ind.lang
Imports ind.tools.[error]
Imports System.Diagnostics

<ComVisible(True)>
<COMServerAssociation(AssociationType.AllFiles)>
<COMServerAssociation(AssociationType.AllFilesAndFolders)>
Public Class OneCryptContextMenu
    Inherits SharpContextMenu
    ''' <summary>
    ''' Password shared by the recursive workers; it is set from the dialog before a run and reset
    ''' to an empty string afterwards.
    ''' </summary>
    Private pwdForCrypt As String = ""
    ''' <summary>
    ''' A new collector replaces this at the start of each encrypt or decrypt run, and per-file
    ''' exceptions are added to it so one failing file does not stop the others.
    ''' </summary>
    Private errorList As ErrorVisorHelper
    Public ReadOnly Property SelectedItems As IEnumerable(Of String)
        Get
            ' The paths come from the SharpShell base class's SelectedItemPaths.
            Return Me.SelectedItemPaths
        End Get
    End Property
    Protected Overrides Function CanShowMenu() As Boolean
        ' The menu appears only when at least one item is selected.
        If Me.SelectedItems.Count > 0 Then
            Return True
        End If
        Return False
    End Function
    Protected Overrides Function CreateMenu() As ContextMenuStrip
        Try
            ' Settings are loaded and the UI culture is changed before any UILang text is read, so
            ' menu captions follow the chosen language; if this fails, the error is shown and the
            ' menu is still built in the current culture.
            SettingsShortcut.SettingsLink.LoadProperties()
            My.Application.ChangeUICulture(SettingsShortcut.SettingsLink.LanguageSelected)
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
        'Create the menu strip.
        Dim menu As New ContextMenuStrip()

        'Create OneCrypt top item
        Dim itemLangRoot As New ToolStripMenuItem(UILang.WindowsContextMenu_Root)
        itemLangRoot.Image = My.Resources.security_lock_16

        'Create the child item
        Dim itemLangEncrypt1 As New ToolStripMenuItem()
        itemLangEncrypt1.Text = UILang.WindowsContextMenu_Encrypt
        itemLangEncrypt1.Image = My.Resources.security_lock_16
        AddHandler itemLangEncrypt1.Click, AddressOf EncryptMenu

        Dim itemLangDesencrypt2 As New ToolStripMenuItem()
        itemLangDesencrypt2.Text = UILang.WindowsContextMenu_Decrypt
        itemLangDesencrypt2.Image = My.Resources.security_unlock_16
        AddHandler itemLangDesencrypt2.Click, AddressOf DecryptMenu

        Dim itemLangDesencryptAndOpen As New ToolStripMenuItem()
        itemLangDesencryptAndOpen.Text = UILang.WindowsContextMenu_DecryptAndOpen
        itemLangDesencryptAndOpen.Image = My.Resources.file_DecryptAndOpen_16
        AddHandler itemLangDesencryptAndOpen.Click, AddressOf DecryptAndOpenMenu

        Dim itemOpenUI As New ToolStripMenuItem()
        itemOpenUI.Text = UILang.WindowsContextMenu_OpenUI
        itemOpenUI.Image = My.Resources.oneCrypt_16
        AddHandler itemOpenUI.Click, AddressOf OpenInUICommand

        itemLangRoot.DropDownItems.Add(itemLangEncrypt1)
        itemLangRoot.DropDownItems.Add(itemLangDesencrypt2)
        itemLangRoot.DropDownItems.Add(itemLangDesencryptAndOpen)
        itemLangRoot.DropDownItems.Add(itemOpenUI)

        'Add the item to the context menu.
        menu.Items.Add(itemLangRoot)
        Return menu

    End Function

    Public Sub OpenInUICommand(sender As Object, args As EventArgs)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim filesList As New System.Collections.ArrayList
        Try
            ' Flattens folders into their files; an empty result, such as a selection of only
            ' empty folders, ends the command without starting anything.
            OpenInUI(Me.SelectedItems, filesList)
            If filesList.Count = 0 Then
                Return
            End If
            Dim selectedFilesToCryptContainer As String
            Try
                selectedFilesToCryptContainer = "OC_Ctx_{0}.ocLibctx"
                ' Date.Now.ToString depends on the culture, so slashes, colons and spaces are
                ' replaced with underscores to give a valid file name part.
                Dim currentDateStr As String = Date.Now.ToString
                currentDateStr = currentDateStr.Replace("/", "_")
                currentDateStr = currentDateStr.Replace(":", "_")
                currentDateStr = currentDateStr.Replace(" ", "_")
                selectedFilesToCryptContainer = String.Format(selectedFilesToCryptContainer, currentDateStr)
                ' The bound Count - 1 gives exactly Count slots; Count is above zero here because
                ' of the earlier check.
                Dim arch() As String = New String(filesList.Count - 1) {}
                filesList.CopyTo(arch)
                filesList.Clear()
                filesList = Nothing
                ' The list file goes in My.Application.Info.DirectoryPath, the same folder from
                ' which the application executable is started below.
                selectedFilesToCryptContainer = IO.Path.Combine(My.Application.Info.DirectoryPath, selectedFilesToCryptContainer)
                IO.File.WriteAllLines(selectedFilesToCryptContainer, arch)
                Dim oneCryptAppCoreExe = IO.Path.Combine(My.Application.Info.DirectoryPath, AppConst.AppName & ".exe")

                Dim ps As New ProcessStartInfo
                ' The list path is wrapped in quotes so that spaces in the folder name keep it as
                ' one argument after /open.
                ps.Arguments = "/open " & """" & selectedFilesToCryptContainer & """"
                ps.WindowStyle = ProcessWindowStyle.Normal
                ps.FileName = oneCryptAppCoreExe
                ps.UseShellExecute = True
                Process.Start(ps)
            Catch ex As Exception
                Msg.mError(ex, "")
            End Try
        Catch ex As Exception
            Msg.mError(ex, "")
        Finally
            ' Restores the cursor whether the launch succeeded, failed or returned early.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first: for a folder, its files are added before its subfolders are descended into, and
    ''' plain files are appended as given.
    ''' </summary>
    Private Sub OpenInUI(ByVal SelectedItemPathsToOpen As IEnumerable(Of String), ByVal filesList As System.Collections.ArrayList)
        Dim attr As IO.FileAttributes
        Dim archivos() As String
        Dim directorios() As String
        For Each itemPath As String In SelectedItemPathsToOpen
            ' GetAttributes throws for a path that no longer exists; that exception is not caught
            ' here and reaches the caller's handler.
            attr = IO.File.GetAttributes(itemPath)
            If (attr And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                archivos = IO.Directory.GetFiles(itemPath)
                OpenInUI(archivos, filesList)
                directorios = IO.Directory.GetDirectories(itemPath)
                OpenInUI(directorios, filesList)
            Else
                filesList.Add(itemPath)
            End If
        Next
    End Sub
    Public Sub EncryptMenu(sender As Object, args As EventArgs)
        Try
            Dim frmCryptMDE = New frmCtxMenuDecrypt
            frmCryptMDE.configure(Crypto.CryptoActionEnum.Encrypt)
            Dim dr As DialogResult = frmCryptMDE.ShowDialog()
            If dr = DialogResult.OK Then
                ' The password is trimmed, so leading or trailing spaces typed in the dialog are
                ' not passed to Crypto.
                pwdForCrypt = frmCryptMDE.txtPassDecrypt.Text.Trim()
            Else
                Return
            End If

            errorList = New ErrorVisorHelper
            encryptFiles(SelectedItems)
            ' The error viewer opens only when at least one file failed.
            If errorList.errorList.Count > 0 Then ind.frmErrorVisor.ShowVisor(errorList).ShowDialog()
            pwdForCrypt = ""
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
        ' Cleared again here so the password is also blanked when an exception skipped the reset
        ' inside the Try.
        pwdForCrypt = ""
    End Sub
    Public Sub encryptFiles(ByVal SelectedItemPathsToEncrypt As IEnumerable(Of String))
        Dim attr As IO.FileAttributes
        Dim archivos() As String
        Dim directorios() As String
        For Each itemPath As String In SelectedItemPathsToEncrypt
            ' An exception from GetAttributes or from listing a folder falls outside the per-file
            ' Try, so it ends the whole run in EncryptMenu's handler instead of being collected.
            attr = IO.File.GetAttributes(itemPath)
            If (attr And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                archivos = IO.Directory.GetFiles(itemPath)
                encryptFiles(archivos)
                directorios = IO.Directory.GetDirectories(itemPath)
                encryptFiles(directorios)
            Else
                Try
                    Dim fullPath As String = itemPath
                    Dim currentExtension As String = New System.IO.FileInfo(fullPath).Extension
                    ' Files that already carry the encrypted extension are skipped, so running
                    ' Encrypt twice on a folder does not encrypt earlier output again.
                    If currentExtension = "." & AppConst.fileCryptExtension Then
                        Continue For
                    End If

                    ' Output is written beside the source with the extension appended; for
                    ' example, notes.txt gets a dot and the extension added after its own name.
                    Dim newPath As String = fullPath & "." & AppConst.fileCryptExtension
                    ' A new Crypto is built for each file from the shared password.
                    Dim cm As New Crypto(Me.pwdForCrypt)
                    cm.EncryptOrDecryptFile(fullPath, newPath, Crypto.CryptoActionEnum.Encrypt)
                Catch ex As Exception
                    errorList.add(ex)
                End Try

            End If
        Next
    End Sub
    Protected Sub DecryptMenu(sender As Object, args As EventArgs)
        Try
            decryptFiles()
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
    Protected Sub DecryptAndOpenMenu(sender As Object, args As EventArgs)
        Try
            decryptFiles(True)
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub
    Private Function decryptFiles(Optional ByVal openAfterdecrypt As Boolean = False) As Boolean
        ' Cleared before the dialog so that a cancelled run leaves no password from an earlier
        ' one.
        pwdForCrypt = ""
        Dim frmCryptMDE = New frmCtxMenuDecrypt
        frmCryptMDE.configure(Crypto.CryptoActionEnum.Decrypt)
        Dim dr As DialogResult = frmCryptMDE.ShowDialog()
        If dr = DialogResult.OK Then
            pwdForCrypt = frmCryptMDE.txtPassDecrypt.Text.Trim()
        Else
            Return False
        End If
        errorList = New ErrorVisorHelper
        ' Calls the public two-argument overload with the selection; the open flag is passed down
        ' through every level of recursion.
        decryptFiles(Me.SelectedItems, openAfterdecrypt)
        If errorList.errorList.Count > 0 Then ind.frmErrorVisor.ShowVisor(errorList).ShowDialog()
        pwdForCrypt = ""
        Return True
    End Function
    Public Sub decryptFiles(ByVal SelectedItemPathsToDecrypt As IEnumerable(Of String), ByVal openAfterdecrypt As Boolean)
        Dim attr As IO.FileAttributes
        Dim archivos() As String
        Dim directorios() As String
        For Each itemPath As String In SelectedItemPathsToDecrypt
            attr = IO.File.GetAttributes(itemPath)
            If (attr And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                archivos = IO.Directory.GetFiles(itemPath)
                decryptFiles(archivos, openAfterdecrypt)
                directorios = IO.Directory.GetDirectories(itemPath)
                decryptFiles(directorios, openAfterdecrypt)
            Else
                Try
                    Dim fullPath As String = itemPath
                    Dim fi As System.IO.FileInfo = New System.IO.FileInfo(fullPath)
                    Dim newName As String = ""
                    If fi.Extension = "." & AppConst.fileCryptExtension Then
                        ' Replace removes every occurrence of the extension text in the name, not
                        ' just the last one; for report.pdf followed by the encrypted extension,
                        ' the output name is report.pdf.
                        newName = fi.Name.Replace(fi.Extension, "")
                    Else
                        ' A file without the encrypted extension keeps its own name, so the
                        ' destination path equals the source path.
                        newName = fi.Name
                    End If
                    Dim newPath As String = IO.Path.Combine(fi.DirectoryName, newName)
                    Dim cm As New Crypto(Me.pwdForCrypt)
                    cm.EncryptOrDecryptFile(fullPath, newPath, Crypto.CryptoActionEnum.Decrypt)
                    If (openAfterdecrypt = True) Then
                        ' Each decrypted file is opened as soon as it is written, so
                        ' decrypt-and-open on a folder opens every file in it.
                        FileDataHelper.openFile(newPath)
                    End If
                Catch ex As Exception
                    errorList.add(ex)
                End Try
            End If
        Next
    End Sub

End Class
