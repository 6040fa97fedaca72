' Reads the saved logins from a local XML file into a grouped list view when the control loads,
' and lets the user add, edit, delete, copy, open and auto-type entries. Load calls
' configureGroups before the language handler and before loadRepository, because both look groups
' up in lstViewEnt.Groups and fail if the groups are missing. Every change made through the add,
' edit or delete paths ends in saveRepository, which writes the list back to the same file. The
' selection-changed handler and the context menu's Opening handler enable or hide actions
' depending on how many items are selected.
Imports System.ComponentModel
Imports System.IO
Imports ind.cte.AppVars
Imports ind.pwd.pwdManagerGlobal
Imports ind.encrypter
Imports ind.encrypter.AppEventsClass

''' <summary>
''' Shows the saved logins grouped by category and keeps them in OneCryptPwd.ocpt as DataTable XML,
''' with each text field encrypted on its own. Every add, edit or delete rewrites the whole file
''' from the items in lstViewEnt and the stored rows that could not be read.
''' </summary>
Public Class UCpwdListView

    ''' <summary>
    ''' Declared WithEvents so that myAppEvents_LanguageChangedEvent is wired to its
    ''' LanguageChangedEvent. Load also calls that handler once directly to set the first texts.
    ''' </summary>
    Friend WithEvents myAppEvents As New AppEventsClass
    ''' <summary>
    ''' A relative name, so File.Exists, ReadXml and WriteXml resolve it against the process's
    ''' current directory, not the executable's folder.
    ''' </summary>
    Private Const OneCryptpwdFile As String = "OneCryptPwd.ocpt"
    ''' <summary>
    ''' Stored rows that loadRepository could not turn into items; saveRepository writes them back
    ''' as they were read.
    ''' </summary>
    Private unreadRows As New List(Of DataRow)

#Region "Init"

    ''' <summary>
    ''' Order matters: configureGroups creates the groups that the language handler indexes by key
    ''' and that loadRepository assigns items to.
    ''' </summary>
    Private Sub UCpwdListView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.configureGroups()
        Me.ConfigureToolStripIcons()
        Me.myAppEvents_LanguageChangedEvent()
        Me.loadRepository()
    End Sub

    ''' <summary>
    ''' Builds the empty, typed table shared by load and save. ReadXml fills it with these column
    ''' types, and saveRepository fills it from the list.
    ''' </summary>
    Private Function configureDataRepository() As DataTable
        Dim tbl As New DataTable
        tbl.TableName = "OneCryptPwds"
        tbl.Columns.Add(New DataColumn("Entry", GetType(String)))
        tbl.Columns.Add(New DataColumn("username", GetType(String)))
        tbl.Columns.Add(New DataColumn("password", GetType(String)))
        tbl.Columns.Add(New DataColumn("url", GetType(String)))
        tbl.Columns.Add(New DataColumn("notes", GetType(String)))
        tbl.Columns.Add(New DataColumn("group", GetType(Integer)))
        tbl.Columns.Add(New DataColumn("AutoTypeSequence", GetType(String)))
        tbl.Columns.Add(New DataColumn("creationDate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("modificationDate", GetType(DateTime)))
        ' Entry is the primary key, so saveRepository can use Rows.Find. Two rows with the same
        ' stored Entry value make Rows.Add throw a ConstraintException.
        tbl.PrimaryKey = {tbl.Columns(0)}
        tbl.AcceptChanges()
        Return tbl
    End Function

    ''' <summary>
    ''' Each group's key is the enum name, which the language handler uses. The order of these calls
    ''' sets each group's position: generic is 0 and other is 6. Items are placed with
    ''' lstViewEnt.Groups(lvi.groupPwd), and the same value becomes ImageIndex, so reordering these
    ''' lines would move items into other groups.
    ''' </summary>
    Private Sub configureGroups()
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.generic.ToString, lang.UCpwdListView.listViewGroup_Generic))
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.Websites.ToString, lang.UCpwdListView.listViewGroup_Website))
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.Email.ToString, lang.UCpwdListView.listViewGroup_email))
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.creditcard.ToString, lang.UCpwdListView.listViewGroup_CreditCard))
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.bank.ToString, lang.UCpwdListView.listViewGroup_Bank))
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.computer.ToString, lang.UCpwdListView.listViewGroup_Computer))
        lstViewEnt.Groups.Add(New ListViewGroup(pwdGroupsEnum.other.ToString, lang.UCpwdListView.listViewGroup_Other))
    End Sub

    ''' <summary>
    ''' The context menu shows the same pictures as the toolbar buttons of the same actions.
    ''' </summary>
    Private Sub ConfigureToolStripIcons()
        Me.btnCopyUserNameMni.Image = Me.btnCopyUserName.Image
        Me.btnCopypwdMni.Image = Me.btnCopypwd.Image
        Me.btnCopyUrlMni.Image = Me.btnCopyURL.Image
        Me.btnOpenURLMni.Image = Me.btnOpenURL.Image
        Me.btnAutoTypeMni.Image = Me.btnAutoType.Image
    End Sub

    ''' <summary>
    ''' Builds the typed table first so that ReadXml parses each column into its declared type. A
    ''' single Crypto built from AppPassword is handed to every PwdEntryObject.
    ''' </summary>
    Private Sub loadRepository()

        Try
            Dim tbl As DataTable = configureDataRepository()
            ' A missing file is not an error. The list starts empty, and the first save creates
            ' the file.
            If Not File.Exists(OneCryptpwdFile) Then Exit Sub
            tbl.ReadXml(OneCryptpwdFile)

            Dim CryptObj As crypt.Crypto = New crypt.Crypto(AppPassword)

            For Each rw As DataRow In tbl.Rows
                ' A row that cannot be turned into an item is skipped without a message, so the
                ' remaining rows still load; it is kept to be written back on save.
                Try
                    Dim pwdEntryObj As New pwd.PwdEntryObject(rw, CryptObj)

                    Dim lvi As New pwd.ListViewItemEx()
                    lvi.configByObject(pwdEntryObj)
                    ' The item's group and its icon come from the same groupPwd value, matching
                    ' the group positions set up in configureGroups.
                    lvi.Group = lstViewEnt.Groups(lvi.groupPwd)
                    lvi.ImageIndex = lvi.groupPwd
                    lstViewEnt.Items.Add(lvi)
                Catch ex As Exception
                    unreadRows.Add(rw)
                End Try
            Next


        Catch ex As Exception
            ' Failures outside the per-row handler, such as unreadable XML, are reported here.
            ' Items already added before the failure stay in the list.
            win.Msg.mError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fresh table from every list item and the unread rows and overwrites the file. Text
    ''' fields are encrypted. The group number and both dates are written as they are.
    ''' </summary>
    Friend Sub saveRepository()
        ' A new table is built on every save instead of editing the loaded one, so removed items
        ' simply have no row.
        Dim tbl As DataTable = configureDataRepository()

        Dim vlst As ListView.ListViewItemCollection = lstViewEnt.Items

        Dim CryptObj As crypt.Crypto = New crypt.Crypto(AppPassword)

        ' The typed loop variable casts each list item to ListViewItemEx, so any plain
        ' ListViewItem in the list makes the save throw.
        For Each lviHier As pwd.ListViewItemEx In vlst
            Dim rw As DataRow = tbl.NewRow()
            ' Each text field is encrypted on its own with the same Crypto object built from
            ' AppPassword.
            rw.Item("Entry") = CryptObj.enCryptData(lviHier.entryName)
            rw.Item("username") = CryptObj.enCryptData(lviHier.UserName)
            rw.Item("password") = CryptObj.enCryptData(lviHier.Password)
            rw.Item("url") = CryptObj.enCryptData(lviHier.Url)
            rw.Item("AutoTypeSequence") = CryptObj.enCryptData(lviHier.AutoTypeSequence)
            rw.Item("notes") = CryptObj.enCryptData(lviHier.Notes)
            ' The group is written as a plain integer, matching the Integer column type declared
            ' in configureDataRepository.
            rw.Item("group") = CInt(lviHier.GroupPwdVal)
            rw.Item("modificationDate") = lviHier.modificationDate
            rw.Item("creationDate") = lviHier.creationDate

            ' saveRepository has no handler of its own. A failure here or in WriteXml goes to the
            ' caller, and addEntry passes it on further.
            tbl.Rows.Add(rw)
        Next
        ' Unread rows go back unchanged, unless an item now takes their stored Entry.
        For Each rw As DataRow In unreadRows
            ' Find compares stored Entry values as written in the table, not decrypted names.
            ' ImportRow copies the unread row with its original values into the new table.
            If tbl.Rows.Find(rw.Item("Entry")) Is Nothing Then tbl.ImportRow(rw)
        Next
        tbl.AcceptChanges()
        ' WriteXml with only a file name writes the data without a schema. On the next load,
        ' configureDataRepository supplies the column types.
        tbl.WriteXml(OneCryptpwdFile)
    End Sub

