' Loads the saved audit and other-information details for the current assessee (intAssesseeNo) and
' assessment year (strAY) into the form's combo boxes, text boxes and spreadsheet sheets. Every
' query is built by string concatenation and run through Connect.GetTable, with apostrophes in
' strAY doubled so the year literal stays well formed. The steps run in a fixed order: the auditor
' name list, the audit flags from BussOtherInfo, the extra audit sections, the 43B amounts, then
' the other-information column of sprOI, and finally the three stock grids (goods traded, raw
' materials and finished products). The shared strsql and dtITR1 are reused from query to query,
' and each grid grows its RowCount as rows are loaded.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only, filling controls from the database, and never writes back; a missing record
    ''' leaves defaults such as "No" or "Mercantile" in the key fields.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()
        Dim i As Integer
        Dim dtITR1 As New DataTable, dtAudit As New DataTable
        Dim strPacking As String = ""

        ' Clearing first keeps auditor names from piling up when this routine runs more than once
        ' on the same form.
        txtAuditorName.Items.Clear()

        'Fill Auditor Details & Other Information
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        dtAudit = Connect.GetTable(strsql)
        ' Each row of the master table marked 'Auditor' adds its col17 value as one drop-down
        ' entry, in the order the query returns them.
        For i = 0 To dtAudit.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dtAudit.Rows(i)(0).ToString))
        Next

        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtITR1 = Connect.GetTable(strsql)
        If dtITR1.Rows.Count > 0 Then
            ' A Boolean column converts to the text "True" or "False", while DBNull converts to
            ' "", so a null flag also shows "No".
            If dtITR1.Rows(0)("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dtITR1.Rows(0)("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If
            ' Only the true case is handled here, so when the flag is false or null, cboAccountant
            ' keeps whatever text it already had.
            If dtITR1.Rows(0)("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = IIf(IsDBNull(dtITR1.Rows(0)("AuditFurnishDate")), "", dtITR1.Rows(0)("AuditFurnishDate"))
            If Not IsDBNull(dtITR1.Rows(0)("AuditorName")) Then
                ' The stored auditor is added to the list before being selected, so a name missing
                ' from the master list can still be shown; a name already in that list appears
                ' twice.
                Trim(txtAuditorName.Items.Add(dtITR1.Rows(0)("AuditorName")))
                txtAuditorName.Text = dtITR1.Rows(0)("AuditorName").ToString
            End If
            txtAuditorMembershipNo.Text = IIf(IsDBNull(dtITR1.Rows(0)("AuditorMemNo")), "", dtITR1.Rows(0)("AuditorMemNo"))
            mskDateofAuditReport1.Text = IIf(IsDBNull(dtITR1.Rows(0)("AuditDate")), "", dtITR1.Rows(0)("AuditDate"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(dtITR1.Rows(0)("AuditorFirmName")), "", dtITR1.Rows(0)("AuditorFirmName"))
            mskAuditorPAN.Text = IIf(IsDBNull(dtITR1.Rows(0)("AuditorPAN")), "", dtITR1.Rows(0)("AuditorPAN"))
        Else
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        ' Each row in OtherAuditDetail is one audit section with its date, loaded into sprAuditSec
        ' from row 0 down.
        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtITR1 = New DataTable
        dtITR1 = Connect.GetTable(strsql)
        If dtITR1.Rows.Count > 0 Then
            For i = 0 To dtITR1.Rows.Count - 1
                ' The test uses >=, so the sheet is grown whenever the current row is its last
                ' one, which always leaves one empty row below the data; for example, a 1-row
                ' sheet and one record ends with 2 rows.
                If i >= sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount += 1
                End If
                ' Setting this inside the loop means any record at all turns cbo92E to "Yes"; "No"
                ' is set only when the table has no rows.
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtITR1.Rows(i)("AuditSection")), "", dtITR1.Rows(i)("AuditSection"))
                sprAuditSec_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtITR1.Rows(i)("AuditDate")), "", dtITR1.Rows(i)("AuditDate"))
            Next
        Else
            cbo92E.Text = "No"
        End If

        dtITR1.Clear()
        ' Only adjustment rows whose SectionName is exactly '43B Allowable' are read here.
        strsql = "Select * From BussAdjDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "' And SectionName= '43B Allowable'"
        dtITR1 = Connect.GetTable(strsql)
        If dtITR1.Rows.Count > 0 Then
            For i = 0 To dtITR1.Rows.Count - 1
                ' Records fill sprOI column 4 from row 64 onwards in query order, so the third
                ' record lands in row 66; row count and order in the table must match the sheet
                ' layout.
                sprOI_Sheet1.Cells(i + 64, 4).Text = IIf(IsDBNull(dtITR1.Rows(i)("Amount").ToString), "", dtITR1.Rows(i)("Amount").ToString)
            Next
        End If

        'Load Other Information Details
        Dim dtOI As New DataTable
        ' BussOtherInfo is read a second time into its own table, here to fill the
        ' other-information sheet instead of the audit controls.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtOI = Connect.GetTable(strsql)
        If dtOI.Rows.Count > 0 Then
            sprOI_Sheet1.Cells(0, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("MethodOfAccounting")), "", dtOI.Rows(0)("MethodOfAccounting"))
            ' A blank or null method of accounting falls back to "Mercantile", matching the
            ' default used when no record exists.
            If sprOI_Sheet1.Cells(0, 4).Text = "" Then sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"

            ' A Yes/No cell gets the text "Yes" only for a true flag; false and null both give
            ' "No".
            If dtOI.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If

            sprOI_Sheet1.Cells(2, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("EffectOnPLFromAccountingStandard")), "", dtOI.Rows(0)("EffectOnPLFromAccountingStandard"))
            sprOI_Sheet1.Cells(4, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("RawMaterial")), "", dtOI.Rows(0)("RawMaterial"))
            sprOI_Sheet1.Cells(5, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("FinishedGoods")), "", dtOI.Rows(0)("FinishedGoods"))

            If dtOI.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(6, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(6, 4).Text = "No"
            End If

            sprOI_Sheet1.Cells(7, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("EffectOnPLFromValuation")), "", dtOI.Rows(0)("EffectOnPLFromValuation"))
            sprOI_Sheet1.Cells(9, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("AmtSec28")), "", dtOI.Rows(0)("AmtSec28"))
            sprOI_Sheet1.Cells(10, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("Credits")), "", dtOI.Rows(0)("Credits"))
            sprOI_Sheet1.Cells(11, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("EscalationClaims")), "", dtOI.Rows(0)("EscalationClaims"))
            sprOI_Sheet1.Cells(12, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("OtherItem")), "", dtOI.Rows(0)("OtherItem"))
            sprOI_Sheet1.Cells(13, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("CapitalReceipt")), "", dtOI.Rows(0)("CapitalReceipt"))

            ' The tax amounts and prior-period income go to fixed rows 80–83 and 87 of column 4,
            ' so moving those sheet rows means changing these indices.
            sprOI_Sheet1.Cells(80, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("ExciseDuty")), "", dtOI.Rows(0)("ExciseDuty"))
            sprOI_Sheet1.Cells(81, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("ServiceTax")), "", dtOI.Rows(0)("ServiceTax"))
            sprOI_Sheet1.Cells(82, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("VAT")), "", dtOI.Rows(0)("VAT"))
            sprOI_Sheet1.Cells(83, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("OtherTax")), "", dtOI.Rows(0)("OtherTax"))
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("IncomePriorPeriod")), "", dtOI.Rows(0)("IncomePriorPeriod"))
        Else
            ' With no BussOtherInfo record, only the three choice cells get defaults and the
            ' amount cells keep their current text.
            sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            sprOI_Sheet1.Cells(1, 4).Text = "No"
            sprOI_Sheet1.Cells(6, 4).Text = "No"
        End If

        'Load record in Goods Traded 3CD
        dtITR1 = New DataTable
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtITR1 = Connect.GetTable(strsql)

        For i = 0 To dtITR1.Rows.Count - 1
            ' Unlike the audit-section sheet, this test grows the sheet only once i passes the
            ' last existing index, so no spare empty row is added.
            If i > sprGoodsTraded_Sheet1.RowCount - 1 Then
                sprGoodsTraded_Sheet1.RowCount += 1
            End If
            strPacking = ""
            ' UnitOfMeasure is stored as a hyphen-joined value, and only the part after the first
            ' hyphen is shown; for example, "KG-Bag" shows "Bag", "A-B-C" shows "B", and a value
            ' with no hyphen shows nothing.
            If dtITR1.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then
                strPacking = dtITR1.Rows(i)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            ' Columns 0–6 are item, packing, opening stock, purchases, sales, closing stock and
            ' shortage/excess, in the order the sheet expects.
            sprGoodsTraded_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtITR1.Rows(i)("ItemName")), "", dtITR1.Rows(i)("ItemName"))
            sprGoodsTraded_Sheet1.Cells(i, 1).Text = strPacking
            sprGoodsTraded_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtITR1.Rows(i)("OpeningStock")), "", dtITR1.Rows(i)("OpeningStock"))
            sprGoodsTraded_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtITR1.Rows(i)("PurchasePreviousYr")), "", dtITR1.Rows(i)("PurchasePreviousYr"))
            sprGoodsTraded_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtITR1.Rows(i)("SalesPreviousYr")), "", dtITR1.Rows(i)("SalesPreviousYr"))
            sprGoodsTraded_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtITR1.Rows(i)("ClosingStock")), "", dtITR1.Rows(i)("ClosingStock"))
            sprGoodsTraded_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtITR1.Rows(i)("ShortageOrExcess")), "", dtITR1.Rows(i)("ShortageOrExcess"))
        Next

        'Load record in Raw Materials 3CD
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        ' The rows just used for goods traded are cleared before the table is replaced with the
        ' raw-material query result.
        dtITR1.Clear()
        dtITR1 = Connect.GetTable(strsql)

        ' Each raw-material record fills one row of sprRawmaterial, whose ten columns add
        ' consumption, finished-product yield and percent yield to the goods-traded layout.
        For i = 0 To dtITR1.Rows.Count - 1
            If i > sprRawmaterial_Sheet1.RowCount - 1 Then
                sprRawmaterial_Sheet1.RowCount += 1
            End If
            strPacking = ""
            If dtITR1.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then
                strPacking = dtITR1.Rows(i)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprRawmaterial_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtITR1.Rows(i)("ItemName")), "", dtITR1.Rows(i)("ItemName"))
            sprRawmaterial_Sheet1.Cells(i, 1).Text = strPacking
            sprRawmaterial_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtITR1.Rows(i)("OpeningStock")), "", dtITR1.Rows(i)("OpeningStock"))
            sprRawmaterial_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtITR1.Rows(i)("PurchasePreviousYr")), "", dtITR1.Rows(i)("PurchasePreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtITR1.Rows(i)("ConsumptionPreviousYr")), "", dtITR1.Rows(i)("ConsumptionPreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtITR1.Rows(i)("SalesPreviousYr")), "", dtITR1.Rows(i)("SalesPreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtITR1.Rows(i)("ClosingStock")), "", dtITR1.Rows(i)("ClosingStock"))
            sprRawmaterial_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtITR1.Rows(i)("FinishedProdYield")), "", dtITR1.Rows(i)("FinishedProdYield"))
            sprRawmaterial_Sheet1.Cells(i, 8).Text = IIf(IsDBNull(dtITR1.Rows(i)("PercentYield")), "", dtITR1.Rows(i)("PercentYield"))
            ' A stored positive percentage is turned into a fraction in the cell, so 85 becomes
            ' 0.85; zero, negative or non-numeric values stay as loaded.
            If Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) > 0 Then sprRawmaterial_Sheet1.Cells(i, 8).Text = Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) / 100
            sprRawmaterial_Sheet1.Cells(i, 9).Text = IIf(IsDBNull(dtITR1.Rows(i)("ShortageOrExcess")), "", dtITR1.Rows(i)("ShortageOrExcess"))
        Next

        'Load record in Finished Products 3CD
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        ' The finished-product load follows the same pattern: clear the table, run the new query,
        ' and grow the sheet one row at a time as needed.
        dtITR1.Clear()
        dtITR1 = Connect.GetTable(strsql)

        For i = 0 To dtITR1.Rows.Count - 1
            If i > sprFinishedProduct_Sheet1.RowCount - 1 Then
                sprFinishedProduct_Sheet1.RowCount += 1
            End If
            strPacking = ""
            If dtITR1.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then
                strPacking = dtITR1.Rows(i)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprFinishedProduct_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtITR1.Rows(i)("ItemName")), "", dtITR1.Rows(i)("ItemName"))
            sprFinishedProduct_Sheet1.Cells(i, 1).Text = strPacking
            sprFinishedProduct_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtITR1.Rows(i)("OpeningStock")), "", dtITR1.Rows(i)("OpeningStock"))
            sprFinishedProduct_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtITR1.Rows(i)("PurchasePreviousYr")), "", dtITR1.Rows(i)("PurchasePreviousYr"))
            ' Column 4 holds the quantity manufactured, which in this sheet sits where consumption
            ' sits in the raw-material sheet.
            sprFinishedProduct_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtITR1.Rows(i)("QuanMfgPreviousYr")), "", dtITR1.Rows(i)("QuanMfgPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtITR1.Rows(i)("SalesPreviousYr")), "", dtITR1.Rows(i)("SalesPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtITR1.Rows(i)("ClosingStock")), "", dtITR1.Rows(i)("ClosingStock"))
            sprFinishedProduct_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtITR1.Rows(i)("ShortageOrExcess")), "", dtITR1.Rows(i)("ShortageOrExcess"))
        Next

    End Sub

End Class
