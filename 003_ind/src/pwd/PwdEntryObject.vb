' Holds one password entry and builds it from one of three sources: a list view item, a plain data
' row, or a data row whose text columns are decrypted through a Crypto object. Both row
' constructors look up columns by the names in TableFields, so those names must match the table
' schema. Dates and the group are read as-is in both row constructors; only the text columns
' differ in handling.
Option Explicit On

Imports ind.crypt
Imports ind.string


Namespace pwd
Public Class PwdEntryObject
    Public id As Integer
    Public entry As String
    ''' <summary>
    ''' Stays generic only when the parameterless constructor is used; every other constructor
    ''' overwrites it.
    ''' </summary>
    Public groupListView As pwdManagerGlobal.pwdGroupsEnum = pwdManagerGlobal.pwdGroupsEnum.generic
    Public username As String
    Public password As String
    Public url As String
    Public notes As String
    Public creationDate As Date
    Public modificationDate As Date
    ''' <summary>
    ''' The other constructors replace this default with the source's value.
    ''' </summary>
    Public AutoTypeSequence As String = "{USERNAME}{TAB}{PASSWORD}{ENTER}"

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Copies every field except id, which keeps its default of 0.
    ''' </summary>
    Public Sub new(ByVal lvi As ListViewItemEx)
        entry = lvi.entryName
        username = lvi.UserName
        password = lvi.Password
        url = lvi.Url
        AutoTypeSequence = lvi.AutoTypeSequence
        notes = lvi.Notes
        modificationDate = lvi.modificationDate
        creationDate = lvi.creationDate
        groupListView = lvi.GroupPwdVal
    End Sub

    Public Sub new(ByVal EntryDataRow As DataRow)
        entry = StringAvoidNull(EntryDataRow(TableFields.entryName))
        username = StringAvoidNull(EntryDataRow(TableFields.username))
        password = StringAvoidNull(EntryDataRow(TableFields.password))
        url = StringAvoidNull(EntryDataRow(TableFields.url))
        AutoTypeSequence = StringAvoidNull(EntryDataRow(TableFields.AutoTypeSequence))
        notes = StringAvoidNull(EntryDataRow(TableFields.notes))
        ' CDate throws if the column holds DBNull or text that cannot convert to a date.
        modificationDate = CDate(EntryDataRow(TableFields.modificationDate))
        creationDate = CDate(EntryDataRow(TableFields.creationDate))
        ' The raw column value is assigned to the enum by implicit conversion, which works because
        ' Option Strict is not turned on.
        groupListView = EntryDataRow.Item(TableFields.group)
    End Sub
    ''' <summary>
    ''' Same as the plain-row constructor, but each text column goes through DecryptData after
    ''' StringAvoidNull.
    ''' </summary>
    Public Sub new(ByVal EntryDataRow As DataRow, ByVal crypter As Crypto)
        entry = crypter.DecryptData(StringAvoidNull(EntryDataRow(TableFields.entryName)))
        username = crypter.DecryptData(StringAvoidNull(EntryDataRow(TableFields.username)))
        password = crypter.DecryptData(StringAvoidNull(EntryDataRow(TableFields.password)))
        url = crypter.DecryptData(StringAvoidNull(EntryDataRow(TableFields.url)))
        AutoTypeSequence = crypter.DecryptData(StringAvoidNull(EntryDataRow(TableFields.AutoTypeSequence)))
        notes = crypter.DecryptData(StringAvoidNull(EntryDataRow(TableFields.notes)))
        modificationDate = CDate(EntryDataRow(TableFields.modificationDate))
        creationDate = CDate(EntryDataRow(TableFields.creationDate))
        groupListView = EntryDataRow.Item(TableFields.group)
    End Sub


    ''' <summary>
    ''' Column names shared by both DataRow constructors.
    ''' </summary>
    Public Class TableFields
        Public Const entryName As String = "Entry"
        Public Const username As String = "username"
        Public Const password As String = "password"
        Public Const url As String = "url"
        Public Const notes As String = "notes"
        Public Const group As String = "group"
        Public Const creationDate As String = "creationDate"
        Public Const modificationDate As String = "modificationDate"
        Public Const AutoTypeSequence As String = "AutoTypeSequence"
    End Class

End Class
End Namespace
