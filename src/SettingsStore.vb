Imports System.Configuration

''' <summary>
''' The program's settings, kept as appSettings in its configuration file (PracticeTool.exe.config
''' beside the program).
''' </summary>
Public Module SettingsStore

#Region "  Module members  "

    Private ReadOnly m_configuration As Configuration = ConfigurationManager.OpenExeConfiguration(GetType(SettingsStore).Assembly.Location)

#End Region

#Region "  Settings  "

    ''' <summary>
    ''' Adds the setting with its default value only when it is not stored yet.
    ''' </summary>
    Public Sub AddSetting(ByVal name As String, ByVal value As String)
        If m_configuration.AppSettings.Settings(name) Is Nothing Then m_configuration.AppSettings.Settings.Add(name, value)
    End Sub

    ''' <summary>
    ''' Writes the settings to the configuration file.
    ''' </summary>
    Public Sub SaveSettings()
        m_configuration.Save(ConfigurationSaveMode.Modified)
    End Sub

    Public Property Setting(ByVal name As String) As String
        Get
            Return m_configuration.AppSettings.Settings(name).Value
        End Get
        Set(ByVal value As String)
            m_configuration.AppSettings.Settings(name).Value = value
        End Set
    End Property

    Public Property BooleanSetting(ByVal name As String) As Boolean
        Get
            Return Boolean.Parse(Setting(name))
        End Get
        Set(ByVal value As Boolean)
            Setting(name) = value.ToString()
        End Set
    End Property

    Public Property IntegerSetting(ByVal name As String) As Integer
        Get
            Return Integer.Parse(Setting(name))
        End Get
        Set(ByVal value As Integer)
            Setting(name) = value.ToString()
        End Set
    End Property

#End Region

End Module
