Imports ind

Public Class StartTests
    ' El arranque construye frmMain y en Load muestra solo el control de contraseña.
    <Fact>
    Public Sub MainWindowOpensOnThePasswordScreen()
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Assert.True(frm.UcPwdController1.Visible)
        Assert.False(frm.UcExplorer1.Visible)
        Assert.False(frm.ToolStrip1.Visible)
        frm.Close()
        frm.myAppEvents = Nothing
    End Sub
End Class
