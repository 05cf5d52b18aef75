' Reads and writes a small XML settings file whose path is the calling assembly's location plus
' ".config". AppSettings parses the children of every appSettings element into a new Hashtable on
' each access and returns whatever it gathered before any failure. WriteAppSettings rebuilds the
' file from scratch with three add entries taken from global state: the serial port name, the
' settings file path and the debug level. Errors inside either read or write are logged rather
' than thrown.
Imports System.IO
Imports System.Reflection
Imports System.Xml

Public Class ConfigurationSettings

    ''' <summary>
    ''' The reader looks for sectionTag anywhere in the document, while the writer nests it directly
    ''' under parentTag.
    ''' </summary>
    Private Const parentTag As String = "configuration"
    Private Const sectionTag As String = "appSettings"

    Public Shared ReadOnly Property AppSettings() As Hashtable
        Get
            Dim appSet As New Hashtable(5)
            Dim configPath As String
            Dim appPath As String = Assembly.GetCallingAssembly().GetName().CodeBase
            Dim appSettingsFile As FileStream

            configPath = New Uri(appPath).LocalPath & ".config"
            appSettingsFile = Nothing

            Try
                Dim RssDoc As New XmlDocument

                appSettingsFile = New FileStream(configPath, FileMode.Open, FileAccess.Read)
                ' With XmlResolver set to Nothing, the reader does not fetch external DTDs or
                ' entities while loading.
                RssDoc.Load(New XmlTextReader(appSettingsFile) With {.XmlResolver = Nothing})
                ' The stream is closed once the document is in memory; the catch block closes it
                ' again if loading failed, which FileStream tolerates.
                appSettingsFile.Close()
                ' load appsettings section into nodelist
                Dim appNodes As XmlNodeList = RssDoc.GetElementsByTagName(sectionTag)
                ' loop thru the nodelist
                For Each appNode As XmlNode In appNodes
                    ' load each add child's key and value into the hashtable
                    For Each appChildNode As XmlNode In appNode.ChildNodes
                        Dim NodeAttColl As XmlAttributeCollection = appChildNode.Attributes
                        ' A repeated key makes Hashtable.Add throw, and a child without both
                        ' attributes (or a non-element child with no Attributes) throws here too;
                        ' either ends parsing, keeping earlier entries.
                        appSet.Add(NodeAttColl("key").Value, NodeAttColl("value").Value)
                    Next
                Next
            Catch ex As Exception
                If appSettingsFile IsNot Nothing Then
                    appSettingsFile.Close()
                End If
                DebugLogWriteLine("ConfigSettings.Get: Could not process app config", ETrace.eShowErrors)
            End Try

            ' The table is empty when the file is missing or unreadable.
            Return appSet
        End Get
    End Property

    ''' <summary>
    ''' FileMode.Create truncates the file, so any keys other than these three are lost on each
    ''' write.
    ''' </summary>
    Public Shared Sub WriteAppSettings()
        Dim configPath As String
        Dim appPath As String = Assembly.GetCallingAssembly().GetName().CodeBase
        Dim appSettingsFile As FileStream
        Dim settingsWriter As XmlWriter

        configPath = New Uri(appPath).LocalPath & ".config"
        appSettingsFile = Nothing
        settingsWriter = Nothing

        Try
            ' This logs the settings file path being stored, not the config file path being
            ' written.
            DebugLogWriteLineTS("Using settings file " & gPersistantSettings.SettingsFilePath, ETrace.eShowInfo)
            appSettingsFile = New FileStream(configPath, FileMode.Create)
            Dim xmlsets As New XmlWriterSettings
            xmlsets.Indent = True
            xmlsets.IndentChars = "    "
            settingsWriter = XmlWriter.Create(appSettingsFile, xmlsets)
            settingsWriter.WriteStartDocument()
            settingsWriter.WriteStartElement(parentTag)
            settingsWriter.WriteStartElement(sectionTag)
            settingsWriter.WriteStartElement("add")
            settingsWriter.WriteAttributeString("key", "comport")
            settingsWriter.WriteAttributeString("value", gMainForm.SerialPort1.PortName)
            settingsWriter.WriteEndElement()
            settingsWriter.WriteStartElement("add")
            settingsWriter.WriteAttributeString("key", "settingsfilepath")
            settingsWriter.WriteAttributeString("value", gPersistantSettings.SettingsFilePath)
            settingsWriter.WriteEndElement()
            settingsWriter.WriteStartElement("add")
            settingsWriter.WriteAttributeString("key", "debuglevel")
            settingsWriter.WriteAttributeString("value", CStr(gDebugLogLevel))
            settingsWriter.WriteEndElement()
            ' These close appSettings, then configuration.
            settingsWriter.WriteEndElement()
            settingsWriter.WriteEndElement()
        Catch ex As Exception
            DebugLogWriteLineTS("WriteAppConfig:" & ex.Message, ETrace.eShowErrors)
        Finally
            ' The writer is closed before the stream so its buffered XML reaches the still-open
            ' file; reversing the order would lose output.
            If settingsWriter IsNot Nothing Then
                settingsWriter.Close()
            End If
            If appSettingsFile IsNot Nothing Then
                appSettingsFile.Close()
            End If
        End Try
    End Sub


End Class