#End Region

#Region "Keydown & KeyUp"

    ''' <summary>
    ''' The shortcuts go through PerformClick, so they run the same handlers as the toolbar buttons
    ''' and follow the enabled state set on selection change.
    ''' </summary>
    Private Sub lstViewEnt_KeyDown(sender As Object, e As KeyEventArgs) Handles lstViewEnt.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.U
                    Me.btnCopyUserName.PerformClick()
                Case Keys.P
                    Me.btnCopypwd.PerformClick()
                Case Keys.W
                    Me.btnOpenURL.PerformClick()
                Case Keys.R
                    Me.btnCopyURL.PerformClick()
                Case Keys.A
                    Me.btnAutoType.PerformClick()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Delete and Enter are handled on key release. Both removeEntry and editEntry return at once
    ''' when nothing is selected.
    ''' </summary>
    Private Sub lstViewEnt_KeyUp(sender As Object, e As KeyEventArgs) Handles lstViewEnt.KeyUp
        If e.KeyCode = Keys.Delete Then
            removeEntry()
        ElseIf e.KeyCode = Keys.Enter Then
            editEntry()
        End If
    End Sub

#End Region

#Region "Remove entry logic"

    Private Sub btnRemoveEntryMni_Click(sender As Object, e As EventArgs) Handles btnRemoveEntryMni.Click
        Try
            removeEntry()
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The selection count is taken before the dialog. Items are removed from the last selected
    ''' index down to 0, because each Remove shrinks SelectedItems. For example, with 3 selected,
    ''' indexes 2, 1, 0 stay valid, while a forward loop would skip items and run past the end.
    ''' BeginUpdate and EndUpdate keep the list from repainting on each removal, and the file is
    ''' saved once at the end.
    ''' </summary>
    Private Sub removeEntry()
        Try
            Dim selItems As Integer = lstViewEnt.SelectedItems.Count()
            If (selItems = 0) Then Exit Sub

            Dim dlgQuestion As frmDlg = win.Msg.mQuestionDlg(lang.UCPwdControllerLang.DeleteEntryMessage, "", win.Msg.MessageIconEnum.question, frmDlg.FocusButtonEnum.btn2)
            dlgQuestion.OK_Button.Text = lang.UCCryptExplorerLang.EncryptDecryptItem_questionFileNotfound_BtnDelete
            dlgQuestion.Cancel_Button.Text = lang.UCCryptExplorerLang.EncryptDecryptItem_questionFileNotfound_BtnNotDelete
            dlgQuestion.setFocusOnBtn(frmDlg.FocusButtonEnum.btn1)
            ' Only a Yes result goes on. Any other result, including closing the dialog, leaves
            ' both the list and the file unchanged.
            If (dlgQuestion.ShowDialog() <> DialogResult.Yes) Then Exit Sub

            lstViewEnt.BeginUpdate()
            For i As Integer = selItems - 1 To 0 Step -1
                Dim lviHier As pwd.ListViewItemEx = pwd.ListViewItemEx.getLviExtByLvi(lstViewEnt.SelectedItems(i))
                lviHier.Remove()
            Next
            lstViewEnt.EndUpdate()
            saveRepository()

        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

#End Region

#Region "Charm Bar Logic"

    ''' <summary>
    ''' Runs for every item whose selection changes, so the count is read fresh each time.
    ''' Single-item actions are enabled only when exactly one item is selected. Zero or several
    ''' selected items clear the details pane.
    ''' </summary>
    Private Sub lstView_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles lstViewEnt.ItemSelectionChanged
        Dim selItems As Integer = lstViewEnt.SelectedItems.Count()

        If (selItems = 1) Then
            ' The implicit conversion from ListViewItem requires the selected item to be a
            ' ListViewItemEx.
            Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)

            If lviHier.AutoTypeSequence = "" Then btnAutoType.Enabled = False Else btnAutoType.Enabled = True
            Me.btnCopyUserName.Enabled = True
            Me.btnCopypwd.Enabled = True
            Me.btnCopyURL.Enabled = True
            Me.btnOpenURL.Enabled = True
            Me.ShowEntryDetails(lviHier)

        Else
            Me.ShowEntryDetails(Nothing)

            Me.btnCopyUserName.Enabled = False
            Me.btnCopypwd.Enabled = False
            Me.btnOpenURL.Enabled = False
            Me.btnCopyURL.Enabled = False
            btnAutoType.Enabled = False
        End If

    End Sub

