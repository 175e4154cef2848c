' Stand-in for the host library IBSPI: the plug-in and customer display interfaces.
Namespace IBSPI
    Public Interface IIBSPI
        ReadOnly Property Name As String
    End Interface

    Public Interface iGetWeight
        Function GetWeight(ItemDesc As String, UnitPrice As Decimal, oTransaction As IBS_DAL.Transaction2, oCDPlugin As iCustomerDisplay) As Decimal?
    End Interface

    Public Enum enumCDMessageType
        GetWeight
        SetToItemDesc
    End Enum

    Public Interface iCustomerDisplay
        Sub DisplayPOSEvent(MessageType As enumCDMessageType, oObject As Object)
    End Interface

    Public Interface iCDWeightDisplay
        Property ItemDesc As String
        ReadOnly Property UnitPrice As String
    End Interface
End Namespace
