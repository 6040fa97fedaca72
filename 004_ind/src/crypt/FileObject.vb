Imports System.IO
Imports ind.cte

Namespace crypt
Public Class FileObject 'It encapsulates a file object. It contains a file and metadatas

    Public Event fileChangedEvent(fileObj As FileObject)

    ''' <summary>
    ''' Values are the subitem indexes of a list row; the ListViewItem constructor and
    ''' getValueByField rely on this order.
    ''' </summary>
    Public Enum lvFieldEnum As Byte
        name = 0
        path = 1
        type = 2
        Length = 3
        dateLastAccess = 4
        ComputerLastAccess = 5
        FileNotFound = 6
        datemodified = 7
        dateCreated = 8
        attributes = 9

    End Enum


    'Here we will write all properties

    Public id As Integer

    Public FileName As String
    Public ReadOnly Property FileNameWithoutExtension As String
        Get
            ' Only the crypt extension is stripped; "a.txt" stays "a.txt".
            Return getFileNameWithoutCryptExtension(FileName)
        End Get
    End Property


    'We could merge these two but for now ,so clear is ok.
    Public FullPath As String
    Private FullPathWithoutCryptExtension_m As String = ""
    Public ReadOnly Property FullPathWithoutCryptExtension As String
        Get
            ' Computed on first read and cached, so a later change to FullPath, such as through
            ' SetByFileObject, is not reflected. Replace removes the crypt extension text wherever
            ' it occurs in the path.
            If FullPathWithoutCryptExtension_m = "" Then FullPathWithoutCryptExtension_m = FullPath.Replace("." & AppConst.fileCryptExtension, "")

            Return FullPathWithoutCryptExtension_m
        End Get
    End Property

    'Extension of the original file if plainfile.
    'Extension of the file before being crypted . If file is crypted,This property during encrypt is the original extension ,prior encryption ,thus original file extension
    'if decrypted,this property is the decrypted file extension( after obviously decrypt)

    Private Extension_m As String

    Public Property extension As String
        Set(value As String)
            ' Stored without the leading dot and never Nothing: ".txt" becomes "txt", Nothing
            ' becomes "".
            If value Is Nothing Then
                Extension_m = ""
            ElseIf value.Length > 0 And value.StartsWith(".") Then
                Extension_m = value.Remove(0, 1)
            Else
                Extension_m = "" & value
            End If
        End Set
        Get
            Return Extension_m
        End Get
    End Property

    Private mLength As Long

    Public dateLastAccess As DateTime
    Public ComputerLastAccess As String

    Public FileNotFound As Boolean

    Public state As Crypto.CryptoActionEnum


    Public Sub New()

    End Sub

    ''' <summary>
    ''' Extension and state come from filePath, not from the Extension argument.
    ''' </summary>
    Public Sub New(ByVal fileName As String, ByVal filePath As String, ByVal Extension As String, ByVal Length As Long)
        Me.FileName = fileName
        FullPath = filePath

        CheckIFileisCrypted(FullPath)
        mLength = Length
    End Sub

    Public Sub New(ByVal listViewItemSource As System.Windows.Forms.ListViewItem)

        ' Tag is converted to Integer implicitly and throws if it is not numeric. Subitem indexes
        ' follow lvFieldEnum.
        id = listViewItemSource.Tag
        FileName = listViewItemSource.SubItems(lvFieldEnum.name).Text
        FullPath = listViewItemSource.SubItems(lvFieldEnum.path).Text
        CheckIFileisCrypted(FullPath)
        ' The length column holds display text such as "4 KB", so it is parsed back to bytes.
        setLengthValueValidator(listViewItemSource.SubItems(lvFieldEnum.Length).Text)
        ' Parsed with the current culture; text in another date format throws.
        dateLastAccess = listViewItemSource.SubItems(lvFieldEnum.dateLastAccess).Text
        ComputerLastAccess = listViewItemSource.SubItems(lvFieldEnum.ComputerLastAccess).Text
    End Sub

    Public Sub New(ByVal id As Integer, ByVal name As String, ByVal FileNamePathQualified As String, ByVal size As Long, ByVal lastAccess As DateTime, ByVal Computer As String)
        Me.id = id
        FileName = name
        FullPath = FileNamePathQualified
        CheckIFileisCrypted(FullPath)
        length = size
        dateLastAccess = lastAccess
        ComputerLastAccess = Computer
    End Sub

    Public Sub New(ByVal fileFI As System.IO.FileInfo)
        createByFile(fileFI)
    End Sub


    Public Sub createByFile(ByVal file As System.IO.FileInfo)
        ' Unlike the other constructors, FileName here has the crypt extension removed.
        FileName = file.Name.Replace("." & AppConst.fileCryptExtension, "")
        FullPath = file.FullName
        CheckIFileisCrypted(FullPath)
        mLength = file.Length
        dateLastAccess = file.LastAccessTime
        ' For a UNC path the host is taken: "\\srv\share\a.txt" gives "srv". A path with no
        ' backslash after the host makes Substring throw.
        If FullPath.StartsWith("\\") Then
            Dim aux As String = file.FullName.Remove(0, 2)
            Dim posbarra As Integer = aux.IndexOf("\")
            aux = aux.Substring(0, posbarra)
            ComputerLastAccess = aux
        Else
            ComputerLastAccess = My.Computer.Name
        End If
    End Sub


    'Testing
    Public Sub CheckIFileisCrypted(ByVal fullpath As String)

        ' Case-sensitive match, unlike fileIsEncrypted. For a crypted file the stored extension is
        ' the one under the crypt extension, so "doc.txt" plus the crypt extension gives "txt",
        ' and a name with no inner extension gives "".
        Dim auxExtensionFull As String = Path.GetExtension(fullpath)
        If (auxExtensionFull = "." & AppConst.fileCryptExtension) = True Then
            Dim FileNamePathwithoutlastExtension = Path.GetFileNameWithoutExtension(fullpath)
            extension = Path.GetExtension(FileNamePathwithoutlastExtension)
            state = Crypto.CryptoActionEnum.ActionEncrypt 'We should encrypt the file to retrieve the metadatas
        Else
            extension = auxExtensionFull
            state = Crypto.CryptoActionEnum.ActionDecrypt
        End If
    End Sub

    ''' <summary>
    ''' FileName and id keep their current values.
    ''' </summary>
    Public Sub SetByFileObject(ByVal fileObj As FileObject)

        FullPath = fileObj.FullPath
        CheckIFileisCrypted(FullPath)

        length = fileObj.length
        dateLastAccess = fileObj.dateLastAccess
        ComputerLastAccess = fileObj.ComputerLastAccess

    End Sub

    Public Sub forceRaiseEvent()
        RaiseEvent fileChangedEvent(Me)
    End Sub


    Public Property length As Long
        Get
            Return mLength
        End Get
        Set(value As Long)
            mLength = value

        End Set
    End Property

    'Returns length in bytes for the users and cache it to the property lenght.
    ' The idea is to send to the user the value of "1 Mb" o "4 Mb" ,but we could pass to the given property 
    Public Sub setLengthValueValidator(ByVal lenStr As String)
        ' Examples: "512 bytes" gives 512, "2 KB" gives 2048, "3 MB" gives 3145728, "100" gives
        ' 100. A remainder that is not a number throws.
        Dim lenStrUpper As String = lenStr.ToUpper ' Should always be all uppercase but Not necessary.

        Dim selflen As Long = 0
        If lenStrUpper.EndsWith("BYTES") = True Then
            lenStrUpper = lenStrUpper.Replace("BYTES", "").Trim
            selflen = lenStrUpper
        ElseIf lenStrUpper.EndsWith("KB") = True Then
            lenStrUpper = lenStrUpper.Replace("KB", "").Trim
            selflen = lenStrUpper
            selflen *= 1024
        ElseIf lenStrUpper.EndsWith("MB") Then
            lenStrUpper = lenStrUpper.Replace("MB", "").Trim
            selflen = lenStrUpper
            selflen *= 1024 * 1024
        Else
            selflen = lenStrUpper
        End If
        length = selflen

    End Sub

    'Don't use, but it's something inside everything.
    Public Shared Function getValueByField(ByVal lvi As System.Windows.Forms.ListViewItem, ByVal field As lvFieldEnum) As String

        If lvi Is Nothing Then Throw New Exception("You send a listviewitem nothing")
        Return lvi.SubItems(field).Text

    End Function

    'shift it to the key point level. It's something for the extensions
    Public Shared Function getFileNameWithoutCryptExtension(ByVal FileNameWithExtension As String) As String
        Dim ext As String = Path.GetExtension(FileNameWithExtension)
        ' Case-sensitive comparison; Replace removes every occurrence of the extension text, not
        ' only the last one.
        If ext <> ("." & AppConst.fileCryptExtension) Then Return FileNameWithExtension

        'If filename is .crypt we will remove extension 
        Return FileNameWithExtension.Replace(ext, "")

    End Function

    'Generic
    Public Shared Function fileIsEncrypted(ByVal FileNamePath As String) As Boolean
        Dim ext As String = Path.GetExtension(FileNamePath)
        ' Case-insensitive, so an upper-case crypt extension also counts.
        If ext.ToLower = ("." & AppConst.fileCryptExtension) Then Return True
        Return False
    End Function



End Class
End Namespace
