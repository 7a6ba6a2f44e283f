' Saves the business details form to the database when the save button is clicked. The form's
' grids, combo boxes and text fields are written, table by table, for the current assessee number
' and assessment year. Each table goes through the same cycle: delete the stored rows for that
' assessee and year, select the table with the same filter to get a row schema, build new rows
' from the form, and pass the table to UpdateDataSet along with the select text. The shared StrSql
' variable carries each statement, so each UpdateDataSet call relies on StrSql still holding the
' select for its own table. A single DataTable variable is reused and re-pointed to a fresh
' GetTable result before each table is filled, while a label shows progress and a message confirms
' the save at the end.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.Connect
Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs its sections in one fixed order with no early exit: Part A OI and auditor fields, audit
    ''' sections, audit reports, company nature, the three Form 3CD stock grids, holding,
    ''' subsidiary, key persons, shareholders, DDT, BBS, business reorganisation and ownership. Each
    ''' section keeps its own delete, select, fill and update order.
    ''' </summary>
    Private Sub TsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSave.Click
        'DATA SAVING CODE

        Dim dtrNewRow As DataRow
        ' Reused by every section. Each section re-points it to the result of its own GetTable
        ' call, so every NewRow call takes its columns from the table of the section that builds
        ' it.
        Dim dtTaxPayerDetails As DataTable
        ' Shown for the whole save and hidden again only at the end. There is no Try block here,
        ' so an exception in any step leaves the label visible and skips the success message.
        lblSaveData.Visible = True


        '[ Other Information of Business - Part A OI ]

        StrSql = "Delete from BussOtherInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The stored record for this assessee and year is removed before the form's values are
        ' written, so the save replaces the record instead of merging with it.
        RunSql(StrSql)

        ' Uses the same filter as the delete. The result supplies the schema, and its row count
        ' decides below whether an existing row is reused or a new one is made.
        StrSql = "Select * from BussOtherInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxPayerDetails = GetTable(StrSql)
        ' The test is Rows.Count - 1 > 0, so it is true only for two or more rows. With 0 rows it
        ' is -1 > 0 and with 1 row it is 0 > 0, both false, so those cases build a new row; with
        ' two or more rows, row 0 is overwritten in place.
        If (dtTaxPayerDetails.Rows.Count - 1) > 0 Then
            dtrNewRow = dtTaxPayerDetails.Rows(0)
        Else
            ' A new row carries only the key columns AssesseeNo and AY at first. Every other
            ' column is set from the grids below, and the row joins the table only later through
            ' Rows.Add.
            dtrNewRow = dtTaxPayerDetails.NewRow()
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
        End If

        'PART OI of Business
        dtrNewRow("MethodOfAccounting") = sprBusinessOI_Sheet1.Cells(0, 1).Text
        dtrNewRow("ChangeInMethodOfAccounting") = sprBusinessOI_Sheet1.Cells(1, 1).Text
        ' Numeric cells go through Val, which reads the leading number of the cell value. A blank
        ' or non-numeric entry stores 0, and '12abc' stores 12. Text answers such as the
        ' accounting method at rows 0 and 1 are stored as typed.
        dtrNewRow("EffectOnPLFromAccountingStandard") = Val(sprBusinessOI_Sheet1.Cells(2, 1).Value)

        ' The sheet is read by fixed row index in column 1. Rows 3, 9, 15, 16, 25 and 27 are not
        ' read, so moving a line in the Part A OI sheet means changing the index here.
        dtrNewRow("RawMaterial") = Val(sprBusinessOI_Sheet1.Cells(4, 1).Value)
        dtrNewRow("FinishedGoods") = Val(sprBusinessOI_Sheet1.Cells(5, 1).Value)
        dtrNewRow("ChangeInStockValuation") = sprBusinessOI_Sheet1.Cells(6, 1).Text
        dtrNewRow("EffectOnPLFromValuation") = Val(sprBusinessOI_Sheet1.Cells(7, 1).Value)
        dtrNewRow("DecreaseEftOnPLFromValuation") = Val(sprBusinessOI_Sheet1.Cells(8, 1).Value)
        dtrNewRow("AmtSec28") = Val(sprBusinessOI_Sheet1.Cells(10, 1).Value)
        dtrNewRow("Credits") = Val(sprBusinessOI_Sheet1.Cells(11, 1).Value)
        dtrNewRow("EscalationClaims") = Val(sprBusinessOI_Sheet1.Cells(12, 1).Value)
        dtrNewRow("OtherItem") = Val(sprBusinessOI_Sheet1.Cells(13, 1).Value)
        dtrNewRow("CapitalReceipt") = Val(sprBusinessOI_Sheet1.Cells(14, 1).Value)
        dtrNewRow("ExciseDuty") = Val(sprBusinessOI_Sheet1.Cells(17, 1).Value)
        dtrNewRow("ServiceTax") = Val(sprBusinessOI_Sheet1.Cells(18, 1).Value)
        dtrNewRow("VAT") = Val(sprBusinessOI_Sheet1.Cells(19, 1).Value)
        dtrNewRow("CGST") = Val(sprBusinessOI_Sheet1.Cells(20, 1).Value)
        dtrNewRow("SGST") = Val(sprBusinessOI_Sheet1.Cells(21, 1).Value)
        dtrNewRow("IGST") = Val(sprBusinessOI_Sheet1.Cells(22, 1).Value)
        dtrNewRow("UTGST") = Val(sprBusinessOI_Sheet1.Cells(23, 1).Value)
        dtrNewRow("OtherTax") = Val(sprBusinessOI_Sheet1.Cells(24, 1).Value)
        ' Row 26 is followed by row 28, skipping 27, and rows 29 to 33 hold the GST figures. Each
        ' index must match the sheet layout exactly, because nothing here checks the row labels.
        dtrNewRow("IncomePriorPeriod") = Val(sprBusinessOI_Sheet1.Cells(26, 1).Value)
        dtrNewRow("Decrease145A") = Val(sprBusinessOI_Sheet1.Cells(28, 1).Value)
        dtrNewRow("GSTExempt") = Val(sprBusinessOI_Sheet1.Cells(29, 1).Value)
        dtrNewRow("GSTcomposition") = Val(sprBusinessOI_Sheet1.Cells(30, 1).Value)
        dtrNewRow("GSTreg") = Val(sprBusinessOI_Sheet1.Cells(31, 1).Value)
        dtrNewRow("GSTTotReg") = Val(sprBusinessOI_Sheet1.Cells(32, 1).Value)
        dtrNewRow("GSTnotReg") = Val(sprBusinessOI_Sheet1.Cells(33, 1).Value)
        ' Stored as the cell text rather than passed through Val, unlike the amounts above it.
        dtrNewRow("ShowPartAOI") = sprBusinessOI_Sheet1.Cells(34, 1).Text
        'End Of Savig Code For PART OI

        'Auditor Code Start
        dtrNewRow("LiableSec44AA") = sprAuditorDetails_Sheet1.Cells(0, 1).Value
        ' The three liability answers at rows 0 to 2 are assigned as the raw cell Value, with no
        ' Val or Text conversion, so the column receives whatever type the cell holds.
        dtrNewRow("LiableSec44AB") = sprAuditorDetails_Sheet1.Cells(1, 1).Value
        dtrNewRow("IsAccAuditByAccountant") = sprAuditorDetails_Sheet1.Cells(2, 1).Value

        ' The auditor's text fields are trimmed before storing. Rows 3 and 4 of the auditor sheet
        ' are not read.
        dtrNewRow("AuditorName") = sprAuditorDetails_Sheet1.Cells(5, 1).Text.Trim
        dtrNewRow("AuditorMemNo") = sprAuditorDetails_Sheet1.Cells(6, 1).Text.Trim
        dtrNewRow("AuditorFirmName") = sprAuditorDetails_Sheet1.Cells(7, 1).Text.Trim
        dtrNewRow("AuditorPAN") = sprAuditorDetails_Sheet1.Cells(8, 1).Text.Trim
        ' Both audit dates are stored as trimmed text without an IsDate check, unlike the
        ' registration date further down.
        dtrNewRow("AuditDate") = sprAuditorDetails_Sheet1.Cells(9, 1).Text.Trim
        dtrNewRow("AuditFurnishDate") = sprAuditorDetails_Sheet1.Cells(10, 1).Text.Trim
        dtrNewRow("FirmRegNo") = sprAuditorDetails_Sheet1.Cells(11, 1).Text.Trim
        dtrNewRow("AudFrmAadhaar") = sprAuditorDetails_Sheet1.Cells(12, 1).Text.Trim

        ' Rows 14 and 16 to 21 are again stored as raw Values. Row 15 is not read.
        dtrNewRow("TurnOver44AB") = sprAuditorDetails_Sheet1.Cells(14, 1).Value
        dtrNewRow("Sec44AD") = sprAuditorDetails_Sheet1.Cells(16, 1).Value
        dtrNewRow("Sec44ADA") = sprAuditorDetails_Sheet1.Cells(17, 1).Value
        dtrNewRow("Sec44AE") = sprAuditorDetails_Sheet1.Cells(18, 1).Value
        dtrNewRow("Sec44BB") = sprAuditorDetails_Sheet1.Cells(19, 1).Value
        dtrNewRow("Sec44BBB") = sprAuditorDetails_Sheet1.Cells(20, 1).Value
        dtrNewRow("OtherOption") = sprAuditorDetails_Sheet1.Cells(21, 1).Value

        ' The acknowledgement and UDIN numbers come from rows 22 and 23, after the option rows,
        ' and are trimmed like the other auditor text.
        dtrNewRow("AuditAckNo") = sprAuditorDetails_Sheet1.Cells(22, 1).Text.Trim
        dtrNewRow("UDINNo") = sprAuditorDetails_Sheet1.Cells(23, 1).Text.Trim
        ' The company nature choice is stored here. It also decides later in this method which of
        ' the holding and subsidiary grids are saved.
        dtrNewRow("HoldingStatus") = cboCompanyNature.Text
        'Auditor Code End

        If (dtTaxPayerDetails.Rows.Count - 1) > 0 Then
            ' Uses the same two-or-more-rows test as above. In that case the edited row 0 goes
            ' through ImportRow; otherwise the new row is attached with Rows.Add.
            dtTaxPayerDetails.ImportRow(dtrNewRow)
        Else
            dtTaxPayerDetails.Rows.Add(dtrNewRow)
        End If
        ' StrSql still holds the BussOtherInfo select here, and UpdateDataSet receives it with the
        ' table. The next statement overwrites StrSql, so this call must stay before it.
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        ' Audit Rep and Section Tab
        StrSql = "delete from OtherAuditDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Audit section rows are replaced as a set: every stored row for this assessee and year is
        ' deleted, then one row is added per filled grid line.
        RunSql(StrSql)

        StrSql = "Select * from OtherAuditDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Empties the BussOtherInfo table after its update, before the variable is re-pointed to
        ' the OtherAuditDetail table.
        dtTaxPayerDetails.Clear()
        dtTaxPayerDetails = GetTable(StrSql)
        ' NonEmptyRowCount bounds the loop. For an empty grid it is 0, the range is 0 To -1, no
        ' row is added, and this assessee and year end up with no audit section rows.
        For i As Integer = 0 To sprAuditSec_Sheet1.NonEmptyRowCount - 1
            If sprAuditSec_Sheet1.Cells(i, 0).Text = "" Then
            Else
                dtrNewRow = dtTaxPayerDetails.NewRow()
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                ' Grid columns 0 to 3 map in order to section, date, flag and acknowledgement
                ' number, all stored as text.
                dtrNewRow("AuditSection") = sprAuditSec_Sheet1.Cells(i, 0).Text
                dtrNewRow("AuditDate") = sprAuditSec_Sheet1.Cells(i, 1).Text
                dtrNewRow("AuditFlag") = sprAuditSec_Sheet1.Cells(i, 2).Text
                dtrNewRow("OtherAuditAckNo") = sprAuditSec_Sheet1.Cells(i, 3).Text
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next
        UpdateDataSet(StrSql, dtTaxPayerDetails)


        StrSql = "delete from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Audit report rows follow the same delete, select, fill and update cycle as the audit
        ' sections.
        RunSql(StrSql)

        StrSql = "Select * from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxPayerDetails.Clear()
        dtTaxPayerDetails = GetTable(StrSql)
        For i As Integer = 0 To sprAuditReport_Sheet1.NonEmptyRowCount - 1
            ' Only the act in column 0 decides whether a line is saved. A line with an act but
            ' other blank columns is still stored.
            If sprAuditReport_Sheet1.Cells(i, 0).Text = "" Then
            Else
                dtrNewRow = dtTaxPayerDetails.NewRow()
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                ' Six grid columns map straight across: act, section, date, flag, acknowledgement
                ' number and description.
                dtrNewRow("AuditAct") = sprAuditReport_Sheet1.Cells(i, 0).Text
                dtrNewRow("AuditSection") = sprAuditReport_Sheet1.Cells(i, 1).Text
                dtrNewRow("AuditDate") = sprAuditReport_Sheet1.Cells(i, 2).Text
                dtrNewRow("AuditFlag") = sprAuditReport_Sheet1.Cells(i, 3).Text
                dtrNewRow("OtherAuditReportAckNo") = sprAuditReport_Sheet1.Cells(i, 4).Text
                dtrNewRow("OtherDescription") = sprAuditReport_Sheet1.Cells(i, 5).Text
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next
        UpdateDataSet(StrSql, dtTaxPayerDetails)
        '------

        '[ Company Nature And Business ]
        StrSql = "delete from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Company nature and business is a single record. Unlike Part A OI there is no row count
        ' test here: after the delete, a new row is always built and added.
        RunSql(StrSql)

        StrSql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxPayerDetails.Clear()
        dtTaxPayerDetails = GetTable(StrSql)
        dtrNewRow = dtTaxPayerDetails.NewRow()
        dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
        dtrNewRow("AY") = strAY.ToString

        ' Combo boxes are stored by their displayed Text, so the database holds the string shown
        ' in the box rather than an index.
        dtrNewRow("IsPublicSectorCpy") = cboIsPublicSectorCpy.Text
        dtrNewRow("IsCpyOwnedByRBI") = cboIsCpyOwnedByRBI.Text
        dtrNewRow("IsCpyNotLessThan40Per") = cboIsCpyNotLessThan40Per.Text
        dtrNewRow("IsPublicSectorCpy3") = cboIsPublicSectorCpy3.Text
        dtrNewRow("IsBankingCpy") = cboIsBankingCpy.Text
        dtrNewRow("IsRandDRegisteredCpy") = cboIsRandDRegisteredCpy.Text
        dtrNewRow("isNonBankingFinInst") = cboisNonBankingFinInst.Text
        dtrNewRow("CompanyUnlistedFlag") = cboCompanyUnlistedFlag.Text

        dtrNewRow("CompanySH1Flag") = cboSchSH1.Text
        dtrNewRow("CompanyAL1Flag") = cboSchAL1.Text
        dtrNewRow("CompanyAL2Flag") = cboSchAL2.Text
        dtrNewRow("ResidentSec90") = cbo90A1.Text

        dtrNewRow("RegistratedLaw") = cboRegistratedLaw.Text
        dtrNewRow("ActRegReqrd") = txtActRegRequired.Text
        ' DateOfReg is set only when IsDate accepts the masked text. Otherwise the column keeps
        ' the new row's default, so a partly typed date is not written.
        If (IsDate(mskdateofreg.Text)) Then
            dtrNewRow("DateOfReg") = mskdateofreg.Text
        End If
        dtrNewRow("RegNo") = txtRegNo.Text

        dtrNewRow("FinancialStmtFlag") = cboIAS.Text
        dtrNewRow("IsIfsc") = cboIsIfsc.Text

        dtrNewRow("Sec581AFlag") = cboSec581AFlag.Text
        dtrNewRow("StartUpDPIITFlag") = cboStartUpDPIITFlag.Text
        dtrNewRow("RecgnNumAllottedByDPIIT") = txtRecgnNumAllottedByDPIIT.Text
        dtrNewRow("InterMinisterialCertFlag") = cboInterMinisterialCertFlag.Text
        dtrNewRow("InterMinisterialCert") = txtCertificationNumber.Text
        dtrNewRow("Form2AccordPara5DPIITFlag") = cboForm2AccordPara5DPIITFlag.Text
        ' The Form 2 filing date is stored as the raw masked text with no IsDate test.
        dtrNewRow("DateOfFilingForm2") = mskDateOfFilingForm2.Text
        dtrNewRow("RecognizedasMSME") = cboMSMEFlag.Text
        dtrNewRow("MSMERegistrationNo") = txtMSMERegistrationNo.Text

        ' Added unconditionally, so one record is written on every save even when every choice is
        ' blank.
        dtTaxPayerDetails.Rows.Add(dtrNewRow)
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        StrSql = "delete from Form3CDGoodsTraded where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The traded goods grid is replaced wholesale for this assessee and year.
        RunSql(StrSql)

        StrSql = "Select * from Form3CDGoodsTraded where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' No Clear comes before this GetTable; the variable is simply re-pointed to the new table.
        dtTaxPayerDetails = GetTable(StrSql)

        ' Unlike the audit grids, this loop has no blank test. Every line up to NonEmptyRowCount
        ' is saved, including a blank line between filled ones. Quantities from columns 2 to 6 go
        ' through Val.
        For i As Integer = 0 To sprTrading_Sheet1.NonEmptyRowCount - 1
            dtrNewRow = dtTaxPayerDetails.NewRow
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
            ' Columns 0 and 1 are the item name and unit, kept as text.
            dtrNewRow("ItemName") = sprTrading_Sheet1.Cells(i, 0).Text
            dtrNewRow("UnitOfMeasure") = sprTrading_Sheet1.Cells(i, 1).Text
            dtrNewRow("OpeningStock") = Val(sprTrading_Sheet1.Cells(i, 2).Value)
            dtrNewRow("PurchasePreviousYr") = Val(sprTrading_Sheet1.Cells(i, 3).Value)
            dtrNewRow("SalesPreviousYr") = Val(sprTrading_Sheet1.Cells(i, 4).Value)
            dtrNewRow("ClosingStock") = Val(sprTrading_Sheet1.Cells(i, 5).Value)
            dtrNewRow("ShortageOrExcess") = Val(sprTrading_Sheet1.Cells(i, 6).Value)
            dtTaxPayerDetails.Rows.Add(dtrNewRow)
        Next i
        UpdateDataSet(StrSql, dtTaxPayerDetails)
        ' Emptied after its update, before the next section re-points the variable.
        dtTaxPayerDetails.Clear()

        '[ Form 3CD Raw Materials ]
        StrSql = "delete from Form3CDRawMaterials where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The raw materials grid has ten columns: name and unit as text, then eight quantity and
        ' yield figures read through Val.
        RunSql(StrSql)

        StrSql = "select * from Form3CDRawMaterials where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxPayerDetails = GetTable(StrSql)

        ' No blank test here either, so each line within NonEmptyRowCount becomes a row.
        For i As Integer = 0 To sprRawManufacturing_Sheet1.NonEmptyRowCount - 1
            dtrNewRow = dtTaxPayerDetails.NewRow
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
            dtrNewRow("ItemName") = sprRawManufacturing_Sheet1.Cells(i, 0).Text
            dtrNewRow("UnitOfMeasure") = sprRawManufacturing_Sheet1.Cells(i, 1).Text
            dtrNewRow("OpeningStock") = Val(sprRawManufacturing_Sheet1.Cells(i, 2).Value)
            dtrNewRow("PurchasePreviousYr") = Val(sprRawManufacturing_Sheet1.Cells(i, 3).Value)
            dtrNewRow("ConsumptionPreviousYr") = Val(sprRawManufacturing_Sheet1.Cells(i, 4).Value)
            dtrNewRow("SalesPreviousYr") = Val(sprRawManufacturing_Sheet1.Cells(i, 5).Value)
            dtrNewRow("ClosingStock") = Val(sprRawManufacturing_Sheet1.Cells(i, 6).Value)
            dtrNewRow("FinishedProdYield") = Val(sprRawManufacturing_Sheet1.Cells(i, 7).Value)
            ' PercentYield is stored as the number entered in column 8. Nothing here derives it
            ' from the yield or consumption columns.
            dtrNewRow("PercentYield") = Val(sprRawManufacturing_Sheet1.Cells(i, 8).Value)
            dtrNewRow("ShortageOrExcess") = Val(sprRawManufacturing_Sheet1.Cells(i, 9).Value)
            dtTaxPayerDetails.Rows.Add(dtrNewRow)
        Next i
        UpdateDataSet(StrSql, dtTaxPayerDetails)
        dtTaxPayerDetails.Clear()

        '[ Form 3CD Finished Products ]
        StrSql = "delete from Form3CDFinishedProducts where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' Finished products follow the same cycle. The trailing space in the statement text does
        ' not change the filter.
        RunSql(StrSql)

        StrSql = "select * from Form3CDFinishedProducts where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)

        ' Each counted line becomes a row, with no blank test.
        For i As Integer = 0 To sprFinishedManufacturing_Sheet1.NonEmptyRowCount - 1
            dtrNewRow = dtTaxPayerDetails.NewRow
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
            dtrNewRow("ItemName") = sprFinishedManufacturing_Sheet1.Cells(i, 0).Text
            dtrNewRow("OpeningStock") = Val(sprFinishedManufacturing_Sheet1.Cells(i, 2).Value)
            dtrNewRow("PurchasePreviousYr") = Val(sprFinishedManufacturing_Sheet1.Cells(i, 3).Value)
            dtrNewRow("QuanMfgPreviousYr") = Val(sprFinishedManufacturing_Sheet1.Cells(i, 4).Value)
            dtrNewRow("SalesPreviousYr") = Val(sprFinishedManufacturing_Sheet1.Cells(i, 5).Value)
            dtrNewRow("ClosingStock") = Val(sprFinishedManufacturing_Sheet1.Cells(i, 6).Value)
            dtrNewRow("ShortageOrExcess") = Val(sprFinishedManufacturing_Sheet1.Cells(i, 7).Value)
            ' The unit of measure comes from column 1 but is assigned last, after quantity columns
            ' 2 to 7. Only the column index matters, not the order of assignment.
            dtrNewRow("UnitOfMeasure") = sprFinishedManufacturing_Sheet1.Cells(i, 1).Text
            dtTaxPayerDetails.Rows.Add(dtrNewRow)
        Next
        UpdateDataSet(StrSql, dtTaxPayerDetails)
        dtTaxPayerDetails.Clear()

        '[ Holding Company Details ]
        '---------------------Holding Details Save------------------------start
        StrSql = "delete from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' This delete runs whatever the company nature. Choosing a nature outside the three listed
        ' below removes any saved holding rows and writes none.
        RunSql(StrSql)

        ' Holding rows are written only for 'Subsidiary Company', 'Both' or 'Other'. For example,
        ' with 'Holding Company' the table ends with no holding rows for this assessee and year.
        If cboCompanyNature.Text = "Subsidiary Company" Or cboCompanyNature.Text = "Both" Or cboCompanyNature.Text = "Other" Then

            StrSql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dtTaxPayerDetails = GetTable(StrSql)

            ' Lines with a blank name in column 0 are skipped.
            For i As Integer = 0 To sprHolding_Sheet1.NonEmptyRowCount - 1
                If Not sprHolding_Sheet1.Cells(i, 0).Text = "" Then
                    dtrNewRow = dtTaxPayerDetails.NewRow
                    dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                    dtrNewRow("AY") = strAY.ToString
                    dtrNewRow("HoldingName") = sprHolding_Sheet1.Cells(i, 0).Text
                    dtrNewRow("HoldingAdd") = sprHolding_Sheet1.Cells(i, 2).Text
                    ' PAN is in grid column 1 and the address in column 2, though the address is
                    ' assigned first. The subsidiary grid uses the same layout, and the
                    ' reorganisation grids share the first six columns.
                    dtrNewRow("PAN") = sprHolding_Sheet1.Cells(i, 1).Text
                    dtrNewRow("City") = sprHolding_Sheet1.Cells(i, 3).Text
                    dtrNewRow("State") = sprHolding_Sheet1.Cells(i, 4).Text
                    dtrNewRow("Pin") = sprHolding_Sheet1.Cells(i, 5).Text
                    ' Share held is stored as the cell text, not passed through Val.
                    dtrNewRow("ShareHeld") = sprHolding_Sheet1.Cells(i, 6).Text
                    dtrNewRow("CountryName") = sprHolding_Sheet1.Cells(i, 7).Text
                    dtrNewRow("ZipCode") = sprHolding_Sheet1.Cells(i, 8).Text
                    dtTaxPayerDetails.Rows.Add(dtrNewRow)
                End If

            Next i
            ' Inside the branch, so it runs only when the holding table was fetched and filled.
            UpdateDataSet(StrSql, dtTaxPayerDetails)

        End If
        '---------------------Holding Details Save------------------------end

        '[ Subsidiary Company Details ]
        '---------------------Subsidiary Details Save------------------------start
        dtTaxPayerDetails.Clear()
        ' The Clear just above empties whichever table the variable last held: the holding table
        ' if that branch ran, otherwise the already cleared finished products table.
        StrSql = "delete from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        RunSql(StrSql)
        ' Subsidiary rows are written for 'Holding Company', 'Both' or 'Other'. So 'Both' and
        ' 'Other' save both grids, while 'Subsidiary Company' saves only holding rows and leaves
        ' the subsidiary table empty.
        If cboCompanyNature.Text = "Holding Company" Or cboCompanyNature.Text = "Both" Or cboCompanyNature.Text = "Other" Then
            StrSql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            dtTaxPayerDetails = GetTable(StrSql)

            For i As Integer = 0 To sprSubsidiary_Sheet1.NonEmptyRowCount - 1
                If Not sprSubsidiary_Sheet1.Cells(i, 0).Text = "" Then
                    dtrNewRow = dtTaxPayerDetails.NewRow
                    dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                    dtrNewRow("AY") = strAY.ToString
                    ' Subsidiaries reuse the holding column names HoldingName and HoldingAdd, with
                    ' the same grid column layout as the holding grid.
                    dtrNewRow("HoldingName") = sprSubsidiary_Sheet1.Cells(i, 0).Text
                    dtrNewRow("HoldingAdd") = sprSubsidiary_Sheet1.Cells(i, 2).Text
                    dtrNewRow("PAN") = sprSubsidiary_Sheet1.Cells(i, 1).Text
                    dtrNewRow("City") = sprSubsidiary_Sheet1.Cells(i, 3).Text
                    dtrNewRow("State") = sprSubsidiary_Sheet1.Cells(i, 4).Text
                    dtrNewRow("Pin") = sprSubsidiary_Sheet1.Cells(i, 5).Text
                    dtrNewRow("ShareHeld") = sprSubsidiary_Sheet1.Cells(i, 6).Text
                    dtrNewRow("CountryName") = sprSubsidiary_Sheet1.Cells(i, 7).Text
                    dtrNewRow("ZipCode") = sprSubsidiary_Sheet1.Cells(i, 8).Text
                    dtTaxPayerDetails.Rows.Add(dtrNewRow)
                End If
            Next i
            UpdateDataSet(StrSql, dtTaxPayerDetails)
        End If

        '[ Key Persons Details ]

        dtTaxPayerDetails.Clear()

        StrSql = "delete from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' Key persons are replaced as a set. Lines with a blank name in column 0 are skipped.
        RunSql(StrSql)

        StrSql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)

        For i As Integer = 0 To sprKeyPersons_Sheet1.NonEmptyRowCount - 1
            If Not sprKeyPersons_Sheet1.Cells(i, 0).Text = "" Then
                dtrNewRow = dtTaxPayerDetails.NewRow
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY
                dtrNewRow("KeyPersonName") = sprKeyPersons_Sheet1.Cells(i, 0).Text
                dtrNewRow("PAN") = sprKeyPersons_Sheet1.Cells(i, 1).Text
                dtrNewRow("Designation") = sprKeyPersons_Sheet1.Cells(i, 2).Text
                ' Eleven grid columns map in order to name, PAN, designation, DIN, address, city,
                ' state, pin code, country, zip and Aadhaar number, all stored as text.
                dtrNewRow("DIN") = sprKeyPersons_Sheet1.Cells(i, 3).Text
                dtrNewRow("Address") = sprKeyPersons_Sheet1.Cells(i, 4).Text
                dtrNewRow("City") = sprKeyPersons_Sheet1.Cells(i, 5).Text
                dtrNewRow("State") = sprKeyPersons_Sheet1.Cells(i, 6).Text
                dtrNewRow("Pincode") = sprKeyPersons_Sheet1.Cells(i, 7).Text
                dtrNewRow("CountryName") = sprKeyPersons_Sheet1.Cells(i, 8).Text
                dtrNewRow("ZipCode") = sprKeyPersons_Sheet1.Cells(i, 9).Text
                dtrNewRow("AadharNo") = sprKeyPersons_Sheet1.Cells(i, 10).Text
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next i
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ Shareholders Details ]
        dtTaxPayerDetails.Clear()

        StrSql = "delete from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' Shareholders follow the same cycle and blank-name rule as key persons.
        RunSql(StrSql)

        StrSql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)

        For i As Integer = 0 To sprShareholderInfo_Sheet1.NonEmptyRowCount - 1
            If Not sprShareholderInfo_Sheet1.Cells(i, 0).Text = "" Then
                dtrNewRow = dtTaxPayerDetails.NewRow
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("ShareHolderName") = sprShareholderInfo_Sheet1.Cells(i, 0).Text
                dtrNewRow("Address") = sprShareholderInfo_Sheet1.Cells(i, 1).Text
                dtrNewRow("City") = sprShareholderInfo_Sheet1.Cells(i, 2).Text
                dtrNewRow("State") = sprShareholderInfo_Sheet1.Cells(i, 3).Text
                dtrNewRow("Pincode") = sprShareholderInfo_Sheet1.Cells(i, 4).Text
                ' Only the share percentage in column 5 goes through Val. PAN sits after it in
                ' column 6, so this grid's column order differs from the key persons grid.
                dtrNewRow("PercentageOfShare") = Val(sprShareholderInfo_Sheet1.Cells(i, 5).Value)
                dtrNewRow("PAN") = sprShareholderInfo_Sheet1.Cells(i, 6).Text
                dtrNewRow("CountryName") = sprShareholderInfo_Sheet1.Cells(i, 7).Text
                dtrNewRow("ZipCode") = sprShareholderInfo_Sheet1.Cells(i, 8).Text
                dtrNewRow("AadharNo") = sprShareholderInfo_Sheet1.Cells(i, 9).Text
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next i
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ DDT Details ]
        dtTaxPayerDetails.Clear()

        StrSql = "delete from DDTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' DDT rows are replaced as a set for this assessee and year.
        RunSql(StrSql)

        StrSql = "select * from DDTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)


        For i As Integer = 0 To sprDDTDetails_Sheet1.NonEmptyRowCount - 1
            ' In VB, comparing a string to Nothing with = behaves like comparing it to an empty
            ' string. This is therefore the same blank test as in the sections that use "".
            If Not sprDDTDetails_Sheet1.Cells(i, 0).Text = Nothing Then
                dtrNewRow = dtTaxPayerDetails.NewRow
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                ' Columns 0 to 2 are kept as text. Columns 3 to 11 are rates and amounts read
                ' through Val, so a blank amount stores 0.
                dtrNewRow("SecUnderDividendDlrd") = sprDDTDetails_Sheet1.Cells(i, 0).Text
                dtrNewRow("DeclarationDate") = sprDDTDetails_Sheet1.Cells(i, 1).Text
                dtrNewRow("RateType") = sprDDTDetails_Sheet1.Cells(i, 2).Text
                dtrNewRow("InterimRate") = Val(sprDDTDetails_Sheet1.Cells(i, 3).Value)
                dtrNewRow("FinalRate") = Val(sprDDTDetails_Sheet1.Cells(i, 4).Value)
                dtrNewRow("Dividend_Amt") = Val(sprDDTDetails_Sheet1.Cells(i, 5).Value)
                dtrNewRow("AdditionalTax") = Val(sprDDTDetails_Sheet1.Cells(i, 6).Value)
                dtrNewRow("SC") = Val(sprDDTDetails_Sheet1.Cells(i, 7).Value)
                dtrNewRow("EduCess") = Val(sprDDTDetails_Sheet1.Cells(i, 8).Value)
                dtrNewRow("TotalTaxpayable") = Val(sprDDTDetails_Sheet1.Cells(i, 9).Value)
                dtrNewRow("InterestPayable") = Val(sprDDTDetails_Sheet1.Cells(i, 10).Value)
                dtrNewRow("Additional_TaxPlusInt") = Val(sprDDTDetails_Sheet1.Cells(i, 11).Value)
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next

        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ DDT Payment Details ]

        dtTaxPayerDetails.Clear()

        StrSql = "delete from DDTPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' DDT payment rows are replaced as a set.
        RunSql(StrSql)

        StrSql = "select * from DDTPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)

        For i As Integer = 0 To sprDDTPaymentDetails_Sheet1.NonEmptyRowCount - 1
            If Not sprDDTPaymentDetails_Sheet1.Cells(i, 0).Text = Nothing Then
                dtrNewRow = dtTaxPayerDetails.NewRow
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                ' PaymentType is always stored as an empty string; no grid column feeds it.
                dtrNewRow("PaymentType") = ""
                ' The serial number in column 0 is both the blank test and a stored text value.
                ' Columns 1 to 5 are bank and challan details as text, and column 6 is the amount
                ' read through Val.
                dtrNewRow("SrNo") = sprDDTPaymentDetails_Sheet1.Cells(i, 0).Text
                dtrNewRow("BankName") = sprDDTPaymentDetails_Sheet1.Cells(i, 1).Text
                dtrNewRow("BranchName") = sprDDTPaymentDetails_Sheet1.Cells(i, 2).Text
                dtrNewRow("BSRCode") = sprDDTPaymentDetails_Sheet1.Cells(i, 3).Text
                dtrNewRow("DepositDate") = sprDDTPaymentDetails_Sheet1.Cells(i, 4).Text
                dtrNewRow("ChallanSrNo") = sprDDTPaymentDetails_Sheet1.Cells(i, 5).Text
                dtrNewRow("Amount") = Val(sprDDTPaymentDetails_Sheet1.Cells(i, 6).Value)
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            Else

            End If

        Next
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ BBS Details ]
        dtTaxPayerDetails.Clear()

        StrSql = "delete from BBSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' BBS rows are replaced as a set. A line is skipped when column 0 is blank, using the
        ' Nothing comparison described for DDT.
        RunSql(StrSql)

        StrSql = "select * from BBSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)

        For i As Integer = 0 To sprBBSDetails_Sheet1.NonEmptyRowCount - 1

            If Not sprBBSDetails_Sheet1.Cells(i, 0).Text = Nothing Then
                dtrNewRow = dtTaxPayerDetails.NewRow
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("DeclarationDate") = sprBBSDetails_Sheet1.Cells(i, 0).Text
                dtrNewRow("AmtConsideration") = Val(sprBBSDetails_Sheet1.Cells(i, 1).Value)
                dtrNewRow("AmtReceive") = Val(sprBBSDetails_Sheet1.Cells(i, 2).Value)
                dtrNewRow("DisIncome") = Val(sprBBSDetails_Sheet1.Cells(i, 3).Value)
                dtrNewRow("AdditionIncome") = Val(sprBBSDetails_Sheet1.Cells(i, 4).Value)
                dtrNewRow("Surcharge") = Val(sprBBSDetails_Sheet1.Cells(i, 5).Value)
                dtrNewRow("EduCess") = Val(sprBBSDetails_Sheet1.Cells(i, 6).Value)
                ' Column 7 is not read. TotalTaxpayable comes from column 8, and the later fields
                ' from columns 9 to 11.
                dtrNewRow("TotalTaxpayable") = Val(sprBBSDetails_Sheet1.Cells(i, 8).Value)
                dtrNewRow("InterestPayable") = Val(sprBBSDetails_Sheet1.Cells(i, 9).Value)
                ' Column 10 feeds both Additional_TaxPlusInt and TaxPlusInterest, so the two
                ' stored fields hold the same number.
                dtrNewRow("Additional_TaxPlusInt") = Val(sprBBSDetails_Sheet1.Cells(i, 10).Value)
                dtrNewRow("TaxPlusInterest") = Val(sprBBSDetails_Sheet1.Cells(i, 10).Value)
                dtrNewRow("NetPayable") = Val(sprBBSDetails_Sheet1.Cells(i, 11).Value)
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            Else

            End If

        Next
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ BBS Payment Details ]

        dtTaxPayerDetails.Clear()

        StrSql = "delete from BBSPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' BBS payments follow the DDT payment layout, except that no PaymentType is set.
        RunSql(StrSql)

        StrSql = "select * from BBSPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)

        For i As Integer = 0 To sprBBSPaymentDetails_Sheet1.NonEmptyRowCount - 1
            If Not sprBBSPaymentDetails_Sheet1.Cells(i, 0).Text = Nothing Then
                dtrNewRow = dtTaxPayerDetails.NewRow
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("SrNo") = sprBBSPaymentDetails_Sheet1.Cells(i, 0).Text
                dtrNewRow("BankName") = sprBBSPaymentDetails_Sheet1.Cells(i, 1).Text
                dtrNewRow("BranchName") = sprBBSPaymentDetails_Sheet1.Cells(i, 2).Text
                dtrNewRow("BSRCode") = sprBBSPaymentDetails_Sheet1.Cells(i, 3).Text
                dtrNewRow("DepositDate") = sprBBSPaymentDetails_Sheet1.Cells(i, 4).Text
                dtrNewRow("ChallanSrNo") = sprBBSPaymentDetails_Sheet1.Cells(i, 5).Text
                dtrNewRow("Amount") = Val(sprBBSPaymentDetails_Sheet1.Cells(i, 6).Value)
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            Else

            End If

        Next
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ Amalgamating/Demerged/Resulting Company Details ]

        dtTaxPayerDetails.Clear()

        StrSql = "delete from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' BusinessOrganisation holds four kinds of rows in one table, told apart by the
        ' CompanyDetails tag. All four groups are deleted together here and rewritten below.
        RunSql(StrSql)

        StrSql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)


        'For Amalgamated Company
        For i As Integer = 0 To sprAmalgamatedCpy_Sheet1.NonEmptyRowCount - 1
            ' A blank name skips the line. Pin goes through Val here, unlike the text pin in the
            ' holding grid, so '0123' is stored as 123.
            If Not sprAmalgamatedCpy_Sheet1.Cells(i, 0).Text = "" Then
                dtrNewRow = dtTaxPayerDetails.NewRow()
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("HoldingName") = sprAmalgamatedCpy_Sheet1.Cells(i, 0).Text
                dtrNewRow("HoldingAdd") = sprAmalgamatedCpy_Sheet1.Cells(i, 2).Text
                dtrNewRow("PAN") = sprAmalgamatedCpy_Sheet1.Cells(i, 1).Text
                dtrNewRow("City") = sprAmalgamatedCpy_Sheet1.Cells(i, 3).Text
                dtrNewRow("State") = sprAmalgamatedCpy_Sheet1.Cells(i, 4).Text
                dtrNewRow("Pin") = Val(sprAmalgamatedCpy_Sheet1.Cells(i, 5).Value)
                dtrNewRow("DateOfBusinessOrg") = sprAmalgamatedCpy_Sheet1.Cells(i, 6).Text
                dtrNewRow("CompanyDetails") = "Amalgamated"
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next i

        ' UpdateDataSet is called after each of the four groups with the same table, which by then
        ' also holds the earlier groups' rows.
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        'For Amalgamating Company
        For i As Integer = 0 To sprAmalgamatingDetails_Sheet1.NonEmptyRowCount - 1
            If Not sprAmalgamatingDetails_Sheet1.Cells(i, 0).Text = "" Then
                dtrNewRow = dtTaxPayerDetails.NewRow()
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("HoldingName") = sprAmalgamatingDetails_Sheet1.Cells(i, 0).Text
                dtrNewRow("HoldingAdd") = sprAmalgamatingDetails_Sheet1.Cells(i, 2).Text
                dtrNewRow("PAN") = sprAmalgamatingDetails_Sheet1.Cells(i, 1).Text
                dtrNewRow("City") = sprAmalgamatingDetails_Sheet1.Cells(i, 3).Text
                dtrNewRow("State") = sprAmalgamatingDetails_Sheet1.Cells(i, 4).Text
                dtrNewRow("Pin") = Val(sprAmalgamatingDetails_Sheet1.Cells(i, 5).Value)
                dtrNewRow("DateOfBusinessOrg") = sprAmalgamatingDetails_Sheet1.Cells(i, 6).Text
                ' This group's tag is lowercase 'amalgamating' while the other three are
                ' capitalised. Any code reading rows back by tag must use this exact spelling.
                dtrNewRow("CompanyDetails") = "amalgamating"
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next i

        UpdateDataSet(StrSql, dtTaxPayerDetails)

        'For Demerged Company
        For i As Integer = 0 To sprDemergedCpy_Sheet1.NonEmptyRowCount - 1
            If Not sprDemergedCpy_Sheet1.Cells(i, 0).Text = "" Then
                dtrNewRow = dtTaxPayerDetails.NewRow()
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("HoldingName") = sprDemergedCpy_Sheet1.Cells(i, 0).Text
                dtrNewRow("HoldingAdd") = sprDemergedCpy_Sheet1.Cells(i, 2).Text
                dtrNewRow("PAN") = sprDemergedCpy_Sheet1.Cells(i, 1).Text
                dtrNewRow("City") = sprDemergedCpy_Sheet1.Cells(i, 3).Text
                dtrNewRow("State") = sprDemergedCpy_Sheet1.Cells(i, 4).Text
                dtrNewRow("Pin") = Val(sprDemergedCpy_Sheet1.Cells(i, 5).Value)
                dtrNewRow("DateOfBusinessOrg") = sprDemergedCpy_Sheet1.Cells(i, 6).Text
                dtrNewRow("CompanyDetails") = "Demerged"
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next
        ' Made after the demerged rows, with the amalgamated and amalgamating rows still in the
        ' table.
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        'For Resulting Company
        For i As Integer = 0 To sprResultingCpy_Sheet1.NonEmptyRowCount - 1
            If Not sprResultingCpy_Sheet1.Cells(i, 0).Text = "" Then
                dtrNewRow = dtTaxPayerDetails.NewRow()
                dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
                dtrNewRow("AY") = strAY.ToString
                dtrNewRow("HoldingName") = sprResultingCpy_Sheet1.Cells(i, 0).Text
                dtrNewRow("HoldingAdd") = sprResultingCpy_Sheet1.Cells(i, 2).Text
                dtrNewRow("PAN") = sprResultingCpy_Sheet1.Cells(i, 1).Text
                dtrNewRow("City") = sprResultingCpy_Sheet1.Cells(i, 3).Text
                dtrNewRow("State") = sprResultingCpy_Sheet1.Cells(i, 4).Text
                dtrNewRow("Pin") = Val(sprResultingCpy_Sheet1.Cells(i, 5).Value)
                dtrNewRow("DateOfBusinessOrg") = sprResultingCpy_Sheet1.Cells(i, 6).Text
                dtrNewRow("CompanyDetails") = "Resulting"
                dtTaxPayerDetails.Rows.Add(dtrNewRow)
            End If
        Next
        ' The last update for the reorganisation table, made after the resulting companies are
        ' added.
        UpdateDataSet(StrSql, dtTaxPayerDetails)

        '[ Ownership Entry ]

        dtTaxPayerDetails.Clear()

        StrSql = "delete from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' All ownership rows for this assessee and year are deleted, then rebuilt from three grids
        ' into one table.
        RunSql(StrSql)

        StrSql = "select * from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtTaxPayerDetails = GetTable(StrSql)


        ' The counter is Int16, so it spans 0 to 32,767. Every counted line is saved, with no
        ' blank test, and RowNo is i + 1 as text, so the first line gets RowNo '1'.
        For i As Int16 = 0 To sprOwnership_Sheet1.NonEmptyRowCount - 1
            dtrNewRow = dtTaxPayerDetails.NewRow()
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
            ' OwnerType tells the three ownership grids apart in one table, and RowNo restarts at
            ' 1 for each grid. For example, two beneficial owners and one immediate parent give
            ' BeneficialOwner 1 and 2 and ImmediateParent 1, so OwnerType and RowNo together
            ' identify a line.
            dtrNewRow("OwnerType") = "BeneficialOwner"
            dtrNewRow("RowNo") = (i + 1).ToString
            dtrNewRow("OwnerName") = sprOwnership_Sheet1.Cells(i, 0).Text
            dtrNewRow("OwnerPAN") = sprOwnership_Sheet1.Cells(i, 1).Text
            dtrNewRow("OwnerAdd") = sprOwnership_Sheet1.Cells(i, 2).Text
            dtrNewRow("OwnerCity") = sprOwnership_Sheet1.Cells(i, 3).Text
            dtrNewRow("OwnerState") = sprOwnership_Sheet1.Cells(i, 4).Text
            dtrNewRow("OwnerPin") = sprOwnership_Sheet1.Cells(i, 5).Text
            ' The beneficial owner share is stored as text from column 6. This grid has pin in
            ' column 5 and country in column 7.
            dtrNewRow("OwnerShare") = sprOwnership_Sheet1.Cells(i, 6).Text
            dtrNewRow("OwnerCountry") = sprOwnership_Sheet1.Cells(i, 7).Text
            dtrNewRow("OwnerZip") = sprOwnership_Sheet1.Cells(i, 8).Text
            dtrNewRow("AadharNo") = sprOwnership_Sheet1.Cells(i, 9).Text

            dtTaxPayerDetails.Rows.Add(dtrNewRow)
        Next i

        'For ImmediateParent detailS sprFrnCompImmediatePrntCompDtls

        For i As Int16 = 0 To sprFrnCompImmediatePrntCompDtls_Sheet1.NonEmptyRowCount - 1
            ' Immediate parent rows are added to the same OwnerInfo table with no UpdateDataSet in
            ' between; all three grids are sent together at the end.
            dtrNewRow = dtTaxPayerDetails.NewRow()
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
            dtrNewRow("OwnerType") = "ImmediateParent"
            dtrNewRow("RowNo") = (i + 1).ToString
            dtrNewRow("OwnerName") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 0).Text
            dtrNewRow("OwnerPAN") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 1).Text
            dtrNewRow("OwnerAdd") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 2).Text
            dtrNewRow("OwnerCity") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 3).Text
            dtrNewRow("OwnerState") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 4).Text
            ' This grid's column order differs from the beneficial owner grid: country in column
            ' 5, pin in 6 and zip in 7, then country of residence and TIN in 8 and 9. It has no
            ' share column.
            dtrNewRow("OwnerCountry") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 5).Text
            dtrNewRow("OwnerPin") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 6).Text
            dtrNewRow("OwnerZip") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 7).Text
            dtrNewRow("OwnerConRes") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 8).Text
            dtrNewRow("OwnerTIN") = sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i, 9).Text
            dtTaxPayerDetails.Rows.Add(dtrNewRow)

        Next i

        'For ultimateParent detailS sprFrnCompUltimatePrntCompDtls

        For i As Int16 = 0 To sprFrnCompUltimatePrntCompDtls_Sheet1.NonEmptyRowCount - 1
            ' Ultimate parent rows use the same column layout as the immediate parent grid and
            ' differ only in the OwnerType tag.
            dtrNewRow = dtTaxPayerDetails.NewRow()
            dtrNewRow("AssesseeNo") = intAssesseeNo.ToString
            dtrNewRow("AY") = strAY.ToString
            dtrNewRow("OwnerType") = "UltimateParent"
            dtrNewRow("RowNo") = (i + 1).ToString
            dtrNewRow("OwnerName") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 0).Text
            dtrNewRow("OwnerPAN") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 1).Text
            dtrNewRow("OwnerAdd") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 2).Text
            dtrNewRow("OwnerCity") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 3).Text
            dtrNewRow("OwnerState") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 4).Text
            dtrNewRow("OwnerCountry") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 5).Text
            dtrNewRow("OwnerPin") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 6).Text
            dtrNewRow("OwnerZip") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 7).Text
            dtrNewRow("OwnerConRes") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 8).Text
            dtrNewRow("OwnerTIN") = sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i, 9).Text
            dtTaxPayerDetails.Rows.Add(dtrNewRow)

        Next i

        ' One update sends all three ownership groups, with StrSql still holding the OwnerInfo
        ' select.
        UpdateDataSet(StrSql, dtTaxPayerDetails)
        ' Hidden only after every section above has run.
        lblSaveData.Visible = False
        ' Reached only if no earlier step raised an exception, so the message follows the last
        ' UpdateDataSet call.
        ShowMessage("Data Saved Successfully.")

    End Sub

End Class
