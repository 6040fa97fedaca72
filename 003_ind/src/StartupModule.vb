Module StartupModule
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Sub [main]()
        ' La aplicacion en marcha es SingleInstanceController, no My.Application: su Shutdown no
        ' llega, asi que la configuracion se guarda al volver de Start.
        My.Application.SaveMySettingsOnExit = True
        Dim appStart As New Global.Startup.StartUp()
        appStart.Start()
        onecryptSettings.AutoSaveSettings(Nothing, EventArgs.Empty)
    End Sub
End Module
