''' <summary>The plug-in's settings, with the test acting as the host that stores them.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so Stored and Actions start empty and each test
    ''' gets its own PI.
    ''' </summary>
    Private ReadOnly oPI As New PI
    Private ReadOnly Stored As New Dictionary(Of String, String)
    Private ReadOnly Actions As New List(Of String)

    Public Sub New()
        AddHandler oPI.SettingsAction, AddressOf OnSettingsAction
    End Sub

    ''' <summary>
    ''' The test acts as the host: it records every request and checks that the request names this
    ''' plug-in.
    ''' </summary>
    Private Sub OnSettingsAction(sender As iJ2BasePI, ByRef e As PluginSettingsEventArgs)
        Assert.Same(oPI, e.Plugin)
        Actions.Add(e.SettingAction.ToString & " " & e.SettingName)
        If e.SettingAction = PluginSettingsEventArgs.enumSettingAction.LoadSetting Then
            ' When the name is absent, TryGetValue writes Nothing into SettingValue, the same as a
            ' host with nothing stored.
            Stored.TryGetValue(e.SettingName, e.SettingValue)
        Else
            Stored(e.SettingName) = e.SettingValue
        End If
    End Sub

    <Fact>
    Public Sub EnabledAndSortOrderAreReadFromTheGeneralSettingOnce()
        Stored("General") = "<clsPluginSettings><Enabled>true</Enabled><SortOrder>7</SortOrder></clsPluginSettings>"
        Assert.True(oPI.Enabled)
        Assert.Equal(CByte(7), oPI.SortOrder)
        ' Two reads cause a single load, so the plug-in keeps the General setting after the first
        ' read.
        Assert.Equal({"LoadSetting General"}, Actions)
    End Sub

    <Fact>
    Public Sub ReadingSettingsThrowsWithNoStoredValueOrNoHandler()
        ' Assert.Throws matches the exact type, so both cases must raise a plain Exception and not
        ' a subclass.
        Assert.Throws(Of Exception)(Function() oPI.Enabled)
        Assert.Throws(Of Exception)(Function() New PI().SortOrder)
    End Sub

    <Fact>
    Public Sub EditSettingsSavesAndUsesTheEditedGeneralSettingOnlyWhenCancelIsCleared()
        Stored("General") = "<clsPluginSettings><Enabled>true</Enabled><SortOrder>1</SortOrder></clsPluginSettings>"
        Dim bOK As Boolean = False
        AddHandler oPI.PropertyGridSettings,
            Sub(sender As Object, e As ComponentModel.CancelEventArgs)
                ' Cancel arrives set, so a handler that does nothing discards the edit.
                Assert.True(e.Cancel)
                ' The edit is made on the object in either case, but the cancelled run shows that
                ' it is not kept.
                DirectCast(sender, clsPluginSettings).SortOrder = 9
                e.Cancel = Not bOK
            End Sub
        Assert.Equal(CByte(1), oPI.SortOrder)

        oPI.EditSettings()
        ' Every EditSettings call loads General again, even though it is already held.
        Assert.Equal({"LoadSetting General", "LoadSetting General"}, Actions)
        Assert.Equal(CByte(1), oPI.SortOrder)

        bOK = True
        oPI.EditSettings()
        ' OK is followed by a single save, and SortOrder then reads 9 without another load.
        Assert.Equal({"LoadSetting General", "LoadSetting General", "LoadSetting General", "SaveSetting General"}, Actions)
        Assert.Equal(CByte(9), oPI.SortOrder)
        Dim oSaved As clsPluginSettings = clsPluginSettings.DeserializeFromXML(Stored("General"))
        ' The save writes the whole object, so Enabled survives the round trip.
        Assert.True(oSaved.Enabled)
        Assert.Equal(CByte(9), oSaved.SortOrder)
    End Sub

    <Fact>
    Public Sub EditSettingsSavesNothingWithNoStoredValue()
        ' The handler would clear Cancel, but with no stored value only the load happens and
        ' nothing is saved.
        AddHandler oPI.PropertyGridSettings, Sub(sender As Object, e As ComponentModel.CancelEventArgs) e.Cancel = False
        oPI.EditSettings()
        Assert.Equal({"LoadSetting General"}, Actions)
    End Sub
End Class
