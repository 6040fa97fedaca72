Imports NLog
Namespace log
Public Class Logging
    Inherits Logger

    ''' <summary>
    ''' GetCurrentClassLogger names the logger after this class, so messages from every caller share
    ''' one logger name.
    ''' </summary>
    Public Shared logger As Logger = LogManager.GetCurrentClassLogger()

    Public Shared Sub logInfo(message As String)
        logger.Info(message)
    End Sub

    Public Shared Sub logErr(message As String)
        logger.Error(message)
    End Sub

    Public Shared Sub logExcep(ex As Exception)
        ' Logs the message at Error level with the exception attached, so the configured NLog
        ' targets can record the stack trace.
        logger.LogException(LogLevel.Error, ex.Message, ex)
    End Sub

End Class
End Namespace
