Imports System
Imports System.Xml
Imports System.Reflection
Imports System.Configuration.ApplicationSettingsBase
Imports System.ComponentModel
Imports System.IO

Public Class PortableSettingsProvider
    ' This one is pretty much up to you. You may not always want to save
    ' to the root of the bin folder but this is an example.
    
    Private Const SETTINGSROOT As String = "Settings"

    Private m_SettingsXML As XmlDocument = Nothing


    Public Property ApplicationName() As String
        Get
            If Application.ProductName.Trim().Length > 0 Then
                Return Application.ProductName
            Else
                Dim ai As New FileInfo(Application.ExecutablePath)
                Return ai.Name.Substring(0, ai.Name.Length - ai.Extension.Length)
            End If
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function GetAppSettingsPath() As String
        ' Used to determine where to store the settings
        Return My.Application.Info.DirectoryPath
    End Function

    Public Overridable Function GetAppSettingsFilename() As String
        ' Used to determine the filename to store the settings
        Return ApplicationName() & ".settings"
    End Function

    Public Sub SetPropertyValues(ByVal props As PropertyInfo())

        For Each pi As PropertyInfo In props
            SetValue(pi)
        Next
        Try
            SettingsXML.Save(Path.Combine(GetAppSettingsPath(), GetAppSettingsFilename))
        Catch ex As Exception
            ' Ignore if cant save, device been ejected
        End Try
        
    End Sub

    Public Sub GetPropertyValues(ByVal props As PropertyInfo())

        ' Iterate through the settings to be retrieved
        For Each pi As PropertyInfo In props

            Dim value As Object
            value = GetValue(pi.Name)

            If value IsNot Nothing Then
                ' Convert value to proper type (String will be the dominant type)
                Dim targetType As Type = pi.PropertyType
                value = Convert.ChangeType(value, targetType)
                ' Assign value
                pi.SetValue(Me, value, Nothing)
            End If

        Next

    End Sub

    Private ReadOnly Property SettingsXML() As XmlDocument
        Get
            ' If we dont hold an xml document, try opening one.  
            ' If it doesnt exist then create a new one ready.
            If m_SettingsXML Is Nothing Then

                m_SettingsXML = New XmlDocument()

                ' Open the document
                Dim SettingsFilename As String
                SettingsFilename = Path.Combine(GetAppSettingsPath(), GetAppSettingsFilename())
                If File.Exists(SettingsFilename) Then

                    ' Load settings from the file
                    m_SettingsXML.Load(SettingsFilename)

                    ' Retrieve the settings node
                    Dim SettingsNode As XmlNode
                    SettingsNode = CType(m_SettingsXML.SelectSingleNode(SETTINGSROOT), XmlElement)

                    ' This should not happen unless the user board with the file
                    ' Create a root node if the settings node wasn't found
                    If SettingsNode Is Nothing Then
                        SettingsNode = m_SettingsXML.CreateNode(XmlNodeType.Element, SETTINGSROOT, "")
                        m_SettingsXML.AppendChild(SettingsNode)
                    End If

                    ' Save what ever it is we have now
                    m_SettingsXML.Save(SettingsFilename)
                Else

                    ' Create a new document with a root node
                    Dim dec As XmlDeclaration = m_SettingsXML.CreateXmlDeclaration("1.0", "utf-8", String.Empty)
                    m_SettingsXML.AppendChild(dec)

                    Dim SettingsNode As XmlNode
                    SettingsNode = m_SettingsXML.CreateNode(XmlNodeType.Element, SETTINGSROOT, "")
                    m_SettingsXML.AppendChild(SettingsNode)

                End If

            End If

            ' Return the XML document
            Return m_SettingsXML

        End Get
    End Property

    Private Function GetValue(ByVal settingName As String) As Object

        ' Default to nothing
        GetValue = Nothing

        Try
            ' Try and retrieve the requested setting
            Dim SettingNode As XmlNode
            SettingNode = SettingsXML.SelectSingleNode("Settings/" & settingName)

            If SettingNode IsNot Nothing Then

                ' Return value
                GetValue = SettingNode.InnerText

            Else

                ' Node doesn't exist so return "nothing"
                GetValue = Nothing

            End If

        Catch ex As Exception
            ' Ignore any exceptions and return nothing
        End Try

    End Function

    Private Sub SetValue(ByVal propVal As PropertyInfo)

        ' Determine if the settings node exists, if so save value, if not add it
        Dim SettingNode As XmlElement
        Try
            SettingNode = CType(SettingsXML.SelectSingleNode("Settings/" & propVal.Name), XmlElement)
        Catch ex As Exception
            SettingNode = Nothing
        End Try

        ' Create/Modify the value
        Dim value As Object
        value = propVal.GetValue(Me, Nothing)
        Dim s As String = CType(value, String)
        If SettingNode IsNot Nothing Then

            ' Update the value
            SettingNode.InnerText = s

        Else

            ' Create the value
            SettingNode = SettingsXML.CreateElement(propVal.Name)
            SettingNode.InnerText = s
            SettingsXML.SelectSingleNode(SETTINGSROOT).AppendChild(SettingNode)

        End If

    End Sub


    ' Utility function
    Private Function IsRoaming(ByVal prop As System.Configuration.SettingsProperty) As Boolean
        ' Determine if this setting should be roaming or local
        ' Check for the Roaming Attribute
        For Each Attrib As DictionaryEntry In prop.Attributes
            Dim a As Attribute = CType(Attrib.Value, Attribute)
            If TypeOf a Is System.Configuration.SettingsManageabilityAttribute Then Return True
        Next
        Return False
    End Function




End Class
