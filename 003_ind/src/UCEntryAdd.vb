' A user control that edits one password entry: it either builds a new ListViewItemEx or writes
' back into an existing one, and OpenAsForm can wrap it in a dialog. Assigning entryObj switches
' the control to edit mode and copies the entry into the fields. Load then fills the group list,
' applies the language texts and copies the entry again. On OK the fields are written into the
' entry and the host form's DialogResult is set. A side panel lists auto-type keys as RTF links,
' and clicking one inserts its braced code at the caret of the auto-type box, unless the caret
' sits inside an existing code.
Imports ind.pwd.pwdManagerGlobal
Imports ind.lang
Imports ind.win
Imports ind.Str

Imports OneCryptCore.Core.Sec.PwdCheck
Imports System.Text.RegularExpressions

Public Class UCEntryAdd
    ''' <summary>
    ''' Public, so a caller may set it. It starts as newMode, the enum's zero value, and within this
    ''' class only the entryObj setter changes it, to editMode.
    ''' </summary>
    Public editMode As editModeEnum

    ''' <summary>
    ''' The entry being edited. In new mode it stays Nothing until OK creates one, and callers reach
    ''' it through entryObj.
    ''' </summary>
    Private entryLviEx As ind.pwd.ListViewItemEx

    ''' <summary>
    ''' Shared counter used only by test, so the sample values keep rising across every instance of
    ''' the control.
    ''' </summary>
    Public Shared testX As Integer = 20

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf UCEntryAdd_Load
    End Sub

    ''' <summary>
    ''' Item type bound to cboGroup: ID holds the pwdGroupsEnum value as an Integer and Name holds
    ''' the translated group label.
    ''' </summary>
    Private Class CboGroupClass
        Private mID As Integer
        Private mName As String
        Public Sub New(ByVal id As Integer, ByVal name As String)
            mID = id
            mName = name
        End Sub
        Public Property ID() As Integer
            Get
                Return mID
            End Get
            Set(ByVal value As Integer)
                mID = value
            End Set
        End Property
        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property
    End Class
    Public Enum editModeEnum As Byte
        newMode
        editMode
        readOnlyMode
    End Enum
    Public Property entryObj() As ind.pwd.ListViewItemEx
        Get
            Return entryLviEx
        End Get
        Set(ByVal value As ind.pwd.ListViewItemEx)
            ' The mode is switched before the copy so the fields are filled for editing. Assigning
            ' Nothing still switches the mode but copies nothing.
            editMode = editModeEnum.editMode
            entryLviEx = value
            SetEntryToControl()
        End Set
    End Property
    Public Sub SetEntryToControl()
        If entryObj Is Nothing Then
            Exit Sub
        End If

        txtEntryName.TextBoxText = entryObj.entryName
        txtEntryUserName.TextBoxText = entryObj.UserName
        txtEntryPwd.TextBoxText = entryObj.Password
        txtEntryURL.TextBoxText = entryObj.Url
        txtEntryAutoType.TextBoxText = entryObj.AutoTypeSequence
        rhNotes.Text = entryObj.Notes
        ' The group is converted to Integer to match the type of the ID values the combo compares
        ' against. CByte throws OverflowException for a group value outside 0 to 255.
        cboGroup.SelectedValue = CInt(CByte(entryObj.GroupPwdVal))
        ' This is done here because SelectionChangeCommitted, which otherwise updates this label,
        ' fires only on a user's choice and not when SelectedValue is set in code.
        setUrlBoxLabel(entryObj.GroupPwdVal)
    End Sub
    ''' <summary>
    ''' configGroups selects the Website group, so an entry given before Load is shown again
    ''' afterwards; its group label wins over the one the language texts set.
    ''' </summary>
    Private Sub UCEntryAdd_Load(sender As Object, e As EventArgs)
        Try
            configGroups()
            myAppEvents_LanguageChangedEvent()
            SetEntryToControl()
            ' El medidor sigue la caja de contraseña, oculta como indica chkShowPwd sin marcar
            PasswordStrengthControl1.txtPwdAtachVar = txtEntryPwd
            txtEntryPwd.TextBox1.PasswordChar = "*"c
        Catch ex As Exception
            mError(ex)
        End Try
    End Sub
    Private Sub configGroups()
        Dim li As New List(Of CboGroupClass)
        ' The list order is the dropdown order. Each ID is a pwdGroupsEnum value, which
        ' getSelectedGroup hands back to btnOk and to the selection handler.
        li.Add(New CboGroupClass(pwdGroupsEnum.generic, lang.UCpwdListView.listViewGroup_Generic))
        Dim websiteGroup As CboGroupClass = New CboGroupClass(pwdGroupsEnum.Websites, lang.UCpwdListView.listViewGroup_Website)
        li.Add(websiteGroup)
        li.Add(New CboGroupClass(pwdGroupsEnum.Email, lang.UCpwdListView.listViewGroup_email))
        li.Add(New CboGroupClass(pwdGroupsEnum.computer, lang.UCpwdListView.listViewGroup_Computer))
        li.Add(New CboGroupClass(pwdGroupsEnum.bank, lang.UCpwdListView.listViewGroup_Bank))
        li.Add(New CboGroupClass(pwdGroupsEnum.creditcard, lang.UCpwdListView.listViewGroup_CreditCard))
        li.Add(New CboGroupClass(pwdGroupsEnum.other, lang.UCpwdListView.listViewGroup_Other))
        cboGroup.DataSource = li
        ' These names bind to the ID and Name properties of CboGroupClass.
        cboGroup.ValueMember = "id"
        cboGroup.DisplayMember = "name"
        ' Selecting by reference makes Website the default group for a new entry;
        ' SetEntryToControl overrides it for an existing one.
        cboGroup.SelectedItem = websiteGroup
    End Sub
    Private Function getSelectedGroup() As CboGroupClass
        ' With no item selected this returns Nothing, and the callers' ID read then raises an
        ' exception, which btnOk's handler reports.
        Return CType(cboGroup.SelectedItem, CboGroupClass)
    End Function
    ''' <summary>
    ''' ByRef lets a caller pass Nothing and get back the control created here. The form takes the
    ''' control's width and its height plus 30 pixels, and the Cancel and OK buttons become the
    ''' form's Esc and Enter keys.
    ''' </summary>
    Public Shared Function OpenAsForm(ByRef entryAddCtrl As UCEntryAdd) As Form
        If entryAddCtrl Is Nothing Then
            entryAddCtrl = New UCEntryAdd
            entryAddCtrl.Visible = True
        End If

        Dim frmHost As New Form
        frmHost.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        frmHost.Icon = My.Resources.lock_server
        frmHost.Text = formAddEntryText
        frmHost.Width = entryAddCtrl.Width
        frmHost.Height = entryAddCtrl.Height + 30
        frmHost.MaximizeBox = False
        frmHost.MinimizeBox = False
        frmHost.StartPosition = FormStartPosition.CenterParent
        frmHost.CancelButton = entryAddCtrl.btnCancel
        frmHost.AcceptButton = entryAddCtrl.btnOk
        frmHost.Controls.Add(entryAddCtrl)
        entryAddCtrl.Visible = True
        Return frmHost
    End Function
    ''' <summary>
    ''' Fills the main fields with numbered sample text; since testX starts at 20 and is raised
    ''' first, the first call gives entry21, user21 and so on.
    ''' </summary>
    Public Sub test()
        testX += 1
        txtEntryName.TextBoxText = "entry" & testX
        txtEntryUserName.TextBoxText = "user" & testX
        txtEntryPwd.TextBoxText = "pwd" & testX
        txtEntryURL.TextBoxText = "url" & testX
        rhNotes.Text = "notes" & testX
    End Sub
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            ' Only the entry name is required. When it is empty the dialog stays open and focus
            ' returns to that box.
            If txtEntryName.TextBoxText = "" Then
                mError(formAddEntryText)
                txtEntryName.Focus()
                Exit Sub
            End If

            If editMode = editModeEnum.newMode Then 'nueva entrada
                ' A new item is created only in new mode; in edit mode the item given through
                ' entryObj is updated in place.
                entryLviEx = New ind.pwd.ListViewItemEx
                entryObj.configLViEmpty(txtEntryName.TextBoxText.Trim)

                ' The creation date is stamped only here, while modificationDate below is
                ' refreshed on every save.
                entryObj.creationDate = DateTime.Now
            End If

            entryObj.entryName = txtEntryName.TextBoxText.Trim
            entryObj.UserName = txtEntryUserName.TextBoxText.Trim
            ' The password and the notes are kept as typed.
            entryObj.Password = txtEntryPwd.TextBoxText
            entryObj.Url = txtEntryURL.TextBoxText.Trim()
            entryObj.AutoTypeSequence = txtEntryAutoType.TextBoxText.Trim()
            entryObj.modificationDate = DateTime.Now
            entryObj.Notes = rhNotes.Text
            ' The group comes from the combo item's ID, converted back to pwdGroupsEnum.
            entryObj.GroupPwdVal = CType(getSelectedGroup().ID, pwdGroupsEnum)

            ' For an existing item, reassigning Group to the ListView group looked up by groupPwd
            ' moves it under the group just chosen.
            If editMode = editModeEnum.editMode Then
                ''simulando movimiento
                entryObj.Group = entryObj.ListView.Groups(entryObj.groupPwd)
            End If
            ' The item's icon is picked by the same groupPwd value as its group.
            entryObj.ImageIndex = entryObj.groupPwd
            ' Setting DialogResult on a modally shown host closes it with OK. If any step above
            ' throws, this line is not reached and the dialog stays open.
            Me.ParentForm.DialogResult = DialogResult.OK
        Catch ex As Exception
            mError(ex)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Called from Load. readOnlyMode matches neither branch, so in that mode the titles keep
    ''' whatever text they already had.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent()
        If editMode = editModeEnum.newMode Then
            lbl_Title.Text = UCAddEntry_Title_ForNew
            lblTitlesub.Text = UCAddEntry_TitleSub_ForNew
        ElseIf editMode = editModeEnum.editMode Then
            lbl_Title.Text = UCAddEntry_Title_ForEdit
            lblTitlesub.Text = UCAddEntry_TitleSub_ForEdit
        End If

        txtEntryName.labelBox = UCpwdMngLang.txtEntryName
        lblEntryGroup.Text = UCpwdMngLang.lblEntryGroup
        txtEntryUserName.labelBox = UCpwdMngLang.txtEntryUserName
        txtEntryPwd.labelBox = UCpwdMngLang.txtEntryPwd
        txtEntryURL.labelBox = UCpwdMngLang.txtEntryURL
        lblNotes.Text = UCpwdMngLang.lblNotes
        chkShowPwd.Text = UCpwdMngLang.chkShowPwd

        btnOk.Text = UCAddEntry_btn_ok
        btnCancel.Text = UCAddEntry_btn_cancel
        ToolTip1.SetToolTip(imgCleanAutotypeField, imgCleanAutotypeField_TT)
        ToolTip1.SetToolTip(imgKeyboard, imgKeyboard_TT)
        ToolTip1.SetToolTip(txtEntryAutoType.TextBoxObject, txtEntryAutoType_tt)
        lblPnlAutotypeTitle.Text = UCpwdMngLang.lblPnlAutotypeTitle
        lblPnlAutotypeTitleSub.Text = UCpwdMngLang.lblPnlAutotypeTitleSub
    End Sub


    Private Sub chkShowPwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowPwd.CheckedChanged
        If chkShowPwd.Checked = True Then
            ' ChrW(0) as PasswordChar turns masking off, so the password shows as plain text;
            ' unchecking restores the asterisk that Load set.
            txtEntryPwd.TextBox1.PasswordChar = ChrW(0)
        Else
            txtEntryPwd.TextBox1.PasswordChar = "*"c
        End If
    End Sub
    Private Sub cboGroup_Enter(sender As Object, e As EventArgs) Handles cboGroup.Enter
        ' pnlCboGroup is shown only while the group combo has focus.
        pnlCboGroup.Visible = True
    End Sub

    Private Sub cboGroup_Leave(sender As Object, e As EventArgs) Handles cboGroup.Leave
        pnlCboGroup.Visible = False
    End Sub

    Private Sub cboGroup_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboGroup.SelectionChangeCommitted
        ' Only a user's pick raises this event, which keeps the URL box label in step with the
        ' chosen group.
        setUrlBoxLabel(CType(getSelectedGroup().ID, pwdGroupsEnum))

    End Sub

    Private Sub setUrlBoxLabel(ByVal id As pwdGroupsEnum)
        ' Generic and other share one label, and Websites reuses the normal URL label. Any value
        ' not listed here leaves the label as it was.
        Select Case id
            Case pwdGroupsEnum.Email
                txtEntryURL.lbl.Text = txtEntryURLAsEmail

            Case pwdGroupsEnum.Websites
                txtEntryURL.lbl.Text = UCpwdMngLang.txtEntryURL

            Case pwdGroupsEnum.computer
                txtEntryURL.lbl.Text = txtEntryURLAsComputer

            Case pwdGroupsEnum.bank
                txtEntryURL.lbl.Text = txtEntryURLAsBank
            Case pwdGroupsEnum.creditcard
                txtEntryURL.lbl.Text = txtEntryURLAsCreditCard
            Case pwdGroupsEnum.generic, pwdGroupsEnum.other
                txtEntryURL.lbl.Text = txtEntryURLAsGeneric
        End Select
    End Sub


    Private Sub imgClean_Click(sender As Object, e As EventArgs) Handles imgCleanAutotypeField.Click
        ' Clears the whole auto-type sequence, not just the selected part.
        txtEntryAutoType.TextBoxText = ""
    End Sub

    Private Sub imgKeyboard_Click(sender As Object, e As EventArgs) Handles imgKeyboard.Click
        ' Each click toggles the help panel; its contents are built the first time it becomes
        ' visible.
        pnlAutotype.Visible = Not pnlAutotype.Visible
        If pnlAutotype.Visible Then
            SetSpecialKeysToRichTextBox()
        End If

    End Sub

    ''' <summary>
    ''' Set once the RTF key list is built, so later openings of the panel reuse it.
    ''' </summary>
    Dim specialKeysSet As Boolean = False
    ''' <summary>
    ''' Marker placed in the key arrays to start a new block of keys. It holds no braces, so
    ''' LinkifyRtf never turns it into a link.
    ''' </summary>
    Private Const VkcBreak As String = "<break />"
    Private Sub SetSpecialKeysToRichTextBox()
        If specialKeysSet Then
            Exit Sub
        End If
        ' Every brace-delimited code written here in blue becomes a clickable link once LinkifyRtf
        ' runs, and so does any brace pair inside the translated messages.
        Using rb As New RtfBuilder(Me.Font, Me.ForeColor)
            With rb
                .Append(UCpwdMngLang.autotypeMesage_instrucctions, FontStyle.Bold)
                .AppendLine(1)
                .AppendLine(UCpwdMngLang.autotypeMesage1)
                .AppendLine(UCpwdMngLang.autotypeMesage2)
                .AppendLine(1)
                .Append(UCpwdMngLang.autotypeMesage_Standardfields, FontStyle.Bold)
                .AppendLine(1)
                rb.Append("{username} ", Color.Blue)
                rb.Append("{password} ", Color.Blue)
                .AppendLine(1)
                .AppendLine(UCpwdMngLang.autotypeMesage_Specialkeys_common, FontStyle.Bold)
                .AppendLine()
                Dim vSpecialKeyCodes() As String = {"TAB", "ENTER", "SPACE", VkcBreak, "BACKSPACE", "BREAK", "CAPSLOCK", "ESC"}
                SetKeysToRichTextBox(rb, vSpecialKeyCodes)

                .AppendLine(1)
                .AppendLine(UCpwdMngLang.autotypeMesage_Specialkeys, FontStyle.Bold)
                .AppendLine()
                vSpecialKeyCodes = {"UP", "DOWN", "LEFT", "RIGHT", _
                    "HOME", "END", "PGUP", "PGDN", "INSERT", "DELETE", "SPACE", VkcBreak, "BACKSPACE", "BREAK", _
                    "CAPSLOCK", "ESC", "WIN", "LWIN", "RWIN", "APPS", "HELP", "NUMLOCK", "PRTSC", "SCROLLLOCK", VkcBreak, _
                    "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12", "F13", "F14", "F15", "F16", VkcBreak, _
                    "ADD", "SUBTRACT", "MULTIPLY", "DIVIDE", _
                    "NUMPAD0", "NUMPAD1", "NUMPAD2", "NUMPAD3", "NUMPAD4", "NUMPAD5", "NUMPAD6", "NUMPAD7", "NUMPAD8", "NUMPAD9"}
                SetKeysToRichTextBox(rb, vSpecialKeyCodes)
            End With

            ' Linking works on the control's plain text after the RTF is loaded, so it must follow
            ' this assignment.
            rhSequence.Rtf = rb.ToString()
            LinkifyRtf(rhSequence)
        End Using

        specialKeysSet = True
    End Sub
    Private Sub SetKeysToRichTextBox(ByVal rb As RtfBuilder, ByVal vSpecialKeyCodes As String())
        ' Build RTF string for the special keys
        Dim bFirstKey As Boolean = True
        ' Worked example: TAB, ENTER, the break marker, ESC gives {TAB} {ENTER}, then two line
        ' ends, then {ESC}. A space goes only between keys of the same block.
        For Each strKey As String In vSpecialKeyCodes
            If strKey = VkcBreak Then
                rb.AppendLine()
                rb.AppendLine()
                bFirstKey = True
                Continue For
            End If

            If Not bFirstKey Then rb.Append(" ")
            rb.Append("{" & strKey & "}", Color.Blue)
            bFirstKey = False
        Next
    End Sub

    Private Sub LinkifyRtf(ByVal rtb As RichTextBox)
        ' Microsoft suggests to call OriginalText/RtfSetSelectionLink only
        ' for the link text, but testing shows that most hyperlinks won't
        ' be clickable when Select doesn't cover all link text. Therefore
        ' we make sure the link text is totally selected.
        Dim strText As String = rtb.Text
        ' Positions come from rtb.Text, the plain text, so they match the offsets Select expects
        ' rather than offsets into the RTF.
        Dim nPos As Integer = strText.IndexOf("{"c)
        While nPos >= 0
            Dim nEndPos As Integer = strText.IndexOf("}"c, nPos)
            ' IndexOf gives -1 when no closing brace follows, and any brace it finds lies past
            ' nPos, so at least 1. Example: in {TAB} {ESC} the spans starting at 0 and 6 are
            ' selected and linked, 5 characters each.
            If nEndPos >= 1 Then
                rtb.[Select](nPos, nEndPos - nPos + 1)
                RtfBuilder.RtfSetSelectionLink(rtb)
            End If
            nPos = strText.IndexOf("{"c, nPos + 1)
        End While
        ' Clears the last selection so no link text is left highlighted.
        rtb.Select(0, 0)
    End Sub


    Private Sub rhSequence_LinkClicked(sender As Object, e As System.Windows.Forms.LinkClickedEventArgs) Handles rhSequence.LinkClicked
        Try


            ' The clicked link text, such as {TAB}, is inserted into the inner TextBox at its
            ' caret.
            Dim txtBox As TextBox = Me.txtEntryAutoType.TextBox1
            Dim insPos As Integer = txtBox.SelectionStart
            Dim selLen As Integer = txtBox.SelectionLength

            Dim cbText As String = txtBox.Text

            Dim vInsertText As String = e.LinkText

            ' Any selection is cut from the working copy first, so the key replaces it. The box
            ' itself changes only if the insert is allowed.
            If (selLen > 0) Then
                cbText = cbText.Remove(insPos, selLen)
            End If

            Dim s As String = cbText
            Dim pos As Integer = insPos


            Dim lookLeft As Boolean
            lookLeft = False

            Dim lbrace As Integer = s.IndexOf("{"c, pos) 'busca l izquierda
            Dim rbrace As Integer = s.IndexOf("}"c, pos)

            ' IndexOf returns -1 when the brace is absent, so both values are -1 only when no
            ' brace follows the cursor. Worked example with "{TAB}{ENTER}": with the cursor at 2,
            ' lbrace is 5 and rbrace is 4, so the insert is refused. With the cursor at 5, lbrace
            ' is 5 and rbrace is 11, so the insert is allowed. With the cursor at 8, inside the last
            ' key, lbrace is -1 and rbrace is 11, so the insert is refused too.
            If (rbrace < lbrace) OrElse (lbrace = -1 AndAlso rbrace <> -1) Then
                lookLeft = False
            ElseIf (rbrace > lbrace) Then
                lookLeft = True
            ElseIf (rbrace = lbrace) Then
                lookLeft = True
            End If

            Dim canInsert As Boolean = False
            If lookLeft Then
                canInsert = True
            End If

            If (canInsert) Then
                ' The caret is then placed right after the inserted code; for example, inserting
                ' {TAB} at 0 leaves it at 5.
                txtBox.Text = cbText.Insert(insPos, vInsertText)

                txtBox.[Select](insPos + vInsertText.Length, 0)
                txtBox.Focus()
            Else
                ' When the insert is refused, the box keeps its text and its selection unchanged.
                mError("Debe insertar la opcion deseada entre otras opciones.")
            End If


        Catch ex As Exception
            mError(ex)
        End Try
    End Sub


End Class
