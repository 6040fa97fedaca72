Imports ind.crypt

Namespace win
''' <summary>
''' Crea y rellena las filas del explorador de librerias. Las columnas siguen FileObject.lvFieldEnum:
''' name, path, type, size, last access, computer.
''' </summary>
Public Class ListViewHelper

    ''' <summary>
    ''' Fila vacia con las seis celdas (Text es la celda 0).
    ''' </summary>
    Public Shared Function CreateLViEmpty() As ListViewItemEx
        Dim lvi As New ListViewItemEx
        For i As Integer = 1 To 5
            lvi.SubItems.Add("")
        Next
        Return lvi
    End Function

    ''' <summary>
    ''' Ata la fila al FileObject y escribe sus celdas. Name es la ruta completa (las busquedas por
    ''' clave del listview la usan) y Tag el id de la base de datos. Tamaño y fecha van como texto que
    ''' FileObject vuelve a leer (setLengthValueValidator y la fecha en la cultura actual).
    ''' </summary>
    Public Shared Sub ListViewItemFillByObject(ByVal lvi As ListViewItemEx, ByVal fileObj As FileObject)
        lvi.coFile = fileObj
        lvi.Name = fileObj.FullPath
        lvi.Tag = fileObj.id
        lvi.SubItems(FileObject.lvFieldEnum.name).Text = fileObj.FileName
        lvi.SubItems(FileObject.lvFieldEnum.path).Text = fileObj.FullPath
        lvi.SubItems(FileObject.lvFieldEnum.type).Text = fileObj.extension
        lvi.SubItems(FileObject.lvFieldEnum.Length).Text = LengthToText(fileObj.length)
        lvi.SubItems(FileObject.lvFieldEnum.dateLastAccess).Text = fileObj.dateLastAccess.ToString()
        lvi.SubItems(FileObject.lvFieldEnum.ComputerLastAccess).Text = fileObj.ComputerLastAccess
        ' Indice 0 del StateImageList = candado (fichero encriptado)
        If fileObj.state = Crypto.CryptoActionEnum.ActionEncrypt Then
            lvi.StateImageIndex = 0
        Else
            lvi.StateImageIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' "512 bytes", "2 KB", "3 MB"
    ''' </summary>
    Private Shared Function LengthToText(ByVal length As Long) As String
        If length < 1024 Then Return length & " bytes"
        If length < 1024 * 1024 Then Return (length \ 1024) & " KB"
        Return (length \ (1024 * 1024)) & " MB"
    End Function

End Class
End Namespace