#End Region

#Region "Manage Entries"

    Private Sub lstViewEnt_DoubleClick(sender As Object, e As EventArgs) Handles lstViewEnt.DoubleClick
        editEntry()
    End Sub

    ''' <summary>
    ''' Only the first selected item is edited. UCEntryAdd is given that list item object itself,
    ''' and on any result other than Cancel, saveRepository writes whatever the list items hold
    ''' afterwards.
    ''' </summary>
    Private Sub editEntry()
        With Me.lstViewEnt
            With .SelectedItems
                Try
                    If (.Count = 0) Then Exit Sub

                    Const indexItem As Integer = 0
                    Dim EntryEdit As New UCEntryAdd
                    Dim lviHier As pwd.ListViewItemEx = DirectCast(.Item(indexItem), pwd.ListViewItemEx)
                    EntryEdit.entryObj = lviHier
                    Dim form As Form = UCEntryAdd.OpenAsForm(EntryEdit)
                    Dim result As DialogResult = form.ShowDialog()
                    If (result = DialogResult.Cancel) Then Return


                    saveRepository()
                Catch ex As Exception
                    win.Msg.mError(ex, "")
                End Try
            End With
        End With
    End Sub

    ''' <summary>
    ''' Builds an item from an entry object and saves. saveRepository runs even when addListViewItem
    ''' skipped the item as a duplicate, so the file is rewritten with the same content.
    ''' </summary>
    Public Sub addEntry(ByVal pwdEntryObj As ind.pwd.PwdEntryObject)
        ' add entry
        Dim lvi As pwd.ListViewItemEx = New pwd.ListViewItemEx
        lvi.configByObject(pwdEntryObj)

        addListViewItem(lvi)

        saveRepository()
    End Sub

    Public Sub addListViewItem(ByVal lvi As pwd.ListViewItemEx)
        ' ContainsKey matches each item's Name without regard to case. For example, an existing
        ' item named "Mail" blocks a new one named "mail". It finds duplicates only when items
        ' carry their entry name as Name.
        If lstViewEnt.Items.ContainsKey(lvi.entryName) Then Exit Sub

        lvi.Group = lstViewEnt.Groups(lvi.groupPwd)
        lvi.ImageIndex = lvi.groupPwd

        lstViewEnt.Items.Add(lvi)
    End Sub

#End Region

#Region "Right Mouse click Menu"
    ''' <summary>
    ''' The menu is attached only while something is selected. Clearing it on an empty selection
    ''' stops the right-click from showing any menu.
    ''' </summary>
    Private Sub lstViewEnt_MouseUp(sender As Object, e As MouseEventArgs) Handles lstViewEnt.MouseUp
        Dim LviExp As ListView = DirectCast(sender, ListView)
        If (e.Button = Windows.Forms.MouseButtons.Right) Then

            Dim seleItems As Integer = LviExp.SelectedItems.Count()
            With LviExp.SelectedItems
                If (seleItems = 0) Then
                    LviExp.ContextMenuStrip = Nothing
                    Exit Sub
                End If

                LviExp.ContextMenuStrip = Me.ContextMenuStrip1

                If (seleItems = 1) Then
                    LviExp.ContextMenuStrip.Show(LviExp, New Point(e.X, e.Y))
                Else
                    LviExp.ContextMenuStrip.Show(LviExp, New Point(e.X, e.Y))
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs just before the menu appears. With one item selected, every action is shown, and
    ''' AutoType only if a sequence exists. With several selected, the single-item actions are
    ''' hidden, so only the remaining menu entries stay visible.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        Try

            With lstViewEnt.SelectedItems
                Dim seleItems As Integer = .Count()
                If (seleItems = 1) Then
                    Me.btnCopyUserNameMni.Visible = True
                    Me.btnCopypwdMni.Visible = True
                    Me.btnCopyUrlMni.Visible = True
                    Me.btnOpenURLMni.Visible = True
                    Me.btnEditEntryMni.Visible = True

                    Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)
                    If lviHier.AutoTypeSequence = "" Then
                        Me.btnAutoTypeMni.Visible = False
                    Else
                        Me.btnAutoTypeMni.Visible = True
                    End If

                ElseIf (seleItems > 1) Then

                    Me.btnCopyUserNameMni.Visible = False
                    Me.btnCopypwdMni.Visible = False
                    Me.btnCopyUrlMni.Visible = False
                    Me.btnOpenURLMni.Visible = False
                    Me.btnEditEntryMni.Visible = False
                    Me.btnAutoTypeMni.Visible = False
                End If
            End With
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

#End Region

#Region "Button Click"

    ''' <summary>
    ''' The new item is read back from EntryAdd.entryObj after the dialog closes. Only Cancel
    ''' aborts, so any other result adds the item and saves.
    ''' </summary>
    Private Sub btnAddEntry_Click(sender As Object, e As EventArgs) Handles btnAddEntry.Click
        Try
            Dim EntryAdd As New UCEntryAdd
            Dim form As Form = UCEntryAdd.OpenAsForm(EntryAdd)
            Dim result As DialogResult = form.ShowDialog()
            If (result = DialogResult.Cancel) Then Exit Sub
            Dim lviOut As pwd.ListViewItemEx = EntryAdd.entryObj

            ' add item to list
            Me.addListViewItem(lviOut)
            Me.saveRepository()
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles only the display. Each item's group assignment is kept, so grouping comes back as
    ''' before.
    ''' </summary>
    Private Sub btnViewGroups_Click(sender As Object, e As EventArgs) Handles btnViewGroups.Click
        lstViewEnt.ShowGroups = Not lstViewEnt.ShowGroups
    End Sub

    ''' <summary>
    ''' Unlike the copy and open actions, this acts on every selected item, not just the first.
    ''' </summary>
    Private Sub btnShowPwd_Click(sender As Object, e As EventArgs) Handles btnShowPwd.Click
        Try
            Dim selItems As ListView.SelectedListViewItemCollection = lstViewEnt.SelectedItems
            If (selItems.Count > 0) Then
                For Each lvi As ListViewItem In selItems
                    Dim lviHier As pwd.ListViewItemEx = pwd.ListViewItemEx.getLviExtByLvi(lvi)
                    lviHier.changePasswordVisualization()
                Next
            End If
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a KeePassLib PwEntry holding only the sequence, user name and password of the first
    ''' selected item. KeePass's AutoType then types it into the window that was active before this
    ''' one. The keys "UserName" and "Password" are KeePass's standard field names, which the
    ''' {USERNAME} and {PASSWORD} placeholders in a sequence read from.
    ''' </summary>
    Private Sub btnAutoType_Click(sender As Object, e As EventArgs) Handles btnAutoType.Click, btnAutoTypeMni.Click
        Try
            If lstViewEnt.SelectedItems.Count = 0 Then Exit Sub
            Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)

            KeePass.Util.HotKeyManager.Initialize(Me.ParentForm)

            Dim pe As KeePassLib.PwEntry = New KeePassLib.PwEntry
            pe.AutoTypeSequence = lviHier.AutoTypeSequence
            pe.Strings.Set("UserName", New KeePassLib.Security.ProtectedString(lviHier.UserName))
            pe.Strings.Set("Password", New KeePassLib.Security.ProtectedString(lviHier.Password))

            KeePass.Util.AutoType.PerformIntoPreviousWindow(Me.ParentForm, pe, Nothing)
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

    Private Sub btnEditEntryMni_Click(sender As Object, e As EventArgs) Handles btnEditEntryMni.Click
        editEntry()
    End Sub

