''' <summary>
''' On load, runs the language-changed handler once, as it also runs whenever myAppEvents raises
''' LanguageChangedEvent, then keeps UCpwdListView1's list view as lstViewEnt.
''' </summary>
Public Class UCPwdManagerMain
    Friend WithEvents myAppEvents As New ind.encrypter.AppEventsClass
    Friend WithEvents lstViewEnt As System.Windows.Forms.ListView

    Private Sub UCPwdManagerMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        myAppEvents_LanguageChangedEvent()
        Me.lstViewEnt = Me.UCpwdListView1.lstViewEnt
    End Sub

    Private Sub myAppEvents_LanguageChangedEvent() Handles myAppEvents.LanguageChangedEvent

    End Sub

End Class
