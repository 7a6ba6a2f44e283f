' Saves an assessee's tax payments and income-head flags for the current assessment year (the
' shared strAY) by reading values straight from the open ITR forms. Each save first deletes the
' existing rows for that assessee and year, then writes fresh ones, so repeated saves replace data
' rather than append to it. Challan rows from a form's payment grid are split between
' AdvTaxDetails and TaxPaidbeforeSelfAssessment according to InstallmentNo for the payment date.
' The income-head routines collapse amounts into one 0/1 flag row per assessee and year, with one
' variant for each family of forms. All the statements are built in the shared strsql variable, so
' each one has to be run before the next is assigned.
Imports System.Data.OleDb
Imports NorraVio.TPITRMod1
Imports NorraVio.GlobalModule

Partial Public Class clsSaveData

    ''' <summary>
    ''' Rebuilds both challan tables for one assessee and year from the grid of the form that
    ''' ITRName selects. The deletes must run before the selects so that the DataTables receive only
    ''' the rows added here.
    ''' </summary>
    Private Sub SaveAdv_SATaxDetails(ITRName As String, lnAssNo As Long)

        ' AssesseeNo is quoted here but compared unquoted in the next delete, so the two
        ' statements rely on the database accepting each form.
        strsql = "Delete From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Call RunSql(strsql)

        strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Call RunSql(strsql)

        ' Because the deletes above have already run, this select and the one below are expected
        ' to return no rows. They still give DataTables with the right columns for NewRow.
        Dim stradvtaxpayment As String = "Select * From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY & "'"
        Dim dtadvtaxpayment As DataTable = GetTable(stradvtaxpayment)

        Dim drNewRow As DataRow

        Dim strSelfAssmntTaxPaidSql As String = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtSelfAssmntTaxPaid As DataTable = GetTable(strSelfAssmntTaxPaidSql)


        ' An ITRName outside "1" to "4" adds no rows. The two UpdateDataSet calls at the end still
        ' run, so both tables are left with no rows for this assessee and year.
        Select Case ITRName
            Case "1"
                ' NonEmptyRowCount is turned into the last row index. For example, 3 filled rows
                ' gives lnRow = 2 and a loop over rows 0, 1 and 2, while 0 rows gives -1, so the
                ' loop body never runs. CShort throws if the count exceeds the Int16 range.
                Dim lnRow As Int16 = CShort(frmITR1.sprTxPayment_Sheet1.NonEmptyRowCount - 1)
                For lnCntRow As Int16 = 0 To lnRow
                    ' Rows whose date cell (column 2) does not parse as a date are skipped
                    ' entirely, so a blank or malformed date silently drops that challan from both
                    ' tables.
                    If IsDate(frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 2).Text) Then
                        ' A positive InstallmentNo sends the row to the advance-tax table. Zero or
                        ' a negative value sends it to the self-assessment table. The grid's
                        ' column 1 is BSR code, column 3 is challan number and column 4 is amount,
                        ' and column 0 is never read.
                        If InstallmentNo(CDate(frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 2).Text)) > 0 Then
                            drNewRow = dtadvtaxpayment.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            ' InstallmentNo is evaluated a second time for the stored value, so it
                            ' must return the same result for the same date.
                            drNewRow.Item("InstallmentNo") = InstallmentNo(CDate(frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 2).Text))
                            drNewRow.Item("BSRCode") = frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 1).Text
                            ' The date is stored as the cell's text rather than as the converted
                            ' CDate value, so the database column receives whatever format the
                            ' grid displays.
                            drNewRow.Item("ChallanDate") = frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanNo") = frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 3).Text
                            ' Val stops parsing at the first character it cannot read. For
                            ' example, "1,500" yields 1, and a blank cell yields 0, which is still
                            ' saved as a row.
                            drNewRow.Item("ChallanAmount") = Val(frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 4).Text)
                            dtadvtaxpayment.Rows.Add(drNewRow)
                        Else
                            ' The self-assessment table uses different column names
                            ' (DateOfPayment, ChallanSrNo, Amount) for the same grid cells, and it
                            ' has no InstallmentNo column.
                            drNewRow = dtSelfAssmntTaxPaid.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("BSRCode") = frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("DateOfPayment") = frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanSrNo") = frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("Amount") = Val(frmITR1.sprTxPayment_Sheet1.Cells(lnCntRow, 4).Text)
                            dtSelfAssmntTaxPaid.Rows.Add(drNewRow)
                        End If
                    End If
                Next
            Case "4"
                ' Same routing as the ITR1 case, but it reads the grid sprTaxPayment on frmITR4.
                Dim lnRow As Int16 = CShort(frmITR4.sprTaxPayment_Sheet1.NonEmptyRowCount - 1)
                For lnCntRow As Int16 = 0 To lnRow
                    If IsDate(frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 2).Text) Then
                        If InstallmentNo(CDate(frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 2).Text)) > 0 Then
                            drNewRow = dtadvtaxpayment.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("InstallmentNo") = InstallmentNo(CDate(frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 2).Text))
                            drNewRow.Item("BSRCode") = frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("ChallanDate") = frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanNo") = frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("ChallanAmount") = Val(frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 4).Text)
                            dtadvtaxpayment.Rows.Add(drNewRow)
                        Else
                            drNewRow = dtSelfAssmntTaxPaid.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("BSRCode") = frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("DateOfPayment") = frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanSrNo") = frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("Amount") = Val(frmITR4.sprTaxPayment_Sheet1.Cells(lnCntRow, 4).Text)
                            dtSelfAssmntTaxPaid.Rows.Add(drNewRow)
                        End If
                    End If
                Next


            Case "2"
                ' ITR2 reads the advance-tax grid from frmITR2_19, and ITR3 below reads
                ' frmITR3_19. Here the source form depends only on ITRName, whereas the
                ' income-head routines pick a form by year variant.
                Dim lnRow As Int16 = CShort(frmITR2_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                For lnCntRow As Int16 = 0 To lnRow
                    If IsDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text) Then
                        If InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text)) > 0 Then
                            drNewRow = dtadvtaxpayment.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("InstallmentNo") = InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text))
                            drNewRow.Item("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("ChallanDate") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("ChallanAmount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 4).Text)
                            dtadvtaxpayment.Rows.Add(drNewRow)
                        Else

                            drNewRow = dtSelfAssmntTaxPaid.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("DateOfPayment") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanSrNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("Amount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 4).Text)
                            dtSelfAssmntTaxPaid.Rows.Add(drNewRow)
                        End If
                    End If
                Next

            Case "3"
                Dim lnRow As Int16 = CShort(frmITR3_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                For lnCntRow As Int16 = 0 To lnRow
                    If IsDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text) Then
                        If InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text)) > 0 Then
                            drNewRow = dtadvtaxpayment.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("InstallmentNo") = InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text))
                            drNewRow.Item("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("ChallanDate") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("ChallanAmount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 4).Text)
                            dtadvtaxpayment.Rows.Add(drNewRow)
                        Else

                            drNewRow = dtSelfAssmntTaxPaid.NewRow
                            drNewRow.Item("AY") = strAY
                            drNewRow.Item("AssesseeNo") = lnAssNo
                            drNewRow.Item("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 1).Text
                            drNewRow.Item("DateOfPayment") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 2).Text
                            drNewRow.Item("ChallanSrNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 3).Text
                            drNewRow.Item("Amount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(lnCntRow, 4).Text)
                            dtSelfAssmntTaxPaid.Rows.Add(drNewRow)

                        End If
                    End If
                Next

        End Select
        ' Both tables are written back through UpdateDataSet using the same select text that
        ' loaded them. The new rows are persisted only here, after every grid row has been
        ' processed.
        Call UpdateDataSet(stradvtaxpayment, dtadvtaxpayment)
        Call UpdateDataSet(strSelfAssmntTaxPaidSql, dtSelfAssmntTaxPaid)
    End Sub

    ''' <summary>
    ''' Writes one IncomeHeads row of 0/1 flags (Sal, HP, CG, BP, OS) for the assessee and year,
    ''' based on whether the corresponding income boxes on frmITR1 to frmITR4 hold non-zero values.
    ''' </summary>
    Private Sub SaveIncomeHead(ITRName As String, lnAssNo As Long)

        ' Int16 locals start at 0, so any head that is not tested or not triggered is stored as 0.
        Dim lnSal As Int16, lnHP As Int16, lnCG As Int16, lnBI As Int16, lnOS As Int16

        ' The delete runs before the Select Case, so an unrecognised ITRName leaves the assessee
        ' and year with no IncomeHeads row at all.
        strsql = "Delete from IncomeHeads where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "'"
        Call RunSql(strsql)

        Select Case ITRName
            Case "1"
                ' Val(...) <> 0 also sets the flag for negative amounts. For example, a
                ' house-property loss of -20000 gives lnHP = 1.
                If Val(frmITR1.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR1.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR1.txtOtherIncome.Text) <> 0 Then lnOS = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                         lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "4"
                If Val(frmITR4.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR4.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR4.txtOtherIncom.Text) <> 0 Then lnOS = 1
                ' ITR4 always records business income (BP = 1), whatever is entered on the form,
                ' and it never sets CG.
                lnBI = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                         lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "2"
                If Val(frmITR2.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR2.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR2.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                ' The CG flag is set if either the short-term total or the long-term total is
                ' non-zero. For example, 0 and 5000 still give lnCG = 1.
                If Val(frmITR2.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR2.txtTotalLTCG.Text) <> 0 Then lnCG = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                               lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "3"
                If Val(frmITR3.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR3.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR3.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                ' ITR3 here sets Sal, HP, OS and CG, but leaves BP at 0 because lnBI is never
                ' assigned in this case.
                If Val(frmITR3.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR3.txtTotalLTCG.Text) <> 0 Then lnCG = 1

                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                                           lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)
        End Select


    End Sub

    ''' <summary>
    ''' Same delete-then-insert logic as SaveIncomeHead, but it reads the frmITRn_19 forms. The flag
    ''' rules match that routine case by case, including BP = 1 only for ITR4.
    ''' </summary>
    Private Sub SaveIncomeHead2019(ITRName As String, lnAssNo As Long)

        Dim lnSal As Int16, lnHP As Int16, lnCG As Int16, lnBI As Int16, lnOS As Int16

        strsql = "Delete from IncomeHeads where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "'"
        Call RunSql(strsql)

        Select Case ITRName
            Case "1"
                If Val(frmITR1_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR1_19.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR1_19.txtOtherIncome.Text) <> 0 Then lnOS = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                         lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "4"
                If Val(frmITR4_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR4_19.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR4_19.txtOtherIncom.Text) <> 0 Then lnOS = 1
                ' As in the other variants, the ITR4 business flag is fixed at 1 rather than
                ' derived from an amount on the form.
                lnBI = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                         lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "2"
                If Val(frmITR2_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR2_19.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR2_19.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                If Val(frmITR2_19.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR2_19.txtTotalLTCG.Text) <> 0 Then lnCG = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                               lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "3"
                If Val(frmITR3_19.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR3_19.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR3_19.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                ' Capital gains are flagged from either total. BP stays 0 for ITR3 in this
                ' variant.
                If Val(frmITR3_19.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR3_19.txtTotalLTCG.Text) <> 0 Then lnCG = 1

                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                                           lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)
        End Select


    End Sub

    ''' <summary>
    ''' Variant that reads the frmITRn_20 forms. It follows the same pattern as the other two
    ''' routines, except that ITR3 also sets the business flag.
    ''' </summary>
    Private Sub SaveIncomeHead2020(ITRName As String, lnAssNo As Long)

        Dim lnSal As Int16, lnHP As Int16, lnCG As Int16, lnBI As Int16, lnOS As Int16

        strsql = "Delete from IncomeHeads where AssesseeNo='" & lnAssNo.ToString & "' and AY='" & strAY & "'"
        Call RunSql(strsql)

        Select Case ITRName
            Case "1"
                If Val(frmITR1_20.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR1_20.txtHouseIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR1_20.txtOtherIncome.Text) <> 0 Then lnOS = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                         lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "4"
                If Val(frmITR4_20.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR4_20.txtHouseIncome.Text) <> 0 Then lnHP = 1
                ' The ITR4 forms in every variant use the box named txtOtherIncom for other-source
                ' income.
                If Val(frmITR4_20.txtOtherIncom.Text) <> 0 Then lnOS = 1
                lnBI = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                         lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "2"
                If Val(frmITR2_20.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR2_20.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR2_20.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                If Val(frmITR2_20.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR2_20.txtTotalLTCG.Text) <> 0 Then lnCG = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                               lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)

            Case "3"
                If Val(frmITR3_20.txtSalIncome.Text) <> 0 Then lnSal = 1
                If Val(frmITR3_20.txtHousePropIncome.Text) <> 0 Then lnHP = 1
                If Val(frmITR3_20.txtIncomeFrmOthSrc.Text) <> 0 Then lnOS = 1
                If Val(frmITR3_20.txtTotalCGSTCG.Text) <> 0 Or Val(frmITR3_20.txtTotalLTCG.Text) <> 0 Then lnCG = 1
                ' Unlike the ITR3 cases in the other two routines, this one forces BP = 1
                ' alongside the computed Sal, HP, OS and CG flags.
                lnBI = 1
                strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" & lnAssNo.ToString & ",'" & strAY & "'," & _
                                           lnSal.ToString & "," & lnHP.ToString & "," & lnCG.ToString & "," & lnBI.ToString & "," & lnOS.ToString & ")"
                Call RunSql(strsql)
        End Select


    End Sub

End Class
