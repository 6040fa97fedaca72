Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Text
Imports System.Runtime.InteropServices

Namespace win.tools
''' <summary>
''' Writes under HKEY_CLASSES_ROOT. Write failures throw from ExtensionAssociate, while
''' ExtensionRemove catches them and returns False.
''' </summary>
Public Class FileAssociation

    <DllImport("Kernel32.dll")> _
    Private Shared Function GetShortPathName(ByVal lpszLongPath As String, <Out()> ByVal _
lpszShortPath As StringBuilder, ByVal cchBuffer As UInteger) As UInteger
    End Function

    ''' <summary>
    ''' Extension association
    ''' </summary>
    ''' <param name="Extension">Extension (.exe, for example)</param>
    ''' <param name="progID">ProgID to give to extension</param>
    ''' <param name="description">File description</param>
    ''' <param name="icon">Filename of icon file (including path) to give to the file</param>
    ''' <param name="application">Application to open when file type is selected</param>
    ''' <remarks>ExtensionAssociate(".filething", "MyProject.FileThing", "My File Type", "C:\myapp.ico", "C:\myapp.exe")</remarks>
    Public Shared Sub ExtensionAssociate(ByVal extension As String, ByVal progID As String, ByVal description As String, ByVal icon As String, ByVal application As String)

        ' A dot is added only when the name has none: "enc" becomes ".enc", but "my.enc" is left
        ' unchanged.
        If extension.IndexOf(".") = -1 Then extension = "." & extension

        ' Adds a OneCrypt verb for every file type. It is written whatever progID is.
        Using keyshell As RegistryKey = Registry.ClassesRoot.CreateSubKey("*")
            Using keyCommand As RegistryKey = keyshell.CreateSubKey("Shell\OneCrypt\Command")
                keyCommand.SetValue("", System.Windows.Forms.Application.ExecutablePath & " ""%1""")
            End Using

        End Using

        Using keyExtension As RegistryKey = Registry.ClassesRoot.CreateSubKey(extension)
            keyExtension.SetValue("", progID)
        End Using

        If (progID IsNot Nothing) AndAlso (progID.Length > 0) Then
            Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey(progID)
                If (description IsNot Nothing) Then
                    key.SetValue("", description)
                End If
                If (icon IsNot Nothing) Then
                    ' The icon path is stored in short 8.3 form.
                    Using keyIcon As RegistryKey = key.CreateSubKey("DefaultIcon")
                        keyIcon.SetValue("", ToShortPathName(icon))
                    End Using
                End If

                If (application IsNot Nothing) Then
                    ' The application argument only decides whether the verb is written. The
                    ' command always runs this executable with the file path in quotes.
                    Using keyCommand As RegistryKey = key.CreateSubKey("Shell\Decrypt with OneCrypt\Command")
                        keyCommand.SetValue("", System.Windows.Forms.Application.ExecutablePath & " ""%1""")
                    End Using
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Remove Extension association
    ''' </summary>
    ''' <param name="Extension">The extension to remove (.exe, for example)</param>
    ''' <remarks>ExtensionRemove(".filething")</remarks>
    Public Shared Function ExtensionRemove(ByVal extension As String) As Boolean

        If extension.IndexOf(".") = -1 Then extension = "." & extension


        ' Nothing is deleted unless the extension has a ProgID.
        Dim strProgId As String = GetProgId(extension)
        Try
            If Not String.IsNullOrEmpty(strProgId) AndAlso strProgId.Length > 0 Then
                ' If any key is missing, the delete throws. The later deletes are then skipped,
                ' the earlier ones stay done, and the function returns False.
                Registry.ClassesRoot.DeleteSubKeyTree(extension)
                Registry.ClassesRoot.DeleteSubKeyTree(strProgId)
                Registry.ClassesRoot.DeleteSubKeyTree("*\Shell\OneCrypt")
                Return True
            End If
        Catch ex As Exception
        End Try

        '' If we get this far, return false
        Return False

    End Function

    ''' <summary>
    ''' Retrieve the ProgID (handler) for the given extension
    ''' </summary>
    ''' <param name="Ext">The extension (.exe, for example)</param>
    ''' <returns>The ProgID as a string.  Returns empty string ("") if not found</returns>
    ''' <remarks>GetProgId(".exe")</remarks>
    Public Shared Function GetProgId([ext] As String) As String

        Dim strProgId As String = ""

        Try
            Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey([ext])
                If key IsNot Nothing Then
                    ' With no default value, GetValue returns Nothing and ToString throws, which
                    ' ends in "".
                    strProgId = key.GetValue("").ToString()
                    key.Close()
                End If
                Return strProgId
            End Using
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Determine if an extension has been registered
    ''' </summary>
    ''' <param name="Extension">The extension (.exe, for example)</param>
    ''' <returns>True or False, depending on existence of the extension</returns>
    ''' <remarks>IsAssociated(".exe")</remarks>
    Public Shared Function IsAssociated(ByVal extension As String) As Boolean
        ' The extension is not normalised here, so it must include the leading dot.
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey(extension, False)
            Return (key IsNot Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Retrieve the short file name of a given long filename
    ''' </summary>
    Private Shared Function ToShortPathName(ByVal longName As String) As String
        ' Holds paths of up to 1000 characters. The returned length is not used, so the function
        ' returns whatever text the buffer holds.
        Dim shortNameBuffer As New StringBuilder(1000)
        Dim bufferSize As UInteger = CType(shortNameBuffer.Capacity, UInteger)
        GetShortPathName(longName, shortNameBuffer, bufferSize)
        Return shortNameBuffer.ToString()
    End Function

End Class
End Namespace
