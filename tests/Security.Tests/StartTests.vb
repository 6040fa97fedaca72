Imports ind

Public Class StartTests
    ' El arranque del programa (StartUp -> SingleInstanceController -> frmMain) abre la ventana
    ' principal con solo el control de contraseña visible.
    <Fact>
    Public Sub MainWindowOpensOnThePasswordScreen()
        ' Each stays Nothing if no tick finds a visible frmMain, and xUnit's Assert.True and
        ' Assert.False fail on Nothing.
        Dim pwdShown, explorerShown, toolbarShown As Boolean?
        Using t As New Timer With {.Interval = 300}
            AddHandler t.Tick, Sub()
                                   Dim frm = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault()
                                   ' Ticks before the main window exists or is shown do nothing;
                                   ' the timer tries again 300 ms later.
                                   If frm Is Nothing OrElse Not frm.Visible Then Return
                                   ' Stopping first means the visibility is read only once.
                                   t.Stop()
                                   pwdShown = frm.UcPwdController1.Visible
                                   explorerShown = frm.UcExplorer1.Visible
                                   toolbarShown = frm.ToolStrip1.Visible
                                   frm.Close()
                                   frm.myAppEvents = Nothing
                               End Sub
            t.Start()
            ' The timer starts before this call so its ticks can run during start-up.
            Call New Global.Startup.StartUp().Start()
        End Using
        Assert.True(pwdShown)
        Assert.False(explorerShown)
        Assert.False(toolbarShown)
    End Sub
End Class
