Imports ind
Imports ind.cte
Imports ind.encrypter
Imports ind.settings

Public Class PasswordTests
    Implements IDisposable

    ''' <summary>
    ''' One form hosts every controller a test creates. NewController clears it before adding a new
    ''' one, so a test that calls FirstRun and then NewController has only the latest controller on
    ''' it.
    ''' </summary>
    Private ReadOnly host As New Form
    ''' <summary>
    ''' Counts raises of passwordIScorrect. FirstRun sets it back to 0, so assertions count only the
    ''' sign-ins of the test body.
    ''' </summary>
    Private signedIn As Integer

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts signed out, with no
    ''' application password, no stored check value and storing switched on.
    ''' </summary>
    Public Sub New()
        SettingsShortcut.SettingsLink.storedpwd = ""
        SettingsShortcut.SettingsLink.storepwdCheck = True
        AppVars.UserValidated = False
        AppVars.AppPassword = ""
        AddHandler AppEventsClass.passwordIScorrect, AddressOf OnSignedIn
    End Sub

    Private Sub OnSignedIn()
        signedIn += 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The event is Shared, so a handler left attached would keep this finished instance
        ' reacting to sign-ins of later tests.
        RemoveHandler AppEventsClass.passwordIScorrect, AddressOf OnSignedIn
        host.Dispose()
    End Sub

    ' Un control de contraseña como lo pone frmMain_Load.
    Private Function NewController() As UCPwdController
        Dim ctl As New UCPwdController
        host.Controls.Clear()
        host.Controls.Add(ctl)
        host.Show()
        ctl.Visible = True
        ' The tests expect the confirm box visible while no check value is stored and hidden once
        ' FirstRun has stored one, so this call must come after the stored value is set.
        ctl.validatePwdConfiguration()
        ' Lets pending window messages run before the test reads Visible or the fields.
        Application.DoEvents()
        Return ctl
    End Function

    Private Sub Submit(ctl As UCPwdController, pwd As String, Optional confirm As String = Nothing)
        ctl.txtPassDecrypt.Text = pwd
        ' Nothing leaves the confirm box as it is, which is how a sign-in against a stored check
        ' value is entered.
        If confirm IsNot Nothing Then ctl.txtPwdConfirm.Text = confirm
        ctl.btnContinue.PerformClick()
        Application.DoEvents()
    End Sub

    Private Sub FirstRun(pwd As String)
        Dim ctl = NewController()
        ctl.chkStorePwd.Checked = True
        Submit(ctl, pwd, pwd)
        ' Only the stored check value carries over to the test body; the sign-in and its count are
        ' undone.
        AppVars.UserValidated = False
        signedIn = 0
    End Sub

    <Fact>
    Public Sub FirstRunAsksTwiceAndStoresTheCheckValue()
        Dim ctl = NewController()
        Assert.True(ctl.txtPwdConfirm.Visible)
        ctl.chkStorePwd.Checked = True
        Submit(ctl, "Ab12!Cd34?", "Ab12!Cd34?")
        Assert.True(AppVars.UserValidated)
        Assert.Equal("Ab12!Cd34?", AppVars.AppPassword)
        Assert.Equal(1, signedIn)
        Assert.NotEqual("", SettingsShortcut.SettingsLink.storedpwd)
        ' The test checks only that the stored value is not the password's plain text.
        Assert.DoesNotContain("Ab12", SettingsShortcut.SettingsLink.storedpwd)
    End Sub

    <Fact>
    Public Sub EmptyOrDifferentEntriesAreRefused()
        Dim ctl = NewController()
        Using answer As New ModalAnswer()
            ' Empty entry, mismatched confirmation and empty confirmation are each answered by one
            ' box, three in all.
            Submit(ctl, "", "")
            Submit(ctl, "Ab12!Cd34?", "Xy12!Cd34?")
            Submit(ctl, "Ab12!Cd34?", "")
            Assert.Equal(3, answer.Seen.Count)
        End Using
        Assert.False(AppVars.UserValidated)
        Assert.Equal(0, signedIn)
        Assert.Equal("", SettingsShortcut.SettingsLink.storedpwd)
    End Sub

    <Fact>
    Public Sub StoredCheckRefusesAWrongPasswordAndTakesTheRightOne()
        FirstRun("Ab12!Cd34?")
        Dim ctl = NewController()
        Assert.False(ctl.txtPwdConfirm.Visible)
        Using answer As New ModalAnswer()
            Submit(ctl, "wrong-one")
            Assert.Single(answer.Seen)
        End Using
        Assert.False(AppVars.UserValidated)
        ' The controller stays shown after a refusal so the password can be typed again.
        Assert.True(ctl.Visible)
        Submit(ctl, "Ab12!Cd34?")
        Assert.True(AppVars.UserValidated)
        Assert.Equal("Ab12!Cd34?", AppVars.AppPassword)
        Assert.Equal(1, signedIn)
    End Sub

    <Fact>
    Public Sub ChangePasswordChecksTheOldOneAndStoresTheNewOne()
        FirstRun("Old#12ab")
        ' Drives the dialogs of changePassword in order: first the old password alone, then the
        ' new one with its confirmation. frmDlg boxes are answered OK. The count of 0 afterwards
        ' proves both steps ran.
        Dim pwdSteps As New Queue(Of String())({New String() {"Old#12ab"}, New String() {"New#34cd", "New#34cd"}})
        Using answer As New ModalAnswer(
            Sub(f)
                If TypeOf f Is frmDlg Then
                    DirectCast(f, frmDlg).OK_Button.PerformClick()
                ElseIf pwdSteps.Count > 0 Then
                    Dim step1 = pwdSteps.Dequeue()
                    Dim ctl = f.Controls.OfType(Of UCPwdController)().Single()
                    Submit(ctl, step1(0), If(step1.Length > 1, step1(1), Nothing))
                End If
            End Sub)
            UCPwdController.changePassword()
        End Using
        Assert.Equal(0, pwdSteps.Count)
        Assert.Equal("New#34cd", AppVars.AppPassword)

        AppVars.UserValidated = False
        Dim login = NewController()
        Using answer As New ModalAnswer()
            ' The old password must now be refused; its box is answered inside this block.
            Submit(login, "Old#12ab")
        End Using
        Assert.False(AppVars.UserValidated)
        Submit(login, "New#34cd")
        Assert.True(AppVars.UserValidated)
    End Sub

    ' Crypto.CheckStrength: one point to start, one for 5+ characters, one per class found.
    <Fact>
    Public Sub CryptoStrengthCountsCharacterClasses()
        Dim c As New ind.crypt.Crypto("x")
        ' By the counting above, "abcdefgh" scores 1 + 1 (eight characters) + 1 (lower case) = 3,
        ' expected as Medium. "Abcde1" scores 1 + 1 + 3 (upper, lower, digit) = 5, expected as
        ' VeryStrong.
        Assert.Equal(ind.crypt.Crypto.PasswordScore.Medium, c.CheckStrength("abcdefgh"))
        Assert.Equal(ind.crypt.Crypto.PasswordScore.VeryStrong, c.CheckStrength("Abcde1"))
    End Sub

    <Fact>
    Public Sub SettingsAreKeptInTheSettingsFile()
        Dim s = SettingsShortcut.SettingsLink
        s.storedpwd = "check"
        s.LanguageSelected = "es-ES"
        s.chkOpenAfterDecrypt = True
        s.saveProperties()
        Dim fresh As New UserSettings
        ' A new UserSettings that loads proves the values came back from the file rather than from
        ' memory.
        fresh.LoadProperties()
        Assert.Equal("check", fresh.storedpwd)
        Assert.Equal("es-ES", fresh.LanguageSelected)
        Assert.True(fresh.chkOpenAfterDecrypt)
        ' Blanks the values and saves again, so later tests do not start with this check value or
        ' language.
        s.storedpwd = "" : s.LanguageSelected = "" : s.chkOpenAfterDecrypt = False
        s.saveProperties()
    End Sub
End Class
