Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class UCLibraryLang

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UCLibraryLang", GetType(UCLibraryLang).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Create new library.
    '''</summary>
    Public Shared ReadOnly Property btnOpenLib_TT() As String
        Get
            Return ResourceManager.GetString("btnOpenLib_TT", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Recent libraries.
    '''</summary>
    Public Shared ReadOnly Property lbl_Title() As String
        Get
            Return ResourceManager.GetString("lbl_Title", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to These are your most recent libraries..
    '''</summary>
    Public Shared ReadOnly Property lblSubTitle() As String
        Get
            Return ResourceManager.GetString("lblSubTitle", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Do you want to delete the library? The files on disk are not deleted..
    '''</summary>
    Public Shared ReadOnly Property LibraryDeleteDlgMessage() As String
        Get
            Return ResourceManager.GetString("LibraryDeleteDlgMessage", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Delete library.
    '''</summary>
    Public Shared ReadOnly Property LibraryDeleteDlgTitle() As String
        Get
            Return ResourceManager.GetString("LibraryDeleteDlgTitle", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Delete library.
    '''</summary>
    Public Shared ReadOnly Property LibraryDeleteToolTipMessage() As String
        Get
            Return ResourceManager.GetString("LibraryDeleteToolTipMessage", resourceCulture)
        End Get
    End Property
End Class
