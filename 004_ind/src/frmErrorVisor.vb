' Lists the errors held by an ErrorVisorHelper in a list view, one row per error, and shows the
' chosen row's file name and message in a detail panel. ShowVisor builds the form, stores the
' helper and calls addErrors. addErrors numbers each ErrorHelper, turns it into a row through
' addItem, selects the first row and fills the panel through setErrorOnView. Clicking the list
' refreshes the panel, and Escape closes the form. Captions and error-type labels come from
' frmErrorVisorLang and are set again on load and on every language change.
Imports ind.tools.[error]
Imports ind.lang

Public Class frmErrorVisor
    Inherits FrmAppEvents

    Public errList As ErrorVisorHelper

    ''' <summary>
    ''' Values double as subitem indexes. err_number_forlist is 0, which is the item's own Text, and
    ''' error_message is 5.
    ''' </summary>
    Public Enum lvFieldErrEnum
        err_number_forlist
        err_type
        name
        path
        type
        error_message
    End Enum

    ''' <summary>
    ''' The rows are filled before the form is returned. The caller still has to show it.
    ''' </summary>
    Public Shared Function ShowVisor(ByVal errList As ErrorVisorHelper) As frmErrorVisor
        Dim f As New frmErrorVisor
        f.errList = errList
        f.addErrors()
        Return f
    End Function

    Private Sub frmErrorVisor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmErrorVisor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myAppEvents_LanguageChangedEvent()
    End Sub

    Public Sub addErrors()
        Dim items As New ArrayList
        ' With no helper the list stays empty and the detail panel is left untouched.
        If errList Is Nothing Then Exit Sub

        Dim i As Integer = 1
        For Each o As Object In Me.errList.errorList
            Dim ch As ErrorHelper = CType(o, ErrorHelper)
            ' Writes the running number back into the shared ErrorHelper, so the third error in
            ' the list becomes "3" whatever it held before.
            ch.errNumber = CStr(i)
            items.Add(addItem(ch))
            i += 1
        Next
        ' Selecting Items(0) is only done when at least one row exists, so an empty error list
        ' never reaches that index.
        If items.Count > 0 Then
            Dim lvi(items.Count - 1) As System.Windows.Forms.ListViewItem
            items.CopyTo(lvi)
            Me.lvTreeExp.Items.AddRange(lvi)
            Me.lvTreeExp.Focus()
            Me.lvTreeExp.Items.Item(0).Selected = True
            Me.setErrorOnView()
        End If
    End Sub

    Public Function addItem(ByVal eh As ind.tools.[error].ErrorHelper) As ListViewItem
        Dim liNew As New ListViewItem
        liNew.Text = eh.errNumber
        If eh.error_exception IsNot Nothing Then
            liNew.ToolTipText = eh.error_exception.Message
        End If

        ' A new ListViewItem already has one subitem for its Text. Six more make seven, which
        ' covers indexes 0 to 5, and index 0 is then set to the same number as Text.
        For i As Integer = 1 To 6
            liNew.SubItems.Add("")
        Next

        liNew.SubItems.Item(lvFieldErrEnum.err_number_forlist).Text = eh.errNumber
        liNew.SubItems.Item(lvFieldErrEnum.err_type).Text = getErrorTypeForIU(eh.errType)

        ' Without a file object, the name, path and type columns stay empty strings.
        If eh.fileObj IsNot Nothing Then
            liNew.SubItems.Item(lvFieldErrEnum.name).Text = eh.fileObj.FileName
            liNew.SubItems.Item(lvFieldErrEnum.path).Text = eh.fileObj.FullPath
            liNew.SubItems.Item(lvFieldErrEnum.type).Text = eh.fileObj.extension
        End If

        ' An exception's message takes precedence over error_msg.
        If eh.error_exception IsNot Nothing Then
            liNew.SubItems.Item(lvFieldErrEnum.error_message).Text = eh.error_exception.Message
        Else
            liNew.SubItems.Item(lvFieldErrEnum.error_message).Text = eh.error_msg
        End If

        Return liNew

    End Function

    Private Sub lvTreeExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTreeExp.Click
        Me.setErrorOnView()
    End Sub
    Private Sub setErrorOnView()
        Try
            Dim lvslic As ListView.SelectedListViewItemCollection = Me.lvTreeExp.SelectedItems
            ' When nothing is selected, the first row is shown. On an empty list Items(0) throws,
            ' and the Catch reports it through Msg.mError instead of crashing the click handler.
            If lvslic.Count = 0 Then
                Me.lblFilename.Text = Me.lvTreeExp.Items.Item(0).SubItems(lvFieldErrEnum.name).Text
                Me.txtErrorMessage.Text = Me.lvTreeExp.Items.Item(0).SubItems(lvFieldErrEnum.error_message).Text
            Else
                Me.lblFilename.Text = getValueByField(lvslic(0), lvFieldErrEnum.name)
                Me.txtErrorMessage.Text = getValueByField(lvslic(0), lvFieldErrEnum.error_message)
            End If
            Me.pnlErrorMessage.Visible = True
        Catch ex As Exception
            ind.win.Msg.mError(ex, "")
        End Try
    End Sub
    Public Function getValueByField(ByVal lvi As ListViewItem, ByVal field As lvFieldErrEnum) As String
        ' Guards against a missing item before its subitems are indexed.
        If lvi Is Nothing Then Throw New Exception("You send a listviewitem nothing")
        Return lvi.SubItems(field).Text
    End Function
    Private Function getErrorTypeForIU(ByVal errType As ErrorHelper.errorTypeEnum) As String
        Select Case errType
            Case ErrorHelper.errorTypeEnum.FileInUseException
                Return frmErrorVisorLang.ErrorHelper_errorTypeEnum_FileInUseException
            Case ErrorHelper.errorTypeEnum.FileNotDecryptedException
                Return frmErrorVisorLang.ErrorHelper_errorTypeEnum_FileNotDecryptedException
            Case ErrorHelper.errorTypeEnum.FileNotFoundException
                Return frmErrorVisorLang.ErrorHelper_errorTypeEnum_FileNotFoundException
            Case ErrorHelper.errorTypeEnum.Other
                Return frmErrorVisorLang.ErrorHelper_errorTypeEnum_Other
            Case ErrorHelper.errorTypeEnum.OperationCancelledByUser
                Return frmErrorVisorLang.ErrorHelper_errorTypeEnum_OperationCancelledByUser
            Case ErrorHelper.errorTypeEnum.Unknown
                Return frmErrorVisorLang.ErrorHelper_errorTypeEnum_Unknown
            ' Enum values without a translated label are shown as "---".
            Case Else
                Return "---"
        End Select
    End Function
    ''' <summary>
    ''' Also called from Load, so the captions are translated before the form first appears, not
    ''' only after a later language change.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent 'código estándard
        Me.Text = frmErrorVisorLang.frmErrorVisor_Text
        Me.lbl_Title.Text = frmErrorVisorLang.frmErrorVisor_lbl_Title
        Me.lblTit_filename.Text = frmErrorVisorLang.frmErrorVisor_lblTit_filename
        Me.lblInfoClickToGetMessage.Text = frmErrorVisorLang.frmErrorVisor_lblInfoClickToGetMessage
        Me.chName.Text = frmErrorVisorLang.frmErrorVisor_chName
        Me.chPath.Text = frmErrorVisorLang.frmErrorVisor_chPath
        Me.chType.Text = frmErrorVisorLang.frmErrorVisor_chType
        Me.chErrNumber.Text = frmErrorVisorLang.frmErrorVisor_chErrNumber
        Me.chErrorMessage.Text = frmErrorVisorLang.frmErrorVisor_chErrorMessage
        Me.chErrType.Text = frmErrorVisorLang.frmErrorVisor_chErrtype
    End Sub
End Class
