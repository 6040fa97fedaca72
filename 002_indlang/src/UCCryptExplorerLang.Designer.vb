Option Strict On
Option Explicit On



'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Public Class UCCryptExplorerLang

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
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UCCryptExplorerLang", GetType(UCCryptExplorerLang).Assembly)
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
    '''  Looks up a localized string similar to %0, file exist. Do you want overwrite?.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_DecryptButFileExists() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_DecryptButFileExists", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to File in %1 was not found. Do you want to remove entry?.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_questionFileNotfound() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_questionFileNotfound", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to &amp;Delete.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_questionFileNotfound_BtnDelete() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_questionFileNotfound_BtnDelete", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Not &amp;delete.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_questionFileNotfound_BtnNotDelete() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_questionFileNotfound_BtnNotDelete", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to The workspace has been modified. Do you want to save it?.
    '''</summary>
    Public Shared ReadOnly Property library_Save_question() As String
        Get
            Return ResourceManager.GetString("library_Save_question", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to &amp;Don&apos;t ask me again for all the docs.
    '''</summary>
    Public Shared ReadOnly Property library_Save_questionForAll() As String
        Get
            Return ResourceManager.GetString("library_Save_questionForAll", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to &amp;Don&apos;t ask me for the recent files load.
    '''</summary>
    Public Shared ReadOnly Property library_Save_questionForRecentFiles() As String
        Get
            Return ResourceManager.GetString("library_Save_questionForRecentFiles", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Save workspace.
    '''</summary>
    Public Shared ReadOnly Property library_Save_questionTitle() As String
        Get
            Return ResourceManager.GetString("library_Save_questionTitle", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Compress.
    '''</summary>
    Public Shared ReadOnly Property mniZip_Click() As String
        Get
            Return ResourceManager.GetString("mniZip_Click", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to File added to the workspace with password.
    '''</summary>
    Public Shared ReadOnly Property mniZip_Click_result() As String
        Get
            Return ResourceManager.GetString("mniZip_Click_result", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Add file to the explorer. 
    '''The file will be encrypted.
    '''.
    '''</summary>
    Public Shared ReadOnly Property OpenDialog_CompressFileNew() As String
        Get
            Return ResourceManager.GetString("OpenDialog_CompressFileNew", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to or.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lbl_or() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lbl_or", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Drag item.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lbl_title() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lbl_title", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Add files or folder to the explorer by clicking 
    '''the button below or use drag and drop..
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lblDragFromExplorerInfoDown() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lblDragFromExplorerInfoDown", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to To add files to the explorer follow one of this method:.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lblDragFromExplorerTop() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lblDragFromExplorerTop", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Name.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_name() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_name", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Path.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_path() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_path", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Size.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_size() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_size", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Type.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_type() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_type", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Show folder path.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniFolderOpen() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniFolderOpen", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Remove.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniRemove() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniRemove", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to All the selected document will be deleted. Continue?.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniRemove_msgdelete() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniRemove_msgdelete", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Remove.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniRemove_tt() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniRemove_tt", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Open encrypted file.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mnuopenfile() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mnuopenfile", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to &apos;%1&apos; not more exist on disk. Remove the entry?.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_workspaceload_fileNotFound() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_workspaceload_fileNotFound", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Collapse.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_btnCollapseCryptExplorer() As String
        Get
            Return ResourceManager.GetString("UCExplorer_btnCollapseCryptExplorer", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Collapse element.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_imgExplorerTop_TT() As String
        Get
            Return ResourceManager.GetString("UCExplorer_imgExplorerTop_TT", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to encrypted item.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_lblEncryptedLib() As String
        Get
            Return ResourceManager.GetString("UCExplorer_lblEncryptedLib", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Crypt Explorer.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_lblExplorerTop() As String
        Get
            Return ResourceManager.GetString("UCExplorer_lblExplorerTop", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to docs.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_lblListViewItemCount() As String
        Get
            Return ResourceManager.GetString("UCExplorer_lblListViewItemCount", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to ADDED to the explorer. Encrypted: %0. Deleted original: %1..
    '''</summary>
    Public Shared ReadOnly Property UcExplorer_LvItemAddedCountEvent() As String
        Get
            Return ResourceManager.GetString("UcExplorer_LvItemAddedCountEvent", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to Load %0 documents from the library.
    '''</summary>
    Public Shared ReadOnly Property UcExplorer_LvItemAddedLibraryLoad() As String
        Get
            Return ResourceManager.GetString("UcExplorer_LvItemAddedLibraryLoad", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to REMOVED from the explorer. Decrypted: %0, removed file exist in the crypt explorer: %1, WARNING: Deleted original: %2.
    '''</summary>
    Public Shared ReadOnly Property UcExplorer_LvItemRemoveCountEvent() As String
        Get
            Return ResourceManager.GetString("UcExplorer_LvItemRemoveCountEvent", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to %0 items SAVED to disk. Deleted original: %1..
    '''</summary>
    Public Shared ReadOnly Property UcExplorer_LvItemSaveCountEvent() As String
        Get
            Return ResourceManager.GetString("UcExplorer_LvItemSaveCountEvent", resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Looks up a localized string similar to opened The item will be opened with the program associated.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_UcCryptExplorer1_TT() As String
        Get
            Return ResourceManager.GetString("UCExplorer_UcCryptExplorer1_TT", resourceCulture)
        End Get
    End Property
End Class
