' Loads one assessee's saved data for one assessment year into this return form's grids and text
' boxes. Both methods build SQL in the shared strsql field from intAssesseeNo and strAY, fetch
' rows through GetTable and copy column values into fixed grid cells. FillOtherSchedule builds the
' special-rate income grid from two tables and totals it. It then copies each per-schedule table
' into its own grid, adding rows as needed, and calls the TR and PTI change handlers so their
' dependent figures refresh. FillInterestDetails picks the user or system interest figures and may
' set the return code. In both methods an error is logged and reported, and the method then exits,
' keeping whatever it had already filled in.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the special-rate grid and its two totals first, then fills the FSI, TR, FA A–G, PTI
    ''' and ICDS grids in that order. An error in any step stops all later steps.
    ''' </summary>
    Private Sub FillOtherSchedule()
        On Error GoTo ERR1
        Dim i As Integer = 0
        Dim dblLTCG1 As Double
        Dim dblLTCG2 As Double
        Dim dblSTCG As Double
        Dim dblTDS As Double
        Dim cntRow As Integer
        ' Reads positionally: only the first two result rows can feed dblLTCG1 and dblLTCG2.
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable()
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' i counts every row, including rows with no positive LTCG, so row 0 can only set
            ' dblLTCG1 and row 1 can only set dblLTCG2. Example: LTCG values 0, 500, 300 leave
            ' dblLTCG1 = 0 and dblLTCG2 = 500, and the 300 is never read.
            i = 1
            For intM = 0 To dt1.Rows.Count - 1
                ' Val gives 0 for blank or non-numeric text, so such rows are skipped but still
                ' advance i.
                If Val(dt1.Rows(intM).Item("LTCG").ToString) > 0 Then
                    If i = 1 Then
                        dblLTCG1 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    ElseIf i = 2 Then
                        dblLTCG2 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    End If
                End If
                i = i + 1
            Next
        End If

        ' Only the first row with this exact Description is used.
        strsql = "select Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                    "and AY='" & strAY & "' and Description='STCG Taxable@15%'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Income is taken only when the row's Tax is positive. dblTDS holds that Tax value and
            ' serves below only as the test for adding the 15% row.
            If Val(dt1.Rows(0).Item("Tax").ToString) > 0 Then
                dblSTCG = Val(dt1.Rows(0).Item("Income").ToString)
                dblTDS = Val(dt1.Rows(0).Item("Tax").ToString)
            End If
        End If

        ' i is reused as the next free grid row, so the rows pack upward. If only the 15% case
        ' applies, it is written to row 0.
        i = 0
        If dblLTCG1 > 0 Then ' Rate 10%
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            ' Column 1 holds the rate as a fraction and column 3 holds amount times rate. Example:
            ' 200000 at 0.1 puts 20000 in column 3.
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblLTCG1
            ' No rounding is applied, so fractional amounts keep their decimals.
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = dblLTCG1 * 0.1
            i = i + 1
        End If

        If dblLTCG2 > 0 Then ' Rates 20%
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblLTCG2
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = dblLTCG2 * 0.2
            i = i + 1
        End If

        ' Gated on the stored Tax, yet column 3 is recomputed as Income times 0.15 rather than
        ' copied from that Tax value.
        If dblTDS > 0 Then ' Rates 15%
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblSTCG
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = dblSTCG * 0.15
            i = i + 1
        End If

        ' Clearing first lets the loop start from zero, because Val of an empty string is 0.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        ' Sums columns 2 and 3 of every row up to the sheet's last non-empty row. Example: rows of
        ' 100000 and 50000 give 150000 and the matching tax sum.
        For cntRow = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(cntRow, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(cntRow, 3).Value)
        Next

        Dim dtfsi As New DataTable
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtfsi = GetTable(strsql)
        For i = 0 To dtfsi.Rows.Count - 1
            ' Adds at most one row per pass while the grid has fewer rows than the result set.
            ' Starting from 0 grid rows and 3 results, the grid grows to 1, 2, 3 just before rows
            ' 0, 1 and 2 are written.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dtfsi.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = dtfsi.Rows(i).Item("CountryName").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dtfsi.Rows(i).Item("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dtfsi.Rows(i).Item("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dtfsi.Rows(i).Item("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dtfsi.Rows(i).Item("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dtfsi.Rows(i).Item("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dtfsi.Rows(i).Item("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dtfsi.Rows(i).Item("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dtfsi.Rows(i).Item("RelevantArticle").ToString
        Next

        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtfsi = GetTable(strsql)
        For i = 0 To dtfsi.Rows.Count - 1
            ' Adds a row only when row i does not exist yet, so the cell writes below always find
            ' row i present.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = dtfsi.Rows(i).Item("CountryName").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dtfsi.Rows(i).Item("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dtfsi.Rows(i).Item("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dtfsi.Rows(i).Item("TotalTaxPaid").ToString
            ' Column 4 is the sum of the two relief columns, with blanks counted as 0. Example:
            ' 1000 and blank give 1000.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(dtfsi.Rows(i).Item("TaxReliefClaimed90").ToString) + Val(dtfsi.Rows(i).Item("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dtfsi.Rows(i).Item("TaxRelevantArticle").ToString
        Next
        ' Calls the change handler directly with Nothing for sender and args so figures derived
        ' from this grid are recomputed after loading. The handler therefore must not rely on
        ' either argument.
        sprITR2SchdTR_Change(Nothing, Nothing)

        Dim dtFAA As New DataTable
        ' The FA grids below follow the same grow-then-write pattern, one grid row per result row
        ' in query order.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dtFAA.Rows(i).Item("AccountDate").ToString
            ' Amount-like columns are written through Value, as strings, while the descriptive
            ' columns use Text.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dtFAA.Rows(i).Item("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dtFAA.Rows(i).Item("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dtFAA.Rows(i).Item("InterestAmount").ToString
            ' Every FA row carries the Schedule, ItemNumber and ZipCode columns, though each grid
            ' places them at different column indexes.
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dtFAA.Rows(i).Item("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 13).Value = dtFAA.Rows(i).Item("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 14).Value = dtFAA.Rows(i).Item("SwiftCode").ToString
        Next

        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dtFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dtFAA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dtFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dtFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dtFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = dtFAA.Rows(i).Item("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dtFAA.Rows(i).Item("NatureOfIncome").ToString
            ' In this grid every column, including amounts, is written through Text.
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dtFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dtFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = dtFAA.Rows(i).Item("ZipCode").ToString

        Next

        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dtFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dtFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dtFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = dtFAA.Rows(i).Item("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            ' In this grid the country columns sit at indexes 10 and 11, not at 0 and 1 as in the
            ' other FA grids.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("AccountNo").ToString
            ' Column names such as PeakBanlance and IntitutionName must match the table exactly.
            ' Item throws on an unknown name, and the handler then abandons the PTI and ICDS loads
            ' that follow.
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dtFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dtFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = dtFAA.Rows(i).Item("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dtFAA.Rows(i).Item("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dtFAA.Rows(i).Item("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtFAA.Rows(i).Item("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dtFAA.Rows(i).Item("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dtFAA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dtFAA.Rows(i).Item("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = dtFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = dtFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = dtFAA.Rows(i).Item("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFAA = GetTable(strsql)
        For i = 0 To dtFAA.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            ' The FAG grid is the last of the FA grids. Its WhetherTaxable column is copied as
            ' stored text with no conversion.
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = dtFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dtFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dtFAA.Rows(i).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dtFAA.Rows(i).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dtFAA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dtFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dtFAA.Rows(i).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dtFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dtFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dtFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = dtFAA.Rows(i).Item("ZipCode").ToString
        Next

        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & _
                 " and AY='" & strAY & "'"
        dtfsi = New DataTable
        dtfsi = GetTable(strsql)
        For i = 0 To dtfsi.Rows.Count - 1
            ' Grows the grid whenever i reaches its last row, so one blank row always follows the
            ' data. Starting from 1 row, i = 0 makes it 2 and i = 1 makes it 3.
            If i >= (sprPTI_Sheet1.RowCount - 1) Then
                sprPTI_Sheet1.RowCount += 1
            End If
            sprPTI_Sheet1.Cells(i, 0).Text = dtfsi.Rows(i).Item("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = dtfsi.Rows(i).Item("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = dtfsi.Rows(i).Item("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = dtfsi.Rows(i).Item("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = dtfsi.Rows(i).Item("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = dtfsi.Rows(i).Item("TDSAmt").ToString
        Next
        ' Same direct handler call as for TR, so the PTI figures are recomputed from the loaded
        ' cells.
        sprPTI_Change(Nothing, Nothing)

        strsql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & _
               " and AY='" & strAY & "'"
        dtfsi = New DataTable
        dtfsi = GetTable(strsql)
        For i = 0 To dtfsi.Rows.Count - 1
            ' Uses the same spare-row growth as the PTI grid.
            If i >= (sprSchICDS_Sheet1.RowCount - 1) Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            sprSchICDS_Sheet1.Cells(i, 0).Text = dtfsi.Rows(i).Item("ICDSDesc").ToString
            sprSchICDS_Sheet1.Cells(i, 1).Text = dtfsi.Rows(i).Item("ICDSAmount").ToString
            ' Each amount is added to the text box's current value, read back from the cell just
            ' written. Example: amounts 100 and 250 with an initially blank box give 350.
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next

' Single exit point. The error handler resumes here, so grids filled before a failure keep their
' data.
ExitProc:
        Exit Sub
ERR1:
        ' Logs with a form and method tag, then reports the error before leaving.
        ClsError.LogError("frmITR616 - FillOtherSchedule")
        ClsError.ReportErrors()
        Resume ExitProc
    End Sub

    ''' <summary>
    ''' Reads the first InterestDetails row for the assessee and year. For each of three interest
    ''' fields it shows the user value or the system value, and for original returns it may set the
    ''' return code from the due and filed dates. With no row, nothing on the form changes.
    ''' </summary>
    Private Sub FillInterestDetails()
        On Error GoTo ErrHandler
        Dim oINTDetails As New DataTable
        Dim dtDueDate, dtFiledOn As String
        ' Only row 0 is used, even if several rows match.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        oINTDetails = GetTable(strsql)
        If oINTDetails.Rows.Count > 0 Then
            ' A tick value of 1 or more selects the user-entered figure. Anything lower, including
            ' blank (Val gives 0), selects the system figure.
            If Val(oINTDetails.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = oINTDetails.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = oINTDetails.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(oINTDetails.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = oINTDetails.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = oINTDetails.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(oINTDetails.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = oINTDetails.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = oINTDetails.Rows(0).Item("Int234CSystem").ToString
            End If

            ' The dates are kept as strings so that blank or unparseable values can be detected
            ' with IsDate before conversion.
            dtDueDate = oINTDetails.Rows(0).Item("DueDate").ToString
            dtFiledOn = oINTDetails.Rows(0).Item("ReturnFileOn").ToString
            ' Only original returns with both dates parseable change cboReturnCode; otherwise its
            ' current selection is left as it is.
            If cboReturnType.Text = "Original" Then
                If IsDate(dtDueDate) And IsDate(dtFiledOn) Then
                    ' Index 0 means filed on or before the due date, including the same day; index
                    ' 1 means filed later. Example: due date 31/07 and filed 05/08 selects index
                    ' 1. CDate parses using the current culture's date format.
                    If CDate(dtDueDate) >= CDate(dtFiledOn) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If
' Shared exit point, also reached when the handler resumes after an error.
ExitProc:
        Exit Sub
ErrHandler:
        ' Logs with this method's tag, reports the error and returns through ExitProc, keeping any
        ' text already set.
        ClsError.LogError("frmITR616 - FillInterestDetails")
        ClsError.ReportErrors()
        Resume ExitProc
    End Sub

End Class
