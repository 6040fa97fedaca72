Imports ind.settings

Namespace cte
    ''' <summary>
    ''' Estado de la sesion (usuario validado y contraseña maestra) y opciones de usuario; las
    ''' opciones se guardan en el fichero de configuracion a traves de SettingsLink.
    ''' </summary>
    Public Class AppVars
        Public Shared UserValidated As Boolean = False
        Public Shared AppPassword As String = ""

        Public Shared Property chkOpenAfterDecrypt As Boolean
            Get
                Return SettingsShortcut.SettingsLink.chkOpenAfterDecrypt
            End Get
            Set(value As Boolean)
                SettingsShortcut.SettingsLink.chkOpenAfterDecrypt = value
            End Set
        End Property
        Public Shared Property chkIntegrateInWindowsMenu As Boolean
            Get
                Return SettingsShortcut.SettingsLink.chkIntegrateInWindowsMenu
            End Get
            Set(value As Boolean)
                SettingsShortcut.SettingsLink.chkIntegrateInWindowsMenu = value
            End Set
        End Property
        Public Shared Property chkNotDecryptWithoutExtension As Boolean
            Get
                Return SettingsShortcut.SettingsLink.chkNotDecryptWithoutExtension
            End Get
            Set(value As Boolean)
                SettingsShortcut.SettingsLink.chkNotDecryptWithoutExtension = value
            End Set
        End Property
        Public Shared Property chkStartWithWindows As Boolean
            Get
                Return SettingsShortcut.SettingsLink.chkStartWithWindows
            End Get
            Set(value As Boolean)
                SettingsShortcut.SettingsLink.chkStartWithWindows = value
            End Set
        End Property

        ''' <summary>
        ''' Carga la configuracion del usuario y aplica el idioma elegido antes de leer ningun texto.
        ''' </summary>
        Public Shared Sub LoadUserSettings()
            SettingsShortcut.SettingsLink.LoadProperties()
            If SettingsShortcut.SettingsLink.LanguageSelected <> "" Then
                My.Application.ChangeUICulture(SettingsShortcut.SettingsLink.LanguageSelected)
                ' Los BackgroundWorker leen los textos en otros hilos.
                Globalization.CultureInfo.DefaultThreadCurrentUICulture = Globalization.CultureInfo.GetCultureInfo(SettingsShortcut.SettingsLink.LanguageSelected)
            End If
        End Sub
    End Class
End Namespace
