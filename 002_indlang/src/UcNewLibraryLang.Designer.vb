Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class UcNewLibraryLang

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UcNewLibraryLang", GetType(UcNewLibraryLang).Assembly)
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
    '''  Looks up a localized string similar to A library with this name already exists. Please choose another name..
    '''</summary>
    Public Shared ReadOnly Property ExcepDuplicateName() As String
        Get
            Return ResourceManager.GetString("ExcepDuplicateName", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to New library.
    '''</summary>
    Public Shared ReadOnly Property lbl_Title() As String
        Get
            Return ResourceManager.GetString("lbl_Title", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Enter the name of the new library.
    '''</summary>
    Public Shared ReadOnly Property lblLibName() As String
        Get
            Return ResourceManager.GetString("lblLibName", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The library name is empty. Please enter a name..
    '''</summary>
    Public Shared ReadOnly Property lblLibName_fillname() As String
        Get
            Return ResourceManager.GetString("lblLibName_fillname", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to &amp;Save.
    '''</summary>
    Public Shared ReadOnly Property SaveButton() As String
        Get
            Return ResourceManager.GetString("SaveButton", resourceCulture)
        End Get
    End Property
End Class
