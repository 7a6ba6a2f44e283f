' Loads one assessee's saved figures for the assessment year in strAY into this form's grids and
' controls. FillExemptIncome sorts other-income rows by their mapped code, either adding them to
' an interest total and a dividend total or listing them one per row in the other-exempt grid. It
' then appends capital-gains extras, the firm profit share and agricultural land details.
' FillAuditorDetails_OI_QD fills auditor, accounting, audit-section, audit-report, stock and GST
' data, reading each table in turn into the shared dt1 or a local table. Both methods rely on
' intAssesseeNo and strAY being set first, and they rerun the grids' change handlers after loading
' so that dependent totals are refreshed.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the exempt-income page in one pass. The running row index intFrmRow is carried from
    ''' the other-income rows through the capital-gains and firm-profit rows, so each appended item
    ''' lands directly below the previous one.
    ''' </summary>
    Private Function FillExemptIncome() As Double
        ' A runtime error jumps to ERR1, which logs and reports it and leaves through L1; rows
        ' already written to the grids stay in place.
        On Error GoTo ERR1
        Dim flag As Boolean
        Dim strh As String = ""
        Dim value As String
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        ' Starts from the count of rows that already hold data, so new entries go below anything
        ' already on the sheet.
        Dim intFrmRow As Int16 = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        Dim tot10_11 As Double
        Dim tot_10_other As Double

        For intM = 0 To dt1.Rows.Count - 1

            ' Adds a row only when intFrmRow has caught up with the filled rows, so the sheet
            ' keeps a free row for the write that may follow.
            If intFrmRow < sprOtherExemptDetails_Sheet1.NonEmptyRowCount Then

            Else
                sprOtherExemptDetails_Sheet1.RowCount += 1
            End If

            If DicExemptItemList.ContainsKey(dt1.Rows(intM)("strOthIncomeSource").ToString) Then
                ' The code that DicExemptItemList maps the source to decides whether the amount
                ' goes into a total or gets its own grid row.
                Select Case DicExemptItemList(dt1.Rows(intM)("strOthIncomeSource").ToString).ToString
                    Case "115BBDA"
                        ' Large amounts are capped before adding: 1,500,000 contributes 1,000,000,
                        ' while 800,000 contributes 800,000 in full.
                        tot_10_other += If(Val(dt1.Rows(intM)("OthIncome").ToString) > 1000001, 1000000, Val(dt1.Rows(intM)("OthIncome").ToString))
                    Case "Int", "10(12)", "10(11)"
                        ' These codes are added into tot10_11, which later fills the interest
                        ' exempt-income box instead of getting grid rows.
                        tot10_11 += Val(dt1.Rows(intM)("OthIncome").ToString)
                    Case Else
                        sprOtherExemptDetails_Sheet1.RowCount += 1
                        ' The target row equals the count of filled rows. With 3 filled rows this
                        ' gives 3 - 1 = 2, then 3. With an empty grid it gives -1, which is
                        ' clamped to 0.
                        intFrmRow = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If intFrmRow < 0 Then
                            intFrmRow = 0
                        Else
                            intFrmRow += 1
                        End If
                        sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 0).Text = dt1.Rows(intM)("strOthIncomeSource").ToString
                        sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 1).Text = Val(dt1.Rows(intM)("OthIncome").ToString)
                        intFrmRow = intFrmRow + 1
                End Select
            Else
                ' Sources missing from the dictionary are sorted by their free-text info instead.
                ' The checks are case-insensitive, and rows without "EXEMPT" in that text are
                ' skipped.
                strh = dt1.Rows(intM)("OthIncOthInfo").ToString
                ' Exempt entries whose source mentions interest join the interest total. Other
                ' exempt entries are listed on their own rows below.
                If UCase(strh).Contains("EXEMPT") And UCase(dt1.Rows(intM)("strOthIncomeSource").ToString).Contains("INTEREST") Then
                    tot10_11 += Val(dt1.Rows(intM)("OthIncome").ToString)
                ElseIf UCase(strh).Contains("EXEMPT") Then
                    sprOtherExemptDetails_Sheet1.RowCount += 1
                    intFrmRow = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                    If intFrmRow < 0 Then
                        intFrmRow = 0
                    Else
                        intFrmRow += 1
                    End If
                    sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 0).Text = dt1.Rows(intM)("strOthIncomeSource").ToString
                    sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 1).Text = Val(dt1.Rows(intM)("OthIncome").ToString)
                    intFrmRow = intFrmRow + 1
                End If
            End If

        Next
        ' Called directly with Nothing arguments so the grid's change logic reruns over the rows
        ' just written.
        sprOtherExemptDetails_Change(Nothing, Nothing)

        ' Only the first CGOther row is read. Its amounts add named rows and fill fixed
        ' capital-gains cells.
        strsql = "Select ExemptAgriculture,us947Not111A,us947111A,LandAcquired,BuyBackShare From CGOther Where " & _
       " AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Makes room for up to three named rows below. Each row is written only when its
            ' amount is positive.
            sprOtherExemptDetails_Sheet1.RowCount += 4
            If Val(dt1.Rows(0)("ExemptAgriculture").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 0).Text = "Agricultural Income"
                sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 1).Text = Val(dt1.Rows(0)("ExemptAgriculture").ToString)
                intFrmRow = intFrmRow + 1
            End If
            If Val(dt1.Rows(0)("BuyBackShare").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 0).Text = "Buy Back Share"
                sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 1).Text = Val(dt1.Rows(0)("BuyBackShare").ToString)
                intFrmRow = intFrmRow + 1
            End If
            If Val(dt1.Rows(0)("LandAcquired").ToString) > 0 Then
                sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 0).Text = "Land Acquired"
                sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 1).Text = Val(dt1.Rows(0)("LandAcquired").ToString)
                intFrmRow = intFrmRow + 1
            End If

            ' These two values go into fixed cells of the short-term capital gains sheet. The
            ' cells are set before CalculateTotalCG runs.
            sprSTCG_Sheet1.Cells(12, 4).Value = Val(dt1.Rows(0)("us947111A").ToString)
            sprSTCG_Sheet1.Cells(45, 4).Value = Val(dt1.Rows(0)("us947Not111A").ToString)

        End If

        CalculateTotalCG()


        ' Each Double is converted to text on assignment. Only the interest and dividend totals
        ' reach these boxes.
        txtInterestExmptIncome.Text = tot10_11
        txtDividendExmptIncome.Text = tot_10_other

        ' tot10_11 is reset and reused here to hold the sum of the firm profit share.
        tot10_11 = 0


        strsql = "SELECT sum(ProfitShare)  FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " " & _
          "And AY = '" & strAY & "'"
        tot10_11 = Val(Getsqlvalue(strsql, Nothing).ToString)
        ' A "Profit from Firm" row is added only for a positive sum.
        If tot10_11 > 0 Then
            sprOtherExemptDetails_Sheet1.RowCount += 1
            sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 0).Text = "Profit from Firm"
            sprOtherExemptDetails_Sheet1.Cells(intFrmRow, 1).Text = tot10_11
            intFrmRow = intFrmRow + 1
        End If

        ' Runs again so the grid's totals include the capital-gains and firm rows added after the
        ' first call.
        sprOtherExemptDetails_Change(Nothing, Nothing)

        ' Sorted by RowNo so the land rows come back in their saved order.
        strsql = "select * from AgriIncDtls" & _
                " where AssesseeNo=" & intAssesseeNo.ToString & "" & _
                " and AY='" & strAY & "' order by RowNo"

        dt1 = New DataTable
        dt1 = GetTable(strsql)

        For intM = 0 To dt1.Rows.Count - 1
            ' i is not declared in this method. Writing therefore starts at whatever value i holds
            ' on entry, and i is left advanced by the number of rows written.
            If i < sprEIagri_Sheet1.RowCount - 1 Then

            Else
                sprEIagri_Sheet1.RowCount += 1
            End If
            sprEIagri_Sheet1.Cells(i, 0).Text = dt1.Rows(intM)("NameOfDistrict").ToString
            sprEIagri_Sheet1.Cells(i, 1).Text = dt1.Rows(intM)("PinCode").ToString
            sprEIagri_Sheet1.Cells(i, 2).Text = dt1.Rows(intM)("MeasurementOfLand").ToString
            sprEIagri_Sheet1.Cells(i, 3).Text = dt1.Rows(intM)("AgriLandOwnedFlag").ToString
            sprEIagri_Sheet1.Cells(i, 4).Text = dt1.Rows(intM)("AgriLandIrrigatedFlag").ToString
            i += 1
        Next

L1:
        Exit Function
' The logged label names a different routine than this one, so search logs by that text. Resume L1
' clears the error and exits the function.
ERR1:
        LogError("frmITR6 - CalExemptIncome")
        ReportErrors()
        Resume L1
    End Function

    ''' <summary>
    ''' Fills the audit, other-information, quantitative and GST parts of the form. Each block
    ''' queries one table for the current assessee and year, then writes its rows into a fixed set
    ''' of controls or grids.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()
        Dim dt1 As DataTable
        Dim j As Integer
        Dim StrCol11 As String
        ' Rebuilds the auditor drop-down from the master list of auditor entries before any saved
        ' auditor is selected.
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"

        dt1 = GetTable(strsql)

        For j = 0 To dt1.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dt1.Rows(j)(0).ToString))
        Next

        'Other Income-  Others Page/ Quantitative Data
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = New DataTable
        dt1.Clear()
        dt1 = GetTable(strsql)
        ' Only the first BussOtherInfo row is used. Flag columns are compared against the text
        ' "True" and shown as Yes or No.
        If dt1.Rows.Count > 0 Then
            ' The stored value "Other" is shown under a different display text. Any other value is
            ' copied as is.
            If dt1.Rows(0)("HoldingStatus").ToString = "Other" Then
                cboHoldingStatus.Text = "If any Other"
            Else
                cboHoldingStatus.Text = dt1.Rows(0)("HoldingStatus").ToString
            End If
            If dt1.Rows(0)("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dt1.Rows(0)("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If
            ' This flag has no Else branch, so cboAccountant keeps its existing text unless the
            ' flag is "True".
            If dt1.Rows(0)("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If
            mskFurnishingDate.Text = dt1.Rows(0)("AuditFurnishDate").ToString
            ' The saved auditor is added to the list so the combo can show it even if that name is
            ' not in the master entries.
            If Not IsDBNull(dt1.Rows(0)("AuditorName")) Then
                Trim(txtAuditorName.Items.Add(dt1.Rows(0)("AuditorName")))
                txtAuditorName.Text = dt1.Rows(0)("AuditorName").ToString
            End If

            txtAuditorMembershipNo.Text = dt1.Rows(0)("AuditorMemNo").ToString
            mskDateofAuditReport1.Text = dt1.Rows(0)("AuditDate").ToString
            txtAuditorNameProprietorshipFirm.Text = dt1.Rows(0)("AuditorFirmName").ToString
            mskAuditorPAN.Text = dt1.Rows(0)("AuditorPAN").ToString
            mskFurnishingDate.Text = dt1.Rows(0)("AuditFurnishDate").ToString
            txtAuditFirmRegNo.Text = dt1.Rows(0)("FirmRegNo").ToString
            ' These control names do not match the columns they receive. The mapping written here
            ' decides which stored value appears in which box.
            txtCapitalPayments.Text = dt1.Rows(0)("Decrease145A").ToString
            txtRevenuePayments.Text = dt1.Rows(0)("GSTExempt").ToString
            txtCapitalReceipts.Text = dt1.Rows(0)("GSTcomposition").ToString
            txtRevenueReceipts.Text = dt1.Rows(0)("GSTreg").ToString

            'End of Quantitative Details - Page

            'Start of Other Information

            sprOI_Sheet1.Cells(0, 4).Text = dt1.Rows(0)("MethodOfAccounting").ToString
            ' Column 4 of sprOI holds the values, and each fixed row index is tied to one stored
            ' column.
            If dt1.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(2, 4).Text = dt1.Rows(0)("EffectOnPLFromAccountingStandard").ToString
            sprOI_Sheet1.Cells(5, 4).Text = dt1.Rows(0)("RawMaterial").ToString
            sprOI_Sheet1.Cells(6, 4).Text = dt1.Rows(0)("FinishedGoods").ToString
            If dt1.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(7, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(8, 4).Text = dt1.Rows(0)("EffectOnPLFromValuation").ToString

            sprOI_Sheet1.Cells(11, 4).Text = dt1.Rows(0)("AmtSec28").ToString
            sprOI_Sheet1.Cells(12, 4).Text = dt1.Rows(0)("Credits").ToString
            sprOI_Sheet1.Cells(13, 4).Text = dt1.Rows(0)("EscalationClaims").ToString
            sprOI_Sheet1.Cells(14, 4).Text = dt1.Rows(0)("OtherItem").ToString
            sprOI_Sheet1.Cells(15, 4).Text = dt1.Rows(0)("CapitalReceipt").ToString
            sprOI_Sheet1.Cells(91, 4).Text = dt1.Rows(0)("ExciseDuty").ToString
            sprOI_Sheet1.Cells(92, 4).Text = dt1.Rows(0)("ServiceTax").ToString
            sprOI_Sheet1.Cells(93, 4).Text = dt1.Rows(0)("VAT").ToString
            sprOI_Sheet1.Cells(94, 4).Text = dt1.Rows(0)("CGST").ToString
            sprOI_Sheet1.Cells(95, 4).Text = dt1.Rows(0)("SGST").ToString
            sprOI_Sheet1.Cells(96, 4).Text = dt1.Rows(0)("IGST").ToString
            sprOI_Sheet1.Cells(97, 4).Text = dt1.Rows(0)("UTGST").ToString
            sprOI_Sheet1.Cells(98, 4).Text = dt1.Rows(0)("OtherTax").ToString
            'End of Other Information
            sprOI_Sheet1.Cells(104, 4).Text = dt1.Rows(0)("IncomePriorPeriod").ToString
        Else
            ' With no saved record, both audit-liability combos default to "No".
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        'Audit Section
        strsql = "Select AuditSection,AuditDate From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Starts at "No" and switches to "Yes" as soon as any audit row is placed in the grid
        ' rather than in the 92E fields.
        cbo92E.Text = "No"
        For j = 0 To dt1.Rows.Count - 1
            ' Grows the grid once j reaches its last row, keeping a spare row. With RowCount 5,
            ' indexes 0 to 3 fit and index 4 raises RowCount to 6.
            If j < sprAuditSec_Sheet1.RowCount - 1 Then
            Else
                sprAuditSec_Sheet1.RowCount += 1
            End If
            ' The year is compared as text, which works for fixed-width "YYYY-YY" values, so
            ' "2018-19" >= "2017-18" holds. A matching 92E row fills the dedicated date and
            ' checkbox and leaves grid row j unwritten.
            If dt1.Rows(j)("AuditSection").ToString = "92E" And strAY >= "2017-18" Then
                msk92E.Text = dt1.Rows(j)("AuditDate").ToString
                chk92E.Checked = True
            Else
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(j, 0).Text = dt1.Rows(j)("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(j, 1).Text = dt1.Rows(j)("AuditDate").ToString
            End If
        Next

        'Report of Audit
        strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        For j = 0 To dt1.Rows.Count - 1
            If j < sprAuditReport_Sheet1.RowCount - 1 Then
            Else
                sprAuditReport_Sheet1.RowCount += 1
            End If
            sprAuditReport_Sheet1.Cells(j, 0).Text = dt1.Rows(j)("AuditAct").ToString
            ' When the stored act is empty, column 0 receives the value 19 and column 3 receives
            ' the same act text.
            If sprAuditReport_Sheet1.Cells(j, 0).Text = "" Then
                sprAuditReport_Sheet1.Cells(j, 0).Value = 19
                sprAuditReport_Sheet1.Cells(j, 3).Text = dt1.Rows(j)("AuditAct").ToString
            End If
            sprAuditReport_Sheet1.Cells(j, 1).Text = dt1.Rows(j)("AuditSection").ToString
            sprAuditReport_Sheet1.Cells(j, 2).Text = dt1.Rows(j)("AuditDate").ToString
        Next

        ' Each block below runs its own query. Clearing or renewing dt1 only drops the previous
        ' block's rows before GetTable replaces the table.
        dt1 = New DataTable

        'Goods Purchased / Traded
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1 = GetTable(strsql)
        For j = 0 To dt1.Rows.Count - 1
            If j < sprGoodsTraded_Sheet1.RowCount - 1 Then
            Else
                sprGoodsTraded_Sheet1.RowCount += 1
            End If
            sprGoodsTraded_Sheet1.Cells(j, 0).Text = dt1.Rows(j)("ItemName").ToString
            StrCol11 = ""
            ' Only the text after the first hyphen is shown, so "KGS-Kilograms" shows "Kilograms".
            ' A unit without a hyphen leaves column 1 untouched.
            If dt1.Rows(j)("UnitOfMeasure").ToString.Contains("-") = True Then
                StrCol11 = dt1.Rows(j)("UnitOfMeasure").ToString.Split("-")(1)
                sprGoodsTraded_Sheet1.Cells(j, 1).Text = StrCol11
            End If
            sprGoodsTraded_Sheet1.Cells(j, 2).Text = dt1.Rows(j)("OpeningStock").ToString
            sprGoodsTraded_Sheet1.Cells(j, 3).Text = dt1.Rows(j)("PurchasePreviousYr").ToString
            sprGoodsTraded_Sheet1.Cells(j, 4).Text = dt1.Rows(j)("SalesPreviousYr").ToString
            sprGoodsTraded_Sheet1.Cells(j, 5).Text = dt1.Rows(j)("ClosingStock").ToString
            sprGoodsTraded_Sheet1.Cells(j, 6).Text = dt1.Rows(j)("ShortageOrExcess").ToString
        Next

        'Raw Material
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1.Clear()
        dt1 = GetTable(strsql)
        For j = 0 To dt1.Rows.Count - 1
            If j < sprRawmaterial_Sheet1.RowCount - 1 Then
            Else
                sprRawmaterial_Sheet1.RowCount += 1
            End If
            sprRawmaterial_Sheet1.Cells(j, 0).Text = dt1.Rows(j)("ItemName").ToString
            StrCol11 = ""
            If dt1.Rows(j)("UnitOfMeasure").ToString.Contains("-") = True Then
                StrCol11 = dt1.Rows(j)("UnitOfMeasure").ToString.Split("-")(1)
                sprRawmaterial_Sheet1.Cells(j, 1).Text = StrCol11
            End If
            sprRawmaterial_Sheet1.Cells(j, 2).Text = dt1.Rows(j)("OpeningStock").ToString
            sprRawmaterial_Sheet1.Cells(j, 3).Text = dt1.Rows(j)("PurchasePreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(j, 4).Text = dt1.Rows(j)("ConsumptionPreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(j, 5).Text = dt1.Rows(j)("SalesPreviousYr").ToString
            sprRawmaterial_Sheet1.Cells(j, 6).Text = dt1.Rows(j)("ClosingStock").ToString
            sprRawmaterial_Sheet1.Cells(j, 7).Text = dt1.Rows(j)("FinishedProdYield").ToString
            sprRawmaterial_Sheet1.Cells(j, 8).Text = dt1.Rows(j)("PercentYield").ToString
            ' The stored yield is a whole percentage and is shown as a fraction, so 85 becomes
            ' 0.85. Zero or blank values are left as they are.
            If Val(sprRawmaterial_Sheet1.Cells(j, 8).Value) > 0 Then
                sprRawmaterial_Sheet1.Cells(j, 8).Text = Val(sprRawmaterial_Sheet1.Cells(j, 8).Value) / 100
            End If
            sprRawmaterial_Sheet1.Cells(j, 9).Text = dt1.Rows(j)("ShortageOrExcess").ToString
        Next

        ''Finished Products/Bi-Products
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt1.Clear()
        dt1 = GetTable(strsql)

        For j = 0 To dt1.Rows.Count - 1
            If j < sprFinishedProduct_Sheet1.RowCount - 1 Then
            Else
                sprFinishedProduct_Sheet1.RowCount += 1
            End If
            sprFinishedProduct_Sheet1.Cells(j, 0).Text = dt1.Rows(j)("ItemName").ToString
            StrCol11 = ""
            If dt1.Rows(j)("UnitOfMeasure").ToString.Contains("-") = True Then
                StrCol11 = dt1.Rows(j)("UnitOfMeasure").ToString.Split("-")(1)
                sprFinishedProduct_Sheet1.Cells(j, 1).Text = StrCol11
            End If
            sprFinishedProduct_Sheet1.Cells(j, 2).Text = dt1.Rows(j)("OpeningStock").ToString
            sprFinishedProduct_Sheet1.Cells(j, 3).Text = dt1.Rows(j)("PurchasePreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(j, 4).Text = dt1.Rows(j)("QuanMfgPreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(j, 5).Text = dt1.Rows(j)("SalesPreviousYr").ToString
            sprFinishedProduct_Sheet1.Cells(j, 6).Text = dt1.Rows(j)("ClosingStock").ToString
            sprFinishedProduct_Sheet1.Cells(j, 7).Text = dt1.Rows(j)("ShortageOrExcess").ToString
        Next

        'GST Details
        strsql = "select GSTINNo,sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by GSTINNo"
        dt1 = New DataTable
        dt1.Clear()
        dt1 = GetTable(strsql)
        For j = 0 To dt1.Rows.Count - 1
            If j < sprGST_Sheet1.RowCount - 1 Then
            Else
                sprGST_Sheet1.RowCount += 1
            End If
            sprGST_Sheet1.Cells(j, 0).Text = dt1.Rows(j)("GSTINNo").ToString
            sprGST_Sheet1.Cells(j, 1).Text = Val(dt1.Rows(j)("GSTAmt").ToString)
        Next
        ' Reruns the GST grid's change logic so its totals reflect the loaded rows.
        sprGST_Change(Nothing, Nothing)

        dt1.Dispose()

    End Sub

End Class
