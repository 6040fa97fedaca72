Imports System.Globalization
Imports System.Threading
Imports ind.lang

''' <summary>
''' Las clases de idioma siguen la CurrentUICulture: es-ES sale del satelite, en-US cae en el neutro (ingles).
''' </summary>
Public Class LangTests

    <Fact>
    Public Sub UILang_FollowsUICulture()
        Dim saved As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            ' The :714 site formats this text with the file count only.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("es-ES")
            Assert.StartsWith("Se van a desencriptar 7 ficheros.", String.Format(UILang.frmMain_tsbFileDecryptAndOpen_Click_msg, 7))
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            Assert.StartsWith("7 files will be decrypted.", String.Format(UILang.frmMain_tsbFileDecryptAndOpen_Click_msg, 7))
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Sub

End Class
