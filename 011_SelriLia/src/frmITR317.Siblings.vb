Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR317 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR317

    ' From frmITR416 (frmITR416.12.vb).
    ''' <summary>
    ''' Fills the audit fields, the other-information grid and the three stock grids for the current
    ''' assessee and assessment year. Grid rows beyond the loaded records are never cleared here.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()
        Dim i As Integer
        Dim dtITR1 As New DataTable, dtAudit As New DataTable
        Dim strPacking As String = ""

        ' Cleared first so repeated loads do not duplicate the master auditor names.
        txtAuditorName.Items.Clear()

        'Fill Auditor Details & Other Information
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        dtAudit = Connect.GetTable(strsql)
        For i = 0 To dtAudit.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dtAudit.Rows(i)(0).ToString))
        Next

        ' The assessee number is numeric and goes in unquoted. Quotes in the year are doubled so
        ' it stays one SQL string literal.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtITR1 = Connect.GetTable(strsql)
        If dtITR1.Rows.Count > 0 Then
            ' Flags are compared as text. Only a value whose ToString is "True" means Yes; False
            ' and DBNull both give No.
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
            ' Only Yes is ever set. With no stored flag, the combo keeps whatever text it already
            ' had.
            If dtITR1.Rows(0)("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = IIf(IsDBNull(dtITR1.Rows(0)("AuditFurnishDate")), "", dtITR1.Rows(0)("AuditFurnishDate"))
            If Not IsDBNull(dtITR1.Rows(0)("AuditorName")) Then
                ' The saved name is added so the combo can show it even if it is missing from the
                ' master list. Items.Add does not check for an existing entry, so a name already
                ' listed appears twice.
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

        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtITR1 = New DataTable
        dtITR1 = Connect.GetTable(strsql)
        If dtITR1.Rows.Count > 0 Then
            For i = 0 To dtITR1.Rows.Count - 1
                ' The grid grows while i reaches the last row, which leaves one blank row after
                ' the records. Example: with 3 rows and 3 records, i = 2 raises RowCount to 4.
                If i >= sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount += 1
                End If
                ' Any stored audit-section record means Yes; only an empty result gives No.
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtITR1.Rows(i)("AuditSection")), "", dtITR1.Rows(i)("AuditSection"))
                sprAuditSec_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtITR1.Rows(i)("AuditDate")), "", dtITR1.Rows(i)("AuditDate"))
            Next
        Else
            cbo92E.Text = "No"
        End If

        dtITR1.Clear()
        strsql = "Select * From BussAdjDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "' And SectionName= '43B Allowable'"
        dtITR1 = Connect.GetTable(strsql)
        If dtITR1.Rows.Count > 0 Then
            For i = 0 To dtITR1.Rows.Count - 1
                ' Each '43B Allowable' record goes to row 64 + i of the other-information grid, in
                ' query order, and no rows are added. The grid must already hold a row for every
                ' record. IsDBNull on a string is always False, so a null Amount shows as its
                ' empty ToString.
                sprOI_Sheet1.Cells(i + 64, 4).Text = IIf(IsDBNull(dtITR1.Rows(i)("Amount").ToString), "", dtITR1.Rows(i)("Amount").ToString)
            Next
        End If

        'Load Other Information Details
        Dim dtOI As New DataTable
        ' Reads the same row as the audit query above, this time to fill the other-information
        ' grid.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtOI = Connect.GetTable(strsql)
        If dtOI.Rows.Count > 0 Then
            sprOI_Sheet1.Cells(0, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("MethodOfAccounting")), "", dtOI.Rows(0)("MethodOfAccounting"))
            ' An empty stored method is shown as Mercantile, the same default used when no row
            ' exists.
            If sprOI_Sheet1.Cells(0, 4).Text = "" Then sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"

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

            ' These values go to fixed grid rows 80 to 83 and 87, so the grid layout must keep
            ' those positions.
            sprOI_Sheet1.Cells(80, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("ExciseDuty")), "", dtOI.Rows(0)("ExciseDuty"))
            sprOI_Sheet1.Cells(81, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("ServiceTax")), "", dtOI.Rows(0)("ServiceTax"))
            sprOI_Sheet1.Cells(82, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("VAT")), "", dtOI.Rows(0)("VAT"))
            sprOI_Sheet1.Cells(83, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("OtherTax")), "", dtOI.Rows(0)("OtherTax"))
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(dtOI.Rows(0)("IncomePriorPeriod")), "", dtOI.Rows(0)("IncomePriorPeriod"))
        Else
            ' With no saved row, only the method and the two change flags get defaults; the other
            ' cells are left as they were.
            sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            sprOI_Sheet1.Cells(1, 4).Text = "No"
            sprOI_Sheet1.Cells(6, 4).Text = "No"
        End If

        'Load record in Goods Traded 3CD
        dtITR1 = New DataTable
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
        dtITR1 = Connect.GetTable(strsql)

        For i = 0 To dtITR1.Rows.Count - 1
            ' Unlike the audit-section grid, this grows only past the last row. With 3 rows,
            ' records 0 to 2 fit and a fourth record adds row 3, leaving no spare blank row.
            If i > sprGoodsTraded_Sheet1.RowCount - 1 Then
                sprGoodsTraded_Sheet1.RowCount += 1
            End If
            strPacking = ""
            ' Only the text after the first hyphen is shown as the unit, so "1-KG" shows "KG" and
            ' "A-B-C" shows "B". A value without a hyphen leaves the unit blank.
            If dtITR1.Rows(i)("UnitOfMeasure").ToString.Contains("-") Then
                strPacking = dtITR1.Rows(i)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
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
        dtITR1.Clear()
        dtITR1 = Connect.GetTable(strsql)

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
            ' PercentYield is stored as a whole percentage and shown divided by 100, so 85 becomes
            ' 0.85. Zero, negative and empty values are left as stored.
            If Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) > 0 Then sprRawmaterial_Sheet1.Cells(i, 8).Text = Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) / 100
            sprRawmaterial_Sheet1.Cells(i, 9).Text = IIf(IsDBNull(dtITR1.Rows(i)("ShortageOrExcess")), "", dtITR1.Rows(i)("ShortageOrExcess"))
        Next

        'Load record in Finished Products 3CD
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.Replace("'", "''") & "'"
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
            sprFinishedProduct_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtITR1.Rows(i)("QuanMfgPreviousYr")), "", dtITR1.Rows(i)("QuanMfgPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtITR1.Rows(i)("SalesPreviousYr")), "", dtITR1.Rows(i)("SalesPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtITR1.Rows(i)("ClosingStock")), "", dtITR1.Rows(i)("ClosingStock"))
            sprFinishedProduct_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dtITR1.Rows(i)("ShortageOrExcess")), "", dtITR1.Rows(i)("ShortageOrExcess"))
        Next

    End Sub

    ' From frmITR416 (frmITR416.16.vb).
    ''' <summary>
    ''' Loads the plant-and-machinery and other-asset depreciation grids and the section 35
    ''' deduction grid for intAssesseeNo, then recalculates both depreciation grids. Depreciation
    ''' rows are filtered on strFY; deduction rows are filtered on strAY.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim intBlockOfAsset As Integer
        Dim drRowDPM As DataTable
        drRowDPM = New DataTable
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset='Plant & Machinery'"
        drRowDPM = Connect.GetTable(strsql)
        ' The grid is reset only when records exist. With no records, values already in sprDPM
        ' stay as they were.
        If drRowDPM.Rows.Count > 0 Then
            ' Column 0 is never reset or written. Only columns 1 onward hold amounts.
            For iRow As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For iCol As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(iRow, iCol).Value = 0
                Next
            Next

            For iFillRow As Integer = 0 To drRowDPM.Rows.Count - 1
                ' DepRate picks the column: 15â1, 30â2, 40â3, 50â4, 60â5, 80â6, 100â7. Any other
                ' rate is dropped. CDbl throws if DepRate is empty or not numeric.
                If CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 15 Then
                    intBlockOfAsset = 1
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 30 Then
                    intBlockOfAsset = 2
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 40 Then
                    intBlockOfAsset = 3
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 50 Then
                    intBlockOfAsset = 4
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 60 Then
                    intBlockOfAsset = 5
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 80 Then
                    intBlockOfAsset = 6
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 100 Then
                    intBlockOfAsset = 7
                Else
                    intBlockOfAsset = -1
                End If

                If intBlockOfAsset <> -1 Then
                    ' Values are added, not assigned, so several records at one rate sum into one
                    ' column. For example, opening balances of 1000 and 500 at 15% give 1500 in
                    ' cell (0,1). Val reads an empty field as 0. Rows 3, 6 and 11 are not filled
                    ' here and keep the 0 from the reset.
                    sprDPM_Sheet1.Cells(0, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(0, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(1, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(1, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(2, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(2, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("SaleBef30Sep").ToString)

                    sprDPM_Sheet1.Cells(4, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(4, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(5, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("SaleAft30Sep").ToString)

                    sprDPM_Sheet1.Cells(7, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(7, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(8, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOn31Mar").ToString)

                    sprDPM_Sheet1.Cells(9, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(9, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(10, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(10, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOnAfter30Sep").ToString)

                    sprDPM_Sheet1.Cells(12, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(12, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("Expenditure").ToString)

                    sprDPM_Sheet1.Cells(13, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(13, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        ''FOR OTHER THAN PLANT AND MACHINERY
        Dim drRowDOA As DataTable
        drRowDOA = New DataTable
        ' Every block other than Plant & Machinery is returned, but only the six rate/block pairs
        ' below are placed in the grid.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        drRowDOA = Connect.GetTable(strsql)
        ' As above, sprDOA keeps its earlier values when no records exist.
        If drRowDOA.Rows.Count > 0 Then
            For iRow As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For iCol As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(iRow, iCol).Value = 0
                Next
            Next
            For iFillRow As Integer = 0 To drRowDOA.Rows.Count - 1
                ' Both the rate and the exact BlockOfAsset text must match. For example, a rate of
                ' 10 goes to column 2 for "Building" and to column 4 for "Furniture & Fittings".
                If CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 5 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Building" Then
                    intBlockOfAsset = 1
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 10 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Building" Then
                    intBlockOfAsset = 2
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 100 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Building" Then
                    intBlockOfAsset = 3
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 10 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    intBlockOfAsset = 4
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 25 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Intangible Assets" Then
                    intBlockOfAsset = 5
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 20 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Ships" Then
                    intBlockOfAsset = 6
                Else
                    intBlockOfAsset = -1
                End If

                If intBlockOfAsset <> -1 Then
                    sprDOA_Sheet1.Cells(0, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(0, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("OpeningBal").ToString), 0, drRowDOA.Rows(iFillRow).Item("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(1, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("AddBef30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(2, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("SaleBef30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("SaleBef30Sep").ToString)

                    sprDOA_Sheet1.Cells(4, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(4, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("AddAft30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(5, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("SaleAft30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("SaleAft30Sep").ToString)

                    sprDOA_Sheet1.Cells(7, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(7, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOn30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(8, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOn31Mar").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOn31Mar").ToString)

                    sprDOA_Sheet1.Cells(9, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(9, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOnBefore30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOnBefore30Sep").ToString)
                    sprDOA_Sheet1.Cells(10, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(10, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOnAfter30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOnAfter30Sep").ToString)

                    sprDOA_Sheet1.Cells(12, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(12, intBlockOfAsset).Value) + Val(drRowDOA.Rows(iFillRow).Item("Expenditure").ToString)

                    sprDOA_Sheet1.Cells(13, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(13, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("CapitalGainOrLoss").ToString), 0, drRowDOA.Rows(iFillRow).Item("CapitalGainOrLoss").ToString)
                End If
            Next
        End If

        Dim strSectionName As String = ""
        Dim dtDeduction As DataTable
        dtDeduction = New DataTable
        ' Amounts are summed per SectionName, so each distinct SectionName gives one row.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' group by SectionName "
        dtDeduction = Connect.GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            ' The Int16 counter overflows if more than 32767 section rows come back.
            For i As Int16 = 0 To dtDeduction.Rows.Count - 1
                ' An empty SectionName keeps the previous row's name, so that row's sums overwrite
                ' the previous section's cells.
                If dtDeduction.Rows(i)("SectionName").ToString <> "" Then
                    ' Only the text before the first hyphen is matched. For example, "35(2AB)-xyz"
                    ' becomes "35(2AB)".
                    strSectionName = dtDeduction.Rows(i)("SectionName").ToString.Split("-"c)(0)
                End If
                ' Each case writes one grid row: 35(1)(i) to row 0, then in order through 35CCD to
                ' row 8. Names that match no case are ignored. This grid is never reset, so
                ' sections with no record keep their earlier values.
                Select Case Trim(strSectionName)
                    Case "35(1)(i)"
                        ' Cells are assigned, not added. Two SectionNames with the same text
                        ' before the hyphen therefore end in the values of whichever row comes
                        ' later.
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(ii)"
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(iia)"
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(iii)"
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(iv)"
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(2AA)"
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(2AB)"
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35CCC"
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35CCD"
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                End Select
            Next
        End If

        ' Recalculation runs only after all raw amounts are in place. The handlers are called with
        ' Nothing for sender and e.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub

    ' From frmITR416 (frmITR416.21.vb).
    ''' <summary>
    ''' Fills three grids from saved rows for the current assessee and year: income at special rates
    ''' with totals, clubbed income of minors and spouse, and partnership firms.
    ''' </summary>
    Private Sub FillScheduleSPI_IP()
        Dim intTemp As Int16 = 0
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim dblShareUnits As Double
        Dim dblMF As Double
        Dim dblSharesSTT As Double
        Dim dblSharesSTTTax As Double
        Dim dblMFSTT As Double
        Dim dblMFSTTTax As Double

        If dt1.Rows.Count > 0 Then
            ' Position picks the bucket. The first row's LTCG goes to shares/units and the second
            ' row's to others. Later rows are ignored.
            intTemp = 1
            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM)("LTCG").ToString) > 0 Then

                    If intTemp = 1 Then
                        dblShareUnits = Val(dt1.Rows(intM)("LTCG").ToString)
                    ElseIf intTemp = 2 Then
                        dblMF = Val(dt1.Rows(intM)("LTCG").ToString)

                    End If
                End If
                ' Counts every row, even one with zero LTCG, so a zero first row still shifts the
                ' second row into the others bucket.
                intTemp = intTemp + 1
            Next

        End If
        strsql = "select * from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1


                ' Descriptions must match exactly. If several rows match, the last one wins.
                If dt1.Rows(intM)("Description").ToString = "STCG Taxable@15%" Then
                    dblSharesSTT = Val(dt1.Rows(intM)("Income").ToString)
                    dblSharesSTTTax = Val(dt1.Rows(intM)("Tax").ToString)

                ElseIf dt1.Rows(intM)("Description").ToString = "Winning Receipts" Then
                    dblMFSTT = Val(dt1.Rows(intM)("Income").ToString)
                    dblMFSTTTax = Val(dt1.Rows(intM)("Tax").ToString)

                End If
            Next
        End If
        ' Reused as the output row, so only positive amounts take rows, packed from row 0.
        intTemp = 0
        If dblShareUnits > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            ' Rates are fractions, so 200000 at 0.1 gives 20000 tax.
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblShareUnits
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = dblShareUnits * 0.1
            intTemp = intTemp + 1
        End If
        If dblMF > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblMF
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = dblMF * 0.2
            intTemp = intTemp + 1
        End If
        ' The row depends on the stored tax being positive, but its tax column is recomputed from
        ' income (10000 gives 1500).
        If dblSharesSTTTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblSharesSTT
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = dblSharesSTT * 0.15
            intTemp = intTemp + 1
        End If
        If dblMFSTTTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.3
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblMFSTT
            ' Only this tax is rounded to a whole number: 1001 gives 300.3, shown as 300.
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = Math.Round(dblMFSTT * 0.3)
            intTemp = intTemp + 1
        End If
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For intTemp = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1

            ' Val turns blank cells into 0, and each total's text is re-read through Val on every
            ' pass.
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Value)
        Next
        'Minor Income
        Dim dt As New DataTable
        ' Starts at 0 and is shared with the spouse rows below, which continue after the last
        ' minor.
        Dim intP As Int16
        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        dt = GetTable(strsql)

        For intTemp = 0 To dt.Rows.Count - 1
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            sprMinorIncome_Sheet1.Cells(intP, 0).Text = dt.Rows(intTemp)("MinorName").ToString
            sprMinorIncome_Sheet1.Cells(intP, 1).Text = dt.Rows(intTemp)("MinorPAN").ToString
            sprMinorIncome_Sheet1.Cells(intP, 2).Text = dt.Rows(intTemp)("Relation").ToString
            sprMinorIncome_Sheet1.Cells(intP, 3).Text = dt.Rows(intTemp)("NatureOfIncome").ToString
            sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(intTemp)("Income").ToString)
            ' The first 1500 of each minor's income is excluded: 4000 becomes 2500, and 1200
            ' becomes 0.
            If Val(sprMinorIncome_Sheet1.Cells(intP, 4).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(sprMinorIncome_Sheet1.Cells(intP, 4).Value) - 1500
            Else
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = 0
            End If
            intP += 1
        Next
        'Spouce Income
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Only the first row is read. Each nonzero amount fills column 4 of its own row. A
            ' zero amount does not advance the row, so the next amount reuses it.
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dt.Rows(0)("SpouceIncome").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(0)("SpouceIncome").ToString)
                intP += 1
            End If
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dt.Rows(0)("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(0)("AssetToSpouce").ToString)
                intP += 1
            End If
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dt.Rows(0)("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(0)("AssetToSunsWife").ToString)
                intP += 1
            End If

        End If

        strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)

        ' Clears data from earlier loads before refilling, so fewer firms leave no stale rows.
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, True)

        If dt.Rows.Count > 0 Then
            For r As Integer = 0 To dt.Rows.Count - 1
                If r >= sprSchIFPartenerDetail_Sheet1.RowCount Then sprSchIFPartenerDetail_Sheet1.RowCount += 1
                sprSchIFPartenerDetail_Sheet1.Cells(r, 0).Text = dt.Rows(r)("FirmName").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(r, 1).Text = dt.Rows(r)("FirmPAN").ToString
                If dt.Rows(r)("FirmAudited").ToString <> "" Then
                    ' Only the first character is kept.
                    sprSchIFPartenerDetail_Sheet1.Cells(r, 2).Text = dt.Rows(r)("FirmAudited").ToString.Substring(0, 1)
                End If
                If dt.Rows(r)("Sec92EFlag").ToString <> "" Then sprSchIFPartenerDetail_Sheet1.Cells(r, 3).Text = dt.Rows(r)("Sec92EFlag").ToString.Substring(0, 1)
                ' Percent is stored as a fraction: 25 becomes 0.25.
                sprSchIFPartenerDetail_Sheet1.Cells(r, 4).Value = Val(dt.Rows(r)("ProfitPercent").ToString) / 100
                sprSchIFPartenerDetail_Sheet1.Cells(r, 5).Value = dt.Rows(r)("ProfitShare").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(r, 6).Value = dt.Rows(r)("CapitalBalanceOn31stMarch").ToString

            Next
            ' Left unchanged when there are no firm rows.
            txtNumberOfFirms.Text = Val(dt.Rows.Count)
            ' Runs the grid's Change handler directly for cell 0,0 once all firms are loaded.
            sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        End If
    End Sub

    ' From frmITR3 (frmITR3.26.vb).
    ''' <summary>
    ''' Fills the tax boxes from dtTaxDetails, which must be loaded first. Any error is logged and
    ''' reported, then the method exits and keeps the boxes it had already filled.
    ''' </summary>
    Private Sub FillTaxDetails()
        On Error GoTo L1
        Dim curr_netTax, curr_RegularTax, curr_LTCGTax, curr_RegularIncome As Double
        If dtTaxDetails.Rows.Count > 0 Then
            ' Only the first row is used. Val turns DBNull or empty text into 0.
            curr_netTax = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            curr_RegularTax = Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString) 'NTAX
            curr_LTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
            ' Normal-rate tax is set here only when some tax is due and net tax is not zero. With
            ' zero net tax these boxes are left as they are.
            If (curr_netTax + curr_LTCGTax) > 0 Then
                If curr_netTax = 0 Then 'Rebate may be for of agri. So net tax 0 
                Else
                    ' Regular tax is shown when it covers the net tax or agricultural tax exists,
                    ' and the agricultural tax then goes into the rebate box.
                    If curr_netTax <= curr_RegularTax Or Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString) > 0 Then
                        txtNormalRateTax.Text = curr_RegularTax
                        txtRebate.Text = Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString)
                    Else
                        txtNormalRateTax.Text = curr_netTax
                    End If
                End If
            End If
            'Rebate and  TAX on regular income
            strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
            curr_RegularIncome = Val(Getsqlvalue(strsql, Nothing).ToString)
            ' When no rebate was set, the normal-rate tax always comes from the Regular Income row
            ' of TaxDetailsOther and replaces whatever the branch above wrote.
            If Val(txtRebate.Text) = 0 Then
                txtNormalRateTax.Text = curr_RegularIncome
            Else
                ' A rebate with no regular-income tax sets both boxes to zero.
                If curr_RegularIncome = 0 And Val(txtRebate.Text) > 0 Then
                    txtNormalRateTax.Text = 0
                    txtRebate.Text = 0
                End If
            End If
            txtRebate87A.Text = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString())
            txtSurcharge.Text = Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString())

            ' AY values compare as text, which follows year order only while every value keeps the
            ' fixed "YYYY-YY" form; e.g. "2016-17" < "2017-18".
            If strAY >= "2017-18" Then
                ' 25% of 60% of txtOS115BBE, rounded by Math.Round's default to-even rule; e.g.
                ' 100000 gives 15000.
                txtSurcharge25per.Text = Math.Round(Val(txtOS115BBE.Text) * 0.6 * 0.25)
            Else
                txtSurcharge25per.Text = ""
            End If
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString())
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString())
            ' Tax paid before self-assessment is added into the self-assessment box, so this must
            ' follow the line above.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString())
            txtNetAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString())
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString())
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString())
            txtTotalDeductionAllowable.Text = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString())
            ' Relief rows are read only when the stored relief total is positive. Other sections
            ' are ignored, and a repeated section keeps its last amount.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString()) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString() = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM).Item("Amount").ToString())
                        ElseIf dt1.Rows(intM).Item("Section").ToString() = "90" Then
                            txtRelief90.Text = Val(dt1.Rows(intM).Item("Amount").ToString())
                        ElseIf dt1.Rows(intM).Item("Section").ToString() = "91" Then
                            txtRelief91.Text = Val(dt1.Rows(intM).Item("Amount").ToString())
                        End If
                    Next
                End If
            End If
        End If
        'Interest 
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' A tick value of 1 or more means the user-entered interest replaces the
            ' system-computed one.
            If Val(dt1.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dt1.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dt1.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dt1.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dt1.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dt1.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dt1.Rows(0).Item("Int234CSystem").ToString
            End If
            ' Kept for any return type, even when the text is not a date.
            strVerDate = dt1.Rows(0).Item("ReturnFileOn").ToString
            ' The return code is set only for original returns whose due and filing dates both
            ' parse. Otherwise the combo keeps its current selection.
            If cboReturnType.Text = "Original" And IsDate(dt1.Rows(0).Item("DueDate").ToString) And IsDate(dt1.Rows(0).Item("ReturnFileOn").ToString) Then
                ' Under Option Strict Off the strings are converted to dates using the current
                ' culture. Zero or more means filed on or before the due date and selects index 0;
                ' a later filing selects index 1.
                If Date.Compare(dt1.Rows(0).Item("DueDate").ToString, dt1.Rows(0).Item("ReturnFileOn").ToString) >= 0 Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If
        End If

L0:
        Exit Sub
L1:
        LogError("frmITR3 - FillTaxDetails")
        ReportErrors()
        Resume L0
    End Sub

    ' From frmITR6 (frmITR6.77.vb).
    Dim ITRDoc As Word.Document

    ' From frmITR3 (frmITR3.12.vb).
    ''' <summary>
    ''' Loads the spouse apportionment schedule into sprITR2Sch5A as plain text. Nothing is parsed
    ''' or checked, and any cell with no matching element keeps its previous text.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)

        ' The XPath returns the first element with this name anywhere in the document, not only
        ' under the root. If strVar carries a namespace prefix, nsmgr must declare it, or
        ' SelectSingleNode throws.
        Dim TopNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' When the file has no such schedule, the grid and cboSch5A stay exactly as they were.
        If TopNode Is Nothing Then Exit Sub
        If TopNode.HasChildNodes = True Then
            ' An empty root element also leaves cboSch5A unchanged. Only a root with at least one
            ' child sets it to "Yes".
            cboSch5A.Text = "Yes"
            Dim ChildNode As XmlNode
            For index = 0 To TopNode.ChildNodes.Count - 1
                ChildNode = TopNode.ChildNodes(index)
                If ChildNode IsNot Nothing Then
                    ' strVar is removed from anywhere in the name, not only from its start, before
                    ' matching. Nodes whose names match no case, such as text or comment nodes,
                    ' fall through and are skipped.
                    Dim childname As String = ChildNode.Name.Replace(strVar, "")
                    Select Case childname
                        Case "NameOfSpouse"
                            ' Rows 0 and 1 hold the spouse's name and PAN. Row 2 is never written
                            ' by this method.
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = ChildNode.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = ChildNode.InnerText
                        ' Each head element maps to a fixed row: HPHeadIncome to 3, BusHeadIncome
                        ' to 4, CapGainHeadIncome to 5, OtherSourcesHeadIncome to 6 and
                        ' TotalHeadIncome to 7. Within a row, columns 2 to 5 take IncRecvdUndHead,
                        ' AmtApprndOfSpouse, AmtTDSDeducted and TDSApprndOfSpouse, matched by
                        ' name, so their order in the file does not matter.
                        Case "HPHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName1 As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName1
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "BusHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(4, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(4, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "CapGainHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "OtherSourcesHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The total row is copied from the file, not computed from rows 3 to 6. If
                        ' an element appears twice, the later one overwrites the earlier one's
                        ' cells.
                        Case "TotalHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName2 As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName2
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ' From frmITR3 (frmITR3.17.vb).
    ''' <summary>
    ''' Fills the asset and liability grids from the return's ScheduleAL. If the schedule is
    ''' missing, the form is left unchanged. Cells are overwritten and never cleared first, so
    ''' earlier values stay wherever the file gives nothing.
    ''' </summary>
    Private Sub ImportScheduleAL(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' The assessment year is compared as a plain string. That orders correctly only while
        ' years keep the same "YYYY-YY" width, for example "2016-17" < "2017-18" is True. Years
        ' from 2017-18 on use the newer layout below.
        If (strAY < "2017-18") Then
            Dim ScheduleAL As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
            If ScheduleAL Is Nothing Then
                Exit Sub
            Else
                If ScheduleAL.HasChildNodes Then
                    Dim CurrNodeAL As XmlNode
                    For AL As Integer = 0 To ScheduleAL.ChildNodes.Count - 1
                        CurrNodeAL = ScheduleAL.ChildNodes(AL)
                        If Not CurrNodeAL Is Nothing Then
                            ' Replace removes every occurrence of the prefix, not only a leading
                            ' one, before the element name is matched.
                            Select Case CurrNodeAL.Name.Replace(strVar, "")
                                Case "ImmovableAssetLand"
                                    ' The older layout fills fixed rows in column 5: land and
                                    ' building in rows 2 and 3, movable items in rows 6 to 14, and
                                    ' liabilities in row 15. Rows 4 and 5 are not written here.
                                    sprSchAL_Sheet1.Cells(2, 5).Text = CurrNodeAL.InnerText
                                Case "ImmovableAssetBuilding"
                                    sprSchAL_Sheet1.Cells(3, 5).Text = CurrNodeAL.InnerText
                                Case "MovableAsset"
                                    If CurrNodeAL.HasChildNodes Then
                                        For AL1 As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                            Dim CurrNodeAL1 As XmlNode = CurrNodeAL.ChildNodes(AL1)
                                            If Not CurrNodeAL1 Is Nothing Then
                                                Select Case CurrNodeAL1.Name.Replace(strVar, "")
                                                    Case "DepositsInBank"
                                                        sprSchAL_Sheet1.Cells(6, 5).Text = CurrNodeAL1.InnerText
                                                    Case "SharesAndSecurities"
                                                        sprSchAL_Sheet1.Cells(7, 5).Text = CurrNodeAL1.InnerText
                                                    Case "InsurancePolicies"
                                                        sprSchAL_Sheet1.Cells(8, 5).Text = CurrNodeAL1.InnerText
                                                    Case "LoansAndAdvancesGiven"
                                                        sprSchAL_Sheet1.Cells(9, 5).Text = CurrNodeAL1.InnerText
                                                    Case "CashInHand"
                                                        sprSchAL_Sheet1.Cells(10, 5).Text = CurrNodeAL1.InnerText
                                                    Case "JewelleryBullionEtc"
                                                        sprSchAL_Sheet1.Cells(11, 5).Text = CurrNodeAL1.InnerText
                                                    Case "ArchCollDrawPaintSulpArt"
                                                        sprSchAL_Sheet1.Cells(12, 5).Text = CurrNodeAL1.InnerText
                                                    Case "VehiclYachtsBoatsAircrafts"
                                                        sprSchAL_Sheet1.Cells(13, 5).Text = CurrNodeAL1.InnerText
                                                    Case "TotalImmovablMovablAssets"
                                                        sprSchAL_Sheet1.Cells(14, 5).Text = CurrNodeAL1.InnerText
                                                End Select
                                            End If
                                        Next
                                    End If
                                Case "LiabilityInRelatAssets"
                                    sprSchAL_Sheet1.Cells(15, 5).Text = CurrNodeAL.InnerText
                            End Select
                        End If
                    Next
                End If
            End If
        Else
            ' The newer layout always looks for ScheduleAL by name and does not use RootNodeName.
            Dim ScheduleAL As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleAL", nsmgr)
            Dim NoXMLRowsAL99 As Short
            Dim NoXMLRowsAL4 As Short
            If ScheduleAL Is Nothing Then Exit Sub
            If ScheduleAL.HasChildNodes Then
                ' This loop uses the form-level field i rather than a local, so after the import i
                ' is left at the child count of ScheduleAL.
                For i = 0 To ScheduleAL.ChildNodes.Count - 1
                    Dim CurrNodeAL As XmlNode = ScheduleAL.ChildNodes(i)
                    If Not CurrNodeAL Is Nothing Then
                        Select Case CurrNodeAL.Name.Replace(strVar, "")
                            Case "ImmovableFlag"
                                ' Only an exact "Y" shows Yes. Any other text, including lower
                                ' case, shows No.
                                cboImmovableFlag.Text = If(CurrNodeAL.InnerText = "Y", "Yes", "No")
                            Case "ImmovableDetails"
                                If CurrNodeAL.HasChildNodes Then
                                    For k As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                        Dim CurrNode99Child As XmlNode = CurrNodeAL.ChildNodes(k)
                                        If Not CurrNode99Child Is Nothing Then
                                            Select Case CurrNode99Child.Name.Replace(strVar, "")
                                                Case "Description"
                                                    ' The immovable grid holds the description in column
                                                    ' 0, the address in columns 1 to 8 and the amount in
                                                    ' column 9.
                                                    sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 0).Text = CurrNode99Child.InnerText
                                                Case "AddressAL"
                                                    ' The grid grows once the current row reaches the
                                                    ' last row index, which keeps one spare row below
                                                    ' the record being filled. For example, with
                                                    ' RowCount 5 and counter 4 the grid becomes 6 rows.
                                                    If Not NoXMLRowsAL99 < sprImmovableAsset_Sheet1.RowCount - 1 Then
                                                        sprImmovableAsset_Sheet1.RowCount += 1
                                                    End If
                                                    If CurrNodeAL.HasChildNodes Then
                                                        For AL1 As Integer = 0 To CurrNode99Child.ChildNodes.Count - 1
                                                            Dim CurrNode99GrandChild As XmlNode = CurrNode99Child.ChildNodes(AL1)
                                                            If Not CurrNode99GrandChild Is Nothing Then
                                                                Select Case CurrNode99GrandChild.Name.Replace(strVar, "")
                                                                    Case "ResidenceNo"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 1).Text = CurrNode99GrandChild.InnerText
                                                                    Case "ResidenceName"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 2).Text = CurrNode99GrandChild.InnerText
                                                                    Case "RoadOrStreet"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 3).Text = CurrNode99GrandChild.InnerText
                                                                    Case "LocalityOrArea"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 4).Text = CurrNode99GrandChild.InnerText
                                                                    Case "CityOrTownOrDistrict"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 5).Text = CurrNode99GrandChild.InnerText
                                                                    Case "StateCode"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 6).Text = DecodeState(CurrNode99GrandChild.InnerText)
                                                                    Case "CountryCode"
                                                                        ' Country code 91 is shown as the literal
                                                                        ' "INDIA-91". Other codes go through GetCountryName.
                                                                        If CurrNode99GrandChild.InnerText = "91" Then
                                                                            sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 7).Text = "INDIA-91"
                                                                        Else
                                                                            sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 7).Text = GetCountryName(CurrNode99GrandChild.InnerText)
                                                                        End If
                                                                    Case "PinCode"
                                                                        sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 8).Text = CurrNode99GrandChild.InnerText
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                Case "Amount"
                                                    sprImmovableAsset_Sheet1.Cells(NoXMLRowsAL99, 9).Text = CurrNode99Child.InnerText
                                                    ' Amount closes a record. The row counter moves only
                                                    ' here, so Amount must be the last element of each
                                                    ' ImmovableDetails entry, or the next entry's fields
                                                    ' land on the same row. The counter is declared
                                                    ' outside the outer loop, so rows keep accumulating
                                                    ' across repeated ImmovableDetails elements.
                                                    NoXMLRowsAL99 += 1S
                                            End Select
                                        End If
                                    Next
                                End If

                            Case "MovableAsset"
                                If CurrNodeAL.HasChildNodes Then
                                    For AL1 As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                        Dim CurrNode99GrandChild As XmlNode = CurrNodeAL.ChildNodes(AL1)
                                        If Not CurrNode99GrandChild Is Nothing Then
                                            Select Case CurrNode99GrandChild.Name.Replace(strVar, "")
                                                Case "DepositsInBank"
                                                    ' In the newer grid the rows do not follow the XML
                                                    ' order. Jewellery, art and vehicles fill rows 1 to
                                                    ' 3, and deposits through cash in hand fill rows 5
                                                    ' to 9, all in column 1.
                                                    sprSchAL17_Sheet1.Cells(5, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "SharesAndSecurities"
                                                    sprSchAL17_Sheet1.Cells(6, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "InsurancePolicies"
                                                    sprSchAL17_Sheet1.Cells(7, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "LoansAndAdvancesGiven"
                                                    sprSchAL17_Sheet1.Cells(8, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "CashInHand"
                                                    sprSchAL17_Sheet1.Cells(9, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "JewelleryBullionEtc"
                                                    sprSchAL17_Sheet1.Cells(1, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "ArchCollDrawPaintSulpArt"
                                                    sprSchAL17_Sheet1.Cells(2, 1).Text = CurrNode99GrandChild.InnerText
                                                Case "VehiclYachtsBoatsAircrafts"
                                                    sprSchAL17_Sheet1.Cells(3, 1).Text = CurrNode99GrandChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "InterestHeldInaAsset"
                                If CurrNodeAL.HasChildNodes Then
                                    For k As Integer = 0 To CurrNodeAL.ChildNodes.Count - 1
                                        Dim CurrNode99Child As XmlNode = CurrNodeAL.ChildNodes(k)
                                        ' This check runs for each child element, not once per
                                        ' firm, so an entry can add several rows while the counter
                                        ' stays within the non-empty row count.
                                        If Not NoXMLRowsAL4 > sprAOPDetails_Sheet1.NonEmptyRowCount Then
                                            sprAOPDetails_Sheet1.RowCount += 1
                                        End If
                                        If Not CurrNode99Child Is Nothing Then
                                            Select Case CurrNode99Child.Name.Replace(strVar, "")
                                                Case "NameOfFirm"
                                                    ' The firm grid holds the name in column 0, the PAN
                                                    ' in column 1, the address in columns 2 to 9 and the
                                                    ' investment in column 10.
                                                    sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 0).Text = CurrNode99Child.InnerText
                                                Case "AddressAL"
                                                    If CurrNodeAL.HasChildNodes Then
                                                        For AL1 As Integer = 0 To CurrNode99Child.ChildNodes.Count - 1
                                                            Dim CurrNode99GrandChild As XmlNode = CurrNode99Child.ChildNodes(AL1)
                                                            If Not CurrNode99GrandChild Is Nothing Then
                                                                Select Case CurrNode99GrandChild.Name.Replace(strVar, "")
                                                                    Case "ResidenceNo"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 2).Text = CurrNode99GrandChild.InnerText
                                                                    Case "ResidenceName"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 3).Text = CurrNode99GrandChild.InnerText
                                                                    Case "RoadOrStreet"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 4).Text = CurrNode99GrandChild.InnerText
                                                                    Case "LocalityOrArea"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 5).Text = CurrNode99GrandChild.InnerText
                                                                    Case "CityOrTownOrDistrict"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 6).Text = CurrNode99GrandChild.InnerText
                                                                    Case "StateCode"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 7).Text = DecodeState(CurrNode99GrandChild.InnerText)
                                                                    Case "CountryCode"
                                                                        If CurrNode99GrandChild.InnerText = "91" Then
                                                                            sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 8).Text = "INDIA-91"
                                                                        Else
                                                                            sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 8).Text = GetCountryName(CurrNode99GrandChild.InnerText)
                                                                        End If
                                                                    Case "PinCode"
                                                                        sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 9).Text = CurrNode99GrandChild.InnerText
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                Case "PanOfFirm"
                                                    sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 1).Text = CurrNode99Child.InnerText
                                                Case "AssesseInvestment"
                                                    sprAOPDetails_Sheet1.Cells(NoXMLRowsAL4, 10).Text = CurrNode99Child.InnerText
                                                    ' AssesseInvestment closes a firm record and is the
                                                    ' only place the row counter moves, so it must be
                                                    ' the last child of each InterestHeldInaAsset entry.
                                                    NoXMLRowsAL4 += 1S
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "LiabilityInRelatAssets"
                                ' In the newer layout the liability total goes to a text box
                                ' rather than a grid cell.
                                txtScheduleAL.Text = CurrNodeAL.InnerText

                        End Select
                    End If
                Next
            End If
        End If
    End Sub

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents sprSchAL17_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR3 (frmITR3.7.Designer.vb).
    Friend WithEvents sprSchAL_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
