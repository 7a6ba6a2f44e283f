' Loads one assessee's saved audit details and other business information for the current year
' into the form's combo boxes, text fields and spreadsheet grids. Every query is keyed by
' intAssesseeNo and strAY, so both must be set before the method runs. It refills the auditor list
' from master and fills fixed cells from the first BussOtherInfo row, using default answers when
' there is none. It then fills the audit-section grid and the goods-traded, raw-material and
' finished-product grids row by row, growing each grid as needed.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ElvaTec
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub FillAuditorDetails_OI_QD()
        ' Clearing first stops repeated calls from adding the master auditor names again.
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        Dim dt As System.Data.DataTable
        dt = Connect.GetTable(strsql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Adds one entry per master row, so a name listed twice in master appears twice.
            Trim(txtAuditorName.Items.Add(dt.Rows(i).Item(0).ToString))
        Next

        ' Single quotes in the year are doubled so the value stays inside its SQL string literal;
        ' the same pattern guards every later query.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Boolean columns are matched against the text "True", so a DBNull or False value both
            ' show as "No".
            If dt.Rows(0).Item("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dt.Rows(0).Item("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If

            ' There is no Else branch, so when the flag is not True the combo keeps whatever text
            ' it already held.
            If dt.Rows(0).Item("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = dt.Rows(0).Item("AuditFurnishDate").ToString

            ' The saved auditor may not be among the master names, so it is added before being
            ' selected; if it is already listed it appears twice.
            If Not IsDBNull(dt.Rows(0).Item("AuditorName")) Then
                Trim(txtAuditorName.Items.Add(dt.Rows(0).Item("AuditorName").ToString))
                txtAuditorName.Text = dt.Rows(0).Item("AuditorName").ToString
            End If

            txtAuditorMembershipNo.Text = dt.Rows(0).Item("AuditorMemNo").ToString
            mskDateofAuditReport1.Text = dt.Rows(0).Item("AuditDate").ToString
            txtAuditorNameProprietorshipFirm.Text = dt.Rows(0).Item("AuditorFirmName").ToString
            mskAuditorPAN.Text = dt.Rows(0).Item("AuditorPAN").ToString
            txtAuditFirmRegNo.Text = dt.Rows(0).Item("FirmRegNo").ToString
            ' Column 4 of the sheet holds the answers and each row index is a fixed question
            ' position, so any change to the sheet's row layout must be matched here.
            sprOI_Sheet1.Cells(0, 4).Text = dt.Rows(0).Item("MethodOfAccounting").ToString
            ' An empty saved method falls back to the same default used when no row exists.
            If sprOI_Sheet1.Cells(0, 4).Text = "" Then sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            If dt.Rows(0).Item("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(5, 4).Text = dt.Rows(0).Item("RawMaterial").ToString
            sprOI_Sheet1.Cells(6, 4).Text = dt.Rows(0).Item("FinishedGoods").ToString
            If dt.Rows(0).Item("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(7, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(8, 4).Text = dt.Rows(0).Item("EffectOnPLFromValuation").ToString

            ' Only the listed rows are written; rows between them keep whatever the sheet already
            ' held.
            sprOI_Sheet1.Cells(11, 4).Text = dt.Rows(0).Item("AmtSec28").ToString
            sprOI_Sheet1.Cells(12, 4).Text = dt.Rows(0).Item("Credits").ToString
            sprOI_Sheet1.Cells(13, 4).Text = dt.Rows(0).Item("EscalationClaims").ToString
            sprOI_Sheet1.Cells(14, 4).Text = dt.Rows(0).Item("OtherItem").ToString
            sprOI_Sheet1.Cells(15, 4).Text = dt.Rows(0).Item("CapitalReceipt").ToString

            sprOI_Sheet1.Cells(85, 4).Text = dt.Rows(0).Item("ExciseDuty").ToString
            sprOI_Sheet1.Cells(86, 4).Text = dt.Rows(0).Item("ServiceTax").ToString
            sprOI_Sheet1.Cells(87, 4).Text = dt.Rows(0).Item("VAT").ToString
            sprOI_Sheet1.Cells(88, 4).Text = dt.Rows(0).Item("CGST").ToString
            sprOI_Sheet1.Cells(89, 4).Text = dt.Rows(0).Item("SGST").ToString
            sprOI_Sheet1.Cells(90, 4).Text = dt.Rows(0).Item("IGST").ToString
            sprOI_Sheet1.Cells(91, 4).Text = dt.Rows(0).Item("UTGST").ToString
            sprOI_Sheet1.Cells(92, 4).Text = dt.Rows(0).Item("OtherTax").ToString
            sprOI_Sheet1.Cells(98, 4).Text = dt.Rows(0).Item("IncomePriorPeriod").ToString
        Else
            ' Without a saved row only the yes/no answers and the accounting method get defaults;
            ' the other fields and cells are left as they were.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
            sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            sprOI_Sheet1.Cells(1, 4).Text = "No"
            sprOI_Sheet1.Cells(7, 4).Text = "No"
        End If
        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Growth starts when i reaches the last row index, which leaves one blank row
                ' after the data: with RowCount 3 and 3 records, i = 2 raises RowCount to 4 and
                ' row 3 stays empty.
                If i >= sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1
                End If
                ' Any saved audit-section row means the answer is Yes; only an empty result gives
                ' No.
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("AuditDate").ToString
            Next
        Else
            cbo92E.Text = "No"
        End If

        dt = New DataTable
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt = Connect.GetTable(strsql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Unlike the audit grid, this test uses >, so the grid grows only to fit the data:
            ' RowCount 2 and 3 records gives 3 rows with none spare.
            If i > sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount = sprGoodsTraded_Sheet1.RowCount + 1
            Dim s1 As String = ""
            ' Only the text after the first hyphen is shown, e.g. "X-Y" gives "Y" and "X-Y-Z" also
            ' gives "Y"; a unit without a hyphen leaves the cell empty.
            If dt.Rows(i).Item("UnitOfMeasure").ToString.Contains("-") Then
                s1 = dt.Rows(i).Item("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprGoodsTraded_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ItemName").ToString
            sprGoodsTraded_Sheet1.Cells(i, 1).Text = s1
            sprGoodsTraded_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("OpeningStock").ToString
            sprGoodsTraded_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("PurchasePreviousYr").ToString
            sprGoodsTraded_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("SalesPreviousYr").ToString
            sprGoodsTraded_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("ClosingStock").ToString
            sprGoodsTraded_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("ShortageOrExcess").ToString
        Next

        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        ' The old table is emptied before GetTable supplies a new one for the raw-material query.
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i As Integer = 0 To dt.Rows.Count - 1
            If i > sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount = sprRawmaterial_Sheet1.RowCount + 1
            Dim s1 As String = ""
            If dt.Rows(i).Item("UnitOfMeasure").ToString.Contains("-") Then
                s1 = dt.Rows(i).Item("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprRawmaterial_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ItemName").ToString
            sprRawmaterial_Sheet1.Cells(i, 1).Text = s1
            sprRawmaterial_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("OpeningStock").ToString
            sprRawmaterial_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("PurchasePreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("ConsumptionPreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("SalesPreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("ClosingStock").ToString
            sprRawmaterial_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("FinishedProdYield").ToString
            sprRawmaterial_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("PercentYield").ToString
            ' A positive stored percentage is divided by 100 for the cell, e.g. 85 becomes "0.85";
            ' zero, negative or non-numeric text (Val gives 0) is left as loaded.
            If Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) > 0 Then
                sprRawmaterial_Sheet1.Cells(i, 8).Text = CStr(Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) / 100)
            End If
            sprRawmaterial_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("ShortageOrExcess").ToString
        Next
        ' Finished products follow the same unit split and grid growth as goods traded, with the
        ' manufactured quantity in column 4.
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i As Integer = 0 To dt.Rows.Count - 1
            If i > sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount = sprFinishedProduct_Sheet1.RowCount + 1
            Dim s1 As String = ""
            If dt.Rows(i).Item("UnitOfMeasure").ToString.Contains("-") Then
                s1 = dt.Rows(i).Item("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprFinishedProduct_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ItemName").ToString
            sprFinishedProduct_Sheet1.Cells(i, 1).Text = s1
            sprFinishedProduct_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("OpeningStock").ToString
            sprFinishedProduct_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("PurchasePreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("QuanMfgPreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("SalesPreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("ClosingStock").ToString
            sprFinishedProduct_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("ShortageOrExcess").ToString
        Next
        ' Only the last table returned is disposed here.
        dt.Dispose()
    End Sub
End Class
