Imports ind.lang

Public Class UCPwdManagerTabPage

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        If Not Me.DesignMode Then
            ' The tab button's text entry comes from UCpwdMngLang.
            Me.initConfigBase(UCpwdMngLang.pwdManagerTabButton)
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
