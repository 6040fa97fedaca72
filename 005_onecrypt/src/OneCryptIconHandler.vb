' Supplies the shell icon for files of the .ocpt class by scaling the lock_server resource to the
' square size the shell requests.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports SharpShell.SharpIconHandler
Imports SharpShell.Attributes

<COMServerAssociation(AssociationType.ClassOfExtension, ".ocpt")>
<ComVisible(True)>
Public Class OneCryptIconHandler
    Inherits SharpIconHandler

    Protected Overrides Function GetIcon(smallIcon As Boolean, iconSize As UInt32) As Icon
        Return SharpIconHandler.GetIconSpecificSize(My.Resources.lock_server, New Size(CInt(iconSize), CInt(iconSize)))
    End Function
End Class
