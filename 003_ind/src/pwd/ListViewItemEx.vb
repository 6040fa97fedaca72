Imports ind.pwd.pwdManagerGlobal

Namespace pwd
''' <summary>
''' Elemento de la lista de contraseñas (UCpwdListView.lstViewEnt). Guarda los campos de una
''' entrada y los muestra en las columnas Entry, UserName, Password, URL, Notes, Creation, Modified
''' y Autotype; al cambiar un campo se actualiza su celda, así una entrada editada se ve al momento.
''' </summary>
Public Class ListViewItemEx
    Inherits ListViewItem

    ''' <summary>
    ''' Column order of lstViewEnt (UCpwdListView.Designer.vb); cell 0 is the item's own Text.
    ''' </summary>
    Private Enum cellEnum As Integer
        entry = 0
        userName
        password
        url
        notes
        creationDate
        modificationDate
        autoType
    End Enum

    ''' <summary>
    ''' The password column shows this mask until changePasswordVisualization is called.
    ''' </summary>
    Private Const passwordMask As String = "********"

    Private m_entryName As String = ""
    Private m_userName As String = ""
    Private m_password As String = ""
    Private m_url As String = ""
    Private m_autoTypeSequence As String = ""
    Private m_notes As String = ""
    Private m_creationDate As Date
    Private m_modificationDate As Date
    Private m_passwordVisible As Boolean = False

    ''' <summary>
    ''' Group of the entry. Setting it does not move the item: callers assign Group themselves
    ''' (lstViewEnt.Groups(groupPwd)).
    ''' </summary>
    Public GroupPwdVal As pwdGroupsEnum = pwdGroupsEnum.generic

    Public Sub New()
        MyBase.New()
        ' Una celda por columna: el texto del elemento y siete sub-celdas
        For i As Integer = cellEnum.userName To cellEnum.autoType
            Me.SubItems.Add("")
        Next
    End Sub

#Region "Fields"
    ''' <summary>
    ''' Also the item's Name, the key UCpwdListView.addListViewItem checks with ContainsKey.
    ''' </summary>
    Public Property entryName As String
        Get
            Return m_entryName
        End Get
        Set(value As String)
            m_entryName = If(value, "")
            Me.Name = m_entryName
            Me.Text = m_entryName
        End Set
    End Property

    Public Property UserName As String
        Get
            Return m_userName
        End Get
        Set(value As String)
            m_userName = If(value, "")
            setCell(cellEnum.userName, m_userName)
        End Set
    End Property

    Public Property Password As String
        Get
            Return m_password
        End Get
        Set(value As String)
            m_password = If(value, "")
            showPassword()
        End Set
    End Property

    Public Property Url As String
        Get
            Return m_url
        End Get
        Set(value As String)
            m_url = If(value, "")
            setCell(cellEnum.url, m_url)
        End Set
    End Property

    Public Property AutoTypeSequence As String
        Get
            Return m_autoTypeSequence
        End Get
        Set(value As String)
            m_autoTypeSequence = If(value, "")
            setCell(cellEnum.autoType, m_autoTypeSequence)
        End Set
    End Property

    Public Property Notes As String
        Get
            Return m_notes
        End Get
        Set(value As String)
            m_notes = If(value, "")
            setCell(cellEnum.notes, m_notes)
        End Set
    End Property

    Public Property creationDate As Date
        Get
            Return m_creationDate
        End Get
        Set(value As Date)
            m_creationDate = value
            setCell(cellEnum.creationDate, dateText(value))
        End Set
    End Property

    Public Property modificationDate As Date
        Get
            Return m_modificationDate
        End Get
        Set(value As Date)
            m_modificationDate = value
            setCell(cellEnum.modificationDate, dateText(value))
        End Set
    End Property

    ''' <summary>
    ''' Index of the group in lstViewEnt.Groups and of its picture in ImageList16: both follow
    ''' the order of pwdGroupsEnum.
    ''' </summary>
    Public ReadOnly Property groupPwd As Integer
        Get
            Return CInt(GroupPwdVal)
        End Get
    End Property
#End Region

#Region "Config"
    ''' <summary>
    ''' Copia todos los campos de la entrada (fichero o formulario) a este elemento.
    ''' </summary>
    Public Sub configByObject(ByVal pwdEntryObj As PwdEntryObject)
        entryName = pwdEntryObj.entry
        UserName = pwdEntryObj.username
        Password = pwdEntryObj.password
        Url = pwdEntryObj.url
        AutoTypeSequence = pwdEntryObj.AutoTypeSequence
        Notes = pwdEntryObj.notes
        creationDate = pwdEntryObj.creationDate
        modificationDate = pwdEntryObj.modificationDate
        GroupPwdVal = pwdEntryObj.groupListView
    End Sub

    ''' <summary>
    ''' Nueva entrada vacía con solo el nombre; ambas fechas son la hora actual.
    ''' </summary>
    Public Sub configLViEmpty(ByVal name As String)
        entryName = name
        UserName = ""
        Password = ""
        Url = ""
        AutoTypeSequence = ""
        Notes = ""
        creationDate = DateTime.Now
        modificationDate = DateTime.Now
        GroupPwdVal = pwdGroupsEnum.generic
    End Sub

    ''' <summary>
    ''' Alterna la columna de contraseña entre la máscara y el texto en claro.
    ''' </summary>
    Public Sub changePasswordVisualization()
        m_passwordVisible = Not m_passwordVisible
        showPassword()
    End Sub

    ''' <summary>
    ''' The items of lstViewEnt are all ListViewItemEx; a plain ListViewItem throws
    ''' InvalidCastException.
    ''' </summary>
    Public Shared Function getLviExtByLvi(ByVal lvi As ListViewItem) As ListViewItemEx
        Return DirectCast(lvi, ListViewItemEx)
    End Function
#End Region

    Private Sub showPassword()
        If m_password = "" Then
            setCell(cellEnum.password, "")
        ElseIf m_passwordVisible Then
            setCell(cellEnum.password, m_password)
        Else
            setCell(cellEnum.password, passwordMask)
        End If
    End Sub

    Private Sub setCell(ByVal cell As cellEnum, ByVal value As String)
        Me.SubItems(cell).Text = value
    End Sub

    ''' <summary>
    ''' An unset date (Date.MinValue) shows as an empty cell.
    ''' </summary>
    Private Shared Function dateText(ByVal value As Date) As String
        If value = Date.MinValue Then Return ""
        Return value.ToString("g")
    End Function

End Class
End Namespace
