''' <summary>
''' An example host: it creates PI as the point-of-sale host would, keeps the plug-in's settings as
''' files in the settings folder beside this program and prints what the host shows of it. With
''' "settings" it edits the settings; with "weigh description unitprice" it asks for a weight.
''' </summary>
Module Program
    ''' <summary>
    ''' Each setting is kept in its own file in this folder, named after the setting with ".xml"
    ''' added, so "General" is stored as settings\General.xml.
    ''' </summary>
    Private ReadOnly SettingsFolder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings")

    ''' <summary>
    ''' Windows Forms dialogs, such as the property grid and the weight dialog, expect a
    ''' single-threaded apartment.
    ''' </summary>
    <STAThread>
    Sub Main(args As String())
        Dim oPI As New PI
        ' This handler is attached before any property is read. Enabled and SortOrder load the
        ' General setting through this event, and the tests show that reading them throws when no
        ' handler supplies a value.
        AddHandler oPI.SettingsAction, AddressOf OnSettingsAction

        Show("Name", Function() CType(oPI, IBSPI.IIBSPI).Name)
        Show("AboutFullName", Function() oPI.AboutFullName)
        Show("AboutDescription", Function() oPI.AboutDescription)
        Show("AboutAuthor", Function() oPI.AboutAuthor)
        Show("AboutCopyright", Function() oPI.AboutCopyright)
        Show("AboutDate", Function() oPI.AboutDate)
        Show("AboutVersion", Function() oPI.AboutVersion)
        Show("DLLFile", Function() oPI.DLLFile)
        Show("UID", Function() oPI.UID)
        Show("ToolTipText", Function() oPI.ToolTipText)
        Show("enuSettingsType", Function() oPI.enuSettingsType)
        Show("Logo size", Function() oPI.Logo.Size)
        ' On a first run there is no settings file, so Enabled and SortOrder get no value. Show
        ' then prints an error line for each instead of ending the program.
        Show("Enabled", Function() oPI.Enabled)
        Show("SortOrder", Function() oPI.SortOrder)

        If args.Length = 1 AndAlso args(0) = "settings" Then
            ' EditSettings raises PropertyGridSettings, so this handler is needed only on this
            ' path.
            AddHandler oPI.PropertyGridSettings, AddressOf OnPropertyGridSettings
            oPI.EditSettings()
        ElseIf args.Length = 3 AndAlso args(0) = "weigh" Then
            ' A code of 2 keeps two decimal places for the unit price and line totals.
            Dim oTransaction As New IBS_DAL.Transaction2
            oTransaction.DAUnitPrice.DACode = 2
            oTransaction.DALineTotals.DACode = 2
            ' CDec parses the price with the current culture. An argument that is not a number
            ' throws here, and nothing catches it.
            Dim dWeight As Decimal? = oPI.GetWeight(args(1), CDec(args(2)), oTransaction, New CustomerDisplay.ConsoleCustomerDisplay)
            ' The tests show that Nothing comes back when the dialog is cancelled.
            Console.WriteLine(If(dWeight.HasValue, "Weight: " & dWeight.ToString, "No weight was entered."))
        End If
    End Sub

    ''' <summary>
    ''' The value is read inside the Try, so a property that throws, or one that returns Nothing
    ''' (ToString then throws), prints an error and the remaining lines still print.
    ''' </summary>
    Private Sub Show(sName As String, fValue As Func(Of Object))
        Try
            Console.WriteLine(sName & ": " & fValue().ToString)
        Catch ex As Exception
            Console.WriteLine(sName & ": error: " & ex.Message)
        End Try
    End Sub

    Private Sub OnSettingsAction(sender As J2BasePI.iJ2BasePI, ByRef e As J2BasePI.PluginSettingsEventArgs)
        Dim sFile As String = IO.Path.Combine(SettingsFolder, e.SettingName & ".xml")
        If e.SettingAction = J2BasePI.PluginSettingsEventArgs.enumSettingAction.LoadSetting Then
            ' A missing file answers with Nothing. The tests show that reading Enabled or
            ' SortOrder then throws, and that EditSettings saves nothing.
            e.SettingValue = If(IO.File.Exists(sFile), IO.File.ReadAllText(sFile), Nothing)
        Else
            ' CreateDirectory does nothing if the folder already exists, so the folder first
            ' appears on the first save.
            IO.Directory.CreateDirectory(SettingsFolder)
            IO.File.WriteAllText(sFile, e.SettingValue)
        End If
    End Sub

    ''' <summary>
    ''' Sender is the plug-in's clsPluginSettings object, and the grid edits it in place. The tests
    ''' show that e.Cancel arrives True and the plug-in saves only if it is cleared, so only OK
    ''' keeps the edit.
    ''' </summary>
    Private Sub OnPropertyGridSettings(sender As Object, e As ComponentModel.CancelEventArgs)
        Using oDialog As New Form With {.Text = "Get Weight Manually settings", .Size = New Size(400, 300)}
            Dim oOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            Dim oCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Bottom}
            ' The grid is added before the buttons, so it is docked last and fills only the space
            ' they leave; Cancel, added last, sits at the very bottom.
            oDialog.Controls.Add(New PropertyGrid With {.SelectedObject = sender, .Dock = DockStyle.Fill})
            oDialog.Controls.AddRange({oOK, oCancel})
            oDialog.AcceptButton = oOK
            oDialog.CancelButton = oCancel
            ' Closing the window with its close box also gives Cancel, so the edit is discarded.
            e.Cancel = oDialog.ShowDialog <> DialogResult.OK
        End Using
    End Sub
End Module
