Imports ind.crypt

Namespace tools.error


    Public Class ErrorVisorHelper


        ''' <summary>
        ''' Every add and clear method takes lockObj before touching errorList, so they can be
        ''' called from several threads.
        ''' </summary>
        Private lockObj As Object = New Object()

        Public errorList As ArrayList = New ArrayList


        ''' <summary>
        ''' With this overload errType is derived from the exception type, and fileObj is set when
        ''' lviFile is given.
        ''' </summary>
        Public Sub add(ByVal error_exception As Exception, Optional ByVal lviFile As ListViewItem = Nothing)
            Dim eh As ErrorHelper = New ErrorHelper
            eh.add(error_exception, lviFile)
            addError(eh)
        End Sub

        ''' <summary>
        ''' Aggiunge un errore da visualizzare. ATTENZIONE: Non va messo il punto alla fine perchè potrebbero esserci eccezzioni.
        ''' Questo errore verrà visualizzato con Exception.Message che finisce con un punto.
        ''' </summary>
        ''' <param name="error_msg"></param>
        ''' <param name="errType"> Tipo di errore, serve per identificare le localizzazioni</param>
        ''' <remarks></remarks>
        Public Sub add(ByVal error_msg As String, errType As ErrorHelper.errorTypeEnum)
            ' errType is stored exactly as passed; nothing is derived from the message.
            Dim eh As ErrorHelper = New ErrorHelper
            eh.error_msg = error_msg
            eh.errType = errType
            SyncLock lockObj
                errorList.Add(eh)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Only error_exception is set here, so errType stays None whatever the exception type.
        ''' </summary>
        Public Sub add(ByVal error_exception As Exception)
            Dim eh As ErrorHelper = New ErrorHelper
            eh.error_exception = error_exception
            addError(eh)
        End Sub

        Public Sub addError(ByVal eh As ErrorHelper)
            SyncLock lockObj


                errorList.Add(eh)

            End SyncLock
        End Sub

        Public Sub clearList()
            SyncLock lockObj
                errorList.Clear()
            End SyncLock
        End Sub

    End Class


End Namespace
