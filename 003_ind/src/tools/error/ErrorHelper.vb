Imports ind.crypt

Namespace tools.error

    Public Class ErrorHelper

        ''' <summary>
        ''' Stored as a Byte. Members run None=0 to FileInUseException=5, and
        ''' OperationCancelledByUser is pinned at 7, so 6 is unassigned.
        ''' </summary>
        Public Enum errorTypeEnum As Byte
            None
            Unknown
            FileNotFoundException
            FileNotDecryptedException

            Other
            FileInUseException

            'Errore che non verrà mostrato con il visualizzatore
            OperationCancelledByUser = 7
        End Enum

        Public errType As errorTypeEnum = errorTypeEnum.None
        'Errore facoltativo che può avere l'errore
        Public errNumber As String
        ''' <summary>
        ''' Il file che da in errore. può essere nullo
        ''' </summary>
        ''' <remarks></remarks>
        Public fileObj As FileObject
        ''' <summary>
        ''' Eccezione da visualizzare nell'errore, o null se non è un eccezzione
        ''' </summary>
        ''' <remarks></remarks>
        Public error_exception As Exception
        ''' <summary>
        ''' Messaggio da visualizzare nell'errore, viene utilizzato se l'eccezzione è nulla. ATTENZIONE: Non va messo il punto alla fine
        ''' perchè verrebbero generati degli errori. Il messaggio di errore di una eccezione, fornito da system, ha già un punto.
        ''' </summary>
        ''' <remarks></remarks>
        Public error_msg As String

        Public Sub add(ByVal error_exception As Exception, Optional ByVal lviFile As ListViewItem = Nothing)
            Me.error_exception = error_exception
            ' A null exception resets errType to None even if it was set before.
            If error_exception Is Nothing Then
                errType = errorTypeEnum.None
            Else

                ' An exception takes the type of the first test it passes, so any subclass test
                ' has to stay above the test for its base class.
                If TypeOf error_exception Is ind.exceptions.FileNotDecryptedException Then
                    errType = errorTypeEnum.FileNotDecryptedException
                Else
                    If TypeOf error_exception Is ind.exceptions.FileInUseException Then
                        errType = errorTypeEnum.FileInUseException
                    Else


                        If TypeOf error_exception Is IO.FileNotFoundException Then
                            errType = errorTypeEnum.FileNotFoundException

                        Else
                            errType = errorTypeEnum.Other
                        End If
                    End If
                End If
            End If

            ' fileObj is only replaced when lviFile is given; otherwise any earlier value stays.
            If Not lviFile Is Nothing Then
                fileObj = New FileObject(lviFile)
            End If

        End Sub
        Public Function getErrMsg() As String
            ' error_msg is used only when there is no exception, and the result is Nothing if
            ' neither was set.
            If error_exception Is Nothing Then Return error_msg
            Return error_exception.Message
        End Function


    End Class

End Namespace
