Imports System.Threading
Imports ind.crypt
Imports System.IO

Namespace tools.error
''' <summary>
''' Collects ErrorHelper entries from several threads. Adding and clearing lock on lockObj; since
''' errorList is public, code that enumerates it while others add needs the same lock.
''' </summary>
Public Class ErrorVisorHelper


    Private lockObj As New Object

    Public errorList As New ArrayList

    ''' <summary>
    ''' Add an error to the list
    ''' </summary>
    ''' <param name="error_exception">The exception</param>
    ''' <param name="lviFile">The file's list row if so</param>
    Public Sub add(ByVal error_exception As Exception, Optional ByVal lviFile As System.Windows.Forms.ListViewItem = Nothing)
        ' With a row, ErrorHelper builds a FileObject from it; a row whose Tag or columns cannot
        ' be parsed throws here and nothing is added.
        Dim ehInst As New ErrorHelper
        ehInst.add(error_exception, lviFile)
        addError(ehInst)
    End Sub

    ''' <summary>
    ''' Use only if no exception. 
    ''' </summary>
    ''' <param name="error_msg">The error message</param>
    ''' <remarks>Always use if u got some certain error message</remarks>
    Public Sub add(ByVal error_msg As String, ByVal errType As ErrorHelper.errorTypeEnum)
        Dim ehInst As New ErrorHelper
        ehInst.error_msg = error_msg
        ehInst.errType = errType
        ' Same lock as addError, so both paths are serialised against clearList.
        SyncLock lockObj
            errorList.Add(ehInst)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Add an error that haven't lvi asociated
    ''' </summary>
    ''' <param name="error_exception"></param>
    Public Sub add(ByVal error_exception As Exception)
        Dim ehInst As New ErrorHelper
        ehInst.error_exception = error_exception
        addError(ehInst)
    End Sub

    'thread-safe function for collecting the last error that occurs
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

Public Class ErrorHelper
    ''' <summary>
    ''' Stays None until add classifies an exception or a caller sets it.
    ''' </summary>
    Public errType As errorTypeEnum = errorTypeEnum.None


    'We could aglutinate that two  fields with our new type. To be continued. cause change default parameters

    Public errNumber As String

    Public fileObj As FileObject

    ''' <summary>
    ''' Specific types are tested before the catch-all Other. The System.IO type is tested, so
    ''' ind.exceptions.FileNotFoundException, which derives from ApplicationException, lands in
    ''' Other. A Nothing exception gives None.
    ''' </summary>
    Public Sub add(ByVal error_exception As Exception, Optional ByVal lviFile As System.Windows.Forms.ListViewItem = Nothing)

        Me.error_exception = error_exception
        If error_exception Is Nothing Then
            errType = errorTypeEnum.None
        ElseIf TypeOf error_exception Is ind.exceptions.FileNotDecryptedException Then
            errType = errorTypeEnum.FileNotDecryptedException
        ElseIf TypeOf error_exception Is ind.exceptions.FileInUseException Then
            errType = errorTypeEnum.FileInUseException
        ElseIf TypeOf error_exception Is System.IO.FileNotFoundException Then
            errType = errorTypeEnum.FileNotFoundException
        Else
            errType = errorTypeEnum.Other
        End If

        ' Without a row fileObj stays Nothing.
        If lviFile IsNot Nothing Then
            fileObj = New FileObject(lviFile)

        End If


    End Sub

    Public error_exception As Exception
    ''' <summary>
    ''' This will be used if only if so.
    ''' </summary>
    Public error_msg As String

    ''' <remarks>If no exception , we return the errmsg value </remarks>
    Public Function getErrMsg() As String
        ' An exception's message takes priority; error_msg is used only when there is none, and
        ' with both unset this returns Nothing.
        If error_exception Is Nothing Then
            Return error_msg
        Else
            Return error_exception.Message
        End If
    End Function

    ''' <summary>
    ''' The different types of error that can occur
    ''' </summary>
    Public Enum errorTypeEnum As Byte
        ''' <summary>
        ''' ErrorHelper.add never yields Unknown or OperationCancelledByUser; those come only from
        ''' the string overload of ErrorVisorHelper.add.
        ''' </summary>
        None = 0 'Don't throw an exception in the first level. If there is no error,It does not exist
        Unknown = 1
        FileNotFoundException = 2
        FileNotDecryptedException = 3
        Other = 4

        FileInUseException = 5
        Fatal = 6
        OperationCancelledByUser = 7
        Info = 8

    End Enum


End Class



End Namespace


Namespace exceptions


''' <summary>
''' A specialized class for handling file in use.
''' </summary>
<Serializable()>
Public Class FileInUseException
    Inherits ApplicationException
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Needed so the Serializable type can be rebuilt on deserialization.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

    End Sub

End Class


<Serializable()>
Public Class FileNotDecryptedException
    Inherits ApplicationException

    Public InputFileName As String = ""

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal FileName As String)
        MyBase.New(message)
        Me.InputFileName = FileName
    End Sub

    Public Sub New(ByVal message As String, ByVal FileName As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
        Me.InputFileName = FileName
    End Sub


    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

    End Sub

End Class


<Serializable()>
Public Class FileNotEncryptedException
    Inherits ApplicationException

    Public InputFileName As String = ""

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal FileName As String)
        MyBase.New(message)
        Me.InputFileName = FileName
    End Sub

    Public Sub New(ByVal message As String, ByVal FileName As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
        Me.InputFileName = FileName
    End Sub


    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

    End Sub

End Class

''' <summary>
''' Not derived from System.IO.FileNotFoundException, so handlers for that type do not catch it, and
''' ErrorHelper.add classifies it as Other.
''' </summary>
<Serializable()>
Public Class FileNotFoundException
    Inherits ApplicationException

    'With some fields to relieve the error

    Public InputFileName As String = ""

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal FileName As String)
        MyBase.New(message)
        Me.InputFileName = FileName
    End Sub

    Public Sub New(ByVal message As String, ByVal FileName As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
        Me.InputFileName = FileName
    End Sub


    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

    End Sub

End Class

End Namespace
