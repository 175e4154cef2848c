' Stand-in for the host library IBS_DAL: a sale's transaction with the decimal accuracies it keeps.
Namespace IBS_DAL
    ''' <summary>A decimal accuracy; here its code is the number of decimal places kept.</summary>
    Public Class DecimalAccuracy
        Public Property DACode As Integer
    End Class

    Public Class Transaction2
        Public Property DAUnitPrice As New DecimalAccuracy
        Public Property DALineTotals As New DecimalAccuracy
    End Class
End Namespace
