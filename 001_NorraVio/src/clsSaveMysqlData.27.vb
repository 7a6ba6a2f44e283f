' Saves tax payment challans and income-head flags from the open return form into MySQL, for the
' assessee passed in and the assessment year held in strAY. Each method first deletes that
' assessee's rows for the year and then rebuilds them from the form's controls, so a save replaces
' earlier data rather than merging with it. SaveAdv_SATaxDetails reads rows from a spreadsheet
' grid and splits them by InstallmentNo into two tables, which it writes back through
' UpdateDataSet. The three income-head methods turn form totals into 0/1 flags and insert a single
' row; they differ only in which form instances they read. All of them build SQL in the shared
' strsql string.
Imports NorraVio.TPITRMod1
Imports MySql.Data.MySqlClient
Imports NorraVio.DITRUtility
Imports FarPoint.Win.Spread

Partial Public Class clsSaveMysqlData
    
#Region "Tax Payments"
    ''' <summary>
    ''' ITRName picks which form's grid to read: "1", "2", "3" or "4". The row order of the grid is
    ''' kept as the order rows are added.
    ''' </summary>
    Private Sub SaveAdv_SATaxDetails(ITRName As String, lnAssNo As Long)
        ' Both tables are cleared for this assessee and year before anything is read, so a save
        ' with an empty grid leaves no payment rows at all.
        strsql = "Delete From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "' " & " and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)
        ' Run after the deletes, these selects return empty tables that carry the column schema
        ' for NewRow. The same query strings are passed to UpdateDataSet at the end, so each
        ' select text must match in both places.
        Dim strsqlTxpayment As String = "Select * From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "' " & " and AY='" & strAY & "'"
        Dim tblTax As DataTable = GetTable(strsqlTxpayment)
        Dim strsqlSelfTx As String = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Dim tblSelfTaxPayment As DataTable = GetTable(strsqlSelfTx)
        Dim newRowTxPayment As DataRow, newRowSelfTx As DataRow
        ' There is no Case Else. Any other ITRName leaves both tables empty, so the saved rows end
        ' up deleted and nothing replaces them.
        Select Case ITRName
            
            Case "1"
                ' The grid columns are read as 1 for BSR code, 2 for the date, 3 for the challan
                ' number and 4 for the amount. Rows whose date cell does not parse as a date are
                ' skipped without notice.
                For ii As Short = 0 To frmITR1.sprTxPayment_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR1.sprTxPayment_Sheet1.Cells(ii, 2).Text) Then
                        ' A positive installment number for the date sends the row to
                        ' AdvTaxDetails. A result of zero or less sends it to
                        ' TaxPaidbeforeSelfAssessment instead. InstallmentNo is called again below
                        ' to store the number itself.
                        If InstallmentNo(CDate(frmITR1.sprTxPayment_Sheet1.Cells(ii, 2).Text)) > 0 Then
                            newRowTxPayment = tblTax.NewRow
                            newRowTxPayment("AY") = strAY
                            newRowTxPayment("AssesseeNo") = lnAssNo
                            newRowTxPayment("InstallmentNo") = InstallmentNo(CDate(frmITR1.sprTxPayment_Sheet1.Cells(ii, 2).Text))
                            newRowTxPayment("BSRCode") = frmITR1.sprTxPayment_Sheet1.Cells(ii, 1).Text
                            ' The raw cell text is stored here, not the CDate value, so the date
                            ' column's own conversion decides how the text is read.
                            newRowTxPayment("ChallanDate") = frmITR1.sprTxPayment_Sheet1.Cells(ii, 2).Text
                            newRowTxPayment("ChallanNo") = frmITR1.sprTxPayment_Sheet1.Cells(ii, 3).Text
                            ' Val reads only leading numeric characters. "1500" gives 1500,
                            ' "12,500" gives 12 because the comma stops parsing, and blank or
                            ' non-numeric text gives 0.
                            newRowTxPayment("ChallanAmount") = Val(frmITR1.sprTxPayment_Sheet1.Cells(ii, 4).Text)
                            tblTax.Rows.Add(newRowTxPayment)
                        Else
                            ' This branch keeps the same cell columns as the advance-tax branch
                            ' but stores them under different column names: DateOfPayment,
                            ' ChallanSrNo and Amount.
                            newRowSelfTx = tblSelfTaxPayment.NewRow
                            newRowSelfTx("AY") = strAY
                            newRowSelfTx("AssesseeNo") = lnAssNo
                            newRowSelfTx("BSRCode") = frmITR1.sprTxPayment_Sheet1.Cells(ii, 1).Text
                            newRowSelfTx("DateOfPayment") = frmITR1.sprTxPayment_Sheet1.Cells(ii, 2).Text
                            newRowSelfTx("ChallanSrNo") = frmITR1.sprTxPayment_Sheet1.Cells(ii, 3).Text
                            newRowSelfTx("Amount") = Val(frmITR1.sprTxPayment_Sheet1.Cells(ii, 4).Text)
                            tblSelfTaxPayment.Rows.Add(newRowSelfTx)
                        End If
                    End If
                Next

            ' Return "4" reads its grid from sprTaxPayment_Sheet1 on frmITR4. The column layout is
            ' the same as in case "1".
            Case "4"
                For ii As Short = 0 To frmITR4.sprTaxPayment_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR4.sprTaxPayment_Sheet1.Cells(ii, 2).Text) Then
                        If InstallmentNo(CDate(frmITR4.sprTaxPayment_Sheet1.Cells(ii, 2).Text)) > 0 Then
                            newRowTxPayment = tblTax.NewRow
                            newRowTxPayment("AY") = strAY
                            newRowTxPayment("AssesseeNo") = lnAssNo
                            newRowTxPayment("InstallmentNo") = InstallmentNo(CDate(frmITR4.sprTaxPayment_Sheet1.Cells(ii, 2).Text))
                            newRowTxPayment("BSRCode") = frmITR4.sprTaxPayment_Sheet1.Cells(ii, 1).Text
                            newRowTxPayment("ChallanDate") = frmITR4.sprTaxPayment_Sheet1.Cells(ii, 2).Text
                            newRowTxPayment("ChallanNo") = frmITR4.sprTaxPayment_Sheet1.Cells(ii, 3).Text
                            newRowTxPayment("ChallanAmount") = Val(frmITR4.sprTaxPayment_Sheet1.Cells(ii, 4).Text)
                            tblTax.Rows.Add(newRowTxPayment)
                        Else
                            newRowSelfTx = tblSelfTaxPayment.NewRow
                            newRowSelfTx("AY") = strAY
                            newRowSelfTx("AssesseeNo") = lnAssNo
                            newRowSelfTx("BSRCode") = frmITR4.sprTaxPayment_Sheet1.Cells(ii, 1).Text
                            newRowSelfTx("DateOfPayment") = frmITR4.sprTaxPayment_Sheet1.Cells(ii, 2).Text
                            newRowSelfTx("ChallanSrNo") = frmITR4.sprTaxPayment_Sheet1.Cells(ii, 3).Text
                            newRowSelfTx("Amount") = Val(frmITR4.sprTaxPayment_Sheet1.Cells(ii, 4).Text)
                            tblSelfTaxPayment.Rows.Add(newRowSelfTx)
                        End If
                    End If
                Next

            ' Return "2" reads from frmITR2_19's sprAdvanceTax_Sheet1, with the same column
            ' layout.
            Case "2"
                For ii As Short = 0 To frmITR2_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text) Then
                        If InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text)) > 0 Then
                            newRowTxPayment = tblTax.NewRow
                            newRowTxPayment("AY") = strAY
                            newRowTxPayment("AssesseeNo") = lnAssNo
                            newRowTxPayment("InstallmentNo") = InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text))
                            newRowTxPayment("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 1).Text
                            newRowTxPayment("ChallanDate") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text
                            newRowTxPayment("ChallanNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 3).Text
                            newRowTxPayment("ChallanAmount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 4).Text)
                            tblTax.Rows.Add(newRowTxPayment)
                        Else
                            newRowSelfTx = tblSelfTaxPayment.NewRow
                            newRowSelfTx("AY") = strAY
                            newRowSelfTx("AssesseeNo") = lnAssNo
                            newRowSelfTx("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 1).Text
                            newRowSelfTx("DateOfPayment") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text
                            newRowSelfTx("ChallanSrNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 3).Text
                            newRowSelfTx("Amount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(ii, 4).Text)
                            tblSelfTaxPayment.Rows.Add(newRowSelfTx)
                        End If
                    End If
                Next

            ' Return "3" reads from frmITR3_19's sprAdvanceTax_Sheet1, with the same column
            ' layout.
            Case "3"
                For ii As Short = 0 To frmITR3_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text) Then
                        If InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text)) > 0 Then
                            newRowTxPayment = tblTax.NewRow
                            newRowTxPayment("AY") = strAY
                            newRowTxPayment("AssesseeNo") = lnAssNo
                            newRowTxPayment("InstallmentNo") = InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text))
                            newRowTxPayment("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 1).Text
                            newRowTxPayment("ChallanDate") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text
                            newRowTxPayment("ChallanNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 3).Text
                            newRowTxPayment("ChallanAmount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 4).Text)
                            tblTax.Rows.Add(newRowTxPayment)
                        Else
                            newRowSelfTx = tblSelfTaxPayment.NewRow
                            newRowSelfTx("AY") = strAY
                            newRowSelfTx("AssesseeNo") = lnAssNo
                            newRowSelfTx("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 1).Text
                            newRowSelfTx("DateOfPayment") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 2).Text
                            newRowSelfTx("ChallanSrNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 3).Text
                            newRowSelfTx("Amount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(ii, 4).Text)
                            tblSelfTaxPayment.Rows.Add(newRowSelfTx)
                        End If
                    End If
                Next

        End Select
        ' The new rows reach the database only here. Both tables are written after all grid rows
        ' have been sorted into them.
        UpdateDataSet(strsqlTxpayment, tblTax)
        UpdateDataSet(strsqlSelfTx, tblSelfTaxPayment)
    End Sub
#End Region

#Region "Income Head"
    ''' <summary>
    ''' Records which income heads the return uses. Each flag is 1 when the matching total on the
    ''' form is nonzero and 0 otherwise.
    ''' </summary>
    Private Sub SaveIncomeHead(ITRName As String, lnAssNo As Long)
        ' These Short locals start at 0, so a head is flagged only when its branch sets it to 1.
        Dim lnSal As Short, lnHP As Short, lnCG As Short, lnBP As Short, lnOS As Short
        ' The old flag row is deleted first, so that the single insert below does not sit beside
        ' an earlier row for the same assessee and year.
        strsql = "Delete from IncomeHeads where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "'"
        RunSql(strsql)
        Select Case ITRName
            Case "1"
                ' The test is nonzero, not positive. Salary "45000" gives Sal 1, "0" or blank
                ' gives 0, and a negative figure such as "-2000" also gives 1.
                If Val(frmITR1.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR1.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR1.txtOtherIncome.Text) <> 0 Then lnOS = 1
            Case "4"
                If Val(frmITR4.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR4.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR4.txtOtherIncom.Text) <> 0 Then lnOS = 1
                ' For return "4", BP is set to 1 whatever the form shows.
                lnBP = 1
            Case "2"
                If Val(frmITR2.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR2.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR2.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                ' CG is flagged when either the short-term or the long-term capital gains total is
                ' nonzero. For example, STCG "0" with LTCG "8000" gives CG 1.
                If Val(frmITR2.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR2.txtTotalLTCG.Text) <> 0 Then lnCG = 1
            Case "3"
                If Val(frmITR3.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR3.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR3.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                If Val(frmITR3.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR3.txtTotalLTCG.Text) <> 0 Then lnCG = 1
            ' An unknown ITRName returns after the delete, so the assessee is left with no
            ' IncomeHeads row for the year.
            Case Else
                Exit Sub
        End Select
        ' The flags are put into the SQL as 0 or 1, in the column order Sal, HP, CG, BP, OS.
        strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS)" & " values(" &
             lnAssNo.ToString & ",'" & strAY & "'," & lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBP.ToString & "," & lnOS.ToString & ")"
        RunSql(strsql)
    End Sub

    ''' <summary>
    ''' Uses the same flag rules as SaveIncomeHead but reads the _19 form instances for all four
    ''' return types.
    ''' </summary>
    Private Sub SaveIncomeHead2019(ITRName As String, lnAssNo As Long)
        Dim lnSal As Short, lnHP As Short, lnCG As Short, lnBP As Short, lnOS As Short
        ' This delete runs before the ITRName check, as in SaveIncomeHead, so an unknown return
        ' type also clears the row.
        strsql = "Delete from IncomeHeads where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "'"
        RunSql(strsql)
        Select Case ITRName
            Case "1"
                If Val(frmITR1_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR1_19.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR1_19.txtOtherIncome.Text) <> 0 Then lnOS = 1
            Case "4"
                If Val(frmITR4_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR4_19.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR4_19.txtOtherIncom.Text) <> 0 Then lnOS = 1
                ' BP is again set to 1 for return "4" regardless of the form.
                lnBP = 1
            Case "2"
                If Val(frmITR2_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR2_19.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR2_19.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                ' CG is set when either capital gains total is nonzero.
                If Val(frmITR2_19.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR2_19.txtTotalLTCG.Text) <> 0 Then lnCG = 1
            Case "3"
                If Val(frmITR3_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR3_19.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR3_19.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                If Val(frmITR3_19.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR3_19.txtTotalLTCG.Text) <> 0 Then lnCG = 1
            ' An unknown ITRName returns after the delete, so no flag row remains.
            Case Else
                Exit Sub
        End Select
        ' Inserts the single row of flags, in the same column order as SaveIncomeHead.
        strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS)" & " values(" &
             lnAssNo.ToString & ",'" & strAY & "'," & lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBP.ToString & "," & lnOS.ToString & ")"
        RunSql(strsql)
    End Sub
    ''' <summary>
    ''' Returns "1" and "4" are read from the _20 form instances, while returns "2" and "3" still
    ''' read from frmITR2_19 and frmITR3_19.
    ''' </summary>
    Private Sub SaveIncomeHead2020(ITRName As String, lnAssNo As Long)
        Dim lnSal As Short, lnHP As Short, lnCG As Short, lnBP As Short, lnOS As Short
        ' Clears the existing row before the type check, like the other two variants.
        strsql = "Delete from IncomeHeads where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "'"
        RunSql(strsql)
        Select Case ITRName
            Case "1"
                If Val(frmITR1_20.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR1_20.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR1_20.txtOtherIncome.Text) <> 0 Then lnOS = 1
            Case "4"
                If Val(frmITR4_20.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR4_20.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR4_20.txtOtherIncom.Text) <> 0 Then lnOS = 1
                ' BP is forced to 1 for return "4" here too.
                lnBP = 1
            Case "2"
                If Val(frmITR2_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR2_19.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR2_19.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                ' CG is set when either the short-term or the long-term total is nonzero.
                If Val(frmITR2_19.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR2_19.txtTotalLTCG.Text) <> 0 Then lnCG = 1
            Case "3"
                If Val(frmITR3_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR3_19.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR3_19.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                If Val(frmITR3_19.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR3_19.txtTotalLTCG.Text) <> 0 Then lnCG = 1
            ' An unknown ITRName returns after the delete and leaves no row.
            Case Else
                Exit Sub
        End Select
        ' Writes the one flag row for this assessee and year.
        strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS)" & " values(" &
             lnAssNo.ToString & ",'" & strAY & "'," & lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBP.ToString & "," & lnOS.ToString & ")"
        RunSql(strsql)
    End Sub
#End Region

End Class
