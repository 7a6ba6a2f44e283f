' The values clsDcoManager takes from frmIntimationAck's controls (the class was cut out of that
' form): mainform sets them from the DocumentSetting row, the checks read them.
Partial Public Class clsDcoManager
    Dim txtIntimation As String = ""
    Dim txtITRV As String = ""
    Dim txtITRVReceipt As String = ""
    Dim mskSearchDate As String = ""
    Dim txtAdditionalEmail As String = ""
    Dim txtPop3Host As String = ""
    Dim txtPort As String = ""
    Dim lblStatus As String = ""
    Dim optPop3 As Boolean
    Dim optOutlook As Boolean
End Class
