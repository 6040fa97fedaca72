''' <summary>
''' Hosts tab pages. Each added page is wrapped in an IndTabInfo record kept in tabCol, its button
''' is given to the pnlFlowButtons strip, and one page at a time is placed in pnlTab as the selected
''' tab. Records are told apart by keyIndex, a counter that rises by one for each accepted add, so
''' keys start at 0 and are not reused after removal. Handlers of tabBeforeAddEvent can block an add
''' through its ByRef flag. tabAddedEvent, tabSelectedEvent and tabRemovedEvent fire after tabCol
''' has changed.
''' </summary>
Public Class GalnolorTabControl
    'Tab class
    Public Class IndTabInfo
        Public keyIndex As Integer
        Public keyUnique As String
        Public WithEvents tab As GalnolorTabPage
    End Class
    ''' <summary>
    ''' Holds IndTabInfo records in the order the tabs were added; removal picks the record at index
    ''' 0 as the next selection.
    ''' </summary>
    Public tabCol As New ArrayList
    Public SelectedTab As GalnolorTabPage
    ''' <summary>
    ''' Last key given out. It starts at -1 so the first tab gets key 0.
    ''' </summary>
    Public keyIndex As Integer = -1

    Public tabPageBackColorSelected As Color = Color.IndianRed
    Public tabPageBackColorUnSelected As Color = Color.Gainsboro
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub


    Public Event tabBeforeAddEvent(ByVal sender As GalnolorTabControl, ByVal tabSelected As GalnolorTabPage, ByRef canAdd As Boolean)
    Public Event tabAddedEvent(ByVal sender As GalnolorTabControl, ByVal tabSelected As GalnolorTabPage)

    Public Event tabSelectedEvent(ByVal sender As GalnolorTabControl, ByVal tabSelected As GalnolorTabPage)
    Public Event tabRemovedEvent(ByVal sender As GalnolorTabControl, ByVal tabSelected As GalnolorTabPage)
    Public ReadOnly Property tabCount As Integer
        Get
            Return tabCol.Count

        End Get
    End Property

    Private Sub GalnolorTabControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Links the button strip to this control, so the strip's WithEvents field receives this
        ' control's events.
        pnlFlowButtons.tabControl = Me
    End Sub

    Public Function addTabPageBase(ByVal tabToHost As GalnolorTabPage, Optional ByVal IsTabSelected As Boolean = True, Optional ByVal keyUnique As String = "") As IndTabInfo

        Try
            Me.Cursor = Cursors.WaitCursor
            If tabToHost Is Nothing Then Return Nothing
            pnlTab.SuspendLayout()
            Dim canAdd As Boolean = True
            ' canAdd is passed ByRef, so any handler can set it to False and stop the add before
            ' anything is changed.
            RaiseEvent tabBeforeAddEvent(Me, tabToHost, canAdd)
            If canAdd = False Then
                Return Nothing
            End If
            tabToHost.tabCtrolContainer = Me
            ' The key is raised only after the add is accepted, so a blocked add uses up no key.
            keyIndex += 1
            'tab w/context
            Dim tb As New IndTabInfo With {.keyIndex = keyIndex, .keyUnique = keyUnique, .tab = tabToHost}
            ' The page keeps its own record, which TabPageRemoveBase reads to find it in tabCol by
            ' keyIndex.
            tabToHost.tbi = tb 'tab host with tab info( tab context)
            tabCol.Add(tb)
            pnlFlowButtons.buttonAdd(tabToHost.btnTab)
            ' With IsTabSelected False the page is listed and its button shown, but pnlTab keeps
            ' the current page.
            If IsTabSelected Then
                tabSelect(tabToHost)
            End If
            RaiseEvent tabAddedEvent(Me, tabToHost)
            Return tb
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on every exit, including the early returns for a blocked add, so the wait
            ' cursor is reset.
            pnlTab.ResumeLayout()
            Me.Cursor = Cursors.Default
        End Try
    End Function


    Public Sub tabSelect(ByVal tab As GalnolorTabPage)
        If SelectedTab IsNot Nothing Then
            SelectedTab.IsSelected = False
        End If
        tab.IsSelected = True
        tabSetToPanel(tab)
        SelectedTab = tab
        RaiseEvent tabSelectedEvent(Me, tab)
    End Sub
    Private Sub tabSetToPanel(ByVal tab As GalnolorTabPage)
        Try
            Me.pnlTab.SuspendLayout()
            ' Clearing first means pnlTab hosts only the selected page.
            pnlTab.Controls.Clear()
            tab.Parent = Me.pnlTab
            tab.Dock = DockStyle.Fill
            tab.Visible = True
            ' For a page that is already hosted, buttonAdd returns at once because the button
            ' already has a parent.
            pnlFlowButtons.buttonAdd(tab.btnTab)
            pnlTab.ResumeLayout()
        Catch ex As Exception
            Throw ex
        Finally
            pnlTab.ResumeLayout()
        End Try
    End Sub
    Public Sub TabPageRemoveBase(ByVal tab As GalnolorTabPage)
        If tab Is Nothing Then
            Exit Sub
        End If

        ' Tabs are matched by key rather than by reference, so the page's tbi must have been set
        ' by addTabPageBase.
        Dim keySelected As Integer = tab.tbi.keyIndex
        Dim removeIsSelectedTab As Boolean = False
        If SelectedTab IsNot Nothing Then
            If SelectedTab.tbi.keyIndex = keySelected Then
                removeIsSelectedTab = True

            End If
        End If
        For index = 0 To tabCol.Count - 1
            Dim tb As IndTabInfo = CType(tabCol(index), IndTabInfo)
            If tb.keyIndex = keySelected Then
                tabCol.RemoveAt(index)
                ' Handlers see tabCol without the tab while its button is still in the strip.
                RaiseEvent tabRemovedEvent(Me, tab)
                pnlFlowButtons.buttonRemove(tab.btnTab)
                tab.Visible = False
                ' Leaving the loop right after RemoveAt stops it from reading past the now shorter
                ' list.
                Exit For

            End If
        Next
        ' The first remaining tab becomes selected; with none left the panel stays empty and no
        ' tab is selected.
        If removeIsSelectedTab Then
            ' Runs only when the removed tab was the selected one; removing any other tab leaves
            ' the shown page in place.
            pnlTab.Controls.Clear()
            'selectNext
            If tabCol.Count > 0 Then
                Dim tb As IndTabInfo = CType(tabCol(0), IndTabInfo)
                tabSelect(tb.tab)
            Else
                SelectedTab = Nothing
            End If

        End If
    End Sub
End Class
