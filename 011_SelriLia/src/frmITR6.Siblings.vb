Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR6 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR6

    ' From frmITR516 (frmITR516.vb).
    Private BusinessID As Integer

    ' From frmITR516 (frmITR516.58.vb).
    Dim blnLoadFormITR As Boolean

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

    ' From frmITR516 (frmITR516.33.vb).
    Dim strAssessmentYear As String

End Class
