' Reads and writes string settings kept in an XML configuration file at a path given by the
' caller, and mirrors the known keys into the public fields of this module. InitAppSettings must
' run first: it stores the path, and reading AppSettingsFilename creates a bare file if none
' exists. It then opens that file as a mapped configuration, keeps its appSettings section in
' shared state and calls GetAppSettings to fill the fields. GetAppSetting and SaveAppSetting work
' on that same shared section. Every failure is shown in a message box rather than passed to the
' caller.
Imports System.Configuration
Imports System.IO
Imports System.Xml

Module AppSettingsSupport

    ''' <summary>
    ''' These stay empty until GetAppSettings runs. SaveAppSetting changes only the configuration
    ''' section, not these fields.
    ''' </summary>
    Public QRZ_URL As String = ""
    Public QRZ_XMLData_URL As String = ""
    Public QRZ_Username As String = ""
    Public QRZ_Password As String = ""
    Public GoogleMaps_URL As String = ""
    Public ACMA_XMLData_URL As String = ""
    Public QSL_FTP_URL As String = ""
    Public QSL_FTP_Username As String = ""
    Public QSL_FTP_Password As String = ""
    Public MyCallsign As String = ""
    Public DatabasePath As String = ""

    ''' <summary>
    ''' Holds the path as given. It is read back through AppSettingsFilename, which makes sure the
    ''' file exists first.
    ''' </summary>
    Private _AppSettingsFilename As String
    Private AppConfigFile As Configuration
    Private AppConfig As AppSettingsSection

    Public Sub InitAppSettings(ByVal filename As String)

        Try
            _AppSettingsFilename = filename

            ' Reading AppSettingsFilename here creates the file if it is missing, so the open
            ' finds a configuration root. ConfigurationUserLevel.None means only this mapped file
            ' is used, with no per-user files.
            AppConfigFile = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap() With {.ExeConfigFilename = AppSettingsFilename}, ConfigurationUserLevel.None)

            AppConfig = AppConfigFile.AppSettings

            ' Must follow the assignment of AppConfig, because GetAppSettings reads that section.
            GetAppSettings()

        Catch ex As Exception
            MessageBox.Show("Error " & ex.StackTrace.Trim() & vbCrLf & ex.Message)
        End Try

    End Sub

    Private ReadOnly Property AppSettingsFilename() As String
        Get

            Try
                ' The check runs on every read of the property. An existing file is never
                ' overwritten.
                If (Not File.Exists(_AppSettingsFilename)) Then

                    ' Writes only an empty configuration root element, which the configuration
                    ' system can then open and add sections to.
                    Using Writer As XmlTextWriter = New XmlTextWriter(_AppSettingsFilename, Nothing)
                        Writer.Formatting = Formatting.Indented

                        Writer.WriteStartDocument()
                        Writer.WriteStartElement("configuration")
                        Writer.WriteEndElement()
                        Writer.WriteEndDocument()
                    End Using

                End If

                Return _AppSettingsFilename

            Catch ex As Exception
                MessageBox.Show("Error " & ex.StackTrace.Trim() & vbCrLf & ex.Message)
                ' An empty name is returned to InitAppSettings, whose own Try reports any error
                ' from the open that follows.
                Return ""
            End Try

        End Get
    End Property

    Friend Sub GetAppSettings()

        Try
            ' Counted before any defaults are added, so the save below happens only when at least
            ' one key was missing.
            Dim SettingCount As Integer = AppConfig.Settings.Count
            ' Each call returns the stored value, or adds the key with its default. On a first run
            ' all eleven keys are missing, so the count goes from 0 to 11 and the file is saved.
            QRZ_URL = GetAppSetting("QRZ_URL", "https://www.qrz.com/db/")
            QRZ_XMLData_URL = GetAppSetting("QRZ_XMLData_URL", "https://xmldata.qrz.com/xml/current/")
            QRZ_Username = GetAppSetting("QRZ_Username", "Your QRZ.Com Username")
            QRZ_Password = GetAppSetting("QRZ_Password", "Your QRZ.Com Password")
            GoogleMaps_URL = GetAppSetting("GoogleMaps_URL", "https://www.google.com/maps/")
            ACMA_XMLData_URL = GetAppSetting("ACMA_XMLData_URL", "http://api.acma.gov.au/SpectrumLicensingAPIOuterService/OuterService.svc/LicenceSearchXML?searchField=CALLSIGN&resultsLimit=1&searchText=")
            QSL_FTP_URL = GetAppSetting("QSL_FTP_URL", "ftp://ftp.qsl.net")
            QSL_FTP_Username = GetAppSetting("QSL_FTP_Username", "Your QSL.Net FTP Username")
            QSL_FTP_Password = GetAppSetting("QSL_FTP_Password", "Your QSL.Net FTP Password")
            MyCallsign = GetAppSetting("MyCallsign", "Your Callsign")
            DatabasePath = GetAppSetting("DatabasePath", "Your Database Path")

            ' Modified mode writes only what changed, which on first run means the defaults just
            ' added, so the file fills with placeholder values. With nothing added the file is left
            ' alone, since Mono would write a bare configuration, dropping every setting.
            If AppConfig.Settings.Count > SettingCount Then AppConfigFile.Save(ConfigurationSaveMode.Modified)

        Catch ex As Exception
            MessageBox.Show("Error " & ex.StackTrace.Trim() & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' An existing key returns its stored value even when that differs from DefaultValue. A missing
    ''' key is added in memory and saved at once only when WriteToFile is set; otherwise it waits
    ''' for a later Save. On any error the message is shown and "" is returned.
    ''' </summary>
    Public Function GetAppSetting(ByVal SettingName As String, ByVal DefaultValue As String, Optional ByVal WriteToFile As Boolean = False) As String

        Try
            ' See if the setting exists. Add setting with the default value if it doesn't exist.
            If (AppConfig.Settings.Item(SettingName) Is Nothing) Then
                AppConfig.Settings.Add(SettingName, DefaultValue)

                If WriteToFile Then
                    AppConfigFile.Save(ConfigurationSaveMode.Modified)
                End If

            End If

            Return AppConfig.Settings.Item(SettingName).Value

        Catch ex As Exception
            MessageBox.Show("Error " & ex.StackTrace.Trim() & vbCrLf & ex.Message)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' The key must already exist. For an unknown name Item returns Nothing, so setting Value
    ''' throws, the message is shown and nothing is added. Without WriteToFile the change stays in
    ''' memory only.
    ''' </summary>
    Public Sub SaveAppSetting(ByVal SettingName As String, ByVal SettingValue As String, Optional ByVal WriteToFile As Boolean = False)

        Try
            AppConfig.Settings.Item(SettingName).Value = SettingValue

            If WriteToFile Then
                AppConfigFile.Save(ConfigurationSaveMode.Modified)
            End If

        Catch ex As Exception
            MessageBox.Show("Error " & ex.StackTrace.Trim() & vbCrLf & ex.Message)
        End Try

    End Sub

End Module
