Imports System.Windows.Forms

Imports ind.crypt
Imports System.Collections
Imports ind.tools.[error]


''' <summary>
''' Dialog listing failed files, one row per error in the order of errList.errorList, with captions
''' taken from the current language.
''' </summary>
Public Class frmErrorVisor
    Public errList As ErrorVisorHelper

    Public Enum lvFieldErrEnum
        err_number_forlist = 0
        err_type = 1
        name = 2
        path = 3
        type = 4
        error_message = 5

    End Enum


    ''' <summary>
    ''' Builds and fills the form but does not show it; the caller must call Show or ShowDialog on
    ''' the returned form.
    ''' </summary>
    Public Shared Function ShowVisor(ByVal errList As ErrorVisorHelper) As frmErrorVisor


        Dim frm As New frmErrorVisor
        frm.errList = errList
        frm.addErrors()
        Return frm
    End Function

    ''' <summary>
    ''' KeyPreview is set on the form, so Escape closes it even while the list has focus.
    ''' </summary>
    Private Sub frmErrorVisor_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmErrorVisor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Captions are applied at load because the designer text is fixed and in Spanish.
        myAppEvents_LanguageChangedEvent()

    End Sub

    ''' <summary>
    ''' Does nothing when errList is Nothing. Each element must convert to ErrorHelper. Numbering
    ''' starts at 1 on every call.
    ''' </summary>
    Public Sub addErrors()

        Dim i As Integer
        Dim arrayAux As New ArrayList

        If errList Is Nothing Then
            Return
        End If

        i = 1
        For Each ehaux As Object In errList.errorList
            Dim eh As ErrorHelper
            eh = ehaux
            ' This writes the row number back onto the ErrorHelper object itself.
            eh.errNumber = i
            arrayAux.Add(addItem(eh))
            i = i + 1
        Next

        If arrayAux.Count > 0 Then
            Dim arrItem(0 To arrayAux.Count - 1) As ListViewItem
            arrayAux.CopyTo(arrItem)

            ' The list sorts ascending by item text, so rows follow string order: with 12 errors
            ' the first rows are "1", "10", "11", "12", "2".
            lvTreeExp.Items.AddRange(arrItem)
            lvTreeExp.Focus()
            ' Selecting the first row fills the detail panel right away, without a click.
            lvTreeExp.Items(0).Selected = True
            setErrorOnView()
        End If
    End Sub


    Public Function addItem(ByVal cFile As ErrorHelper) As ListViewItem
        Dim newItem As New ListViewItem
        Dim i = 1

        With cFile

            newItem.Text = .errNumber

            If .error_exception IsNot Nothing Then
                newItem.ToolTipText = .error_exception.Message
            End If

            ' A new item already holds one subitem, its own Text. Six more are added here, giving
            ' indexes 0 to 6, so every lvFieldErrEnum index (0 to 5) exists before the assignments
            ' below.
            Do
                newItem.SubItems.Add("")
                i = i + 1
            Loop While i <= 6


            With cFile

                ' Subitem 0 is the item Text, so this rewrites the value set above.
                newItem.SubItems(lvFieldErrEnum.err_number_forlist).Text = .errNumber
                newItem.SubItems(lvFieldErrEnum.err_type).Text = getErrorTypeForIU(.errType)
                ' Without a file object, the name, path and type cells stay empty.
                If .fileObj IsNot Nothing Then
                    newItem.SubItems(lvFieldErrEnum.name).Text = .fileObj.FileName
                    newItem.SubItems(lvFieldErrEnum.path).Text = .fileObj.FullPath
                    newItem.SubItems(lvFieldErrEnum.type).Text = .fileObj.extension
                End If
                ' The exception message takes precedence over error_msg.
                If .error_exception IsNot Nothing Then
                    newItem.SubItems(lvFieldErrEnum.error_message).Text = .error_exception.Message
                Else

                    newItem.SubItems(lvFieldErrEnum.error_message).Text = .error_msg
                End If

            End With


        End With
        Return newItem
    End Function

    ''' <summary>
    ''' Only clicks refresh the panel; MultiSelect is off, so at most one row is selected.
    ''' </summary>
    Private Sub lvTreeExp_Click(sender As Object, e As EventArgs) Handles lvTreeExp.Click
        setErrorOnView()
    End Sub

    ''' <summary>
    ''' With nothing selected, the first row is shown. On an empty list Items(0) throws, the error
    ''' goes to Msg.mError and the panel stays hidden.
    ''' </summary>
    Private Sub setErrorOnView()
        Try
            Dim lvic As ListView.SelectedListViewItemCollection
            lvic = lvTreeExp.SelectedItems
            If lvic.Count = 0 Then
                lblFilename.Text = lvTreeExp.Items(0).SubItems(lvFieldErrEnum.name).Text
                txtErrorMessage.Text = lvTreeExp.Items(0).SubItems(lvFieldErrEnum.error_message).Text
            Else
                lblFilename.Text = getValueByField(lvic(0), lvFieldErrEnum.name)
                txtErrorMessage.Text = getValueByField(lvic(0), lvFieldErrEnum.error_message)

            End If

            pnlErrorMessage.Visible = True

        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Throws when lvi is Nothing. The field value is used directly as the subitem index.
    ''' </summary>
    Public Function getValueByField(ByVal lvi As ListViewItem, ByVal field As lvFieldErrEnum) As String

        If lvi Is Nothing Then
            Throw New Exception("You send a listviewitem nothing")
        End If
        Return lvi.SubItems(field).Text


    End Function

    ''' <summary>
    ''' Enum values without a case are shown as "---".
    ''' </summary>
    Private Function getErrorTypeForIU(ByVal errType As ErrorHelper.errorTypeEnum) As String
        Select Case errType
            Case ErrorHelper.errorTypeEnum.FileInUseException
                Return ind.lang.frmErrorVisorLang.ErrorHelper_errorTypeEnum_FileInUseException
            Case ErrorHelper.errorTypeEnum.FileNotDecryptedException
                Return ind.lang.frmErrorVisorLang.ErrorHelper_errorTypeEnum_FileNotDecryptedException
            Case ErrorHelper.errorTypeEnum.FileNotFoundException
                Return ind.lang.frmErrorVisorLang.ErrorHelper_errorTypeEnum_FileNotFoundException

            Case ErrorHelper.errorTypeEnum.Other
                Return ind.lang.frmErrorVisorLang.ErrorHelper_errorTypeEnum_Other
            Case ErrorHelper.errorTypeEnum.OperationCancelledByUser
                Return ind.lang.frmErrorVisorLang.ErrorHelper_errorTypeEnum_OperationCancelledByUser
            Case ErrorHelper.errorTypeEnum.Unknown
                Return ind.lang.frmErrorVisorLang.ErrorHelper_errorTypeEnum_Unknown


            Case Else
                Return "---"
        End Select
    End Function

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent


        Me.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_Text
        lbl_Title.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_lbl_Title
        lblTit_filename.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_lblTit_filename
        lblInfoClickToGetMessage.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_lblInfoClickToGetMessage

        chName.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_chName
        chPath.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_chPath
        chType.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_chType
        chErrNumber.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_chErrNumber
        chErrorMessage.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_chErrorMessage
        chErrType.Text = ind.lang.frmErrorVisorLang.frmErrorVisor_chErrtype

    End Sub

End Class
