Imports ind.lang
Imports ind.encrypter

Public Class UCAssistantMessage
    ''' <summary>
    ''' Each control creates its own instance, and WithEvents lets the Handles clause below receive
    ''' its LanguageChangedEvent.
    ''' </summary>
    Public WithEvents myAppEvents As New ind.encrypter.AppEventsClass
#Region "#EVENTS"

    ''' <summary>
    ''' Load also calls this once, so the current language shows before any change event arrives.
    ''' </summary>
    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent
        ' The Finally block is empty, so an exception raised while reading the strings still
        ' reaches the caller, including Load.
        Try
            ' The four label texts are all re-read from UCCryptExplorerLang on every call.
            lbl_Title.Text = UCCryptExplorerLang.UCAssistantMessage_lbl_title
            lblDragFromExplorerTop.Text = UCCryptExplorerLang.UCAssistantMessage_lblDragFromExplorerTop
            lbl_or.Text = UCCryptExplorerLang.UCAssistantMessage_lbl_or
            lblDragFromExplorerInfoDown.Text = UCCryptExplorerLang.UCAssistantMessage_lblDragFromExplorerInfoDown
        Finally

        End Try
    End Sub

#End Region
#Region "#LOAD"
    Private Sub UCAssistantMessage_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        myAppEvents_LanguageChangedEvent()

    End Sub
#End Region

End Class
