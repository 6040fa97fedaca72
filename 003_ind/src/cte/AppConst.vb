Namespace cte
    ''' <summary>
    ''' Constantes de la aplicacion: nombre del programa (el del ejecutable) y extension, sin punto,
    ''' de los ficheros encriptados.
    ''' </summary>
    Public Class AppConst
        Public Const AppName As String = "Security"
        Public Const fileCryptExtension As String = "crypt"
    End Class
End Namespace
