Namespace encrypter
    ''' <summary>
    ''' Eventos de la aplicacion. Los eventos son Shared: los lanza codigo sin instancia (Crypto,
    ''' UCPwdController) y cada formulario o control los recibe por su propio myAppEvents.
    ''' </summary>
    Public Class AppEventsClass
        Public Shared Event LanguageChangedEvent()
        Public Shared Event passwordIScorrect()
        Public Shared Event passwordIncorrect()

        Public Sub New()
        End Sub

        Public Shared Sub raisePasswordIScorrectEvent()
            RaiseEvent passwordIScorrect()
        End Sub

        Public Shared Sub raisePasswordIncorrectEvent()
            RaiseEvent passwordIncorrect()
        End Sub
    End Class
End Namespace
