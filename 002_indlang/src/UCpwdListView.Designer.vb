Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class UCpwdListView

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UCpwdListView", GetType(UCpwdListView).Assembly)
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

    Public Shared ReadOnly Property col_autotype() As String
        Get
            Return ResourceManager.GetString("col_autotype", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_dateCreation() As String
        Get
            Return ResourceManager.GetString("col_dateCreation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_dateModification() As String
        Get
            Return ResourceManager.GetString("col_dateModification", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_entry() As String
        Get
            Return ResourceManager.GetString("col_entry", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_notes() As String
        Get
            Return ResourceManager.GetString("col_notes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_password() As String
        Get
            Return ResourceManager.GetString("col_password", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_url() As String
        Get
            Return ResourceManager.GetString("col_url", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property col_username() As String
        Get
            Return ResourceManager.GetString("col_username", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_Bank() As String
        Get
            Return ResourceManager.GetString("listViewGroup_Bank", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_Computer() As String
        Get
            Return ResourceManager.GetString("listViewGroup_Computer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_CreditCard() As String
        Get
            Return ResourceManager.GetString("listViewGroup_CreditCard", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_email() As String
        Get
            Return ResourceManager.GetString("listViewGroup_email", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_Generic() As String
        Get
            Return ResourceManager.GetString("listViewGroup_Generic", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_Other() As String
        Get
            Return ResourceManager.GetString("listViewGroup_Other", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property listViewGroup_Website() As String
        Get
            Return ResourceManager.GetString("listViewGroup_Website", resourceCulture)
        End Get
    End Property
End Class
