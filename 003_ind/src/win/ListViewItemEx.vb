' Extends a list view item with a linked file object and a state flag, and refills the item
' whenever that file reports a change.
Imports System.Windows.Forms

Imports ind.win.ListViewHelper
Imports ind.crypt

Namespace win
Public Class ListViewItemEx
    Inherits ListViewItem

    Public WithEvents coFile As FileObject
    Public itemState As itemStateEnum = itemStateEnum.none


    Public Enum itemStateEnum As Byte

        none = 0


        isNew = 1
        isDeleted = 2

        isModified = 3
        isOriginal = 4
    End Enum


    ''' <summary>
    ''' Runs only while coFile holds an object; assigning a new file moves the handler to it.
    ''' </summary>
    Private Sub coFile_fileChangedEvent(fileObj As FileObject) Handles coFile.fileChangedEvent
        ListViewItemFillByObject(Me, fileObj)
    End Sub

End Class
End Namespace
