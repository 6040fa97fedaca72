Option Strict On
Option Explicit On

Imports System


'''<summary>
'''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
Public Class UILang
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UILang", GetType(UILang).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
    '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Über Crypto Explorer ähnelt.
    '''</summary>
    Public Shared ReadOnly Property aboutbox_about() As String
        Get
            Return ResourceManager.GetString("aboutbox_about", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge für den Autor.
    '''</summary>
    Public Shared ReadOnly Property aboutbox_Autor() As String
        Get
            Return ResourceManager.GetString("aboutbox_Autor", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Version{pb_lf}{pb_lf} ähnelt.
    '''</summary>
    Public Shared ReadOnly Property aboutbox_Version() As String
        Get
            Return ResourceManager.GetString("aboutbox_Version", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Sprache ändern ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ChangeLanguageWindowsTitle() As String
        Get
            Return ResourceManager.GetString("ChangeLanguageWindowsTitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Die zu entschlüsselnde Datei &quot;{0}&quot; existiert schon auf die Festplat ähnelt.{pb_lf}{pb_lf}Wollen Sie die Datei mit einem neuen Namen {1} erstellen?.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_DecryptButFileExists() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_DecryptButFileExists", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zur Datei &quot;{0}&quot; wurde nicht gefunden.{pb_lf}Die Datei wurde sicher auf eine andere Position verschoben oder umbenannt.{pb_lf}{pb_lf}Wollen Sie den Existierenden Eintrag bereinigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_questionFileNotfound() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_questionFileNotfound", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Eintrag bereinigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_questionFileNotfound_BtnDelete() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_questionFileNotfound_BtnDelete", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Eintrag nicht bereinigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property EncryptDecryptItem_questionFileNotfound_BtnNotDelete() As String
        Get
            Return ResourceManager.GetString("EncryptDecryptItem_questionFileNotfound_BtnNotDelete", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Die durch den ausgewählten Eintrag verlinkte Datei wurde nicht gefunden. ähnelt.
    '''</summary>
    Public Shared ReadOnly Property FileNotFoundException() As String
        Get
            Return ResourceManager.GetString("FileNotFoundException", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die UCExplorer_titel ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_InitialProyectNameForTitle() As String
        Get
            Return ResourceManager.GetString("frmMain_InitialProyectNameForTitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die About ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniAbout() As String
        Get
            Return ResourceManager.GetString("frmMain_mniAbout", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Change Password ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniChangePwd() As String
        Get
            Return ResourceManager.GetString("frmMain_mniChangePwd", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Open ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniCheckOpenAfterDecrypt() As String
        Get
            Return ResourceManager.GetString("frmMain_mniCheckOpenAfterDecrypt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Open after Decrypt OFF ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniCheckOpenAfterDecrypt_OFF() As String
        Get
            Return ResourceManager.GetString("frmMain_mniCheckOpenAfterDecrypt_OFF", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnet die dekrypter Datei ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniCheckOpenAfterDecrypt_ON() As String
        Get
            Return ResourceManager.GetString("frmMain_mniCheckOpenAfterDecrypt_ON", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Open after Decrypt ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniCheckOpenAfterDecrypt_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_mniCheckOpenAfterDecrypt_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Help ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniHelp() As String
        Get
            Return ResourceManager.GetString("frmMain_mniHelp", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Help ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniHelp_tt() As String
        Get
            Return ResourceManager.GetString("frmMain_mniHelp_tt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniOpenOptionsWindow() As String
        Get
            Return ResourceManager.GetString("frmMain_mniOpenOptionsWindow", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Neu ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectNew() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectNew", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die {*.cryptproj|*.cryptproj ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectNew_Click_openfilter() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectNew_Click_openfilter", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Neue Datei wählen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectNew_Click_opentitle() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectNew_Click_opentitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectOpen() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectOpen", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die {*.cryptproj|*.cryptproj ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectOpen_Click_openFilter() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectOpen_Click_openFilter", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Projektdatei öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectOpen_Click_opentitle() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectOpen_Click_opentitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zuletzt geöffnet ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectRecents() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectRecents", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zuletzt geöffnete Projekt-Dateien ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectRecentsFiles() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectRecentsFiles", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Speichern ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectSave() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectSave", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Projekt speichern ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectSave_Click() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectSave_Click", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Speichern unter ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectSaveAs() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectSaveAs", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die {*.cryptproj|*.cryptproj ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectSaveAs_Click_openFilter() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectSaveAs_Click_openFilter", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Projektdatei Speichern unter ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniProjectSaveAs_Click_opentitle() As String
        Get
            Return ResourceManager.GetString("frmMain_mniProjectSaveAs_Click_opentitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zuletzt geöffnet ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniRecent0() As String
        Get
            Return ResourceManager.GetString("frmMain_mniRecent0", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zuletzt geöffnete Projektdateien ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_mniRecent0_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_mniRecent0_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Die Datei &apos;{0}&apos; konnte wegen einem Fehler nicht entschlüsselt oder geöffnet werden ähnelt.{pb_lf}{1} ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_myAppEvents_FileEncryptedEvent_Dec() As String
        Get
            Return ResourceManager.GetString("frmMain_myAppEvents_FileEncryptedEvent_Dec", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Die Datei &apos;{0}&apos; konnte wegen einem Fehler nicht zur Verschlüsselung vorbereitet werden ähnelt.{pb_lf}{1} ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_myAppEvents_FileEncryptedEvent_Enc() As String
        Get
            Return ResourceManager.GetString("frmMain_myAppEvents_FileEncryptedEvent_Enc", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Sprache ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbchangeLanguage() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbchangeLanguage", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmmain_tsbCompressFiles() As String
        Get
            Return ResourceManager.GetString("frmmain_tsbCompressFiles", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Dateien komprimieren ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmmain_tsbCompressFiles_TT() As String
        Get
            Return ResourceManager.GetString("frmmain_tsbCompressFiles_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Entschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecrypt() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecrypt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Klicken um Dateien zu entschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecrypt_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecrypt_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Decrypt and Open ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecryptAndOpen() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecryptAndOpen", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Es werden {0} Dateien entschlüsselt.{pb_lf}{pb_lf}Wollen Sie alle nach dem Entschlüsseln öffnen? ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecryptAndOpen_Click_msg() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecryptAndOpen_Click_msg", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Möchten sie versehentlich zu entschlüsselnde Datei mit einem neuen Namen &quot;{0}&quot; &lt;br&gt;&lt;/br&gt; Erstellen? + Dies ist gefährlich, da die Originale Datei überschrieben wird. ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecryptAndOpen_Click_msg_errTry() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecryptAndOpen_Click_msg_errTry", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Jetzt gefährlich ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecryptAndOpen_frmdlg_cancelButton() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecryptAndOpen_frmdlg_cancelButton", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Decrypt and Open ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileDecryptAndOpen_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileDecryptAndOpen_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Verschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileEncrypt() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileEncrypt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Klicken um Dateien zu verschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFileEncrypt_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFileEncrypt_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Ordner anlegen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbFolderAdd() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbFolderAdd", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Projektdateien Verwalten ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbOptions_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbOptions_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Projekte ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbProjectsMain() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbProjectsMain", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Projektdateien Verwalten ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_tsbProjectsMain_TT() As String
        Get
            Return ResourceManager.GetString("frmMain_tsbProjectsMain_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Selected item in listview ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmMain_ucCryptExp_lvItemSelectedEvent() As String
        Get
            Return ResourceManager.GetString("frmMain_ucCryptExp_lvItemSelectedEvent", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Im Windows Kontextmenü integrieren ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkIntegrateInWindowsMenu() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkIntegrateInWindowsMenu", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die IntegrateInWindowsMenu: &lt;br&gt;Öffnen, Entschlüsseln einen verschlüsselten Ordner oder Datei im Windows Kontextmenüinto classic windows context menu ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkIntegrateInWindowsMenu_tag() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkIntegrateInWindowsMenu_tag", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Dateien ohne *.crypt Erweiterung nicht entschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkNotDecryptWithoutExtension() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkNotDecryptWithoutExtension", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Files without *.crypt extension should not be decrypted ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkNotDecryptWithoutExtension_tag() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkNotDecryptWithoutExtension_tag", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Nach dem Entschlüsseln öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkOpenAfterDecrypt() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkOpenAfterDecrypt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Die entschlüsselte Datei als vertrauenswürde Datei angesehen und nach dem Entschlüsseln im Standart Programm geöffnet ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkOpenAfterDecrypt_tag() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkOpenAfterDecrypt_tag", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Automatisch verschlüsselte Datei nach dem Schließen speichern ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkSaveAutomatic() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkSaveAutomatic", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Die verschlüsselte Datei wird automatisch nach dem Schließen der Anwendung oder Schießen des Projektes verschlüsselt ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkSaveAutomatic_tag() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkSaveAutomatic_tag", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Mit Windows starten ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkStartWithWindows() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkStartWithWindows", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Start with windows: &lt;br&gt;if you checked this Checkbox, crypto explorer will automaically started with window. ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_chkStartWithWindows_tag() As String
        Get
            Return ResourceManager.GetString("frmOptions_chkStartWithWindows_tag", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnungskennung anzeigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_lbl_pwdTitle() As String
        Get
            Return ResourceManager.GetString("frmOptions_lbl_pwdTitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Ändern Sie die Optionswert um Ihre Anwendungsverhalten zu ändern ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_lblInfoOptions() As String
        Get
            Return ResourceManager.GetString("frmOptions_lblInfoOptions", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Optionen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property frmOptions_text() As String
        Get
            Return ResourceManager.GetString("frmOptions_text", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Bitte starten Sie Crypto Explorer neu! Die Sprache wird erst nach einem Neustart der Anwendung übernommen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property LanguageChangeMessage() As String
        Get
            Return ResourceManager.GetString("LanguageChangeMessage", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zuletzt geöffnete Dateien ähnelt.
    '''</summary>
    Public Shared ReadOnly Property LibraryRecentsFiles() As String
        Get
            Return ResourceManager.GetString("LibraryRecentsFiles", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Hilfe ähnelt.
    '''</summary>
    Public Shared ReadOnly Property mniHelp_txt() As String
        Get
            Return ResourceManager.GetString("mniHelp_txt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Paßwort ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_15() As String
        Get
            Return ResourceManager.GetString("pwdControl_15", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Fortsetzen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_btnContinue() As String
        Get
            Return ResourceManager.GetString("pwdControl_btnContinue", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Sitzung löschen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_btnDeletePwd() As String
        Get
            Return ResourceManager.GetString("pwdControl_btnDeletePwd", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Passwort anzeigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_chkShowPwd() As String
        Get
            Return ResourceManager.GetString("pwdControl_chkShowPwd", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Klicken um das Passwort anzuzeigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_chkShowPwd_tt() As String
        Get
            Return ResourceManager.GetString("pwdControl_chkShowPwd_tt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Passwort für weitere Operationen speichern ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_chkStorePwd() As String
        Get
            Return ResourceManager.GetString("pwdControl_chkStorePwd", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Checke um eine Method wiederzuverwenden ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_chkStorePwd_tt() As String
        Get
            Return ResourceManager.GetString("pwdControl_chkStorePwd_tt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnungskennung anzeigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_lbl_pwdTitle() As String
        Get
            Return ResourceManager.GetString("pwdControl_lbl_pwdTitle", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Bitte geben Sie das Passwort ein um die Operation fortzusetzen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_lblInfoPwd() As String
        Get
            Return ResourceManager.GetString("pwdControl_lblInfoPwd", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Geben sie Passwort ein: ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_lblReenterPassword() As String
        Get
            Return ResourceManager.GetString("pwdControl_lblReenterPassword", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Klicken um das Passwort anzuzeigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_txtPassDecrypt_tt() As String
        Get
            Return ResourceManager.GetString("pwdControl_txtPassDecrypt_tt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Bitte wiederholen Sie das Passwort um fortzusetzen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property pwdControl_txtPwdConfirm_tt() As String
        Get
            Return ResourceManager.GetString("pwdControl_txtPwdConfirm_tt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die UCAssistantMessage_test ähnelt.
    '''</summary>
    Public Shared ReadOnly Property test() As String
        Get
            Return ResourceManager.GetString("test", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die oder ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lbl_or() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lbl_or", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Um einen Ordner aus der Bibliothek dem Standorte zu wählen, ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lbl_title() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lbl_title", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die oder ziehen Sie eine Datei vom Windows Explorer in den blauen Bereich darüber ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lblDragFromExplorerInfoDown() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lblDragFromExplorerInfoDown", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die durch doppelklicken auf der Symbolleiste oder Ziehen/&apos;Einfügen&apos; auf dieses Fenster eine Datei wählen. ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCAssistantMessage_lblDragFromExplorerTop() As String
        Get
            Return ResourceManager.GetString("UCAssistantMessage_lblDragFromExplorerTop", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Name ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_name() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_name", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Pfad ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_path() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_path", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Größe ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_size() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_size", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Typ ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_lv_type() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_lv_type", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Datei im Ordner anzeigen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniFolderOpen() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniFolderOpen", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Aus der Bibliothek entfernen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniRemove() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniRemove", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Möchten Sie den ausgewählten Eintrag aus der Bibliothek entfernen? ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniRemove_msgdelete() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniRemove_msgdelete", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Entfernt den ausgewählten Eintrag aus der Bibliothek ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mniRemove_tt() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mniRemove_tt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Datei im Standartprogramm öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_mnuopenfile() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_mnuopenfile", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Zur Datei &quot;{0}&quot; wurde nicht gefunden. Die Datei wurde sicher auf eine andere Position verschoben oder umbenannt. ähnelt.
    '''</summary>
    Public Shared ReadOnly Property ucCryptExp_workspaceload_fileNotFound() As String
        Get
            Return ResourceManager.GetString("ucCryptExp_workspaceload_fileNotFound", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Crypto Explorer einklappen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_btnCollapseCryptExplorer() As String
        Get
            Return ResourceManager.GetString("UCExplorer_btnCollapseCryptExplorer", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Klicken und die Datei auf dem nachfolgenden Dialog auswählen, ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_imgExplorerTop_TT() As String
        Get
            Return ResourceManager.GetString("UCExplorer_imgExplorerTop_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Bibliothek ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_lblEncryptedLib() As String
        Get
            Return ResourceManager.GetString("UCExplorer_lblEncryptedLib", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Crypto Explorer ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_lblExplorerTop() As String
        Get
            Return ResourceManager.GetString("UCExplorer_lblExplorerTop", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die {0} Objektes ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_lblListViewItemCount() As String
        Get
            Return ResourceManager.GetString("UCExplorer_lblListViewItemCount", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die LvItemAddedCount event ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UcExplorer_LvItemAddedCountEvent() As String
        Get
            Return ResourceManager.GetString("UcExplorer_LvItemAddedCountEvent", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Klicken und die Datei auf dem folgenden Dialog auswählen, ähnelt.
    '''</summary>
    Public Shared ReadOnly Property UCExplorer_UcCryptExplorer1_TT() As String
        Get
            Return ResourceManager.GetString("UCExplorer_UcCryptExplorer1_TT", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Entschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_Decrypt() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_Decrypt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Entschlüsseln &amp; Öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_DecryptAndOpen() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_DecryptAndOpen", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Verschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_Encrypt() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_Encrypt", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Datei verschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_File() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_File", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnen &amp; Entschlüsseln ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_OpenArgUserNotValidated() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_OpenArgUserNotValidated", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Öffnen ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_OpenUI() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_OpenUI", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Sucht eine lokalisierte Zeichenfolge, die Sicherer Ordner ähnelt.
    '''</summary>
    Public Shared ReadOnly Property WindowsContextMenu_Root() As String
        Get
            Return ResourceManager.GetString("WindowsContextMenu_Root", resourceCulture)
        End Get
    End Property
End Class
