''' <summary>
''' Tab page whose clickable tab button sits in a GalnolorTabControl strip. initConfigBase stores
''' the title, links the button back to this page and sizes the button. tabCtrolContainer must be
''' set before any click, because both button handlers call into it. A button click selects this
''' page through the container and then raises tabSelectedEvent. A close click raises
''' tabPageCloseEvent, where listeners may cancel through the ByRef flag; otherwise the page is
''' removed from the container, then either disposed together with its button or, for hideOnClose,
''' only hidden.
''' </summary>
Public Class GalnolorTabPage
    Public title As String = ""
    Public tabType As tabTypeEnum = tabTypeEnum.normal
    Public WithEvents btnTab As New GalnolorTabButton1()

    Public tabCtrolContainer As GalnolorTabControl   'Marca elpadre de esta pestaña
    Public tbi As GalnolorTabControl.IndTabInfo 'Información sobre el tab
    Private m_isSelected As Boolean = False   'Estado de selección del tab
    Public comments As String
    Public Enum tabTypeEnum As Byte
        normal = 0   'Puede cerrarse en tiempo de ejecucuión
        fixed = 1    'No puede cerrarse en tiempo de ejecucuión
        hideOnClose = 2    'Al pulsar el botón de cerrar solo se oculta.
    End Enum

#Region "PROPIEDADES GETTER Y SETTER"
    Public Property IsSelected() As Boolean
        Get
            Return Me.m_isSelected
        End Get
        Set(ByVal value As Boolean)
            Me.m_isSelected = value

            ' Pushes the same state to the button so its look follows the page's selection.
            Me.btnTab.IsSelected = value

        End Set
    End Property
#End Region
#Region "EVENTS AND HANDLERS"
    Public Event tabPageCloseEvent(ByVal tab As GalnolorTabPage, ByRef cancel As Boolean)
    Public Event tabSelectedEvent(ByVal tab As GalnolorTabPage)

#End Region
#Region "PUBLIC METHODS"
    Public Sub initConfigBase(ByVal title As String)

        Me.title = title
        ' Gives the button a reference back to this page, set before the button is configured.
        btnTab.tab = Me

        configTabButton()

    End Sub

    Public Sub configTabButton()
        btnTab.Text = title
        btnTab.Width = 200
        btnTab.Height = 26
        btnTab.Margin = New Padding(0)

    End Sub

    Private Sub btnTab_CloseEvent() Handles btnTab.ButtonCloseClickEvent

        Dim cancel As Boolean = False
        ' Handlers may set cancel to True through the ByRef argument to keep the tab open.
        RaiseEvent tabPageCloseEvent(Me, cancel)

        If cancel = False Then
            ' Removal from the container happens first for every tab type, including hideOnClose.
            Me.tabCtrolContainer.TabPageRemoveBase(Me)

            ' Both normal and fixed tabs reach this branch and are disposed.
            If Me.tabType <> tabTypeEnum.hideOnClose Then
                Me.btnTab.Visible = False
                Me.btnTab.Dispose()
                Me.Dispose()
            ElseIf Me.tabType = tabTypeEnum.hideOnClose Then
                Me.Hide()
            End If
        End If

    End Sub

    Private Sub btnTab_tabSelectedEvent(ByVal tab As GalnolorTabPage) Handles btnTab.buttonClickEvent
        Me.tabCtrolContainer.tabSelect(Me)

        RaiseEvent tabSelectedEvent(tab)
    End Sub
#End Region


End Class
