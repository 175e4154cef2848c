' Prompts for an item's weight in a modal dialog and gives the host the plugin's about information
' and settings. The settings are not stored here. The host must handle SettingsAction, which asks
' for a setting named "General" with a LoadSetting or SaveSetting request and passes the value as
' XML. Enabled and SortOrder load those settings on first read through GetSettings. EditSettings
' loads them, lets a PropertyGridSettings handler edit them, saves them back and replaces the
' cached copy.
Imports System.ComponentModel
Imports NORVORA

Public Class PI
    Implements IBSPI.IIBSPI
    Implements J2BasePI.iJ2BaseSettingsPI
    Implements J2BasePI.iJ2BasePI
    Implements IBSPI.iGetWeight

    ''' <summary>
    ''' A null result means the dialog closed with something other than OK, so callers must treat it
    ''' as cancelled. On OK the dialog's DWeight is converted to Decimal.
    ''' </summary>
    Public Function GetWeight(ItemDesc As String, UnitPrice As Decimal, oTransaction As IBS_DAL.Transaction2, oCDPlugin As IBSPI.iCustomerDisplay) As Decimal? Implements IBSPI.iGetWeight.GetWeight
        GetWeight = Nothing
        Dim oFrmGetWeight As New frmGetWeight With {.ItemDesc = ItemDesc, .DUnitPrice = UnitPrice, .oTransaction = oTransaction, .oCDPlugin = oCDPlugin}
        If oFrmGetWeight.ShowDialog = DialogResult.OK Then GetWeight = CDec(oFrmGetWeight.DWeight)
        ' Dispose is called only after DWeight has been read, because a form shown with ShowDialog
        ' is not disposed when it closes.
        oFrmGetWeight.Dispose()
    End Function
    Public Event PropertyGridSettings(sender As Object, e As CancelEventArgs) Implements J2BasePI.iJ2BaseSettingsPI.PropertyGridSettings
    Public Event SettingsAction(sender As J2BasePI.iJ2BasePI, ByRef e As J2BasePI.PluginSettingsEventArgs) Implements J2BasePI.iJ2BasePI.SettingsAction
    Public Property enuSettingsType As J2BasePI.App_Library.enumPluginSettingsType = J2BasePI.App_Library.enumPluginSettingsType.PerComputerName Implements J2BasePI.iJ2BasePI.enuSettingsType

    ''' <summary>
    ''' Handlers answer by writing SettingValue into e, which the caller then reads. With no
    ''' subscriber this throws instead of returning, so every settings read and edit fails until the
    ''' host subscribes.
    ''' </summary>
    Friend Sub RaiseSettingAction(ByRef e As J2BasePI.PluginSettingsEventArgs)
        If SettingsActionEvent IsNot Nothing Then
            RaiseEvent SettingsAction(Me, e)
        Else
            Throw New Exception("Event 'SettingsAction' is not handled!")
        End If
    End Sub
    Public Sub EditSettings() Implements J2BasePI.iJ2BasePI.EditSettings
        Dim oPluginSettings As clsPluginSettings = Nothing
        Dim oEventSetting As New J2BasePI.PluginSettingsEventArgs With {.SettingAction = J2BasePI.PluginSettingsEventArgs.enumSettingAction.LoadSetting, .Plugin = Me, .SettingName = "General"}
        RaiseSettingAction(oEventSetting)
        ' When the host has no stored value, nothing happens here: no default settings are
        ' created, unlike GetSettings, which throws in the same case.
        If oEventSetting.SettingValue IsNot Nothing Then
            oPluginSettings = clsPluginSettings.DeserializeFromXML(oEventSetting.SettingValue)

            ' Cancel starts as True, so the edit counts as cancelled and nothing is saved unless a
            ' handler sets it to False. With no handler at all, nothing is saved.
            Dim e As New System.ComponentModel.CancelEventArgs With {.Cancel = True}
            RaiseEvent PropertyGridSettings(oPluginSettings, e)
            If Not e.Cancel Then

                ' The same event args object is reused, so the setting name stays "General" for
                ' the save.
                oEventSetting.SettingValue = oPluginSettings.SerializeToXML
                oEventSetting.SettingAction = J2BasePI.PluginSettingsEventArgs.enumSettingAction.SaveSetting
                RaiseSettingAction(oEventSetting)
                ' The cache is replaced only after the save request returns. If a handler throws
                ' during the save, the old cached settings remain.
                _Settings = oPluginSettings
            End If
        End If
    End Sub

    Private ReadOnly Property Name As String Implements IBSPI.IIBSPI.Name
        Get
            Return "Get Weight Manually"
        End Get
    End Property

    Private Sub PluginInitialized() Implements J2BasePI.iJ2BasePI.PluginInitialized

    End Sub

    Public ReadOnly Property AboutAuthor As String Implements J2BasePI.iJ2BasePI.AboutAuthor
        Get
            Return "NORVORA Limited Development Team"
        End Get
    End Property

    Public ReadOnly Property AboutCopyright As String Implements J2BasePI.iJ2BasePI.AboutCopyright
        Get
            Return "© NORVORA Limited"
        End Get
    End Property

    Public ReadOnly Property AboutDescription As String Implements J2BasePI.iJ2BasePI.AboutDescription
        Get
            Return "NORVORA Software Get Weight manually"
        End Get
    End Property

    Public ReadOnly Property AboutFullName As String Implements J2BasePI.iJ2BasePI.AboutFullName
        Get
            Return "NORVORA Software Get Weight manually"
        End Get
    End Property

    Public ReadOnly Property AboutDate As Date Implements J2BasePI.iJ2BasePI.AboutDate
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly.LastWriteTime
        End Get
    End Property

    Public ReadOnly Property AboutVersion As Version Implements J2BasePI.iJ2BasePI.AboutVersion
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly.AssemblyVersion
        End Get
    End Property

    Public ReadOnly Property DLLFile As String Implements J2BasePI.iJ2BasePI.DLLFile
        Get
            Return New IO.FileInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FullName
        End Get
    End Property

    Public Property GetSuffixName As String = "" Implements J2BasePI.iJ2BasePI.GetSuffixName
    Private _ContextMenuStrip As ContextMenuStrip = Nothing
    Public ReadOnly Property ContextMenuStrip As ContextMenuStrip Implements J2BasePI.iJ2BasePI.ContextMenuStrip
        Get
            Return _ContextMenuStrip
        End Get
    End Property
    ''' <summary>
    ''' The tooltip always shows the same text as AboutDescription.
    ''' </summary>
    Public ReadOnly Property ToolTipText As String Implements J2BasePI.iJ2BasePI.ToolTipText
        Get
            Return AboutDescription
        End Get
    End Property
    Public ReadOnly Property UID As Guid Implements J2BasePI.iJ2BasePI.UID
        Get
            ' The GUID is parsed from a constant, so the identity is identical on every call and
            ' every machine.
            Return Guid.Parse("cdf96f7a-9588-4885-bdae-55b54775c9ca")
        End Get
    End Property
    Public ReadOnly Property Logo As Image Implements J2BasePI.iJ2BasePI.Logo
        Get
            Return My.Resources.Get_Weight_J2_Manual
        End Get
    End Property

    Public ReadOnly Property SortOrder As Byte Implements J2BasePI.iJ2BasePI.SortOrder
        Get
            ' The first read can throw if no host handler is attached or no settings are stored.
            ' After that the cached value is returned.
            GetSettings()
            Return _Settings.SortOrder
        End Get
    End Property

    Public ReadOnly Property Enabled As Boolean Implements J2BasePI.iJ2BasePI.Enabled
        Get
            GetSettings()
            Return _Settings.Enabled
        End Get
    End Property

    Friend _Settings As clsPluginSettings = Nothing
    Private Sub GetSettings()
        ' Settings are loaded from the host once and cached, so later reads of Enabled and
        ' SortOrder do not raise SettingsAction again; EditSettings replaces the cache when it saves.
        If _Settings Is Nothing Then
            Dim oEventSetting As New J2BasePI.PluginSettingsEventArgs With {.SettingAction = J2BasePI.PluginSettingsEventArgs.enumSettingAction.LoadSetting, .Plugin = Me, .SettingName = "General"}
            RaiseSettingAction(oEventSetting)
            If oEventSetting.SettingValue IsNot Nothing Then
                _Settings = clsPluginSettings.DeserializeFromXML(oEventSetting.SettingValue)

            Else
                ' A missing value throws rather than falling back to defaults. Because _Settings
                ' stays Nothing, each later read of Enabled or SortOrder asks the host again and
                ' can throw again.
                Throw New Exception("Could not get Settigns for this Plugin!")
            End If
        End If
    End Sub

End Class
