''' <summary>
''' PI.GetWeight as the host calls it; the test is the customer display, and drives the dialog
''' once it is shown. Nothing is asserted inside the dialog, so a failure can't leave it open.
''' </summary>
Public Class GetWeightTests
    Implements IBSPI.iCustomerDisplay

    ''' <summary>
    ''' Each customer display event is recorded as its message type, followed by the item
    ''' description when a weight display object came with it.
    ''' </summary>
    Private ReadOnly Events As New List(Of String)
    ''' <summary>
    ''' The weight display object that the plug-in hands over is the dialog itself, which is why it
    ''' can be kept as a frmGetWeight.
    ''' </summary>
    Private oForm As frmGetWeight
    ''' <summary>
    ''' This is set by GetWeight before the plug-in shows the dialog, and it runs once the dialog is
    ''' visible.
    ''' </summary>
    Private OnShown As Action(Of frmGetWeight)

    Private Sub DisplayPOSEvent(MessageType As IBSPI.enumCDMessageType, oObject As Object) Implements IBSPI.iCustomerDisplay.DisplayPOSEvent
        ' The SetToItemDesc event arrives without a display object, as the expected Events show,
        ' so oDisplay is Nothing there.
        Dim oDisplay As IBSPI.iCDWeightDisplay = oObject
        Events.Add(MessageType.ToString & If(oDisplay Is Nothing, "", " " & oDisplay.ItemDesc))
        ' GetWeight is reported more than once for each dialog, so only the first report hooks
        ' Shown.
        If oForm Is Nothing AndAlso oDisplay IsNot Nothing Then
            oForm = oDisplay
            AddHandler oForm.Shown, Sub() OnShown(oForm)
        End If
    End Sub

    Private Function GetWeight(sItemDesc As String, dUnitPrice As Decimal, oOnShown As Action(Of frmGetWeight)) As Decimal?
        Dim oTransaction As New IBS_DAL.Transaction2
        oTransaction.DAUnitPrice.DACode = 2
        oTransaction.DALineTotals.DACode = 2
        OnShown = oOnShown
        Return New PI().GetWeight(sItemDesc, dUnitPrice, oTransaction, Me)
    End Function

    Private Shared Function Find(oForm As frmGetWeight, sName As String) As Control
        ' This searches nested controls too. A name that is not found throws instead of returning
        ' Nothing.
        Return oForm.Controls.Find(sName, True)(0)
    End Function

    <Fact>
    Public Sub DoneReturnsTheKeyedWeightTheTotalFollowsItAndAnEmptiedBoxKeepsBoth()
        Dim sTotal As String = Nothing
        Dim sTotalWhenEmptied As String = Nothing
        ' With a weight of 1.250 and a unit price of 4, the total is 1.25 × 4 = 5.00, shown with
        ' two decimals because of DACode 2.
        Dim dWeight As Decimal? = GetWeight("Bananas", 4D,
            Sub(f)
                Find(f, "txtWeight").Text = "1.250"
                sTotal = f.TotValue
                Find(f, "txtWeight").Text = ""
                sTotalWhenEmptied = f.TotValue
                ' The dialog's AcceptButton is its Done button; ShowDialog returns, and GetWeight
                ' gives back the keyed weight.
                f.AcceptButton.PerformClick()
            End Sub)
        Assert.Equal(1.25D, dWeight)
        Assert.Equal("5.00", sTotal)
        Assert.Equal("5.00", sTotalWhenEmptied)
        Assert.Equal({"GetWeight Bananas", "GetWeight Bananas", "SetToItemDesc"}, Events)
    End Sub

    <Fact>
    Public Sub CancelReturnsNothingAndResetsTheDisplay()
        Dim dWeight As Decimal? = GetWeight("Bananas", 4D,
            Sub(f)
                Find(f, "txtWeight").Text = "1.250"
                f.CancelButton.PerformClick()
            End Sub)
        ' A cancelled dialog returns Nothing even though a weight was typed.
        Assert.Null(dWeight)
        ' The display is set back to the item description even on cancel.
        Assert.Equal("SetToItemDesc", Events.Last)
    End Sub

    <Fact>
    Public Sub WithNoDescriptionOrPriceOnlyTheWeightBoxShows()
        Dim sShown As String = Nothing
        ' An empty description and a price of 0 hide the price, the labels, the total and the
        ' description.
        GetWeight("", 0D,
            Sub(f)
                ' Visible is true only for a control that is shown together with its parents;
                ' inside Shown, that is every control the dialog displays.
                sShown = String.Join(" ", From sName In {"txtWeight", "txtUnitPrice", "lblEqual", "txtTotValue", "lblKgAt", "txtItemDescription"}
                                          Where Find(f, sName).Visible)
                f.CancelButton.PerformClick()
            End Sub)
        Assert.Equal("txtWeight", sShown)
    End Sub
End Class
