Imports System.Configuration
Imports System.Reflection

''' <summary>
''' Reads and writes the appSettings of the program's own .config file.
''' </summary>
Public Class clsAppConfigSettings

    Public Shared Function getConfigFilePath() As String
        Return AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    End Function

    ''' <summary>Nothing when the key is absent.</summary>
    Public Shared Function ReadSetting(ByVal strKey As String) As String
        Return ConfigurationManager.AppSettings(strKey)
    End Function

    ''' <summary>Saves the value into the .config file and reloads the section, so that
    ''' ConfigurationManager.AppSettings sees it at once.</summary>
    Public Shared Sub WriteSetting(ByVal strKey As String, ByVal strValue As String)
        Dim map As New ExeConfigurationFileMap()
        map.ExeConfigFilename = getConfigFilePath()
        Dim config As Configuration = ConfigurationManager.OpenMappedExeConfiguration(map, ConfigurationUserLevel.None)
        If config.AppSettings.Settings(strKey) Is Nothing Then
            config.AppSettings.Settings.Add(strKey, strValue)
        Else
            config.AppSettings.Settings(strKey).Value = strValue
        End If
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
        ' Mono's RefreshSection keeps the configuration it has loaded, so that copy is dropped and
        ' the file is read again on the next access.
        Dim configSystem As Object = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing)
        configSystem?.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance)?.SetValue(configSystem, Nothing)
    End Sub
End Class