#End Region

#Region "Language changed"
    ''' <summary>
    ''' Also called once from Load. The group headers are found by the enum-name keys from
    ''' configureGroups, so this must run after that method.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent

        Me.btnAddEntry.ToolTipText = lang.UCpwdMngLang.btnAddEntry_tt
        Me.btnCopyUserName.ToolTipText = lang.UCpwdMngLang.btnCopyUserName_tt
        Me.btnCopypwd.ToolTipText = lang.UCpwdMngLang.btnCopypwd_tt

        Me.btnOpenURL.ToolTipText = lang.UCpwdMngLang.btnOpenWebsite_tt
        Me.btnCopyURL.ToolTipText = lang.UCpwdMngLang.btnCopyURL
        Me.btnAutoType.ToolTipText = lang.UCpwdMngLang.btnAutoTypeMni_TT

        Me.btnViewGroups.ToolTipText = lang.UCpwdMngLang.btnViewGroups_TT

        Me.btnShowPwd.ToolTipText = lang.UCpwdMngLang.btnShowPwd_TT

        ' **************************************************
        ' Context menu
        ' **************************************************

        Me.btnCopyUserNameMni.Text = lang.UCpwdMngLang.btnCopyUserName_tt
        Me.btnCopypwdMni.Text = lang.UCpwdMngLang.btnCopypwd_tt
        Me.btnCopyUrlMni.Text = lang.UCpwdMngLang.btnCopyURL
        Me.btnOpenURLMni.Text = lang.UCpwdMngLang.btnOpenWebsite_tt

        Me.btnAutoTypeMni.Text = lang.UCpwdMngLang.btnAutoType
        Me.btnAutoTypeMni.ToolTipText = lang.UCpwdMngLang.btnAutoTypeMni_TT

        ' Columns
        Me.clnEntry.Text = lang.UCpwdListView.col_entry
        Me.clnUserName.Text = lang.UCpwdListView.col_username
        Me.clnPassword.Text = lang.UCpwdListView.col_password
        Me.clnURL.Text = lang.UCpwdListView.col_url
        Me.clnNotes.Text = lang.UCpwdListView.col_notes
        Me.clnDateModified.Text = lang.UCpwdListView.col_dateModification
        Me.clnDateCreation.Text = lang.UCpwdListView.col_dateCreation
        Me.clnAutotype.Text = lang.UCpwdListView.col_autotype

        ' *******************************************
        ' Groups
        ' *******************************************
        Me.lstViewEnt.Groups(pwdGroupsEnum.generic.ToString).Header = lang.UCpwdListView.listViewGroup_Generic
        Me.lstViewEnt.Groups(pwdGroupsEnum.Websites.ToString).Header = lang.UCpwdListView.listViewGroup_Website
        Me.lstViewEnt.Groups(pwdGroupsEnum.Email.ToString).Header = lang.UCpwdListView.listViewGroup_email
        Me.lstViewEnt.Groups(pwdGroupsEnum.creditcard.ToString).Header = lang.UCpwdListView.listViewGroup_CreditCard
        Me.lstViewEnt.Groups(pwdGroupsEnum.bank.ToString).Header = lang.UCpwdListView.listViewGroup_Bank
        Me.lstViewEnt.Groups(pwdGroupsEnum.computer.ToString).Header = lang.UCpwdListView.listViewGroup_Computer
        Me.lstViewEnt.Groups(pwdGroupsEnum.other.ToString).Header = lang.UCpwdListView.listViewGroup_Other

    End Sub
#End Region

#Region "Copy & Open URL"
    ''' <summary>
    ''' Copies from the first selected item only. An empty value makes Clipboard.SetText throw,
    ''' which ends in the error message below. The other copy handlers behave the same way.
    ''' </summary>
    Private Sub btnCopyUserName_Click(sender As Object, e As EventArgs) Handles btnCopyUserName.Click, btnCopyUserNameMni.Click
        Try
            If lstViewEnt.SelectedItems.Count = 0 Then Exit Sub
            Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)

            My.Computer.Clipboard.SetText(lviHier.UserName)
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try

    End Sub

    Private Sub btnCopypwd_Click(sender As Object, e As EventArgs) Handles btnCopypwd.Click, btnCopypwdMni.Click
        Try
            If lstViewEnt.SelectedItems.Count = 0 Then Exit Sub
            Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)

            My.Computer.Clipboard.SetText(lviHier.Password)
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub


    Private Sub btnCopyURL_Click(sender As Object, e As EventArgs) Handles btnCopyURL.Click, btnCopyUrlMni.Click
        Try
            If lstViewEnt.SelectedItems.Count = 0 Then Exit Sub
            Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)

            My.Computer.Clipboard.SetText(lviHier.Url)
        Catch ex As Exception
            win.Msg.mError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The address is copied to the clipboard before FileDataHelper.openFile opens it with the shell's
    ''' default handler. The Finally block resets the cursor on every path.
    ''' </summary>
    Private Sub btnOpenURL_Click(sender As Object, e As EventArgs) Handles btnOpenURL.Click, btnOpenURLMni.Click
        Try
            If lstViewEnt.SelectedItems.Count = 0 Then Exit Sub
            Dim lviHier As pwd.ListViewItemEx = lstViewEnt.SelectedItems.Item(0)

            My.Computer.Clipboard.SetText(lviHier.Url)
            ' The AppStarting cursor shows that an external program is being started while
            ' openFile runs.
            Cursor = Cursors.AppStarting

            ' ****************
            ' Open Url
            ' ****************
            tools.FileDataHelper.openFile(lviHier.Url)

            ' *****************
            ' Reset cursor
            ' ****************
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            win.Msg.mError(ex, "")
        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Nothing clears the pane and returns early. Otherwise, the item's Name and each non-empty
    ''' field are appended on one line, with bold labels and two spaces between fields. Notes follow
    ''' on their own lines under a bold label.
    ''' </summary>
    Private Sub ShowEntryDetails(ByVal pe As pwd.ListViewItemEx)

        If (pe Is Nothing) Then
            rhEntryView.Text = String.Empty
            Exit Sub
        Else
            ' The Using block disposes the builder after its text has been copied into
            ' rhEntryView.
            Using rtf As RtfBuilder = New RtfBuilder(Me.Font, Me.ForeColor)
                With rtf
                    .Append(lang.UCpwdListView.col_entry & ":", FontStyle.Bold)
                    .Append(pe.Name, FontStyle.Regular)
                    If (pe.UserName <> "") Then
                        .Append("  ")
                        .Append(lang.UCpwdListView.col_username & ":", FontStyle.Bold)
                        .Append(pe.UserName, FontStyle.Regular)
                    End If
                    If (pe.Password <> "") Then
                        .Append("  ")
                        .Append(lang.UCpwdListView.col_password & ":", FontStyle.Bold)
                        .Append(pe.Password, FontStyle.Regular)
                    End If
                    If (pe.Url <> "") Then
                        .Append("  ")
                        .Append(lang.UCpwdListView.col_url & ":", FontStyle.Bold)
                        .Append(pe.Url, FontStyle.Regular)
                    End If
                    If (pe.AutoTypeSequence <> "") Then
                        .Append("  ")
                        .Append(lang.UCpwdListView.col_autotype & ":", FontStyle.Bold)
                        .Append(pe.AutoTypeSequence, FontStyle.Regular)
                    End If
                    If (pe.Notes <> "") Then
                        .AppendLine(1)
                        .Append(lang.UCpwdListView.col_notes & ":", FontStyle.Bold)
                        .AppendLine(1)
                        .Append(pe.Notes, FontStyle.Regular)
                    End If

                End With

                ' Select(0, 0) after setting the text puts the caret at the start, so long notes
                ' are shown from the top.
                Me.rhEntryView.Rtf = rtf.ToString
            End Using
        End If

        ' Scroll back to starting point

        rhEntryView.[Select](0, 0)
    End Sub

End Class
