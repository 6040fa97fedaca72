Imports ind.cte
Imports ind.lang

''' <summary>
''' Modal "about" dialog: program name, version and author, with the texts of the current language.
''' </summary>
Public Class AboutBox1

    Public WithEvents myAppEvents As New AppEventsClass

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Textos segun el idioma seleccionado
        myAppEvents_LanguageChangedEvent()
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' aboutbox_Version ends in line breaks, so the number stands below its caption.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        Me.Text = UILang.aboutbox_about
        Me.lblProductName.Text = AppConst.AppName
        Me.lblVersion.Text = UILang.aboutbox_Version & My.Application.Info.Version.ToString()
        Me.lblAutor.Text = UILang.aboutbox_Autor
    End Sub

End Class
