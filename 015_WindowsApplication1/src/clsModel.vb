''' <summary>
''' Records that clsChallanFill.ReadOLTASChalln reads from the text of the paid-challan (OLTAS)
''' statement, one per challan.
''' </summary>
Public Class clsModel
    Public Class OTLASChallan
        Public BSRCode As String
        Public ChallanTenderDate As String
        Public ChallanSerialNo As String
        Public LHeadCode As String
        Public ChallanAmt As String
    End Class
End Class
