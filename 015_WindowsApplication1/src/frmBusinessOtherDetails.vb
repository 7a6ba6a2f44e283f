' Copies the saved business details of one assessee, for one AY value, from the database into this
' form's FarPoint spreadsheets, combo boxes and text boxes. LoadData builds each select statement
' from the shared intAssesseeNo and strAY values and keeps it in the shared StrSql. It runs each
' statement through GetTable and copies every column it needs into a fixed cell or control. Tables
' with a single record fill fixed cells by row index, while tables with many records fill grids
' row by row and extend RowCount as they go. After some grids are filled, their change handlers
' are called directly so that anything they derive sees the loaded values; OwnerInfo records are
' split by OwnerType across three grids.
Imports FP = FarPoint.Win.Spread
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing

Partial Public Class frmBusinessOtherDetails

    ''' <summary>
    ''' Runs one query after another against the same assessee and AY. The order matters in three
    ''' places: a change handler is called partway through the first block, LoadPaymentSRNo runs
    ''' between each details grid and its payment grid, and each grid's handler runs only after all
    ''' of its rows are written.
    ''' </summary>
    Private Sub LoadData()
        ' Only i is Integer; j and the three owner counters are Int16 because the trailing As
        ' applies to all of them. The counters start at 0, so each owner grid fills from its first
        ' row, and values above 32767 overflow.
        Dim i As Integer, j, BenefitOwnerRow, ImmediateParentRow, UltimateParentRow As Int16
        ' The filter values are joined straight into the SQL text, so strAY is wrapped in quotes
        ' while the assessee number is written as a bare number.
        StrSql = "Select * from BussOtherInfo where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        ' The same dt variable is reused for every later query; each later block points it at a
        ' fresh table from GetTable.
        Dim dt As DataTable = GetTable(StrSql)
        ' Only the first record is read even if more match. With no record, none of the cells or
        ' controls in this block change, the total in row 15 is not recomputed, and
        ' sprBusinessOI_Change is not called from here.
        If dt.Rows.Count > 0 Then
            ' Each column is turned into a string before it is stored, so a DBNull column arrives
            ' as empty text rather than as a null value. Rows 0 and 1 are set through Text and the
            ' numeric rows below through Value.
            sprBusinessOI_Sheet1.Cells(0, 1).Text = dt.Rows(0)("MethodOfAccounting").ToString
            sprBusinessOI_Sheet1.Cells(1, 1).Text = dt.Rows(0)("ChangeInMethodOfAccounting").ToString
            ' Rows 3, 9, 16, 25 and 27 of this sheet are never written in this method, so whatever
            ' the sheet already holds there stays as it is.
            sprBusinessOI_Sheet1.Cells(2, 1).Value = dt.Rows(0)("EffectOnPLFromAccountingStandard").ToString

            ' Rows 4 to 8 take the stock figures from their columns one to one.
            sprBusinessOI_Sheet1.Cells(4, 1).Value = dt.Rows(0)("RawMaterial").ToString
            sprBusinessOI_Sheet1.Cells(5, 1).Value = dt.Rows(0)("FinishedGoods").ToString
            sprBusinessOI_Sheet1.Cells(6, 1).Value = dt.Rows(0)("ChangeInStockValuation").ToString
            sprBusinessOI_Sheet1.Cells(7, 1).Value = dt.Rows(0)("EffectOnPLFromValuation").ToString
            sprBusinessOI_Sheet1.Cells(8, 1).Value = dt.Rows(0)("DecreaseEftOnPLFromValuation").ToString

            ' Rows 10 to 14 hold the five amounts that row 15 adds up just below, so all five must
            ' be written first.
            sprBusinessOI_Sheet1.Cells(10, 1).Value = dt.Rows(0)("AmtSec28").ToString
            sprBusinessOI_Sheet1.Cells(11, 1).Value = dt.Rows(0)("Credits").ToString
            sprBusinessOI_Sheet1.Cells(12, 1).Value = dt.Rows(0)("EscalationClaims").ToString
            sprBusinessOI_Sheet1.Cells(13, 1).Value = dt.Rows(0)("OtherItem").ToString
            sprBusinessOI_Sheet1.Cells(14, 1).Value = dt.Rows(0)("CapitalReceipt").ToString
            ' Val reads the leading numeric part of each cell and gives 0 for empty text. For
            ' example, 100, 200, empty, 50 and 0 in rows 10 to 14 give 350 in row 15.
            sprBusinessOI_Sheet1.Cells(15, 1).Value = Val(sprBusinessOI_Sheet1.Cells(10, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(11, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(12, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(13, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(14, 1).Value)

            ' Rows 17 to 24 take the eight tax columns; the handler called below runs only after
            ' all of them are in place.
            sprBusinessOI_Sheet1.Cells(17, 1).Value = dt.Rows(0)("ExciseDuty").ToString
            sprBusinessOI_Sheet1.Cells(18, 1).Value = dt.Rows(0)("ServiceTax").ToString
            sprBusinessOI_Sheet1.Cells(19, 1).Value = dt.Rows(0)("VAT").ToString
            sprBusinessOI_Sheet1.Cells(20, 1).Value = dt.Rows(0)("CGST").ToString
            sprBusinessOI_Sheet1.Cells(21, 1).Value = dt.Rows(0)("SGST").ToString
            sprBusinessOI_Sheet1.Cells(22, 1).Value = dt.Rows(0)("IGST").ToString
            sprBusinessOI_Sheet1.Cells(23, 1).Value = dt.Rows(0)("UTGST").ToString
            sprBusinessOI_Sheet1.Cells(24, 1).Value = dt.Rows(0)("OtherTax").ToString
            ' The sheet's change handler is called directly, with Nothing for both sender and
            ' event arguments. At this point rows 26 and 28 to 34 still hold their earlier
            ' content, so anything the handler reads there is not yet loaded.
            sprBusinessOI_Change(Nothing, Nothing)
            ' Rows 26 and 28 to 34 are filled only after the handler call above.
            sprBusinessOI_Sheet1.Cells(26, 1).Value = dt.Rows(0)("IncomePriorPeriod").ToString
            sprBusinessOI_Sheet1.Cells(28, 1).Value = dt.Rows(0)("Decrease145A").ToString
            sprBusinessOI_Sheet1.Cells(29, 1).Value = dt.Rows(0)("GSTExempt").ToString
            sprBusinessOI_Sheet1.Cells(30, 1).Value = dt.Rows(0)("GSTcomposition").ToString
            sprBusinessOI_Sheet1.Cells(31, 1).Value = dt.Rows(0)("GSTreg").ToString
            sprBusinessOI_Sheet1.Cells(32, 1).Value = dt.Rows(0)("GSTTotReg").ToString
            sprBusinessOI_Sheet1.Cells(33, 1).Value = dt.Rows(0)("GSTnotReg").ToString
            ' Row 34 is set through Text, like rows 0 and 1.
            sprBusinessOI_Sheet1.Cells(34, 1).Text = dt.Rows(0)("ShowPartAOI").ToString

            ' The auditor sheet is filled from the same BussOtherInfo record. Rows 3, 4, 13 and 15
            ' are left untouched.
            sprAuditorDetails_Sheet1.Cells(0, 1).Value = dt.Rows(0)("LiableSec44AA").ToString
            sprAuditorDetails_Sheet1.Cells(1, 1).Value = dt.Rows(0)("LiableSec44AB").ToString
            sprAuditorDetails_Sheet1.Cells(2, 1).Value = dt.Rows(0)("IsAccAuditByAccountant").ToString

            ' Name, membership, firm, PAN, dates, registration and Aadhaar values go in as text.
            ' The two dates are copied as the database's string form, with no date check.
            sprAuditorDetails_Sheet1.Cells(5, 1).Text = dt.Rows(0)("AuditorName").ToString
            sprAuditorDetails_Sheet1.Cells(6, 1).Text = dt.Rows(0)("AuditorMemNo").ToString
            sprAuditorDetails_Sheet1.Cells(7, 1).Text = dt.Rows(0)("AuditorFirmName").ToString
            sprAuditorDetails_Sheet1.Cells(8, 1).Text = dt.Rows(0)("AuditorPAN").ToString
            sprAuditorDetails_Sheet1.Cells(9, 1).Text = dt.Rows(0)("AuditDate").ToString
            sprAuditorDetails_Sheet1.Cells(10, 1).Text = dt.Rows(0)("AuditFurnishDate").ToString
            sprAuditorDetails_Sheet1.Cells(11, 1).Text = dt.Rows(0)("FirmRegNo").ToString
            sprAuditorDetails_Sheet1.Cells(12, 1).Text = dt.Rows(0)("AudFrmAadhaar").ToString
            sprAuditorDetails_Sheet1.Cells(14, 1).Value = dt.Rows(0)("TurnOver44AB").ToString

            ' Rows 16 to 20 each take one section column, and row 21 takes the free-text
            ' OtherOption.
            sprAuditorDetails_Sheet1.Cells(16, 1).Value = dt.Rows(0)("Sec44AD").ToString
            sprAuditorDetails_Sheet1.Cells(17, 1).Value = dt.Rows(0)("Sec44ADA").ToString
            sprAuditorDetails_Sheet1.Cells(18, 1).Value = dt.Rows(0)("Sec44AE").ToString
            sprAuditorDetails_Sheet1.Cells(19, 1).Value = dt.Rows(0)("Sec44BB").ToString
            sprAuditorDetails_Sheet1.Cells(20, 1).Value = dt.Rows(0)("Sec44BBB").ToString
            sprAuditorDetails_Sheet1.Cells(21, 1).Text = dt.Rows(0)("OtherOption").ToString

            ' Rows 22 and 23 take the acknowledgement and UDIN numbers as text.
            sprAuditorDetails_Sheet1.Cells(22, 1).Text = dt.Rows(0)("AuditAckNo").ToString
            sprAuditorDetails_Sheet1.Cells(23, 1).Text = dt.Rows(0)("UDINNo").ToString
            ' The company nature combo is filled from the HoldingStatus column of this record, not
            ' from the CompanyNatureAndBusiness table read later.
            cboCompanyNature.Text = dt.Rows(0)("HoldingStatus").ToString
        End If

        ' Each record here becomes one row of the audit section grid, in the order the database
        ' returns them; no order by is given.
        StrSql = "Select * from OtherAuditDetail where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        ' This Clear empties the previous table's rows before dt is pointed at the new result.
        dt.Clear()
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            ' The test grows the sheet as soon as the row being written is the last one, which
            ' always leaves one blank row after the data. For example, with RowCount 3 and four
            ' records, i = 2 raises it to 4 and i = 3 raises it to 5, so rows 0 to 3 are filled
            ' and row 4 stays empty.
            If (i >= sprAuditSec_Sheet1.RowCount - 1) Then
                sprAuditSec_Sheet1.RowCount = (sprAuditSec_Sheet1.RowCount) + 1
            End If
            sprAuditSec_Sheet1.Cells(i, 0).Text = dt.Rows(i)("AuditSection").ToString
            sprAuditSec_Sheet1.Cells(i, 1).Text = dt.Rows(i)("AuditDate").ToString
            sprAuditSec_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AuditFlag").ToString
            sprAuditSec_Sheet1.Cells(i, 3).Text = dt.Rows(i)("OtherAuditAckNo").ToString
        Next

        ' Same pattern as above for the audit report grid: one record per row, with one blank row
        ' kept after the data. This grid has six columns, including OtherDescription.
        StrSql = "Select * from OtherAuditReportDetail where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        dt.Clear()
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If (i >= sprAuditReport_Sheet1.RowCount - 1) Then
                sprAuditReport_Sheet1.RowCount = (sprAuditReport_Sheet1.RowCount) + 1
            End If
            sprAuditReport_Sheet1.Cells(i, 0).Text = dt.Rows(i)("AuditAct").ToString
            sprAuditReport_Sheet1.Cells(i, 1).Text = dt.Rows(i)("AuditSection").ToString
            sprAuditReport_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AuditDate").ToString
            sprAuditReport_Sheet1.Cells(i, 3).Text = dt.Rows(i)("AuditFlag").ToString
            sprAuditReport_Sheet1.Cells(i, 4).Text = dt.Rows(i)("OtherAuditReportAckNo").ToString
            sprAuditReport_Sheet1.Cells(i, 5).Text = dt.Rows(i)("OtherDescription").ToString
        Next

        ' Only the first matching record is read, and it fills combo boxes and text boxes rather
        ' than a grid. With no record, every control keeps its current content.
        StrSql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        dt.Clear()
        dt = GetTable(StrSql)
        ' Each combo box is given its value through Text, so the stored string is shown as it
        ' stands.
        If dt.Rows.Count > 0 Then
            cboIsPublicSectorCpy.Text = dt.Rows(0)("IsPublicSectorCpy").ToString
            cboIsCpyOwnedByRBI.Text = dt.Rows(0)("IsCpyOwnedByRBI").ToString
            cboIsCpyNotLessThan40Per.Text = dt.Rows(0)("IsCpyNotLessThan40Per").ToString
            cboIsPublicSectorCpy3.Text = dt.Rows(0)("IsPublicSectorCpy3").ToString
            cboIsBankingCpy.Text = dt.Rows(0)("IsBankingCpy").ToString
            cboIsRandDRegisteredCpy.Text = dt.Rows(0)("IsRandDRegisteredCpy").ToString
            cboisNonBankingFinInst.Text = dt.Rows(0)("isNonBankingFinInst").ToString
            cboCompanyUnlistedFlag.Text = dt.Rows(0)("CompanyUnlistedFlag").ToString
            cboSchSH1.Text = dt.Rows(0)("CompanySH1Flag").ToString
            cboSchAL1.Text = dt.Rows(0)("CompanyAL1Flag").ToString
            cboSchAL2.Text = dt.Rows(0)("CompanyAL2Flag").ToString
            cbo90A1.Text = dt.Rows(0)("ResidentSec90").ToString
            cboRegistratedLaw.Text = dt.Rows(0)("RegistratedLaw").ToString
            txtActRegRequired.Text = dt.Rows(0)("ActRegReqrd").ToString
            ' The registration date is copied only when IsDate accepts its string. An empty or
            ' DBNull value fails the check, so the mask keeps its earlier content instead of
            ' receiving blank text.
            If (IsDate(dt.Rows(0)("DateOfReg").ToString) = True) Then mskdateofreg.Text = dt.Rows(0)("DateOfReg").ToString
            txtRegNo.Text = dt.Rows(0)("RegNo").ToString
            cboIAS.Text = dt.Rows(0)("FinancialStmtFlag").ToString
            cboIsIfsc.Text = dt.Rows(0)("IsIfsc").ToString
            cboSec581AFlag.Text = dt.Rows(0)("Sec581AFlag").ToString
            cboStartUpDPIITFlag.Text = dt.Rows(0)("StartUpDPIITFlag").ToString
            txtRecgnNumAllottedByDPIIT.Text = dt.Rows(0)("RecgnNumAllottedByDPIIT").ToString
            cboInterMinisterialCertFlag.Text = dt.Rows(0)("InterMinisterialCertFlag").ToString
            txtCertificationNumber.Text = dt.Rows(0)("InterMinisterialCert").ToString
            cboForm2AccordPara5DPIITFlag.Text = dt.Rows(0)("Form2AccordPara5DPIITFlag").ToString
            ' Unlike DateOfReg, this date is copied into its mask with no IsDate check.
            mskDateOfFilingForm2.Text = dt.Rows(0)("DateOfFilingForm2").ToString
            cboMSMEFlag.Text = dt.Rows(0)("RecognizedasMSME").ToString
            txtMSMERegistrationNo.Text = dt.Rows(0)("MSMERegistrationNo").ToString
        End If

        dt.Clear()
        ' The three Form3CD grids below are filled one after another, and each ends with a direct
        ' call to its own change handler.
        StrSql = "Select * from Form3CDGoodsTraded where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            ' Here the sheet grows only when the index reaches RowCount, so no blank row is kept
            ' after the data. For example, with RowCount 2 and three records, only i = 2 adds a
            ' row, giving exactly three filled rows. Column 1 is written last, but each cell is
            ' set on its own, so the order within a row does not matter.
            If (i >= sprTrading_Sheet1.RowCount) Then
                sprTrading_Sheet1.RowCount = (sprTrading_Sheet1.RowCount) + 1
            End If
            sprTrading_Sheet1.Cells(i, 0).Text = dt.Rows(i)("ItemName").ToString
            sprTrading_Sheet1.Cells(i, 2).Value = dt.Rows(i)("OpeningStock").ToString
            sprTrading_Sheet1.Cells(i, 3).Value = dt.Rows(i)("PurchasePreviousYr").ToString
            sprTrading_Sheet1.Cells(i, 4).Value = dt.Rows(i)("SalesPreviousYr").ToString
            sprTrading_Sheet1.Cells(i, 5).Value = dt.Rows(i)("ClosingStock").ToString
            sprTrading_Sheet1.Cells(i, 6).Value = dt.Rows(i)("ShortageOrExcess").ToString
            sprTrading_Sheet1.Cells(i, 1).Value = dt.Rows(i)("UnitOfMeasure").ToString
        Next
        ' The handler runs once after every row is written, with a new SpreadView over sprTrading
        ' and a change reported at row 0, column 0. The handler therefore sees the whole loaded
        ' grid, as if the first cell had just been edited.
        sprTrading_Change(New Object, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTrading), 0, 0))

        dt.Clear()
        ' The raw material grid follows the same growth rule as the trading grid, with no spare
        ' row, and has ten columns including yield and percentage.
        StrSql = "select * from Form3CDRawMaterials where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            ' The sheet grows only once the index reaches RowCount.
            If (i >= sprRawManufacturing_Sheet1.RowCount) Then
                sprRawManufacturing_Sheet1.RowCount = (sprRawManufacturing_Sheet1.RowCount) + 1
            End If
            sprRawManufacturing_Sheet1.Cells(i, 0).Text = dt.Rows(i)("ItemName").ToString
            sprRawManufacturing_Sheet1.Cells(i, 1).Text = dt.Rows(i)("UnitOfMeasure").ToString
            sprRawManufacturing_Sheet1.Cells(i, 2).Value = dt.Rows(i)("OpeningStock").ToString.ToString
            sprRawManufacturing_Sheet1.Cells(i, 3).Value = dt.Rows(i)("PurchasePreviousYr").ToString
            sprRawManufacturing_Sheet1.Cells(i, 4).Value = dt.Rows(i)("ConsumptionPreviousYr").ToString
            sprRawManufacturing_Sheet1.Cells(i, 5).Value = dt.Rows(i)("SalesPreviousYr").ToString
            sprRawManufacturing_Sheet1.Cells(i, 6).Value = dt.Rows(i)("ClosingStock").ToString
            sprRawManufacturing_Sheet1.Cells(i, 7).Value = dt.Rows(i)("FinishedProdYield").ToString
            sprRawManufacturing_Sheet1.Cells(i, 8).Value = dt.Rows(i)("PercentYield").ToString
            sprRawManufacturing_Sheet1.Cells(i, 9).Value = dt.Rows(i)("ShortageOrExcess").ToString
        Next
        ' The handler is called once after every raw material row is loaded, with the change
        ' reported at cell (0, 0) of this spreadsheet.
        sprRawManufacturing_Change(New Object, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprRawManufacturing), 0, 0))

        dt.Clear()
        ' The finished goods grid follows the trading pattern: column 1 holds the unit, and
        ' columns 2 to 7 hold the quantities.
        StrSql = "select * from Form3CDFinishedProducts where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If (i >= sprFinishedManufacturing_Sheet1.RowCount) Then
                sprFinishedManufacturing_Sheet1.RowCount = (sprFinishedManufacturing_Sheet1.RowCount) + 1
            End If
            sprFinishedManufacturing_Sheet1.Cells(i, 0).Text = dt.Rows(i)("ItemName").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 2).Value = dt.Rows(i)("OpeningStock").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 3).Value = dt.Rows(i)("PurchasePreviousYr").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 4).Value = dt.Rows(i)("QuanMfgPreviousYr").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 5).Value = dt.Rows(i)("SalesPreviousYr").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 6).Value = dt.Rows(i)("ClosingStock").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 7).Value = dt.Rows(i)("ShortageOrExcess").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 1).Value = dt.Rows(i)("UnitOfMeasure").ToString
        Next
        ' The handler is called once after every row of finished goods is loaded, again with the
        ' change reported at cell (0, 0).
        sprFinishedManufacturing_Change(New Object, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprFinishedManufacturing), 0, 0))
        dt.Clear()

        ' Holding records fill one grid row each and keep one blank row after the data. Note that
        ' PAN goes to column 1 and the address to column 2, whatever order the columns are read
        ' in.
        StrSql = "select * from HoldingStatus where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            ' The sheet grows while writing its last row, which leaves a trailing blank row.
            If (i >= sprHolding_Sheet1.RowCount - 1) Then
                sprHolding_Sheet1.RowCount = (sprHolding_Sheet1.RowCount) + 1
            End If
            sprHolding_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
            sprHolding_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
            sprHolding_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprHolding_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            sprHolding_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            sprHolding_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
            sprHolding_Sheet1.Cells(i, 6).Text = dt.Rows(i)("ShareHeld").ToString
            sprHolding_Sheet1.Cells(i, 7).Text = dt.Rows(i)("CountryName").ToString
            sprHolding_Sheet1.Cells(i, 8).Text = dt.Rows(i)("ZipCode").ToString
        Next
        dt.Clear()

        ' The subsidiary grid reads the same column names as the holding grid, including
        ' HoldingName and HoldingAdd, from the SubsidiaryCompany table, and uses the same column
        ' layout.
        StrSql = "select * from SubsidiaryCompany where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If (i >= sprSubsidiary_Sheet1.RowCount - 1) Then
                sprSubsidiary_Sheet1.RowCount = (sprSubsidiary_Sheet1.RowCount) + 1
            End If
            sprSubsidiary_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
            sprSubsidiary_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
            sprSubsidiary_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprSubsidiary_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            sprSubsidiary_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            sprSubsidiary_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
            sprSubsidiary_Sheet1.Cells(i, 6).Text = dt.Rows(i)("ShareHeld").ToString
            sprSubsidiary_Sheet1.Cells(i, 7).Text = dt.Rows(i)("CountryName").ToString
            sprSubsidiary_Sheet1.Cells(i, 8).Text = dt.Rows(i)("ZipCode").ToString
        Next
        dt.Clear()

        ' Each key person record fills one row of eleven columns, and one blank row is kept after
        ' the data by the RowCount minus one test.
        StrSql = "select * from KeyPersonsDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If (i >= sprKeyPersons_Sheet1.RowCount - 1) Then
                sprKeyPersons_Sheet1.RowCount = (sprKeyPersons_Sheet1.RowCount) + 1
            End If
            sprKeyPersons_Sheet1.Cells(i, 0).Text = dt.Rows(i)("KeyPersonName").ToString
            sprKeyPersons_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprKeyPersons_Sheet1.Cells(i, 2).Text = dt.Rows(i)("Designation").ToString
            sprKeyPersons_Sheet1.Cells(i, 3).Text = dt.Rows(i)("DIN").ToString
            sprKeyPersons_Sheet1.Cells(i, 4).Text = dt.Rows(i)("Address").ToString
            sprKeyPersons_Sheet1.Cells(i, 5).Text = dt.Rows(i)("City").ToString
            sprKeyPersons_Sheet1.Cells(i, 6).Text = dt.Rows(i)("State").ToString
            sprKeyPersons_Sheet1.Cells(i, 7).Text = dt.Rows(i)("Pincode").ToString
            sprKeyPersons_Sheet1.Cells(i, 8).Text = dt.Rows(i)("CountryName").ToString
            sprKeyPersons_Sheet1.Cells(i, 9).Text = dt.Rows(i)("ZipCode").ToString
            sprKeyPersons_Sheet1.Cells(i, 10).Text = dt.Rows(i)("AadharNo").ToString
        Next
        dt.Clear()

        ' Each shareholder record fills one row of ten columns. The percentage in column 5 is set
        ' through Value, and the rest through Text.
        StrSql = "select * from ShareHolderDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If (i >= sprShareholderInfo_Sheet1.RowCount - 1) Then
                sprShareholderInfo_Sheet1.RowCount = (sprShareholderInfo_Sheet1.RowCount) + 1
            End If
            sprShareholderInfo_Sheet1.Cells(i, 0).Text = dt.Rows(i)("ShareHolderName").ToString
            sprShareholderInfo_Sheet1.Cells(i, 1).Text = dt.Rows(i)("Address").ToString
            sprShareholderInfo_Sheet1.Cells(i, 2).Text = dt.Rows(i)("City").ToString
            sprShareholderInfo_Sheet1.Cells(i, 3).Text = dt.Rows(i)("State").ToString
            sprShareholderInfo_Sheet1.Cells(i, 4).Text = dt.Rows(i)("Pincode").ToString
            sprShareholderInfo_Sheet1.Cells(i, 5).Value = dt.Rows(i)("PercentageOfShare").ToString
            sprShareholderInfo_Sheet1.Cells(i, 6).Text = dt.Rows(i)("PAN").ToString
            sprShareholderInfo_Sheet1.Cells(i, 7).Text = dt.Rows(i)("CountryName").ToString
            sprShareholderInfo_Sheet1.Cells(i, 8).Text = dt.Rows(i)("ZipCode").ToString
            sprShareholderInfo_Sheet1.Cells(i, 9).Text = dt.Rows(i)("AadharNo").ToString
        Next

        StrSql = "select * from DDTDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        ' Unlike the grids above, this loop never changes RowCount. Record i is written to row i
        ' of the sheet as it is already set up.
        For i = 0 To dt.Rows.Count - 1
            sprDDTDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("SecUnderDividendDlrd").ToString
            sprDDTDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("DeclarationDate").ToString
            sprDDTDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("RateType").ToString
            sprDDTDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("InterimRate").ToString
            sprDDTDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("FinalRate").ToString
            sprDDTDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Dividend_Amt").ToString
            sprDDTDetails_Sheet1.Cells(i, 6).Text = dt.Rows(i)("AdditionalTax").ToString
            sprDDTDetails_Sheet1.Cells(i, 7).Text = dt.Rows(i)("SC").ToString
            sprDDTDetails_Sheet1.Cells(i, 8).Text = dt.Rows(i)("EduCess").ToString
            sprDDTDetails_Sheet1.Cells(i, 9).Text = dt.Rows(i)("TotalTaxpayable").ToString
            sprDDTDetails_Sheet1.Cells(i, 10).Text = dt.Rows(i)("InterestPayable").ToString
            sprDDTDetails_Sheet1.Cells(i, 11).Text = dt.Rows(i)("Additional_TaxPlusInt").ToString
        Next
        ' Runs with the key "DDT" after the DDT details grid is filled and before its payment grid
        ' is loaded, so it sees the loaded details but none of the payment rows.
        LoadPaymentSRNo("DDT")
        ' Payment records are written by index into the existing rows, with no change to RowCount.
        ' The amount in column 6 goes through Value.
        StrSql = "select * from DDTPDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            sprDDTPaymentDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("SrNo").ToString
            sprDDTPaymentDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("BankName").ToString
            sprDDTPaymentDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("BranchName").ToString
            sprDDTPaymentDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("BSRCode").ToString
            sprDDTPaymentDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("DepositDate").ToString
            sprDDTPaymentDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i)("ChallanSrNo").ToString
            sprDDTPaymentDetails_Sheet1.Cells(i, 6).Value = dt.Rows(i)("Amount").ToString
        Next

        ' Same pattern as the DDT details: twelve columns per record, all set through Text, and no
        ' rows added.
        StrSql = "select * from BBSDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            sprBBSDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("DeclarationDate").ToString
            sprBBSDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("AmtConsideration").ToString
            sprBBSDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AmtReceive").ToString
            sprBBSDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("DisIncome").ToString
            sprBBSDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("AdditionIncome").ToString
            sprBBSDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Surcharge").ToString
            sprBBSDetails_Sheet1.Cells(i, 6).Text = dt.Rows(i)("EduCess").ToString
            sprBBSDetails_Sheet1.Cells(i, 7).Text = dt.Rows(i)("TotalTaxpayable").ToString
            sprBBSDetails_Sheet1.Cells(i, 8).Text = dt.Rows(i)("InterestPayable").ToString
            sprBBSDetails_Sheet1.Cells(i, 9).Text = dt.Rows(i)("Additional_TaxPlusInt").ToString
            sprBBSDetails_Sheet1.Cells(i, 10).Text = dt.Rows(i)("TaxPlusInterest").ToString
            sprBBSDetails_Sheet1.Cells(i, 11).Text = dt.Rows(i)("NetPayable").ToString
        Next
        ' Called with the key "BBS" between the BBS details grid and its payment grid, mirroring
        ' the DDT order above.
        LoadPaymentSRNo("BBS")

        ' The BBS payment grid uses the same seven columns and layout as the DDT payment grid, and
        ' it too never adds rows.
        StrSql = "select * from BBSPDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' "
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            sprBBSPaymentDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("SrNo").ToString
            sprBBSPaymentDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("BankName").ToString
            sprBBSPaymentDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("BranchName").ToString
            sprBBSPaymentDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("BSRCode").ToString
            sprBBSPaymentDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("DepositDate").ToString
            sprBBSPaymentDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i)("ChallanSrNo").ToString
            sprBBSPaymentDetails_Sheet1.Cells(i, 6).Value = dt.Rows(i)("Amount").ToString
        Next
        ' The four queries below read the same BusinessOrganisation table, each filtered by a
        ' different CompanyDetails value, and each fills its own grid with the same seven columns.
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' and CompanyDetails='Amalgamated'"
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            ' This test compares against NonEmptyRowCount, the number of rows that already hold
            ' data, rather than RowCount. Because that count rises as each row is filled, on a
            ' sheet that starts with no data the test holds on every pass, so RowCount grows by
            ' one for each record.
            If i >= sprAmalgamatedCpy_Sheet1.NonEmptyRowCount - 1 Then
                sprAmalgamatedCpy_Sheet1.RowCount += 1
            End If
            sprAmalgamatedCpy_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
            sprAmalgamatedCpy_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprAmalgamatedCpy_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
            sprAmalgamatedCpy_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            sprAmalgamatedCpy_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            sprAmalgamatedCpy_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
            sprAmalgamatedCpy_Sheet1.Cells(i, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
        Next

        ' Records whose CompanyDetails is 'amalgamating' go to the amalgamating grid, using the
        ' same growth test as the grid above.
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' and CompanyDetails='amalgamating'"
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprAmalgamatingDetails_Sheet1.NonEmptyRowCount - 1 Then
                sprAmalgamatingDetails_Sheet1.RowCount += 1
            End If
            sprAmalgamatingDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
            sprAmalgamatingDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprAmalgamatingDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
            sprAmalgamatingDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            sprAmalgamatingDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            sprAmalgamatingDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
            sprAmalgamatingDetails_Sheet1.Cells(i, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
        Next

        ' Records whose CompanyDetails is 'Demerged' go to the demerged company grid.
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' and CompanyDetails='Demerged'"
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprDemergedCpy_Sheet1.NonEmptyRowCount - 1 Then
                sprDemergedCpy_Sheet1.RowCount += 1
            End If
            sprDemergedCpy_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
            sprDemergedCpy_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprDemergedCpy_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
            sprDemergedCpy_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            sprDemergedCpy_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            sprDemergedCpy_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
            sprDemergedCpy_Sheet1.Cells(i, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
        Next

        ' Records whose CompanyDetails is 'Resulting' go to the resulting company grid.
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' and CompanyDetails='Resulting'"
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprResultingCpy_Sheet1.NonEmptyRowCount - 1 Then
                sprResultingCpy_Sheet1.RowCount += 1
            End If
            sprResultingCpy_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
            sprResultingCpy_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
            sprResultingCpy_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
            sprResultingCpy_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
            sprResultingCpy_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
            sprResultingCpy_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
            sprResultingCpy_Sheet1.Cells(i, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
        Next

        ' Sorting by OwnerType and then RowNo keeps each type's records in RowNo order, so the
        ' per-type counters place them in that order from row 0.
        StrSql = "select * from OwnerInfo where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' order by OwnerType,RowNo "
        dt.Clear()
        ' This new table is replaced at once by the result of GetTable on the next line.
        dt = New DataTable
        dt = GetTable(StrSql)
        ' j walks every OwnerInfo record, while each grid has its own row counter that advances
        ' only for records of its type. For example, two BeneficialOwner records and one
        ' ImmediateParent record fill ownership rows 0 and 1 and immediate parent row 0.
        For j = 0 To dt.Rows.Count - 1
            ' A record whose OwnerType matches none of the three cases is skipped, and no counter
            ' moves.
            Select Case dt.Rows(j)("OwnerType").ToString
                Case "BeneficialOwner"
                    ' Uses the same RowCount minus one test as the grids above, so one blank row
                    ' is kept after the last beneficial owner.
                    If BenefitOwnerRow >= sprOwnership_Sheet1.RowCount - 1 Then
                        sprOwnership_Sheet1.RowCount += 1
                    End If
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 0).Text = dt.Rows(j)("OwnerName").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 1).Text = dt.Rows(j)("OwnerPAN").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 2).Text = dt.Rows(j)("OwnerAdd").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 3).Text = dt.Rows(j)("OwnerCity").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 4).Text = dt.Rows(j)("OwnerState").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 5).Text = dt.Rows(j)("OwnerPin").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 6).Text = dt.Rows(j)("OwnerShare").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 7).Text = dt.Rows(j)("OwnerCountry").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 8).Text = dt.Rows(j)("OwnerZip").ToString
                    sprOwnership_Sheet1.Cells(BenefitOwnerRow, 9).Text = dt.Rows(j)("AadharNo").ToString
                    BenefitOwnerRow += 1

                Case "ImmediateParent"
                    ' The two parent grids place the country in column 5 ahead of PIN and ZIP, and
                    ' also hold OwnerConRes and OwnerTIN, which the beneficial owner grid does not
                    ' read.
                    If ImmediateParentRow >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1 Then
                        sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
                    End If
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 0).Text = dt.Rows(j)("OwnerName").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 1).Text = dt.Rows(j)("OwnerPAN").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 2).Text = dt.Rows(j)("OwnerAdd").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 3).Text = dt.Rows(j)("OwnerCity").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 4).Text = dt.Rows(j)("OwnerState").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 5).Text = dt.Rows(j)("OwnerCountry").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 6).Text = dt.Rows(j)("OwnerPin").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 7).Text = dt.Rows(j)("OwnerZip").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 8).Text = dt.Rows(j)("OwnerConRes").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateParentRow, 9).Text = dt.Rows(j)("OwnerTIN").ToString
                    ImmediateParentRow += 1

                ' Ultimate parent records use the same ten column layout and growth test as the
                ' immediate parent grid.
                Case "UltimateParent"
                    If UltimateParentRow >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1 Then
                        sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
                    End If
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 0).Text = dt.Rows(j)("OwnerName").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 1).Text = dt.Rows(j)("OwnerPAN").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 2).Text = dt.Rows(j)("OwnerAdd").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 3).Text = dt.Rows(j)("OwnerCity").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 4).Text = dt.Rows(j)("OwnerState").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 5).Text = dt.Rows(j)("OwnerCountry").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 6).Text = dt.Rows(j)("OwnerPin").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 7).Text = dt.Rows(j)("OwnerZip").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 8).Text = dt.Rows(j)("OwnerConRes").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateParentRow, 9).Text = dt.Rows(j)("OwnerTIN").ToString
                    UltimateParentRow += 1

            End Select
        Next
        ' Only the table from the last query is disposed here; the earlier tables were only
        ' cleared before dt moved on.
        dt.Dispose()
    End Sub

End Class
