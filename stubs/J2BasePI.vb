' Stand-in for the host library J2BasePI: the plug-in interfaces and the settings event.
Imports System.ComponentModel

Namespace J2BasePI
    Public Interface iJ2BasePI
        Event SettingsAction(sender As iJ2BasePI, ByRef e As PluginSettingsEventArgs)
        Property enuSettingsType As App_Library.enumPluginSettingsType
        Sub EditSettings()
        Sub PluginInitialized()
        ReadOnly Property AboutAuthor As String
        ReadOnly Property AboutCopyright As String
        ReadOnly Property AboutDescription As String
        ReadOnly Property AboutFullName As String
        ReadOnly Property AboutDate As Date
        ReadOnly Property AboutVersion As Version
        ReadOnly Property DLLFile As String
        Property GetSuffixName As String
        ReadOnly Property ContextMenuStrip As ContextMenuStrip
        ReadOnly Property ToolTipText As String
        ReadOnly Property UID As Guid
        ReadOnly Property Logo As Drawing.Image
        ReadOnly Property SortOrder As Byte
        ReadOnly Property Enabled As Boolean
    End Interface

    Public Interface iJ2BaseSettingsPI
        Event PropertyGridSettings(sender As Object, e As CancelEventArgs)
    End Interface

    ''' <summary>Asks the host to load or save one named setting of a plug-in, as XML text.</summary>
    Public Class PluginSettingsEventArgs
        Inherits EventArgs

        Public Enum enumSettingAction
            LoadSetting
            SaveSetting
        End Enum

        Public Property SettingAction As enumSettingAction
        Public Property Plugin As iJ2BasePI
        Public Property SettingName As String
        Public Property SettingValue As String
    End Class

    Public Class App_Library
        Public Enum enumPluginSettingsType
            PerComputerName
        End Enum
    End Class
End Namespace
