Imports ind.pcsc
Imports ind.lang
Namespace encrypter
Public Class UCLibraryRecentsTabPage
    Inherits GalnolorTabPage

    ''' <summary>
    ''' The tab title comes from UCLibraryLang.lbl_Title, not from a library name.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If Not Me.DesignMode Then

            InitConfigBase(UCLibraryLang.lbl_Title)
        End If
    End Sub

End Class
End Namespace
