Imports ind
Imports ind.cte
Imports ind.pwd
Imports ind.pwd.pwdManagerGlobal

' Password manager: UCpwdListView with its entry dialog (UCEntryAdd) and the store OneCryptPwd.ocpt
' in the current directory. Modal boxes (entry dialog, frmDlg, MessageBox: a Form under Mono) are
' answered by ModalAnswer inside their own modal loop.
Public Class PwdManagerTests
    Implements IDisposable

    ''' <summary>
    ''' A relative name, resolved against the current directory. The constructor and Dispose delete
    ''' it so each test begins and ends without a store; File.Delete does not throw when the file is
    ''' absent.
    ''' </summary>
    Private Const Store As String = "OneCryptPwd.ocpt"
    Private Const Pwd As String = "pwd-Test-1"

    Public Sub New()
        File.Delete(Store)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(Store)
    End Sub

    <Fact>
    Public Sub AddEntry_GoesToItsGroupAndIsSaved()
        Dim lv = ShowList(Pwd)
        ' The dialog is filled and saved from inside its own modal loop, so PerformClick returns
        ' once it has closed.
        Using answer As New ModalAnswer(Sub(dlg) FillAndSave(dlg, "mail", "ana", Nothing, pwdGroupsEnum.Email))
            lv.btnAddEntry.PerformClick()
        End Using
        ' Items are looked up by the entry name, which serves as the item's key.
        Dim lvi = lv.lstViewEnt.Items("mail")
        Assert.Equal(pwdGroupsEnum.Email.ToString, lvi.Group.Name)
        Assert.Equal("ana", lvi.SubItems(1).Text)
        Assert.True(File.Exists(Store))
        lv.ParentForm.Dispose()
    End Sub

    <Fact>
    Public Sub AddEntry_EmptyNameIsRefused()
        Dim boxShown As Boolean, dialogStayed As Boolean
        Dim lv = ShowList(Pwd)
        ' The callback can come back for a form it has already filled; Add then returns False and
        ' that dialog is left alone.
        Dim answered As New HashSet(Of Form)
        Using answer As New ModalAnswer(Sub(f)
                                            If f.Controls.OfType(Of UCEntryAdd)().Any() Then
                                                If Not answered.Add(f) Then Return
                                                FillAndSave(f, "", "ana", Nothing, pwdGroupsEnum.generic)
                                                ' A DialogResult still None after Save means the
                                                ' dialog refused to close.
                                                dialogStayed = f.DialogResult = DialogResult.None
                                            Else
                                                boxShown = True
                                            End If
                                            f.Close()
                                        End Sub)
            lv.btnAddEntry.PerformClick()
        End Using
        Assert.Equal(0, lv.lstViewEnt.Items.Count)
        lv.ParentForm.Dispose()
        Assert.True(boxShown)
        Assert.True(dialogStayed)
        ' A refused entry writes no store file.
        Assert.False(File.Exists(Store))
    End Sub

    <Fact>
    Public Sub EditEntry_ChangesFieldsAndGroup()
        Dim lv = ShowList(Pwd)
        ' addEntry puts entries in directly, without the dialog.
        lv.addEntry(Entry("web", "u1", "p1", pwdGroupsEnum.Websites))
        lv.lstViewEnt.Items("web").Selected = True
        Using answer As New ModalAnswer(Sub(dlg) FillAndSave(dlg, "web", "u2", "p2", pwdGroupsEnum.bank))
            lv.btnEditEntryMni.PerformClick()
        End Using
        ' getLviExtByLvi gives the extended item that carries UserName and Password.
        Dim lvi = ListViewItemEx.getLviExtByLvi(lv.lstViewEnt.Items("web"))
        Assert.Equal("u2", lvi.UserName)
        Assert.Equal("p2", lvi.Password)
        Assert.Equal(pwdGroupsEnum.bank.ToString, lvi.Group.Name)
        lv.ParentForm.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteEntry_AfterYes()
        Dim lv = ShowList(Pwd)
        lv.addEntry(Entry("a", "u", "p", pwdGroupsEnum.other))
        lv.addEntry(Entry("b", "u", "p", pwdGroupsEnum.other))
        lv.lstViewEnt.Items("a").Selected = True
        ' The only modal box expected is the frmDlg confirmation, and OK answers it Yes.
        Using answer As New ModalAnswer(Sub(dlg) DirectCast(dlg, ind.encrypter.frmDlg).OK_Button.PerformClick())
            lv.btnRemoveEntryMni.PerformClick()
        End Using
        lv.ParentForm.Dispose()
        ' Reloading from the store proves the deletion was saved and not only removed from the
        ' list.
        Dim reloaded = ShowList(Pwd)
        Assert.False(reloaded.lstViewEnt.Items.ContainsKey("a"))
        Assert.True(reloaded.lstViewEnt.Items.ContainsKey("b"))
        reloaded.ParentForm.Dispose()
    End Sub

    <Fact>
    Public Sub Store_IsEncryptedAndLoadsBackOnlyWithThePassword()
        Dim lv = ShowList(Pwd)
        lv.addEntry(Entry("bank1", "user-x", "pw-x", pwdGroupsEnum.bank))
        lv.ParentForm.Dispose()
        Dim xml = File.ReadAllText(Store)
        Assert.DoesNotContain("user-x", xml)
        ' Encrypting the same text with the same password must give the string found in the file,
        ' so this check relies on repeated encryption of one value giving one result.
        Assert.Contains(New ind.crypt.Crypto(Pwd).enCryptData("user-x"), xml)

        Dim reloaded = ShowList(Pwd)
        Dim lvi = ListViewItemEx.getLviExtByLvi(reloaded.lstViewEnt.Items("bank1"))
        Assert.Equal("pw-x", lvi.Password)
        Assert.Equal(pwdGroupsEnum.bank.ToString, lvi.Group.Name)
        reloaded.ParentForm.Dispose()

        ' Rows that do not decrypt are skipped
        Dim wrong = ShowList("another-pwd")
        Assert.Equal(0, wrong.lstViewEnt.Items.Count)
        wrong.ParentForm.Dispose()
    End Sub

    ' Open URL: the address goes to the clipboard and to the desktop opener (xdg-open stand-in on PATH).
    <Fact>
    Public Sub OpenUrl_CopiesItAndHandsItToTheDesktop()
        ' A unique name under the temp folder keeps one run from reading another run's log.
        Dim log = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".log")
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Dim lv = ShowList(Pwd)
        Dim web = Entry("web", "u", "p", pwdGroupsEnum.Websites)
        web.url = "http://mail.example/"
        lv.addEntry(web)
        lv.lstViewEnt.Items("web").Selected = True
        lv.btnOpenURLMni.PerformClick()
        ' The clipboard is checked at once, while the opener process may still be starting.
        Assert.Equal("http://mail.example/", Clipboard.GetText())
        lv.ParentForm.Dispose()
        Environment.SetEnvironmentVariable("STUB_LOG", Nothing)
        Dim waited = 0
        ' Polls up to 50 times at 100 ms, about 5 seconds, for the log to appear.
        While Not File.Exists(log) AndAlso waited < 50
            Threading.Thread.Sleep(100) : waited += 1
        End While
        Assert.Contains("http://mail.example/", File.ReadAllText(log))
    End Sub

    ' Auto-type (KeePass stand-in): {USERNAME}{TAB}{PASSWORD}{ENTER} typed into the window opened
    ' before the manager's.
    <Fact>
    Public Sub AutoType_TypesUserTabPasswordIntoPreviousWindow()
        ' Top = 30 places the second box below the first. Focus on tUser makes the user name land
        ' there, and the TAB of the sequence moves to tPwd.
        Dim target As New Form, tUser As New TextBox, tPwd As New TextBox With {.Top = 30}
        target.Controls.AddRange({tUser, tPwd})
        target.Show()
        target.ActiveControl = tUser
        Dim lv = ShowList(Pwd)
        ' The password holds +, { and }, characters the key sequence syntax treats specially, so
        ' the assertion checks that they arrive literally.
        lv.addEntry(Entry("site", "ana", "p+1{x}", pwdGroupsEnum.Websites))
        lv.lstViewEnt.Items("site").Selected = True
        lv.btnAutoTypeMni.PerformClick()
        ' The keys are typed by the message loop (Mono ends it through its main form's queue)
        Dim ctx As New ApplicationContext(target), t As New Timer With {.Interval = 1000}
        AddHandler t.Tick, Sub() ctx.ExitThread()
        t.Start()
        ' Runs the message loop on the target form for about one second, until the timer ends it,
        ' so the queued keys are typed.
        Application.Run(ctx)
        t.Dispose()
        Assert.Equal("ana", tUser.Text)
        Assert.Equal("p+1{x}", tPwd.Text)
        lv.ParentForm.Dispose()
        target.Dispose()
    End Sub

    ' A stored row that cannot be read (its group number is out of range) stays in the store when
    ' the list is saved again.
    <Fact>
    Public Sub UnreadableRow_IsKeptWhenTheListIsSaved()
        Dim lv = ShowList(Pwd)
        lv.addEntry(Entry("a", "u", "p", pwdGroupsEnum.bank))
        lv.addEntry(Entry("b", "u", "p", pwdGroupsEnum.other))
        lv.ParentForm.Dispose()
        ' Swaps a group number in the stored XML for one outside the enum. The next assertion
        ' expects b to be the row that no longer loads.
        File.WriteAllText(Store, File.ReadAllText(Store).Replace("<group>6</group>", "<group>9</group>"))
        lv = ShowList(Pwd)
        Assert.False(lv.lstViewEnt.Items.ContainsKey("b"))
        ' Adding c saves the whole list again, and b's encrypted name must still be in the file
        ' afterwards.
        lv.addEntry(Entry("c", "u", "p", pwdGroupsEnum.other))
        lv.ParentForm.Dispose()
        Assert.Contains(New ind.crypt.Crypto(Pwd).enCryptData("b"), File.ReadAllText(Store))
    End Sub

    ' A key link of the special-keys help, clicked (X pointer, xdotool) while the caret is inside the
    ' last key of the sequence, is refused with a box and leaves the sequence as it was.
    <Fact>
    Public Sub AutoTypeKeyLink_IsRefusedInsideTheLastKey()
        Dim ea As UCEntryAdd = Nothing
        Using dlg = UCEntryAdd.OpenAsForm(ea), answer As New ModalAnswer()
            dlg.StartPosition = FormStartPosition.Manual
            dlg.Show()
            ea.txtEntryAutoType.TextBoxText = "{TAB}{ENTER}"
            ' In "{TAB}{ENTER}" the key {ENTER} spans indexes 5 to 11, so a caret at 8 sits inside
            ' the last key.
            ea.txtEntryAutoType.TextBox1.Select(8, 0)
            ClickAt(ea.imgKeyboard, New Drawing.Point(8, 8))
            ' The click on the keyboard image must show the special-keys panel before its links
            ' can be clicked.
            Assert.True(WaitFor(Function() ea.pnlAutotype.Visible, 5))
            ' The +2 puts the click inside the {SPACE} link text rather than on its first
            ' character.
            ClickAt(ea.rhSequence, ea.rhSequence.GetPositionFromCharIndex(ea.rhSequence.Text.IndexOf("{SPACE}") + 2))
            ' Waits for either outcome, a box or a changed sequence, so the test does not hang;
            ' the assertions then tell which one happened.
            WaitFor(Function() answer.Seen.Count > 0 OrElse ea.txtEntryAutoType.TextBoxText <> "{TAB}{ENTER}", 5)
            Assert.Equal("{TAB}{ENTER}", ea.txtEntryAutoType.TextBoxText)
            Assert.Single(answer.Seen)
        End Using
    End Sub

#Region "Helpers"
    Private Shared Sub ClickAt(c As Control, p As Drawing.Point)
        ' Lets layout settle so PointToScreen gives the control's final screen position.
        Application.DoEvents()
        Dim s = c.PointToScreen(p)
        ' Moves the real pointer to screen coordinates and clicks, and waits until the click is
        ' done.
        Using xdotool = Diagnostics.Process.Start("xdotool", String.Format("mousemove {0} {1} click 1", s.X, s.Y))
            xdotool.WaitForExit()
        End Using
    End Sub

    Private Shared Function Entry(name As String, user As String, password As String, grp As pwdGroupsEnum) As PwdEntryObject
        Return New PwdEntryObject With {.entry = name, .username = user, .password = password, .groupListView = grp,
                                        .creationDate = Date.Now, .modificationDate = Date.Now}
    End Function

    Private Shared Function ShowList(password As String) As UCpwdListView
        ' Set before the list is created; the tests show that a different password loads no
        ' entries.
        AppVars.AppPassword = password
        Dim host As New Form
        Dim lv As New UCpwdListView With {.Dock = DockStyle.Fill}
        host.Controls.Add(lv)
        host.Show()
        Return lv
    End Function

    ' Fills the entry dialog and clicks Save; Nothing leaves a field as it is.
    Private Shared Sub FillAndSave(dlg As Form, name As String, user As String, password As String, grp As pwdGroupsEnum)
        Dim ea = dlg.Controls.OfType(Of UCEntryAdd)().First()
        ea.txtEntryName.TextBoxText = name
        ea.txtEntryUserName.TextBoxText = user
        If password IsNot Nothing Then ea.txtEntryPwd.TextBoxText = password
        ' The group combo's values are integers, so the enum is converted before it is assigned.
        ea.cboGroup.SelectedValue = CInt(grp)
        ea.btnOk.PerformClick()
    End Sub
#End Region

End Class
