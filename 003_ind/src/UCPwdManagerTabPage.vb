Imports ind.lang

Public Class UCPwdManagerTabPage

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' DesignMode is still False inside the constructor; the license manager tells design time.
        If System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Designtime Then
            ' The tab button's text entry comes from UCpwdMngLang.
            Me.initConfigBase(UCpwdMngLang.pwdManagerTabButton)
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
