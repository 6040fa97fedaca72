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

    ''' <summary>
    ''' Runs action, closing every modal box it opens (Msg boxes); returns those boxes.
    ''' </summary>
    Private Shared Function CloseBoxesDuring(action As Action) As List(Of Form)
        Using answer As New ModalAnswer()
            action()
            Return answer.Seen
        End Using
    End Function

    <Fact>
    Public Sub EncryptText_RoundTripGivesTheTextBack()
        AppVars.AppPassword = "clave-de-prueba-extras"
        Using f As New frmEncryptText
            f.Show()
            Dim messages = CloseBoxesDuring(Sub()
                                             Ctl(Of TextBox)(f, "txtText").Text = "texto secreto ñ"
                                             Ctl(Of Button)(f, "btnCrypt").PerformClick()
                                             Dim crypted = Ctl(Of TextBox)(f, "txtResult").Text
                                             Assert.NotEqual("", crypted)
                                             Assert.DoesNotContain("secreto", crypted)
                                             Ctl(Of TextBox)(f, "txtText").Text = crypted
                                             Ctl(Of Button)(f, "btnDecrypt").PerformClick()
                                         End Sub)
            Assert.Empty(messages)
            Assert.Equal("texto secreto ñ", Ctl(Of TextBox)(f, "txtResult").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EncryptText_EmptyInputWarnsAndGivesNoResult()
        AppVars.AppPassword = "clave-de-prueba-extras"
        Using f As New frmEncryptText
            f.Show()
            Ctl(Of TextBox)(f, "txtText").Text = "   "
            Dim messages = CloseBoxesDuring(Sub() Ctl(Of Button)(f, "btnCrypt").PerformClick())
            Assert.Single(messages)
            Assert.Equal("", Ctl(Of TextBox)(f, "txtResult").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WindowsStart_WritesAndRemovesTheRunValue()
        Const runKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        ind.win.AppWindowsHelper.AddApplicationToWindowsStart(True, "SecurityExtrasTest", "/opt/app/Security.exe")
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(runKey)
            Assert.Equal("""/opt/app/Security.exe""", k.GetValue("SecurityExtrasTest"))
        End Using
        ind.win.AppWindowsHelper.AddApplicationToWindowsStart(False, "SecurityExtrasTest", "/opt/app/Security.exe")
        Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(runKey)
            Assert.Null(k.GetValue("SecurityExtrasTest"))
        End Using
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
    ''' srm.exe is looked for in My.Application.Info.DirectoryPath, which under the test host is
    ''' the VB runtime's folder: it is missing there.
    ''' </summary>
    <Fact>
    Public Sub Options_IntegrateWithoutSrmRestoresTheBox()
        AppVars.chkIntegrateInWindowsMenu = False
        Using f As New frmOptions
            f.Show()
            Dim chk = Ctl(Of CheckBox)(f, "chkIntegrateInWindowsMenu")
            Dim messages = CloseBoxesDuring(Sub() chk.Checked = True)
            Assert.Single(messages)
            Assert.False(chk.Checked)
        End Using
        Assert.False(AppVars.chkIntegrateInWindowsMenu)
    End Sub

End Class
