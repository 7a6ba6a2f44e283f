' Loads saved income-tax schedule data for the current assessee and assessment year from the
' database into the form's spreadsheet grids and text boxes. Both methods build SQL in the shared
' field strsql from intAssesseeNo and strAY, and read rows through GetTable. FillOtherSchedule
' fills the special-rate income grid and its totals, the foreign-income and tax-relief grids, and
' the foreign-asset grids A to G, in that order. FillInterestDetails fills the three interest
' amounts and may pick the return code. Each method sends runtime errors to a handler that logs
' and reports them, then exits, leaving any grids filled so far as they are.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports Microsoft.Office.Interop.Word

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills each grid block by block, reading one table per block. Each loop writes database row n
    ''' into grid row n, adding grid rows when the sheet is too short. Existing grid rows are
    ''' overwritten from the top and are not removed.
    ''' </summary>
    Private Sub FillOtherSchedule()
        ' Any runtime error from here on jumps to L1. The steps after the failing one are skipped
        ' for this call.
        On Error GoTo L1
        Dim intCount As Integer = 0
        ' These Doubles start at 0, so when no qualifying row is found the later checks for a
        ' value above 0 leave the matching grid row out.
        Dim gtLTCGLP, gtLTCGOT, sttaxinc, sttaxtax As Double

        'LTCG 20 %
        '-------------------------------
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' The LTCG amount is chosen by row position, not by any column. The first row's value goes
        ' to gtLTCGLP and the second row's to gtLTCGOT. Rows after the second are ignored.
        If dt1.Rows.Count > 0 Then
            intCount = 1
            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM).Item("LTCG").ToString) > 0 Then
                    If intCount = 1 Then
                        gtLTCGLP = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    ElseIf intCount = 2 Then
                        gtLTCGOT = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    End If
                End If
                ' The counter advances for every row, including rows whose LTCG is zero or less.
                ' For example, rows with LTCG 0 then 5000 leave gtLTCGLP at 0 and set gtLTCGOT to
                ' 5000.
                intCount = intCount + 1
            Next
        End If

        'STCG 15 %
        '-------------------------------
        strsql = "select Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & _
            "Description='STCG Taxable@15%'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first matching row is used. Its Income is taken only when its Tax is positive,
        ' so an income with zero tax adds no 111A row.
        If dt1.Rows.Count > 0 Then
            If Val(dt1.Rows(0).Item("Tax").ToString) > 0 Then
                sttaxinc = Val(dt1.Rows(0).Item("Income").ToString)
                sttaxtax = Val(dt1.Rows(0).Item("Tax").ToString)
            End If
        End If

        ' The counter is reused as the next free grid row. Only categories with a positive amount
        ' get a row, so the rows pack from the top. For example, with gtLTCGLP = 0 and gtLTCGOT =
        ' 100000, the "others" line lands in row 0.
        intCount = 0
        If gtLTCGLP > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            ' The rate is shown as a fraction, not a percent.
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = gtLTCGLP
            ' The tax is worked out here from the amount and the fixed rate, for example 50000 *
            ' 0.1 = 5000.
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = gtLTCGLP * 0.1
            intCount = intCount + 1
        End If
        If gtLTCGOT > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = gtLTCGOT
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = gtLTCGOT * 0.2
            intCount = intCount + 1
        End If
        If sttaxtax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = sttaxinc
            ' The tax cell is income * 0.15, for example 200000 gives 30000. The stored Tax value
            ' only decides whether the row appears.
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = sttaxinc * 0.15
            intCount = intCount + 1
        End If

        'Add Total
        txtSchdSITotal.Text = ""
        ' Both totals are cleared first. Val of an empty string is 0, so the first pass of the
        ' loop starts the sum from zero.
        txtSITAXTotal.Text = ""
        Dim i As Integer
        ' Adds up the amount (column 2) and tax (column 3) over the sheet's non-empty rows. For
        ' example, rows of 50000/5000 and 100000/20000 give totals of 150000 and 25000.
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)
        Next

        '---------------------------------------------------------------------
        'FSI
        Dim dtFSI As New DataTable
        Dim strCountry As String = ""
        ' Foreign source income rows for this assessee and year, one grid row per database row.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFSI = GetTable(strsql)

        For intCount = 0 To dtFSI.Rows.Count - 1
            ' While the sheet has fewer rows than the table, one row is added per pass. Starting
            ' from 0 rows with 3 records, this grows the sheet to 1, 2 and then 3 rows, just ahead
            ' of each write.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dtFSI.Rows.Count Then sprITR2SchdFSI_Sheet1.RowCount += 1

            'Get Selected Country Name & Code
            strCountry = ""
            If dtFSI.Rows(intCount).Item("CountryName").ToString <> "" Then
                ' The stored country name is split on "-" and the second piece is shown, so
                ' "AB-Name" displays "Name". Any text after a second hyphen is dropped. A
                ' non-empty value with no hyphen raises an index error, which goes to L1 and stops
                ' the rest of the filling.
                strCountry = dtFSI.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchdFSI_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchdFSI_Sheet1.Cells(intCount, 1).Text = dtFSI.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 2).Text = dtFSI.Rows(intCount).Item("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 3).Text = dtFSI.Rows(intCount).Item("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 4).Text = dtFSI.Rows(intCount).Item("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 5).Text = dtFSI.Rows(intCount).Item("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 6).Text = dtFSI.Rows(intCount).Item("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 7).Text = dtFSI.Rows(intCount).Item("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCount, 8).Text = dtFSI.Rows(intCount).Item("RelevantArticle").ToString
        Next

        ' Tax relief rows are read into dtFSI, reusing the table variable from the block above.
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFSI = GetTable(strsql)
        For intCount = 0 To dtFSI.Rows.Count - 1
            ' Adds a grid row only when row intCount does not exist yet. The later schedule loops
            ' use the same check.
            If sprITR2SchdTR_Sheet1.Rows.Count <= intCount Then sprITR2SchdTR_Sheet1.RowCount += 1

            'Get Selected Country Name & Code
            If dtFSI.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFSI.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchdTR_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchdTR_Sheet1.Cells(intCount, 1).Text = dtFSI.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(intCount, 2).Text = dtFSI.Rows(intCount).Item("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(intCount, 3).Text = dtFSI.Rows(intCount).Item("TotalTaxPaid").ToString
            ' The relief column is the sum of two stored relief fields. Val turns blank or
            ' non-numeric text into 0, so 1000 and an empty field give 1000, and 1000 and 250 give
            ' 1250.
            sprITR2SchdTR_Sheet1.Cells(intCount, 4).Text = Val(dtFSI.Rows(intCount).Item("TaxReliefClaimed90").ToString) + Val(dtFSI.Rows(intCount).Item("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(intCount, 5).Text = dtFSI.Rows(intCount).Item("TaxRelevantArticle").ToString
        Next
        ' Calls the grid's change handler directly, with no sender or event arguments, once all
        ' relief rows are written. Its logic runs once over the loaded data, so that handler must
        ' accept Nothing for both parameters.
        sprITR2SchdTR_Change(Nothing, Nothing)

        'FA
        Dim dtFA As New DataTable
        ' Schedule FA part A rows. Each later FA block reads its own table into the same dtFA
        ' variable and fills its own sheet with the same row-growing pattern.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For intCount = 0 To dtFA.Rows.Count - 1
            ' Cleared for every record here, so a blank CountryName leaves the country cell empty.
            strCountry = ""
            If sprSchITR2FAA_Sheet1.Rows.Count <= intCount Then sprSchITR2FAA_Sheet1.RowCount += 1

            If dtFA.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFA.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprSchITR2FAA_Sheet1.Cells(intCount, 0).Text = strCountry
            sprSchITR2FAA_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 7).Text = dtFA.Rows(intCount).Item("AccountDate").ToString
            ' The amount and reference columns of this sheet are set through Value instead of
            ' Text, so the string is stored as the cell's value.
            sprSchITR2FAA_Sheet1.Cells(intCount, 8).Value = dtFA.Rows(intCount).Item("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 9).Value = dtFA.Rows(intCount).Item("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 10).Value = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 11).Value = dtFA.Rows(intCount).Item("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(intCount, 12).Value = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

        ' Part B. The country variable is cleared once before the loop rather than for each
        ' record.
        strCountry = ""
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For intCount = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= intCount Then sprITR2SchFAB_Sheet1.RowCount += 1

            If dtFA.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFA.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchFAB_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchFAB_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 7).Value = dtFA.Rows(intCount).Item("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 8).Value = dtFA.Rows(intCount).Item("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 9).Value = dtFA.Rows(intCount).Item("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 10).Value = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 11).Value = dtFA.Rows(intCount).Item("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(intCount, 12).Value = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' Part C. All its columns, including the amounts, are written as Text.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For intCount = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= intCount Then sprITR2SchFAC_Sheet1.RowCount += 1

            If dtFA.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFA.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchFAC_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchFAC_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 7).Text = dtFA.Rows(intCount).Item("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 8).Text = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 9).Text = dtFA.Rows(intCount).Item("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(intCount, 10).Text = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' Part D uses the same column layout as part C, except that column 2 holds the nature of
        ' the asset instead of an address.
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For intCount = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= intCount Then sprITR2SchFAD_Sheet1.RowCount += 1

            If dtFA.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFA.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchFAD_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchFAD_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 7).Text = dtFA.Rows(intCount).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 8).Text = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 9).Text = dtFA.Rows(intCount).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(intCount, 10).Text = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

        strCountry = ""
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        ' Part E has no country columns, so CountryName is not read and the grid starts at column
        ' 0 with the institution name.
        For intCount = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= intCount Then sprITR2SchFAE_Sheet1.RowCount += 1

            sprITR2SchFAE_Sheet1.Cells(intCount, 0).Text = dtFA.Rows(intCount).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("AccountNo").ToString
            ' The field name must match the database column spelled exactly as written, or the
            ' lookup raises an error and control goes to L1.
            sprITR2SchFAE_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 7).Text = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 8).Text = dtFA.Rows(intCount).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(intCount, 9).Text = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' Part F writes sixteen columns per record: trust, trustee, settlor and beneficiary
        ' details, followed by the income and reference fields.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For intCount = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= intCount Then sprITR2SchFAF_Sheet1.RowCount += 1

            If dtFA.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFA.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchFAF_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchFAF_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 7).Text = dtFA.Rows(intCount).Item("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 8).Text = dtFA.Rows(intCount).Item("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 9).Text = dtFA.Rows(intCount).Item("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 10).Text = dtFA.Rows(intCount).Item("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 11).Text = dtFA.Rows(intCount).Item("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 12).Text = dtFA.Rows(intCount).Item("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 13).Text = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 14).Text = dtFA.Rows(intCount).Item("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(intCount, 15).Text = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' Part G is the last block. After it the method falls through to L0 and exits normally.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For intCount = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= intCount Then sprITR2SchFAG_Sheet1.RowCount += 1

            If dtFA.Rows(intCount).Item("CountryName").ToString <> "" Then
                strCountry = dtFA.Rows(intCount).Item("CountryName").ToString.Split("-")(1)
            End If

            sprITR2SchFAG_Sheet1.Cells(intCount, 0).Text = strCountry
            sprITR2SchFAG_Sheet1.Cells(intCount, 1).Text = dtFA.Rows(intCount).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 2).Text = dtFA.Rows(intCount).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 3).Text = dtFA.Rows(intCount).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 4).Text = dtFA.Rows(intCount).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 5).Text = dtFA.Rows(intCount).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 6).Text = dtFA.Rows(intCount).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 7).Text = dtFA.Rows(intCount).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 8).Text = dtFA.Rows(intCount).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(intCount, 9).Text = dtFA.Rows(intCount).Item("ItemNumber").ToString
        Next

L0:
        Exit Sub
' The handler logs the error under this form and method name and reports it. Resume L0 then clears
' the error state and leaves through the normal exit.
L1:
        ClsError.LogError("frmITR6 - FillOtherSchedule")
        ClsError.ReportErrors()
        Resume L0
    End Sub


    ''' <summary>
    ''' Loads the first InterestDetails row for this assessee and year. For each of 234A, 234B and
    ''' 234C, it shows either the user-entered amount or the system amount, depending on that
    ''' section's Tic flag. With no matching row, the text boxes and combo boxes are left untouched.
    ''' </summary>
    Private Sub FillInterestDetails()
        On Error GoTo L1

        Dim dtInterest As New DataTable
        strsql = "Select * FROM InterestDetails " & _
                  "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtInterest = GetTable(strsql)
        If dtInterest.Rows.Count > 0 Then
            ' A Tic value of 1 or more selects the user amount. For example, Tic = 1, User = 500
            ' and System = 620 shows 500. A blank or 0 flag shows 620.
            If Val(dtInterest.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtInterest.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dtInterest.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dtInterest.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtInterest.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dtInterest.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dtInterest.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtInterest.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dtInterest.Rows(0).Item("Int234CSystem").ToString
            End If

            ' Both dates are kept as strings so they can be checked with IsDate before any
            ' conversion.
            Dim dtDueDate As String = dtInterest.Rows(0).Item("DueDate").ToString
            Dim dtReturnFileDate As String = dtInterest.Rows(0).Item("ReturnFileOn").ToString
            ' The return code is set only when the return type reads exactly "Original". For other
            ' types the combo keeps its current selection.
            If cboReturnType.Text = "Original" Then
                'Check Date
                If IsDate(dtDueDate) = True And IsDate(dtReturnFileDate) = True Then
                    ' Filing after the due date selects index 1. Filing on or before it selects
                    ' index 0. For example, a due date of 31 July with filing on 5 August gives
                    ' index 1, and equal dates give index 0.
                    If CDate(dtDueDate) < CDate(dtReturnFileDate) Then
                        cboReturnCode.SelectedIndex = 1
                    Else
                        cboReturnCode.SelectedIndex = 0
                    End If
                End If
            End If
        End If
L0:
        Exit Sub
' The same log, report and resume pattern as FillOtherSchedule, tagged with this method's name.
L1:
        ClsError.LogError("frmITR6 - FillInterestDetails")
        ClsError.ReportErrors()
        Resume L0
    End Sub


End Class
