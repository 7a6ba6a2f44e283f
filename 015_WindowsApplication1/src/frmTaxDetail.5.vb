' Updates the form's validation label from the validation sheet's row count and sets the shared
' error flag on BriteRexMain to match.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Web
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web.UI.WebControls
Imports ElvaTec
Imports BriteRexApi21
Imports System.Data.OleDb

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation errormessage.
    ''' </summary>
    Public Sub ShowValidationerrorMsg()
        Try
            frmErrorValidationMsg.CheckValidationError()
            ' Each non-empty row of the validation sheet counts as one error, so three filled rows
            ' show Error Found (3).
            Dim iErrorCount As Double = frmErrorValidationMsg.sprValidation_Sheet1.NonEmptyRowCount
            If iErrorCount > 0 Then
                BriteRexMain.blnErrorFound = True
                lblvalidationerror.Visible = True
                lblvalidationerror.ForeColor = System.Drawing.Color.Red
                lblvalidationerror.Text = "Error Found (" & iErrorCount.ToString & ")"
            Else
                ' With zero rows the flag is cleared, but the label stays visible and shows Error
                ' Found (0) in green.
                BriteRexMain.blnErrorFound = False
                lblvalidationerror.Visible = True
                lblvalidationerror.ForeColor = System.Drawing.Color.Green
                lblvalidationerror.Text = "Error Found (" & iErrorCount.ToString & ")"
            End If
        Catch ex As Exception
            ' Exceptions are logged and reported, not rethrown.
            ClsError.LogException("frmTaxDetail - ShowValidationerrorMsg()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub

End Class
