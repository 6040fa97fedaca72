Namespace settings
    ''' <summary>
    ''' Acceso a la configuracion portable del usuario (fichero Security.settings junto al ejecutable).
    ''' </summary>
    Public Class SettingsShortcut
        Public Shared SettingsLink As New UserSettings
    End Class

    ''' <summary>
    ''' Opciones guardadas. PortableSettingsProvider lee y escribe cada propiedad publica por
    ''' reflexion, asi que todas deben poder escribirse.
    ''' </summary>
    Public Class UserSettings
        Inherits PortableSettingsProvider

        Public Property chkAppFirstInit As Boolean = False
        Public Property LanguageSelected As String = ""
        Public Property ExplorerLastFolder As String = ""
        Public Property storedpwd As String = ""
        Public Property storepwdCheck As Boolean = False
        Public Property chkOpenAfterDecrypt As Boolean = False
        Public Property chkIntegrateInWindowsMenu As Boolean = False
        Public Property chkNotDecryptWithoutExtension As Boolean = False
        Public Property chkStartWithWindows As Boolean = False

        Public Sub saveProperties()
            SetPropertyValues(Me.GetType().GetProperties())
        End Sub

        Public Sub LoadProperties()
            GetPropertyValues(Me.GetType().GetProperties())
        End Sub
    End Class
End Namespace
