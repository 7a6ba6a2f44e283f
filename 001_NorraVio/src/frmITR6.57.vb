' Loads one assessee's schedule data for one assessment year from the database into the form's
' spreadsheet grids, keyed by the form-level values intAssesseeNo and strAY, which must be set
' before the call. It first builds the special-rate income grid: it takes amounts from
' TaxLTCGDetails and TaxDetailsOther, computes each tax as income times a fixed rate, and sums the
' income and tax columns into two text boxes. It then copies rows from the foreign-income,
' tax-relief, foreign-asset (FAA to FAG) and pass-through-income tables into their grids column by
' column, adding grid rows as needed. The change handlers of the tax-relief and pass-through grids
' are called right after those grids are filled.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as one pass with no parameters and no return value; every result lands in grid cells
    ''' and text boxes, and each query's result decides how many rows appear.
    ''' </summary>
    Private Sub FillOtherSchedule()
        ' Takes the LTCG of the first TaxLTCGDetails row, and LTCGother below takes the second;
        ' neither is otherwise initialised, so each stays 0 when its row is missing or not
        ' positive.
        Dim LTCGeq112A As Double
        Dim LTCGother As Double
        Dim dtPTI As DataTable
        ' strsql, dt1 and intM are not declared in this method, so they keep whatever this method
        ' last put in them after it returns.
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Sets the special-rate grid to ten rows before any cell is written; the rows below are
        ' then filled from row 0 with no gaps.
        Me.sprIncChargebleIT3_Sheet1.RowCount = 10
        ' With no LTCG rows, both LTCG amounts stay 0 and neither of the first two grid rows is
        ' written.
        If dt1.Rows.Count > 0 Then
            ' Counts query rows by position, starting at 1; the position alone decides which
            ' variable a row's LTCG goes to.
            Dim i As Short = 1
            For intM = 0 To dt1.Rows.Count - 1
                ' Val reads the leading number in the text and gives 0 for empty or non-numeric
                ' text, so such a row is skipped but still uses up its position.
                If Val(dt1.Rows(intM)("LTCG").ToString()) > 0 Then
                    ' Rows after the second are read but never stored, because only positions 1
                    ' and 2 are matched.
                    If i = 1 Then
                        LTCGeq112A = Val(dt1.Rows(intM)("LTCG").ToString())
                    ElseIf i = 2 Then
                        LTCGother = Val(dt1.Rows(intM)("LTCG").ToString())
                    End If
                End If
                ' The counter moves on for every row, including those with zero LTCG. Example: if
                ' row 1 has LTCG 0 and row 2 has 50000, LTCGeq112A stays 0 and LTCGother becomes
                ' 50000.
                i = i + 1
            Next
        End If
        ' Index of the next free grid row; it is shared by every block below, so each row that
        ' gets written pushes later rows down by one.
        Dim intRowCount As Short = 0
        ' A row is written only for a positive amount. Example: LTCGeq112A = 0 and LTCGother =
        ' 50000 put the "others" row at index 0, with rate 0.2 and tax 10000.
        If LTCGeq112A > 0 Then
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            ' Column 1 holds the rate as a fraction, column 2 the income and column 3 the tax; the
            ' totals loop further down sums columns 2 and 3.
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.1
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = LTCGeq112A
            ' This tax and the one for LTCGother are written without Math.Round, while every
            ' TaxDetailsOther row below is rounded.
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = LTCGeq112A * 0.1
            intRowCount = intRowCount + 1
        End If
        If LTCGother > 0 Then
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "112 (LTCG on others)"
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.2
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = LTCGother
            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = LTCGother * 0.2
            intRowCount = intRowCount + 1
        End If

        ' Second source, TaxDetailsOther: each row's Description picks the section label and rate,
        ' and its Income gives the taxable amount.
        strsql = "select Description,Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' Matches on the exact Description text; a row whose description matches no case
                ' adds nothing to the grid.
                Select Case dt1.Rows(intM)("Description").ToString()
                    Case "STCG Taxable@15%"
                        ' Whether a row appears depends on the stored Tax column, but the grid's
                        ' tax is recomputed from Income times the rate, so the stored Tax value
                        ' itself is never shown.
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "111A (STCG on shares where STT paid)"
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.15
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            ' Math.Round on a Double rounds to a whole number, and an exact .5
                            ' goes to the even neighbour. Example: Income 33333 at 0.15 gives
                            ' 4999.95, which shows as 5000.
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.15)
                            intRowCount = intRowCount + 1
                        End If
                    ' Every case below follows the same pattern: check Tax > 0, write the label,
                    ' rate, income and rounded tax, then move to the next row.
                    Case "Winning Receipts"
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.3
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.3)
                            intRowCount = intRowCount + 1
                        End If
                    Case "Dividend u/s 115BBDA"
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "115BBDA -Dividend income from domestic company"
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.1
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.1)
                            intRowCount = intRowCount + 1
                        End If
                    Case "Deemed Income u/s 115BBE"
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
                            ' The highest rate in this grid. Example: Income 10000 gives a tax of
                            ' 6000.
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.6
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.6)
                            intRowCount = intRowCount + 1
                        End If
                    Case "Income u/s 115BBF"
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "115BBF -Tax on income from patent"
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.1
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.1)
                            intRowCount = intRowCount + 1
                        End If
                    Case "Carbon Credits u/s 115BBG"
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.1
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.1)
                            intRowCount = intRowCount + 1
                        End If
                    Case "Investment Income u/s 115E(a)"
                        If Val(dt1.Rows(intM)("Tax").ToString()) > 0 Then
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 0).Text = "115E(a) - Investment income"
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 1).Text = 0.2
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Text = Val(dt1.Rows(intM)("Income").ToString())
                            Me.sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString()) * 0.2)
                            intRowCount = intRowCount + 1
                        End If
                End Select
            Next
        End If
        ' Clears both totals first, because the loop adds onto the current box text and Val("") is
        ' 0.
        Me.txtSchdSITotal.Text = ""
        Me.txtSITAXTotal.Text = ""
        Dim intRow As Short
        ' NonEmptyRowCount limits the loop to rows up to the last one with content, so the unused
        ' rows of the ten are not visited.
        For intRow = 0 To Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Each pass reparses the running total from the text box and adds the cell's value.
            ' Example: rows of 50000/10000 and 100000/15000 give totals of 150000 and 25000.
            Me.txtSchdSITotal.Text = Val(Me.txtSchdSITotal.Text) + Val(Me.sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value)
            Me.txtSITAXTotal.Text = Val(Me.txtSITAXTotal.Text) + Val(Me.sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value)
        Next
        Dim dt As DataTable
        ' Foreign source income rows are copied as text, one grid row per record, in the order the
        ' query returns them.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            ' Adds one row per pass while the grid has fewer rows than there are records. Example:
            ' starting from 1 row with 3 records, passes 0 and 1 add rows, giving 3. Rows beyond
            ' the record count stay in place.
            If (Me.sprITR2SchdFSI_Sheet1.Rows.Count < dt.Rows.Count) Then
                Me.sprITR2SchdFSI_Sheet1.RowCount = Me.sprITR2SchdFSI_Sheet1.RowCount + 1
            End If
            ' Each DataRow lookup uses a column name; a name the table lacks throws
            ' ArgumentException and stops the rest of the load.
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("TIN").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("IncomeHead").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("IncomeOutsideIndia").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("TaxPaid").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("TaxPayable").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("TaxRelief").ToString()
            Me.sprITR2SchdFSI_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("RelevantArticle").ToString()
        Next

        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            ' Adds a row only when row intRow does not yet exist. Example: with 2 rows and 3
            ' records, just the third pass adds one.
            If (Me.sprITR2SchdTR_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchdTR_Sheet1.RowCount = Me.sprITR2SchdTR_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchdTR_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchdTR_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchdTR_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("TIN").ToString()
            Me.sprITR2SchdTR_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("TotalTaxPaid").ToString()
            ' The relief cell holds the sum of the two relief columns; Val turns an empty value
            ' into 0. Example: 1200 and 300 give 1500.
            Me.sprITR2SchdTR_Sheet1.Cells(intRow, 4).Text = Val(dt.Rows(intRow)("TaxReliefClaimed90").ToString()) + Val(dt.Rows(intRow)("TaxReliefClaimed91").ToString())
            Me.sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("TaxRelevantArticle").ToString()
        Next
        ' Calls the grid's change handler directly once all rows are in, so anything it derives
        ' from the grid sees the loaded data. Because it passes Nothing for both arguments, the
        ' handler must not use them.
        Call sprITR2SchdTR_Change(Nothing, Nothing)

        dt = New DataTable
        ' The FAA to FAG blocks all grow their grids the same way as the tax-relief block,
        ' checking whether row intRow exists before writing.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprSchITR2FAA_Sheet1.Rows.Count <= intRow) Then
                Me.sprSchITR2FAA_Sheet1.RowCount = Me.sprSchITR2FAA_Sheet1.RowCount + 1
            End If
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("NameOfBank").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("AddressOfBank").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("NameInAccount").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("OwnerStatus").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("AccountNo").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("AccountDate").ToString()
            ' From column 8 onward, strings go into the cell Value instead of Text. The same
            ' happens in the FAB block.
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 8).Value = dt.Rows(intRow)("PeakBalance").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 9).Value = dt.Rows(intRow)("InterestAccrued").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 10).Value = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 11).Value = dt.Rows(intRow)("Schedule").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 12).Value = dt.Rows(intRow)("ItemNumber").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 13).Value = dt.Rows(intRow)("ZipCode").ToString()
            Me.sprSchITR2FAA_Sheet1.Cells(intRow, 14).Value = dt.Rows(intRow)("SwiftCode").ToString()
        Next
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprITR2SchFAB_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchFAB_Sheet1.RowCount = Me.sprITR2SchFAB_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("NatureOfEntity").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("NameOfEntity").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("AddressOfEntity").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("NatureInterest").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("DateSince").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 7).Value = dt.Rows(intRow)("TotalInvestment").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 8).Value = dt.Rows(intRow)("IncomeAccrued").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 9).Value = dt.Rows(intRow)("NatureOfIncome").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 10).Value = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 11).Value = dt.Rows(intRow)("Schedule").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 12).Value = dt.Rows(intRow)("ItemNumber").ToString()
            Me.sprITR2SchFAB_Sheet1.Cells(intRow, 13).Value = dt.Rows(intRow)("ZipCode").ToString()
        Next
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprITR2SchFAC_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchFAC_Sheet1.RowCount = Me.sprITR2SchFAC_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("ProAddress").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("Ownership").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("DateAquisition").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("TotalInvestment").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("IncomeDerivedFrom").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("NatureOfIncome").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 9).Text = dt.Rows(intRow)("Schedule").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 10).Text = dt.Rows(intRow)("ItemNumber").ToString()
            Me.sprITR2SchFAC_Sheet1.Cells(intRow, 11).Text = dt.Rows(intRow)("ZipCode").ToString()
        Next
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprITR2SchFAD_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchFAD_Sheet1.RowCount = Me.sprITR2SchFAD_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("NatureOfAsset").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("Ownership").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("DateAquisition").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("TotalInvestment").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("IncomeDerivedFrom").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("NatureOfIncome").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 9).Text = dt.Rows(intRow)("Schedule").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 10).Text = dt.Rows(intRow)("ItemNumber").ToString()
            Me.sprITR2SchFAD_Sheet1.Cells(intRow, 11).Text = dt.Rows(intRow)("ZipCode").ToString()
        Next
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprITR2SchFAE_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchFAE_Sheet1.RowCount = Me.sprITR2SchFAE_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("IntitutionName").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("IntitutionAdd").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("AccountHolderName").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("AccountNo").ToString()
            ' The column name is spelled as the query's result gives it; changing the spelling
            ' here alone makes the lookup throw.
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("PeakBanlance").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("IncomeAccrued").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("IncomeAccruedAmt").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("Schedule").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 9).Text = dt.Rows(intRow)("ItemNumber").ToString()
            ' In this grid the country columns come last, whereas the other foreign-asset grids
            ' start with them, so column indices do not match across these sheets.
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 10).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 11).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchFAE_Sheet1.Cells(intRow, 12).Text = dt.Rows(intRow)("ZipCode").ToString()
        Next

        ' The trust grid is the widest, with columns 0 to 16 filled from one record each.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprITR2SchFAF_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchFAF_Sheet1.RowCount = Me.sprITR2SchFAF_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("TrustName").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("TrustAddress").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("TrusteeName").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("TrusteeAddress").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("SettlorName").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("SettlorAddress").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("BeneficiaryName").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 9).Text = dt.Rows(intRow)("BeneficiaryAdd").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 10).Text = dt.Rows(intRow)("DateSince").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 11).Text = dt.Rows(intRow)("IncomeDerived").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 12).Text = dt.Rows(intRow)("IncomeDerivedAmt").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 13).Text = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 14).Text = dt.Rows(intRow)("Schedule").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 15).Text = dt.Rows(intRow)("ItemNumber").ToString()
            Me.sprITR2SchFAF_Sheet1.Cells(intRow, 16).Text = dt.Rows(intRow)("ZipCode").ToString()
        Next
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If (Me.sprITR2SchFAG_Sheet1.Rows.Count <= intRow) Then
                Me.sprITR2SchFAG_Sheet1.RowCount = Me.sprITR2SchFAG_Sheet1.RowCount + 1
            End If
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("CountryName").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("CountryCode").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("PersonName").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("PersonAddress").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("IncomeDerived").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("NatureOfIncome").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("WhetherTaxable").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("InterestAmount").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("Schedule").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 9).Text = dt.Rows(intRow)("ItemNumber").ToString()
            Me.sprITR2SchFAG_Sheet1.Cells(intRow, 10).Text = dt.Rows(intRow)("ZipCode").ToString()
        Next

        ' Pass-through income is read into its own table, dtPTI, instead of reusing dt.
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtPTI = New DataTable
        dtPTI = Connect.GetTable(strsql)
        For intRow = 0 To dtPTI.Rows.Count - 1
            ' Compares against RowCount - 1, so a row is added as soon as the last existing row is
            ' reached. Example: starting from 1 row with 2 records, both passes add a row, leaving
            ' 3 rows with the last one empty.
            If (Me.sprPTI_Sheet1.RowCount - 1 <= intRow) Then
                Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
            End If
            Me.sprPTI_Sheet1.Cells(intRow, 0).Text = dtPTI.Rows(intRow)("BusinessName").ToString()
            Me.sprPTI_Sheet1.Cells(intRow, 1).Text = dtPTI.Rows(intRow)("BusinessPAN").ToString()
            Me.sprPTI_Sheet1.Cells(intRow, 2).Text = dtPTI.Rows(intRow)("IncomeHead").ToString()
            Me.sprPTI_Sheet1.Cells(intRow, 3).Text = dtPTI.Rows(intRow)("SecCode").ToString()
            Me.sprPTI_Sheet1.Cells(intRow, 4).Text = dtPTI.Rows(intRow)("IncomeAmt").ToString()
            Me.sprPTI_Sheet1.Cells(intRow, 5).Text = dtPTI.Rows(intRow)("TDSAmt").ToString()
        Next
        ' As with the tax-relief grid, the handler runs once after the fill, with Nothing for both
        ' arguments.
        Call sprPTI_Change(Nothing, Nothing)
    End Sub
End Class
