Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports System.Text


Public Class clsAppSettings
    Public Enum Config
        SharedFile
        PrivateFile
    End Enum

    Private _configFileName As String
    Private _configFileType As Config

    Public Shared filePath As String

    Public Sub New(ByVal ConfigFileType As Config)
        ' Save local config information
        _configFileType = ConfigFileType

        ' Initialize the config file
        InitializeConfigFile()
    End Sub

    Private Sub InitializeConfigFile()
        ' A stringBuilder object to build the path to the config file
        Dim _strConfigFileName As New StringBuilder()

        'Build depending on config file type
        Select Case _configFileType
            Case Config.PrivateFile
                'Looks after current user
                _strConfigFileName.Append(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData))
            Case Config.SharedFile
                'Looks after all users
                _strConfigFileName.Append(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData))
        End Select

        'Continue building path
        _strConfigFileName.Append("\")
        _strConfigFileName.Append(Application.CompanyName)
        _strConfigFileName.Append("\")
        _strConfigFileName.Append(Application.ProductName)
        _strConfigFileName.Append("\")
        _strConfigFileName.Append(Application.ProductVersion)

        'Create path if doesn't exist
        If Not Directory.Exists(_strConfigFileName.ToString()) Then
            Directory.CreateDirectory(_strConfigFileName.ToString())
        End If

        'Complete path
        _strConfigFileName.Append("\")
        _strConfigFileName.Append("application")
        _strConfigFileName.Append(".config")

        'Set object variable
        _configFileName = _strConfigFileName.ToString()

        filePath = _configFileName

        ' Check if the file path exists
        If Not File.Exists(_configFileName) Then
            'File does't exist, create it
            Dim _stream As StreamWriter
            _stream = New StreamWriter(File.Open(_configFileName, FileMode.Create))
            ' Add external XML definitions
            _stream.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
            ' Start the actual XML file
            _stream.WriteLine("<configuration>")
            ' Start the apps settings node
            _stream.WriteLine("  <appSettings>")
            ' Add a comment describing the section
            _stream.WriteLine("    <!--   User application and configured property settings go here.-->")
            ' Add a comment indicating how to add a new setting with code
            _stream.WriteLine("    <!--   Example: <add key=""settingName"" value=""settingValue""/> -->")
            ' End the apps settings node
            _stream.WriteLine("  </appSettings>")
            'End the actual xml file
            _stream.WriteLine("</configuration>")
            'Close and unbind the stream.
            _stream.Close()
        End If
    End Sub

    Public Function GetSetting(ByVal key As String) As String
        ' Initialize a new XmlDocument object
        Dim _xmlDoc As New XmlDocument()
        ' Load the config file to the xmlDoc object
        _xmlDoc.Load(_configFileName)
        ' Retrieve the key value pair
        Dim _xmlNode As XmlNode = _xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" & key & """]")
        ' Check if a xml node has been returned
        If Not _xmlNode Is Nothing Then
            ' Retrieve the Attributes object
            Dim _attributeValue As XmlAttribute = _xmlNode.Attributes.GetNamedItem("value")
            'return the value attribute
            Return _attributeValue.Value
        End If
        ' Return nothing if the node doesn't exists
        Return Nothing
    End Function

    Public Sub SaveSetting(ByVal key As String, ByVal value As String)
        ' create an xmlDocument object
        Dim _xmlDoc As New XmlDocument()
        ' Load the config file into the xml document
        _xmlDoc.Load(_configFileName)
        Dim _xmlElement As XmlElement
        ' Retrieve the XmlNode which contains the key / setting value pairs
        Dim _xmlNode As XmlNode = _xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" & key & """]")
        ' Check if this is a new key
        If Not _xmlNode Is Nothing Then
            'Existing Setting - find value attribute and save new value
            _xmlNode.Attributes.GetNamedItem("value").Value = value
        Else
            ' If new setting - create xml element with key and value attributes
            _xmlElement = _xmlDoc.CreateElement("add")
            _xmlElement.SetAttribute("key", key)
            _xmlElement.SetAttribute("value", value)

            ' Attempt to select the appsettings node
            _xmlNode = _xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
            ' Check if returned node is null
            If Not _xmlNode Is Nothing Then
                ' Append the xmlElement object
                _xmlNode.AppendChild(_xmlElement)
            Else
                Try
                    'Appsettings node doesn't yet exist create it
                    _xmlNode = _xmlDoc.DocumentElement.SelectSingleNode("/configuration")
                    'Append and create child
                    _xmlNode.AppendChild(_xmlDoc.CreateElement("appSettings"))
                    'Now appsettings node is created find it in the xml document
                    _xmlNode = _xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
                    'Append new setting
                    _xmlNode.AppendChild(_xmlElement)
                Catch ex As Exception
                    'Error handling
                    Throw New Exception("Could not set value", ex)
                End Try
            End If
        End If
        ' Save the configuration file
        _xmlDoc.Save(_configFileName)
    End Sub

End Class
