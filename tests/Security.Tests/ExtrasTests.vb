Imports System.Diagnostics
Imports Microsoft.Win32
Imports ind
Imports ind.cte

''' <summary>
''' Main-window extras: text encryption form, start with Windows, options boxes.
''' </summary>
Public Class ExtrasTests

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub EncryptText_RoundTripGivesTheTextBack()
        AppVars.AppPassword = "clave-de-prueba-extras"
        Using f As New frmEncryptText, answer As New ModalAnswer()
            f.Show()
            Ctl(Of TextBox)(f, "txtText").Text = "texto secreto ñ"
            Ctl(Of Button)(f, "btnCrypt").PerformClick()
            Dim crypted = Ctl(Of TextBox)(f, "txtResult").Text
            Assert.NotEqual("", crypted)
            Assert.DoesNotContain("secreto", crypted)
            Ctl(Of TextBox)(f, "txtText").Text = crypted
            Ctl(Of Button)(f, "btnDecrypt").PerformClick()
            Assert.Empty(answer.Seen)
            Assert.Equal("texto secreto ñ", Ctl(Of TextBox)(f, "txtResult").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EncryptText_EmptyInputWarnsAndGivesNoResult()
        AppVars.AppPassword = "clave-de-prueba-extras"
        Using f As New frmEncryptText, answer As New ModalAnswer()
            f.Show()
            Ctl(Of TextBox)(f, "txtText").Text = "   "
            Ctl(Of Button)(f, "btnCrypt").PerformClick()
            Assert.Single(answer.Seen)
            Assert.Equal("", Ctl(Of TextBox)(f, "txtResult").Text)
        End Using
    End Sub

    ''' <summary>
    ''' The options' start-with-the-system box writes the program (its product name, Security, and
    ''' the running executable) in the user's Run key, and clearing it takes it out again.
    ''' </summary>
    <Fact>
    Public Sub Options_StartWithTheSystemWritesAndRemovesTheRunValue()
        Const runKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        AppVars.chkStartWithWindows = False
        Using f As New frmOptions
            f.Show()
            Dim chk = Ctl(Of CheckBox)(f, "chkStartWithWindows")
            chk.Checked = True
            Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(runKey)
                Assert.Equal("""" & Application.ExecutablePath & """", k.GetValue(AppConst.AppName))
            End Using
            chk.Checked = False
            Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(runKey)
                Assert.Null(k.GetValue(AppConst.AppName))
            End Using
        End Using
        Assert.False(AppVars.chkStartWithWindows)
    End Sub

    <Fact>
    Public Sub Options_ShowStoredValueAndStoreTheChange()
        AppVars.chkNotDecryptWithoutExtension = True
        AppVars.chkOpenAfterDecrypt = False
        Using f As New frmOptions
            f.Show()
            Assert.True(Ctl(Of CheckBox)(f, "chkNotDecryptWithoutExtension").Checked)
            Ctl(Of CheckBox)(f, "chkOpenAfterDecrypt").Checked = True
        End Using
        Assert.True(AppVars.chkOpenAfterDecrypt)
    End Sub

    ''' <summary>
    ''' The options' explorer-menu box hands the shell extension to srm.exe (beside the program):
    ''' clearing it uninstalls the extension, checking it installs it again (srm-registry.txt).
    ''' </summary>
    <Fact>
    Public Sub Options_ExplorerMenuBoxUninstallsAndInstallsTheExtension()
        Dim appDir As String = My.Application.Info.DirectoryPath
        Dim registered = Function() File.Exists(Path.Combine(appDir, "srm-registry.txt")) AndAlso
                             File.ReadAllText(Path.Combine(appDir, "srm-registry.txt")).Contains(Path.Combine(appDir, "OneCryptCtxExplorer.dll"))
        ' Start installed, and wait for srm itself: an install still writing the file would undo
        ' the uninstall below.
        Using p As Process = Process.Start(Path.Combine(appDir, "srm.exe"), "install OneCryptCtxExplorer.dll -codebase")
            p.WaitForExit()
        End Using
        Assert.True(registered())
        AppVars.chkIntegrateInWindowsMenu = True
        Using f As New frmOptions, answer As New ModalAnswer()
            f.Show()
            Dim chk = Ctl(Of CheckBox)(f, "chkIntegrateInWindowsMenu")
            chk.Checked = False
            Assert.True(WaitFor(Function() Not registered()))
            chk.Checked = True
            Assert.True(WaitFor(registered))
            Assert.Empty(answer.Seen)
        End Using
        Assert.True(AppVars.chkIntegrateInWindowsMenu)
    End Sub

End Class
