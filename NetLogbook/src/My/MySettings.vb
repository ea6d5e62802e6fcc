Imports System.Configuration

Namespace My
    Partial Friend NotInheritable Class MySettings
        ' Mono's settings provider writes a setting that was not changed as an empty value, so the
        ' next start would read "" in place of its default: each value is set again before saving.
        Private Sub WriteUnchangedValues(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        ' The configuration whose user file holds these settings. Mono's settings provider keeps that file
        ' at a path of its own, which OpenExeConfiguration does not name, so the path is asked of it.
        Friend Shared Function UserConfiguration() As Configuration
            Dim provider As Type = GetType(SettingsProvider).Assembly.GetType("System.Configuration.CustomizableFileSettingsProvider")
            If provider Is Nothing Then Return ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
            Dim userFile As Func(Of String, String) = Function(name) CStr(provider.GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing))
            Dim map As New ExeConfigurationFileMap With {.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile,
                .RoamingUserConfigFilename = userFile("UserRoamingFullPath"), .LocalUserConfigFilename = userFile("UserLocalFullPath")}
            Return ConfigurationManager.OpenMappedExeConfiguration(map, ConfigurationUserLevel.PerUserRoamingAndLocal)
        End Function
    End Class
End Namespace
