' Stand-in for a customer display, which is a device: it prints each event that it is shown.
Namespace CustomerDisplay
    Public Class ConsoleCustomerDisplay
        Implements IBSPI.iCustomerDisplay

        Public Sub DisplayPOSEvent(MessageType As IBSPI.enumCDMessageType, oObject As Object) Implements IBSPI.iCustomerDisplay.DisplayPOSEvent
            Dim oWeightDisplay As IBSPI.iCDWeightDisplay = TryCast(oObject, IBSPI.iCDWeightDisplay)
            Console.WriteLine("Customer display: " & MessageType.ToString &
                If(oWeightDisplay Is Nothing, "", " " & oWeightDisplay.ItemDesc & " @ " & oWeightDisplay.UnitPrice))
        End Sub
    End Class
End Namespace
