' Loads one assessee's saved audit details and other business information for the current
' assessment year from the database into this form's combo boxes, text boxes and spreadsheet
' grids. It first fills the auditor name list from the master table, then reads BussOtherInfo,
' OtherAuditDetail, OtherAuditReportDetail and the three Form3CD stock tables in turn, each into
' its own controls or sheet. Every query is keyed by intAssesseeNo and strAY, so both must be set
' before the call. When BussOtherInfo has no row, the yes/no fields fall back to "No" and the
' method of accounting to "Mercantile".
Imports Microsoft.Office
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO.ReportWriter
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion.Compression
Imports Syncfusion.Compression.Zip
Imports Syncfusion.OfficeChart
Imports Syncfusion.Drawing
Imports Microsoft.Office.Interop.Word


Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Sub FillAuditorDetails_OI_QD()

        ' Clearing first means a repeated call rebuilds the auditor list instead of appending the
        ' same names again.
        txtAuditorName.Items.Clear()

        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        Dim dtAuditor As DataTable = GetTable(strsql)

        Dim IrowCount As Integer
        For IrowCount = 0 To dtAuditor.Rows.Count - 1
            ' Each auditor name stored in column col17 of master rows described as 'Auditor'
            ' becomes a choice in the list.
            Trim(txtAuditorName.Items.Add(dtAuditor.Rows(IrowCount).Item(0).ToString))
        Next

        ' Single quotes in strAY are doubled so the year text stays one SQL string literal; the
        ' assessee number is inserted unquoted as a number.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        Dim dtOI As New DataTable
        dtOI = GetTable(strsql)
        If dtOI.Rows.Count > 0 Then
            ' Flags are compared with the text "True", so False, DBNull (which gives an empty
            ' string) or any other value all show as "No".
            If dtOI.Rows(0)("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dtOI.Rows(0)("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If

            ' Only a true value changes this combo; otherwise it keeps whatever text it already
            ' had.
            If dtOI.Rows(0)("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = dtOI.Rows(0)("AuditFurnishDate").ToString
            ' The saved name is added to the list as well as set as the text, so it appears among
            ' the choices even when master has no matching auditor.
            If Not IsDBNull(dtOI.Rows(0)("AuditorName")) Then
                Trim(txtAuditorName.Items.Add(dtOI.Rows(0)("AuditorName").ToString))
                txtAuditorName.Text = dtOI.Rows(0)("AuditorName").ToString
            End If
            txtAuditorMembershipNo.Text = dtOI.Rows(0)("AuditorMemNo").ToString
            mskDateofAuditReport1.Text = dtOI.Rows(0)("AuditDate").ToString
            txtAuditorNameProprietorshipFirm.Text = dtOI.Rows(0)("AuditorFirmName").ToString
            mskAuditorPAN.Text = dtOI.Rows(0)("AuditorPAN").ToString
            txtAuditFirmRegNo.Text = dtOI.Rows(0)("FirmRegNo").ToString

            ' Sheet values sit in column 4 at fixed row positions, so each database field must
            ' keep its row index here; a blank method of accounting is shown as "Mercantile".
            sprOI_Sheet1.Cells(0, 4).Text = dtOI.Rows(0)("MethodOfAccounting").ToString
            If sprOI_Sheet1.Cells(0, 4).Text = "" Then
                sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            End If
            If dtOI.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(5, 4).Text = dtOI.Rows(0)("RawMaterial").ToString
            sprOI_Sheet1.Cells(6, 4).Text = dtOI.Rows(0)("FinishedGoods").ToString
            If dtOI.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(7, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(8, 4).Text = dtOI.Rows(0)("EffectOnPLFromValuation").ToString
            sprOI_Sheet1.Cells(11, 4).Text = dtOI.Rows(0)("AmtSec28").ToString
            sprOI_Sheet1.Cells(12, 4).Text = dtOI.Rows(0)("Credits").ToString
            sprOI_Sheet1.Cells(13, 4).Text = dtOI.Rows(0)("EscalationClaims").ToString
            sprOI_Sheet1.Cells(14, 4).Text = dtOI.Rows(0)("OtherItem").ToString
            sprOI_Sheet1.Cells(15, 4).Text = dtOI.Rows(0)("CapitalReceipt").ToString

            ' Rows 86 to 93 hold the tax amounts and row 99 the prior-period income, at the same
            ' fixed column 4.
            sprOI_Sheet1.Cells(86, 4).Text = dtOI.Rows(0)("ExciseDuty").ToString
            sprOI_Sheet1.Cells(87, 4).Text = dtOI.Rows(0)("ServiceTax").ToString
            sprOI_Sheet1.Cells(88, 4).Text = dtOI.Rows(0)("VAT").ToString
            sprOI_Sheet1.Cells(89, 4).Text = dtOI.Rows(0)("CGST").ToString
            sprOI_Sheet1.Cells(90, 4).Text = dtOI.Rows(0)("SGST").ToString
            sprOI_Sheet1.Cells(91, 4).Text = dtOI.Rows(0)("IGST").ToString
            sprOI_Sheet1.Cells(92, 4).Text = dtOI.Rows(0)("UTGST").ToString
            sprOI_Sheet1.Cells(93, 4).Text = dtOI.Rows(0)("OtherTax").ToString
            sprOI_Sheet1.Cells(99, 4).Text = dtOI.Rows(0)("IncomePriorPeriod").ToString
        Else
            ' Without a saved record, only these fields get defaults; every other control keeps
            ' its current content.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
            sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            sprOI_Sheet1.Cells(1, 4).Text = "No"
            sprOI_Sheet1.Cells(7, 4).Text = "No"
        End If

        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtOI = New DataTable
        dtOI = GetTable(strsql)
        If dtOI.Rows.Count > 0 Then
            For IrowCount = 0 To dtOI.Rows.Count - 1
                ' Growing when the index reaches the last existing row keeps one spare blank row
                ' after the data: with RowCount 3, index 2 meets 2 >= 2 and the sheet grows to 4.
                If IrowCount >= sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount += 1
                End If
                ' Any saved audit section row marks this combo "Yes"; an empty result marks it
                ' "No".
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(IrowCount, 0).Text = dtOI.Rows(IrowCount)("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(IrowCount, 1).Text = dtOI.Rows(IrowCount)("AuditDate").ToString
            Next
        Else
            cbo92E.Text = "No"
        End If

        strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtOI = New DataTable
        dtOI = GetTable(strsql)


        'AuditReport
        For IrowCount = 0 To dtOI.Rows.Count - 1
            ' The same spare-row rule as the audit section sheet applies here.
            If IrowCount >= sprAuditReport_Sheet1.RowCount - 1 Then
                sprAuditReport_Sheet1.RowCount += 1
            End If
            sprAuditReport_Sheet1.Cells(IrowCount, 0).Text = dtOI.Rows(IrowCount)("AuditAct").ToString()
            ' A blank audit act puts the value 19 in column 0 and copies the same AuditAct text
            ' into column 3.
            If sprAuditReport_Sheet1.Cells(IrowCount, 0).Text = "" Then
                sprAuditReport_Sheet1.Cells(IrowCount, 0).Value = 19
                sprAuditReport_Sheet1.Cells(IrowCount, 3).Text = dtOI.Rows(IrowCount)("AuditAct").ToString()
            End If
            sprAuditReport_Sheet1.Cells(IrowCount, 1).Text = dtOI.Rows(IrowCount)("AuditSection").ToString()
            sprAuditReport_Sheet1.Cells(IrowCount, 2).Text = dtOI.Rows(IrowCount)("AuditDate").ToString()
        Next

        dtOI = New DataTable
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"

        dtOI = GetTable(strsql)

        For IrowCount = 0 To dtOI.Rows.Count - 1

            ' Unlike the audit sheets, this uses a strict comparison, so a row is added only once
            ' the index equals RowCount: with RowCount 2, index 2 grows the sheet to 3 and no
            ' spare row is kept.
            If IrowCount > sprGoodsTraded_Sheet1.RowCount - 1 Then
                sprGoodsTraded_Sheet1.RowCount += 1
            End If

            Dim strUnitSplit As String = ""
            ' Only the text after the first hyphen, up to any second hyphen, is shown as the unit:
            ' "5-KG" gives "KG", "A-B-C" gives "B", and a value with no hyphen leaves the unit
            ' cell blank.
            If dtOI.Rows(IrowCount)("UnitOfMeasure").ToString.Contains("-") Then
                strUnitSplit = (dtOI.Rows(IrowCount)("UnitOfMeasure").ToString.Split("-"c))(1)
            End If

            sprGoodsTraded_Sheet1.Cells(IrowCount, 0).Text = dtOI.Rows(IrowCount)("ItemName").ToString()
            sprGoodsTraded_Sheet1.Cells(IrowCount, 1).Text = strUnitSplit
            sprGoodsTraded_Sheet1.Cells(IrowCount, 2).Text = dtOI.Rows(IrowCount)("OpeningStock").ToString()
            sprGoodsTraded_Sheet1.Cells(IrowCount, 3).Text = dtOI.Rows(IrowCount)("PurchasePreviousYr").ToString()
            sprGoodsTraded_Sheet1.Cells(IrowCount, 4).Text = dtOI.Rows(IrowCount)("SalesPreviousYr").ToString()
            sprGoodsTraded_Sheet1.Cells(IrowCount, 5).Text = dtOI.Rows(IrowCount)("ClosingStock").ToString()
            sprGoodsTraded_Sheet1.Cells(IrowCount, 6).Text = dtOI.Rows(IrowCount)("ShortageOrExcess").ToString()
        Next

        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        ' The cleared table is replaced at once by the new query result, and the grid rows are
        ' added as needed.
        dtOI.Clear()

        dtOI = GetTable(strsql)

        For IrowCount = 0 To dtOI.Rows.Count - 1

            If IrowCount > sprRawmaterial_Sheet1.RowCount - 1 Then
                sprRawmaterial_Sheet1.RowCount += 1
            End If

            Dim strUnitSplit As String = ""
            If dtOI.Rows(IrowCount)("UnitOfMeasure").ToString.Contains("-") Then
                strUnitSplit = (dtOI.Rows(IrowCount)("UnitOfMeasure").ToString.Split("-"c))(1)
            End If

            sprRawmaterial_Sheet1.Cells(IrowCount, 0).Text = dtOI.Rows(IrowCount)("ItemName").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 1).Text = strUnitSplit
            sprRawmaterial_Sheet1.Cells(IrowCount, 2).Text = dtOI.Rows(IrowCount)("OpeningStock").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 3).Text = dtOI.Rows(IrowCount)("PurchasePreviousYr").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 4).Text = dtOI.Rows(IrowCount)("ConsumptionPreviousYr").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 5).Text = dtOI.Rows(IrowCount)("SalesPreviousYr").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 6).Text = dtOI.Rows(IrowCount)("ClosingStock").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 7).Text = dtOI.Rows(IrowCount)("FinishedProdYield").ToString()
            sprRawmaterial_Sheet1.Cells(IrowCount, 8).Text = dtOI.Rows(IrowCount)("PercentYield").ToString()
            ' A positive stored yield is divided by 100 before display, so 25 becomes 0.25; zero,
            ' blank or non-numeric values are left as read.
            If Val(sprRawmaterial_Sheet1.Cells(IrowCount, 8).Value) > 0 Then
                sprRawmaterial_Sheet1.Cells(IrowCount, 8).Text = CStr(Val(sprRawmaterial_Sheet1.Cells(IrowCount, 8).Value) / 100)
            End If
            sprRawmaterial_Sheet1.Cells(IrowCount, 9).Text = dtOI.Rows(IrowCount)("ShortageOrExcess").ToString()
        Next

        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtOI.Clear()

        dtOI = GetTable(strsql)

        ' Finished products follow the same pattern as raw materials, with manufactured quantity
        ' in column 4 and no yield columns.
        For IrowCount = 0 To dtOI.Rows.Count - 1

            If IrowCount > sprFinishedProduct_Sheet1.RowCount - 1 Then
                sprFinishedProduct_Sheet1.RowCount += 1
            End If

            Dim strUnitSplit As String = ""
            If dtOI.Rows(IrowCount)("UnitOfMeasure").ToString.Contains("-") Then
                strUnitSplit = (dtOI.Rows(IrowCount)("UnitOfMeasure").ToString.Split("-"c))(1)
            End If

            sprFinishedProduct_Sheet1.Cells(IrowCount, 0).Text = dtOI.Rows(IrowCount)("ItemName").ToString()
            sprFinishedProduct_Sheet1.Cells(IrowCount, 1).Text = strUnitSplit
            sprFinishedProduct_Sheet1.Cells(IrowCount, 2).Text = dtOI.Rows(IrowCount)("OpeningStock").ToString()
            sprFinishedProduct_Sheet1.Cells(IrowCount, 3).Text = dtOI.Rows(IrowCount)("PurchasePreviousYr").ToString()
            sprFinishedProduct_Sheet1.Cells(IrowCount, 4).Text = dtOI.Rows(IrowCount)("QuanMfgPreviousYr").ToString()
            sprFinishedProduct_Sheet1.Cells(IrowCount, 5).Text = dtOI.Rows(IrowCount)("SalesPreviousYr").ToString()
            sprFinishedProduct_Sheet1.Cells(IrowCount, 6).Text = dtOI.Rows(IrowCount)("ClosingStock").ToString()
            sprFinishedProduct_Sheet1.Cells(IrowCount, 7).Text = dtOI.Rows(IrowCount)("ShortageOrExcess").ToString()
        Next
        ' Only the last table read is disposed; the earlier results were replaced by new tables as
        ' each query ran.
        dtOI.Dispose()
        Return

    End Sub

End Class
