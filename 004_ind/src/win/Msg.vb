Namespace win
''' <summary>
''' Wraps MessageBox and frmDlg so that every message uses captionForMessage when no caption is
''' given; the two mError overloads also log before showing the box.
''' </summary>
Public Module Msg
    Public Enum MessageIconEnum As Int16
        Information
        Warning
        message
        notification_error
        notification_done
        document_warning
        document_delete
        library_Delete
        Question
        [Error]
        Delete
    End Enum
    ''' <summary>
    ''' This is a public field, so changing it alters the default caption of every later call in
    ''' this module.
    ''' </summary>
    Public captionForMessage As String = ind.cte.AppConst.AppName

    Public Sub shoMsg(message As String)
        MessageBox.Show(message)
    End Sub
    Public Sub mError(ex As Exception, Optional caption As String = "")
        If caption = "" Then
            caption = captionForMessage
        End If
        log.Logging.logExcep(ex)
        ' The exception is logged first, so it is recorded even though MessageBox.Show blocks
        ' until the user closes the box.
        MessageBox.Show(ex.Message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    Public Sub mError(message As String, Optional caption As String = "")
        If caption = "" Then
            caption = captionForMessage
        End If
        log.Logging.logErr(message)
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Shows the same Exclamation icon as mExclamation; the two differ only in name.
    ''' </summary>
    Public Sub mWarning(message As String, Optional caption As String = "")
        If caption = "" Then
            caption = captionForMessage
        End If
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub
    Public Sub mExclamation(message As String, Optional caption As String = "")
        If caption = "" Then
            caption = captionForMessage
        End If
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    Public Sub mInformation(message As String, Optional caption As String = "")
        If caption = "" Then
            caption = captionForMessage
        End If
        MessageBox.Show(message, caption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Public Function mQuestion(message As String, Optional caption As String = "") As DialogResult
        If caption = "" Then
            caption = captionForMessage
        End If
        ' Returns DialogResult.Yes or DialogResult.No, according to the button the user pressed.
        Return MessageBox.Show(message, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    End Function

    ''' <summary>
    ''' Builds and configures a frmDlg but does not show it; the caller must show the returned form
    ''' and read its result.
    ''' </summary>
    Public Function mQuestionDlg(message As String, Optional caption As String = "", _
                                        Optional msgIcon As MessageIconEnum = MessageIconEnum.Information, Optional ByVal defaultButton As frmDlg.FocusButtonEnum = frmDlg.FocusButtonEnum.OkBtn) As frmDlg
        If caption = "" Then
            caption = captionForMessage
        End If

        Dim dlg As New frmDlg
        dlg.Text = caption
        dlg.Message = message
        dlg.setFocusOnBtn(defaultButton)

        Select Case msgIcon
            Case MessageIconEnum.Information
                dlg.imgMessage.Image = My.Resources.info_blue
            Case MessageIconEnum.Warning
                dlg.imgMessage.Image = My.Resources.notification_warning
            Case MessageIconEnum.message
                dlg.imgMessage.Image = My.Resources.message
            Case MessageIconEnum.notification_error
                dlg.imgMessage.Image = My.Resources.notification_error
            Case MessageIconEnum.notification_done
                dlg.imgMessage.Image = My.Resources.notification_done
            Case MessageIconEnum.document_warning
                dlg.imgMessage.Image = My.Resources.document_warning
            Case MessageIconEnum.document_delete
                dlg.imgMessage.Image = My.Resources.document_delete
            Case MessageIconEnum.library_Delete
                dlg.imgMessage.Image = My.Resources.Library_delete1
            Case MessageIconEnum.Question
                ' Question reuses the message image, and Error and Delete reuse the
                ' notification_error and document_delete images.
                dlg.imgMessage.Image = My.Resources.message
            Case MessageIconEnum.Error
                dlg.imgMessage.Image = My.Resources.notification_error
            Case MessageIconEnum.Delete
                dlg.imgMessage.Image = My.Resources.document_delete
            ' Catches values outside the enum, such as an Int16 cast to MessageIconEnum, and falls
            ' back to the information image.
            Case Else
                dlg.imgMessage.Image = My.Resources.info_blue
        End Select

        Return dlg
    End Function

End Module
End Namespace
