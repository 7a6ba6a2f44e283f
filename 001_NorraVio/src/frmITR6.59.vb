' Loads one assessee's saved audit, other-information and quantity details for the year in strAY
' into this form's controls and spread sheets. The form-level strsql, intAssesseeNo and strAY must
' be set first, and each query runs through GetTable. BussOtherInfo fills the flag combos, auditor
' fields and GST boxes, and is read again later for the other-information sheet. OtherAuditDetail,
' OtherAuditReportDetail and the three Form3CD quantity tables then fill their grids row by row.
' Each grid grows only as rows arrive and is not cleared first, so earlier cell text beyond the
' loaded rows stays.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports OpenQA.Selenium.PhantomJS
Imports System.Runtime.InteropServices.ComTypes
Imports System.Resources
Imports Microsoft.Office.Interop
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the auditor list first, then overwrites controls from stored data. Controls for which
    ''' no record or column value exists keep whatever they held before the call.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()
        Dim I As Integer
        Dim dt As DataTable
        Dim CodeS48 As String
        'fill auditor name
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        dt = GetTable(strsql)
        ' Every col17 value from the master rows marked as auditors becomes a choice in the
        ' auditor name list, in the order the query returns them.
        For I = 0 To dt.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dt.Rows(I)(0).ToString))
        Next I

        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt.Clear()
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Boolean columns come back as "True" or "False" through ToString. DBNull gives an
            ' empty string, so a missing value shows as "No".
            If dt.Rows(0)("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dt.Rows(0)("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If
            ' Only a true value is written here. Otherwise cboAccountant keeps its current text.
            If dt.Rows(0)("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If

            mskFurnishingDate.Text = dt.Rows(0)("AuditFurnishDate").ToString
            If IsDBNull(dt.Rows(0)("AuditorName")) = False Then
                ' The saved name is added as an item whether or not the master list already holds
                ' it, so that setting Text below matches an entry.
                Trim(txtAuditorName.Items.Add(dt.Rows(0)("AuditorName")))
                txtAuditorName.Text = dt.Rows(0)("AuditorName").ToString
            End If
            txtAuditorMembershipNo.Text = dt.Rows(0)("AuditorMemNo").ToString
            mskDateofAuditReport1.Text = dt.Rows(0)("AuditDate").ToString
            txtAuditorNameProprietorshipFirm.Text = dt.Rows(0)("AuditorFirmName").ToString
            mskAuditorPAN.Text = dt.Rows(0)("AuditorPAN").ToString
            mskFurnishingDate.Text = dt.Rows(0)("AuditFurnishDate").ToString
            txtAuditFirmRegNo.Text = dt.Rows(0)("FirmRegNo").ToString
            txtTotAmtExpenditure.Text = dt.Rows(0)("Decrease145A").ToString
            txtRelGoodsServExemptFrmGST.Text = dt.Rows(0)("GSTExempt").ToString 'GSTcomposition, GSTreg, GSTTotReg ,GSTnotReg
            txtEntitiesFallUndCompScheme.Text = dt.Rows(0)("GSTcomposition").ToString
            txtOthRegisteredEntities.Text = dt.Rows(0)("GSTreg").ToString
            txtTotPaymntRegEntities.Text = dt.Rows(0)("GSTTotReg").ToString
            txtPaymntMadeNotRegUndGST.Text = dt.Rows(0)("GSTnotReg").ToString

            ' strAY is compared as a string. For a "YYYY-YY" value such as "2016-17", "2016-17" <
            ' "2017-18" holds, so years before 2017-18 get the GSTreg and GSTcomposition values in
            ' swapped boxes. Any error here is swallowed and keeps the values set just above.
            Try
                If strAY < "2017-18" Then
                    txtEntitiesFallUndCompScheme.Text = dt.Rows(0)("GSTreg").ToString
                    txtOthRegisteredEntities.Text = dt.Rows(0)("GSTcomposition").ToString
                End If
            Catch ex As Exception
            End Try
        Else
            ' With no BussOtherInfo row, only the two section combos are reset. The auditor fields
            ' keep their previous contents.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        strsql = "Select AuditSection,AuditDate From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        ' cbo92E starts at "No" and turns "Yes" as soon as any row goes into the audit section
        ' grid.
        cbo92E.Text = "No"
        For I = 0 To dt.Rows.Count - 1
            ' This keeps the sheet at least one row longer than the index being written. For
            ' example, with RowCount 3, I = 2 meets 2 >= 2 and RowCount becomes 4, leaving row 3
            ' free. A sheet starting at 0 rows gets exactly one row per record.
            If I >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
            ' From 2017-18 on, a 92E row goes to msk92E and chk92E instead of the grid. The grid
            ' row at that index is left unwritten, and with several 92E rows the last date wins.
            If dt.Rows(I)("AuditSection").ToString = "92E" And strAY >= "2017-18" Then
                msk92E.Text = dt.Rows(I)("AuditDate").ToString
                chk92E.Checked = True
            Else
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(I, 0).Text = dt.Rows(I)("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(I, 1).Text = dt.Rows(I)("AuditDate").ToString
            End If
        Next

        strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            ' Same growth rule as the audit section grid. Each report row maps act, section and
            ' date to columns 0 to 2.
            If I >= sprAuditReport_Sheet1.RowCount - 1 Then sprAuditReport_Sheet1.RowCount += 1
            sprAuditReport_Sheet1.Cells(I, 0).Text = dt.Rows(I)("AuditAct").ToString
            sprAuditReport_Sheet1.Cells(I, 1).Text = dt.Rows(I)("AuditSection").ToString
            sprAuditReport_Sheet1.Cells(I, 2).Text = dt.Rows(I)("AuditDate").ToString
        Next
        ' The same BussOtherInfo row is read again to fill column 4 of the other-information sheet
        ' at fixed row positions. Rows not listed here are left untouched, so changing the sheet
        ' layout means changing these indexes together.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            sprOI_Sheet1.Cells(0, 4).Text = dt.Rows(0)("MethodOfAccounting").ToString
            ' A true flag shows as "Yes". Any other value, including a missing one, shows as "No".
            If dt.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(2, 4).Text = dt.Rows(0)("EffectOnPLFromAccountingStandard").ToString
            sprOI_Sheet1.Cells(5, 4).Text = dt.Rows(0)("RawMaterial").ToString
            sprOI_Sheet1.Cells(6, 4).Text = dt.Rows(0)("FinishedGoods").ToString
            If dt.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(7, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(8, 4).Text = dt.Rows(0)("EffectOnPLFromValuation").ToString
            sprOI_Sheet1.Cells(11, 4).Text = dt.Rows(0)("AmtSec28").ToString
            sprOI_Sheet1.Cells(12, 4).Text = dt.Rows(0)("Credits").ToString
            sprOI_Sheet1.Cells(13, 4).Text = dt.Rows(0)("EscalationClaims").ToString
            sprOI_Sheet1.Cells(14, 4).Text = dt.Rows(0)("OtherItem").ToString
            sprOI_Sheet1.Cells(15, 4).Text = dt.Rows(0)("CapitalReceipt").ToString

            ' Rows 90 to 97 take the tax amounts, and row 104 takes prior-period income.
            sprOI_Sheet1.Cells(90, 4).Text = dt.Rows(0)("ExciseDuty").ToString
            sprOI_Sheet1.Cells(91, 4).Text = dt.Rows(0)("ServiceTax").ToString
            sprOI_Sheet1.Cells(92, 4).Text = dt.Rows(0)("VAT").ToString
            sprOI_Sheet1.Cells(93, 4).Text = dt.Rows(0)("CGST").ToString
            sprOI_Sheet1.Cells(94, 4).Text = dt.Rows(0)("SGST").ToString
            sprOI_Sheet1.Cells(95, 4).Text = dt.Rows(0)("IGST").ToString
            sprOI_Sheet1.Cells(96, 4).Text = dt.Rows(0)("UTGST").ToString
            sprOI_Sheet1.Cells(97, 4).Text = dt.Rows(0)("OtherTax").ToString
            sprOI_Sheet1.Cells(104, 4).Text = dt.Rows(0)("IncomePriorPeriod").ToString

        End If

        dt = New DataTable
        ' Each traded item fills one row: name, unit, opening stock, purchases, sales, closing
        ' stock and shortage or excess.
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            If I >= sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
            sprGoodsTraded_Sheet1.Cells(I, 0).Text = dt.Rows(I)("ItemName").ToString
            CodeS48 = ""
            ' The unit is kept as text with a hyphen, and only the segment after the first hyphen
            ' is shown. For example, "A-B-C" gives "B". With no hyphen, column 1 keeps its
            ' previous text.
            If dt.Rows(I)("UnitOfMeasure").ToString.Contains("-") = True Then
                CodeS48 = dt.Rows(I)("UnitOfMeasure").ToString.Split("-")(1)
                sprGoodsTraded_Sheet1.Cells(I, 1).Text = CodeS48
            End If
            sprGoodsTraded_Sheet1.Cells(I, 2).Text = dt.Rows(I)("OpeningStock").ToString
            sprGoodsTraded_Sheet1.Cells(I, 3).Text = dt.Rows(I)("PurchasePreviousYr").ToString
            sprGoodsTraded_Sheet1.Cells(I, 4).Text = dt.Rows(I)("SalesPreviousYr").ToString
            sprGoodsTraded_Sheet1.Cells(I, 5).Text = dt.Rows(I)("ClosingStock").ToString
            sprGoodsTraded_Sheet1.Cells(I, 6).Text = dt.Rows(I)("ShortageOrExcess").ToString
        Next

        'RAW
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt.Clear()
        dt = GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            If I >= sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
            sprRawmaterial_Sheet1.Cells(I, 0).Text = dt.Rows(I)("ItemName").ToString
            CodeS48 = ""
            If dt.Rows(I)("UnitOfMeasure").ToString.Contains("-") = True Then
                CodeS48 = dt.Rows(I)("UnitOfMeasure").ToString.Split("-")(1)
                sprRawmaterial_Sheet1.Cells(I, 1).Text = CodeS48
            End If
            sprRawmaterial_Sheet1.Cells(I, 2).Text = dt.Rows(I)("OpeningStock").ToString
            sprRawmaterial_Sheet1.Cells(I, 3).Text = dt.Rows(I)("PurchasePreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(I, 4).Text = dt.Rows(I)("ConsumptionPreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(I, 5).Text = dt.Rows(I)("SalesPreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(I, 6).Text = dt.Rows(I)("ClosingStock").ToString
            sprRawmaterial_Sheet1.Cells(I, 7).Text = dt.Rows(I)("FinishedProdYield").ToString
            sprRawmaterial_Sheet1.Cells(I, 8).Text = dt.Rows(I)("PercentYield").ToString
            ' A positive stored percentage is divided by 100, so 85 becomes 0.85. Zero, negative
            ' and non-numeric values (Val gives 0 for the last) stay as they were stored.
            If Val(sprRawmaterial_Sheet1.Cells(I, 8).Value) > 0 Then
                sprRawmaterial_Sheet1.Cells(I, 8).Text = Val(sprRawmaterial_Sheet1.Cells(I, 8).Value) / 100
            End If
            sprRawmaterial_Sheet1.Cells(I, 9).Text = dt.Rows(I)("ShortageOrExcess").ToString
        Next

        'FP
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt.Clear()
        dt = GetTable(strsql)
        For I = 0 To dt.Rows.Count - 1
            If I >= sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
            sprFinishedProduct_Sheet1.Cells(I, 0).Text = dt.Rows(I)("ItemName").ToString
            CodeS48 = ""
            If dt.Rows(I)("UnitOfMeasure").ToString.Contains("-") = True Then
                CodeS48 = dt.Rows(I)("UnitOfMeasure").ToString.Split("-")(1)
                sprFinishedProduct_Sheet1.Cells(I, 1).Text = CodeS48
            End If
            sprFinishedProduct_Sheet1.Cells(I, 2).Text = dt.Rows(I)("OpeningStock").ToString
            sprFinishedProduct_Sheet1.Cells(I, 3).Text = dt.Rows(I)("PurchasePreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(I, 4).Text = dt.Rows(I)("QuanMfgPreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(I, 5).Text = dt.Rows(I)("SalesPreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(I, 6).Text = dt.Rows(I)("ClosingStock").ToString
            sprFinishedProduct_Sheet1.Cells(I, 7).Text = dt.Rows(I)("ShortageOrExcess").ToString
        Next

        ' Only the last table read is disposed. The earlier ones were simply replaced in dt.
        dt.Dispose()
    End Sub
End Class
