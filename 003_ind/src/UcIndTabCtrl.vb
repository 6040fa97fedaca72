' Keeps one tab per open library and finds tabs by what they hold. LoadUCLibraryTabPageByLibrary
' first looks for a tab already showing the library id and selects it. Otherwise it builds a
' UCCryptExplorer for the row, wraps it in a new UCLibraryTabpage and adds that tab through
' addTabPageBase. The getter functions all scan tabCol in order, compare each tab's exact runtime
' type, and return the first match or Nothing.
Imports ind.win, ind.util, ind.crypt, ind, LibraryDataSetTableAdapters, ind.enc, ind.encrypter

Partial Public Class UCIndTabCtrl
    Inherits GalnolorTabControl

    Public Sub New()
        Me.InitializeComponent()
    End Sub


    Public Function LoadUCLibraryTabPageByLibrary(LibraryToOpen As LibraryDataSet.T_LibraryRow) As UCLibraryTabpage
        Try

            Dim TabPageExisting As UCLibraryTabpage = Me.getUCTabByKey(LibraryToOpen.id)

            If Not (TabPageExisting Is Nothing) Then
                tabSelect(TabPageExisting)
                Return TabPageExisting
            Else
                ' The wait cursor covers building the explorer, and the Finally restores the
                ' default cursor on every path, including the reuse and error paths.
                Me.Cursor = Cursors.WaitCursor
                Dim ucLib As New UCCryptExplorer
                ucLib.initConfig(LibraryToOpen)
                Return LoadCtrolNew(ucLib)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Carga los elementos de estado para visualizar los elementos de UCCryptExplorer
    ''' </summary>
    ''' <param name="ucLibCtrl"></param>
    ''' <remarks></remarks>
    Private Function LoadCtrolNew(ucLibCtrl As UCCryptExplorer) As UCLibraryTabpage
        Dim ucLibTabPage As New UCLibraryTabpage
        ucLibTabPage.initConfig(ucLibCtrl)

        addTabPageBase(ucLibTabPage, True, "")
        Return ucLibTabPage
    End Function

    ''' <summary>
    ''' Retorna un tabPage de Library si ya está abierto
    ''' </summary>
    ''' <param name="libraryIDKey"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getUCTabByKey(libraryIDKey As Integer) As UCLibraryTabpage

        For n As Integer = 0 To tabCol.Count - 1
            Dim tabInfo As IndTabInfo = tabCol.Item(n)
            ' The type test is exact, so instances of types derived from UCLibraryTabpage are
            ' skipped.
            If tabInfo.tab.GetType Is GetType(UCLibraryTabpage) Then
                Dim TabPageToReturn = DirectCast(tabInfo.tab, UCLibraryTabpage)
                ' The key is compared with the id of the library loaded in the tab's explorer, and
                ' the first match wins.
                If TabPageToReturn.ucLib.LibraryLoaded.libraryID = libraryIDKey Then
                    Return TabPageToReturn
                End If
            End If
        Next

        Return Nothing
    End Function
    Public Function getUCLibraryRecentFilesTab() As UCLibraryTabpage

        For n As Integer = 0 To tabCol.Count - 1
            Dim tabInfo As IndTabInfo = tabCol.Item(n)
            If tabInfo.tab.GetType Is GetType(UCLibraryTabpage) Then
                Dim TabPageToReturn = DirectCast(tabInfo.tab, UCLibraryTabpage)
                ' Same scan as getUCTabByKey, keyed on the global recent-files row id.
                If TabPageToReturn.ucLib.LibraryLoaded.libraryID = OCGlobal.libraryRecentFilesRow.id Then
                    Return TabPageToReturn
                End If
            End If
        Next

        Return Nothing
    End Function
    Public Function getUCLibraryRecentsTab() As UCLibraryRecentsTabPage

        For n As Integer = 0 To tabCol.Count - 1
            Dim tabInfo As IndTabInfo = tabCol.Item(n)
            ' Returns the first tab of exactly this type, or Nothing when none is open.
            If tabInfo.tab.GetType Is GetType(UCLibraryRecentsTabPage) Then
                Return DirectCast(tabInfo.tab, UCLibraryRecentsTabPage)
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Retorna la tabPage del administrador de passwords.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getUCPwdManagerTabPage() As UCPwdManagerTabPage

        For n As Integer = 0 To tabCol.Count - 1
            Dim tabInfo As IndTabInfo = tabCol.Item(n)
            If tabInfo.tab.GetType Is GetType(UCPwdManagerTabPage) Then
                Return DirectCast(tabInfo.tab, UCPwdManagerTabPage)
            End If
        Next

        Return Nothing
    End Function

End Class
