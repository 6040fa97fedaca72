' Shows four option checkboxes, fills them from the saved values in AppVars when the form loads,
' and writes each user change back to AppVars. A loadingSettings flag stops the CheckedChanged
' handlers from acting while checkbox values are set in code, both during load and when a failed
' change is rolled back. Hovering over a checkbox shows its Tag text in an info label with an
' icon. Turning on Explorer integration runs srm.exe to install or uninstall a DLL, and a language
' change reapplies every caption and hover text.
Imports System.IO
Imports OneCrypt.Security.Cryptography
Imports ind.cte
Imports ind.tools
Imports ind.lang
Imports System.Security.Permissions
Imports ind.win
Imports System.Windows.Forms
Imports System.ComponentModel.Design


Public Class frmOptions

    ''' <summary>
    ''' WithEvents wires LanguageChangedEvent to the handler below, so an open form relabels itself
    ''' when the language changes.
    ''' </summary>
    Public WithEvents myAppEvents As New ind.encrypter.AppEventsClass

    Private Sub frmOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called directly so captions and the Tag hover texts are set before the checkbox values
        ' are loaded.
        myAppEvents_LanguageChangedEvent()
        'load settings

        'this prevents from execute checkbox events when setting the options 
        loadingSettings = True

        chkOpenAfterDecrypt.Checked = AppVars.chkOpenAfterDecrypt
        chkNotDecryptWithoutExtension.Checked = AppVars.chkNotDecryptWithoutExtension
        chkIntegrateInWindowsMenu.Checked = AppVars.chkIntegrateInWindowsMenu
        chkStartWithWindows.Checked = AppVars.chkStartWithWindows

        ' Cleared so that user clicks from now on reach the handlers.
        loadingSettings = False

    End Sub

    Private Sub chkOpenAfterDecrypt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOpenAfterDecrypt.MouseHover, chkNotDecryptWithoutExtension.MouseHover, chkIntegrateInWindowsMenu.MouseHover, chkStartWithWindows.MouseHover
        Try
            ' DirectCast throws if sender is not a Control, and the Catch then hides the info
            ' label and icon.
            Dim ctrl As Control = DirectCast(sender, Control)
            ' A checkbox with no Tag leaves the label showing whatever text it had before.
            If ctrl.Tag IsNot Nothing Then
                Me.lblInfoOptions.Text = CStr(ctrl.Tag)
            End If
            Me.lblInfoOptions.Visible = True
            Me.imgInfoOptions.Visible = True
        Catch ex As Exception
            Me.lblInfoOptions.Visible = False
            Me.imgInfoOptions.Visible = False
        End Try
    End Sub
    Private Sub chkOpenAfterDecrypt_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOpenAfterDecrypt.MouseLeave, chkNotDecryptWithoutExtension.MouseLeave, chkIntegrateInWindowsMenu.MouseLeave, chkStartWithWindows.MouseLeave
        Me.lblInfoOptions.Visible = False
        Me.imgInfoOptions.Visible = False
    End Sub

    ''' <summary>
    ''' Form-level flag read by the CheckedChanged handlers above and below it.
    ''' </summary>
    Dim loadingSettings As Boolean = False

    Private Sub chkIntegrateInWindowsMenu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIntegrateInWindowsMenu.CheckedChanged
        If loadingSettings = True Then
            Exit Sub
        End If
        ' CheckedChanged fires after the state flips, so the negated current value is the state
        ' before the click. For example, a click that checks the box gives False here, and False
        ' is restored on failure.
        Dim originalvalue As Boolean = Not Me.chkIntegrateInWindowsMenu.Checked
        Try

            'incluir en el explorador
            AsociateApplicationExtensions(Me.chkIntegrateInWindowsMenu.Checked)
            ' AppVars is updated only if the install or uninstall call did not throw.
            AppVars.chkIntegrateInWindowsMenu = Me.chkIntegrateInWindowsMenu.Checked

        Catch ex As FileNotFoundException
            ' The flag is raised around the restore so that setting Checked back does not re-enter
            ' this handler and run srm.exe again.
            loadingSettings = True
            'restore value
            Me.chkIntegrateInWindowsMenu.Checked = originalvalue
            loadingSettings = False
            ' This case is reported separately so the message can name the missing file.
            Dim errorText As String = "File not found: " & ex.FileName & vbCr & ex.Message
            Msg.mError(errorText, "")
        Catch ex As Exception
            loadingSettings = True
            'restore value
            Me.chkIntegrateInWindowsMenu.Checked = originalvalue
            loadingSettings = False
            Msg.mError(ex, "")
        End Try

    End Sub
    Private Sub chkOpenAfterDecrypt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOpenAfterDecrypt.CheckedChanged
        If loadingSettings = True Then
            Exit Sub
        End If
        ' No side effect beyond storing the choice in AppVars.
        AppVars.chkOpenAfterDecrypt = Me.chkOpenAfterDecrypt.Checked
    End Sub

    Private Sub chkNotDecryptWithoutExtension_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotDecryptWithoutExtension.CheckedChanged
        If loadingSettings = True Then
            Exit Sub
        End If
        AppVars.chkNotDecryptWithoutExtension = Me.chkNotDecryptWithoutExtension.Checked
    End Sub




    ''' <summary>
    ''' Shared, so it can be called without an instance of the form. It starts srm.exe hidden and
    ''' does not wait for it. The Using block only releases the Process object, and any exception
    ''' from starting the process goes to the caller.
    ''' </summary>
    Public Shared Sub AsociateApplicationExtensions(ByVal install As Boolean)
        'install or uninstall
        Dim ctxFile As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "srm.exe")

        If (install) Then
            Dim psI As New ProcessStartInfo()
            psI.FileName = ctxFile

            psI.Arguments = "install OneCryptCtxExplorer.dll -codebase "
            psI.UseShellExecute = True
            psI.WindowStyle = ProcessWindowStyle.Hidden
            Using p As Process = System.Diagnostics.Process.Start(psI)
            End Using
        Else
            Dim psI As New ProcessStartInfo()
            psI.FileName = ctxFile
            psI.Arguments = "uninstall OneCryptCtxExplorer.dll  "
            psI.UseShellExecute = True
            psI.WindowStyle = ProcessWindowStyle.Hidden
            Using p As Process = System.Diagnostics.Process.Start(psI)
            End Using
            'create dll to explorer integration (needs framework 4)
        End If
    End Sub

    Private Sub chkStartWithWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartWithWindows.CheckedChanged
        ' There is no loadingSettings check here. Loading a True value in frmOptions_Load
        ' therefore fires this handler and calls AddApplicationToWindowsStart.
        Dim value As Boolean = Me.chkStartWithWindows.Checked
        Try
            ' AppVars is set before the helper call, so it keeps the new value even if the helper
            ' throws.
            AppVars.chkStartWithWindows = value
            'start with windows
            AppWindowsHelper.AddApplicationToWindowsStart(value, Application.ProductName, Windows.Forms.Application.ExecutablePath)
        Catch ex As Exception
            Msg.mError(ex, "")
        End Try
    End Sub

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.Text = UILang.frmOptions_text
        Me.lbl_pwdTitle.Text = UILang.frmOptions_lbl_pwdTitle
        Me.lblInfoOptions.Text = UILang.frmOptions_lblInfoOptions

        ' Each Tag holds the localized hover text that the MouseHover handler copies into
        ' lblInfoOptions.
        Me.chkOpenAfterDecrypt.Tag = UILang.frmOptions_chkOpenAfterDecrypt_tag
        Me.chkOpenAfterDecrypt.Text = UILang.frmOptions_chkOpenAfterDecrypt

        Me.chkNotDecryptWithoutExtension.Tag = UILang.frmOptions_chkNotDecryptWithoutExtension_tag
        Me.chkNotDecryptWithoutExtension.Text = UILang.frmOptions_chkNotDecryptWithoutExtension

        Me.chkIntegrateInWindowsMenu.Tag = UILang.frmOptions_chkIntegrateInWindowsMenu_tag
        Me.chkIntegrateInWindowsMenu.Text = UILang.frmOptions_chkIntegrateInWindowsMenu

        Me.chkStartWithWindows.Tag = UILang.frmOptions_chkStartWithWindows_tag
        ' The localized caption is a format string whose placeholder is filled with
        ' AppConst.AppName.
        Me.chkStartWithWindows.Text = String.Format(UILang.frmOptions_chkStartWithWindows, AppConst.AppName)

    End Sub


End Class
