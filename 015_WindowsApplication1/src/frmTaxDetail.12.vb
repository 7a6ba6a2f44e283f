' Persists the tax computation shown on the tax-detail form for the current assessee and
' assessment year, identified by intAssesseeNo and strAY. The steps are: copy the form's figures
' into row 0 of dtTaxDetails, UPDATE the TaxDetails row, delete every child-table row for the same
' assessee and year, then rebuild those child tables from the spreadsheet grids. SQL Server or
' MySQL is picked by blnIsMySql, and that choice decides both the command classes and the shared
' connection used. Each child table follows the same order: delete, read back with GetTable, add
' new DataRows, then write through UpdateDataSet.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class frmTaxDetail
    ''' <summary>
    ''' Called to commit the whole form. Numeric text boxes and cells go through Val, so empty or
    ''' non-numeric text is stored as 0 and text with a numeric prefix such as "12abc" is stored as
    ''' 12. Any exception jumps to the Catch block. Statements that already ran before the failure
    ''' are not undone by this method, so the data can end up partly rewritten.
    ''' </summary>
    Sub SaveData()
        Try
            ' Runs before any value is read. Whatever it sets in the text boxes or in the
            ' agriculture and tax fields is therefore what the lines below copy and store.
            Call STAgricultureIncome()
            ' These lines mirror every value sent in the UPDATE below into the in-memory row 0.
            ' This keeps dtTaxDetails matching the database without a reload. Any column added to
            ' the UPDATE needs the same assignment here, and also in both parameter lists.
            dtTaxDetails.Rows(0).Item("IncomeAfterSetOff") = Val(txtIncome.Text)
            dtTaxDetails.Rows(0).Item("LTCGAfterSetOff") = Val(txtLTCG.Text)
            dtTaxDetails.Rows(0).Item("AgriIncome") = Val(txtAgriIncome.Text)
            dtTaxDetails.Rows(0).Item("AgriReceipts") = Val(txtAgriReceipts.Text)
            dtTaxDetails.Rows(0).Item("AgriExpenses") = Val(txtAgriExpenses.Text)
            dtTaxDetails.Rows(0).Item("UnabAgriLoss") = Val(txtUnabAgriLoss.Text)
            dtTaxDetails.Rows(0).Item("TaxOnTotalIncome") = Val(txtTaxOnTotalIncome.Text)
            dtTaxDetails.Rows(0).Item("LTCGTax") = Val(txtLTCGTax.Text)
            dtTaxDetails.Rows(0).Item("Rebate88E") = Val(txtRebate88.Text)
            dtTaxDetails.Rows(0).Item("TaxAfterRebate") = Val(txtTaxAftRebate.Text)
            dtTaxDetails.Rows(0).Item("Surcharge") = Val(txtSC.Text)
            dtTaxDetails.Rows(0).Item("TaxPlusSurcharge") = Val(txtTaxPlusSC.Text)
            dtTaxDetails.Rows(0).Item("EduCess") = Val(txtCess.Text)
            dtTaxDetails.Rows(0).Item("TaxPlusCess") = Val(txtTaxPlusCess.Text)
            dtTaxDetails.Rows(0).Item("Relief") = Val(txtRelief.Text)
            dtTaxDetails.Rows(0).Item("TaxAftRelief") = Val(txtTaxAftReliefAndCredit.Text)
            dtTaxDetails.Rows(0).Item("TDSTCS") = Val(txtTDS.Text)
            dtTaxDetails.Rows(0).Item("TaxAfterTDS") = Val(txtTaxAftTDS.Text)
            dtTaxDetails.Rows(0).Item("AdvTaxPaid") = Val(txtAdvTax.Text)
            dtTaxDetails.Rows(0).Item("NetTaxPayable") = Val(txtNetTax.Text)
            dtTaxDetails.Rows(0).Item("InterestPayable") = Val(txtIntOnTax.Text)
            dtTaxDetails.Rows(0).Item("DeductibleAmtTotal") = Val(txtAllowableDeduction.Text)
            dtTaxDetails.Rows(0).Item("TotLossSetOff") = Val(txtTotalLossSetOff.Text)
            dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA") = Val(txtTaxPaidBeforeSA.Text)
            ' The Rebate86 column is filled from dblRegSurcharge, not from a text box. The same
            ' field feeds the @Rebate86 parameter in both database branches.
            dtTaxDetails.Rows(0).Item("Rebate86") = dblRegSurcharge
            dtTaxDetails.Rows(0).Item("SAPayable") = Val(txtSAPayable.Text)
            dtTaxDetails.Rows(0).Item("SAPaid") = Val(txtSAPaid.Text)
            dtTaxDetails.Rows(0).Item("TaxOrRefund") = Val(txtTaxOrRefund.Text)
            ' These three columns come from form-level fields rather than from controls. They hold
            ' whatever the earlier computation left in them.
            dtTaxDetails.Rows(0).Item("ReturnedIncome") = dblReturnedIncome
            dtTaxDetails.Rows(0).Item("AgricultureTax") = dblAgriTax
            dtTaxDetails.Rows(0).Item("RegularTax") = dblRerularTax
            dtTaxDetails.Rows(0).Item("TaxCredit") = Val(txtTaxCredit.Text)
            ' Only these two exact status strings keep the maximum-marginal-rate checkbox (stored
            ' as 1 or 0) and its income. Every other status forces both columns to 0, so a stale
            ' value from an earlier status is overwritten. The same test is repeated for each
            ' database branch further down and has to stay in step with this one.
            If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                dtTaxDetails.Rows(0).Item("AOPMAxMarginalRate") = If(chkAOPMaxMarginalRate.Checked = True, 1, 0)
                dtTaxDetails.Rows(0).Item("AOPMaxMarginalIncome") = Val(txtMaxMarginalIncome.Text)
            Else
                dtTaxDetails.Rows(0).Item("AOPMAxMarginalRate") = 0
                dtTaxDetails.Rows(0).Item("AOPMaxMarginalIncome") = 0
            End If
            'Save Tax Details
            StrSql = ("Update TaxDetails set IncomeAfterSetOff=@IncomeAfterSetOff,LTCGAfterSetOff=@LTCGAfterSetOff,AgriIncome=@AgriIncome,AgriReceipts=@AgriReceipts,AgriExpenses=@AgriExpenses,UnabAgriLoss=@UnabAgriLoss,TaxOnTotalIncome=@TaxOnTotalIncome,LTCGTax=@LTCGTax,Rebate88E=@Rebate88E,TaxAfterRebate=@TaxAfterRebate,Surcharge=@Surcharge,TaxPlusSurcharge=@TaxPlusSurcharge,EduCess=@EduCess,TaxPlusCess=@TaxPlusCess,Relief=@Relief,TaxAftRelief=@TaxAftRelief,TDSTCS=@TDSTCS,TaxAfterTDS=@TaxAfterTDS,AdvTaxPaid=@AdvTaxPaid,NetTaxPayable=@NetTaxPayable,InterestPayable=@InterestPayable,DeductibleAmtTotal=@DeductibleAmtTotal,TotLossSetOff=@TotLossSetOff,TaxPaidBeforeSA=@TaxPaidBeforeSA,Rebate86=@Rebate86,SAPayable=@SAPayable,SAPaid=@SAPaid,TaxOrRefund=@TaxOrRefund,ReturnedIncome=@ReturnedIncome,AgricultureTax=@AgricultureTax,RegularTax=@RegularTax,TaxCredit=@TaxCredit,AOPMAxMarginalRate=@AOPMAxMarginalRate,AOPMaxMarginalIncome=@AOPMaxMarginalIncome Where AssesseeNo=@AssesseeNo and AY=@AY")
            ' Opens the shared connection before either command is built. The UPDATE below relies
            ' on cnTPIT or cnTPITMysql already being open.
            Call OpenConnection()

            ' The SQL Server and MySQL branches bind the same named parameters in the same order.
            ' Only the command and connection types differ, so a change to one branch needs the
            ' same change in the other.
            If blnIsMySql = False Then
                Dim cmd2 As New SqlCommand(StrSql, cnTPIT)
                cmd2.Parameters.AddWithValue("@IncomeAfterSetOff", Val(txtIncome.Text))
                cmd2.Parameters.AddWithValue("@LTCGAfterSetOff", Val(txtLTCG.Text))
                cmd2.Parameters.AddWithValue("@AgriIncome", Val(txtAgriIncome.Text))
                cmd2.Parameters.AddWithValue("@AgriReceipts", Val(txtAgriReceipts.Text))
                cmd2.Parameters.AddWithValue("@AgriExpenses", Val(txtAgriExpenses.Text))
                cmd2.Parameters.AddWithValue("@UnabAgriLoss", Val(txtUnabAgriLoss.Text))
                cmd2.Parameters.AddWithValue("@TaxOnTotalIncome", Val(txtTaxOnTotalIncome.Text))
                cmd2.Parameters.AddWithValue("@LTCGTax", Val(txtLTCGTax.Text))
                cmd2.Parameters.AddWithValue("@Rebate88E", Val(txtRebate88.Text))
                cmd2.Parameters.AddWithValue("@TaxAfterRebate", Val(txtTaxAftRebate.Text))
                cmd2.Parameters.AddWithValue("@Surcharge", Val(txtSC.Text))
                cmd2.Parameters.AddWithValue("@TaxPlusSurcharge", Val(txtTaxPlusSC.Text))
                cmd2.Parameters.AddWithValue("@EduCess", Val(txtCess.Text))
                cmd2.Parameters.AddWithValue("@TaxPlusCess", Val(txtTaxPlusCess.Text))
                cmd2.Parameters.AddWithValue("@Relief", Val(txtRelief.Text))
                cmd2.Parameters.AddWithValue("@TaxAftRelief", Val(txtTaxAftReliefAndCredit.Text))
                cmd2.Parameters.AddWithValue("@TDSTCS", Val(txtTDS.Text))
                cmd2.Parameters.AddWithValue("@TaxAfterTDS", Val(txtTaxAftTDS.Text))
                cmd2.Parameters.AddWithValue("@AdvTaxPaid", Val(txtAdvTax.Text))
                cmd2.Parameters.AddWithValue("@NetTaxPayable", Val(txtNetTax.Text))
                cmd2.Parameters.AddWithValue("@InterestPayable", Val(txtIntOnTax.Text))
                cmd2.Parameters.AddWithValue("@DeductibleAmtTotal", Val(txtAllowableDeduction.Text))
                cmd2.Parameters.AddWithValue("@TotLossSetOff", Val(txtTotalLossSetOff.Text))
                cmd2.Parameters.AddWithValue("@TaxPaidBeforeSA", Val(txtTaxPaidBeforeSA.Text))
                cmd2.Parameters.AddWithValue("@Rebate86", dblRegSurcharge)
                cmd2.Parameters.AddWithValue("@SAPayable", Val(txtSAPayable.Text))
                cmd2.Parameters.AddWithValue("@SAPaid", Val(txtSAPaid.Text))
                cmd2.Parameters.AddWithValue("@TaxOrRefund", Val(txtTaxOrRefund.Text))
                cmd2.Parameters.AddWithValue("@ReturnedIncome", dblReturnedIncome)
                cmd2.Parameters.AddWithValue("@AgricultureTax", dblAgriTax)
                cmd2.Parameters.AddWithValue("@RegularTax", dblRerularTax)
                cmd2.Parameters.AddWithValue("@TaxCredit", Val(txtTaxCredit.Text))
                ' Same status rule as for dtTaxDetails above. The parameters have to be added in
                ' both cases, because the UPDATE text always references @AOPMAxMarginalRate and
                ' @AOPMaxMarginalIncome.
                If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    cmd2.Parameters.AddWithValue("@AOPMAxMarginalRate", If(chkAOPMaxMarginalRate.Checked = True, 1, 0))
                    cmd2.Parameters.AddWithValue("@AOPMaxMarginalIncome", Val(txtMaxMarginalIncome.Text))
                Else
                    cmd2.Parameters.AddWithValue("@AOPMAxMarginalRate", 0)
                    cmd2.Parameters.AddWithValue("@AOPMaxMarginalIncome", 0)
                End If
                ' The assessee number is bound as a string and the year as a string. The WHERE
                ' clause matches exactly one assessee and year pair. If no row matches,
                ' ExecuteNonQuery just affects nothing and no row is inserted.
                cmd2.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd2.Parameters.AddWithValue("@AY", strAY.ToString)
                cmd2.ExecuteNonQuery()
            Else
                Dim cmd2 As New MySqlCommand(StrSql, cnTPITMysql)
                cmd2.Parameters.AddWithValue("@IncomeAfterSetOff", Val(txtIncome.Text))
                cmd2.Parameters.AddWithValue("@LTCGAfterSetOff", Val(txtLTCG.Text))
                cmd2.Parameters.AddWithValue("@AgriIncome", Val(txtAgriIncome.Text))
                cmd2.Parameters.AddWithValue("@AgriReceipts", Val(txtAgriReceipts.Text))
                cmd2.Parameters.AddWithValue("@AgriExpenses", Val(txtAgriExpenses.Text))
                cmd2.Parameters.AddWithValue("@UnabAgriLoss", Val(txtUnabAgriLoss.Text))
                cmd2.Parameters.AddWithValue("@TaxOnTotalIncome", Val(txtTaxOnTotalIncome.Text))
                cmd2.Parameters.AddWithValue("@LTCGTax", Val(txtLTCGTax.Text))
                cmd2.Parameters.AddWithValue("@Rebate88E", Val(txtRebate88.Text))
                cmd2.Parameters.AddWithValue("@TaxAfterRebate", Val(txtTaxAftRebate.Text))
                cmd2.Parameters.AddWithValue("@Surcharge", Val(txtSC.Text))
                cmd2.Parameters.AddWithValue("@TaxPlusSurcharge", Val(txtTaxPlusSC.Text))
                cmd2.Parameters.AddWithValue("@EduCess", Val(txtCess.Text))
                cmd2.Parameters.AddWithValue("@TaxPlusCess", Val(txtTaxPlusCess.Text))
                cmd2.Parameters.AddWithValue("@Relief", Val(txtRelief.Text))
                cmd2.Parameters.AddWithValue("@TaxAftRelief", Val(txtTaxAftReliefAndCredit.Text))
                cmd2.Parameters.AddWithValue("@TDSTCS", Val(txtTDS.Text))
                cmd2.Parameters.AddWithValue("@TaxAfterTDS", Val(txtTaxAftTDS.Text))
                cmd2.Parameters.AddWithValue("@AdvTaxPaid", Val(txtAdvTax.Text))
                cmd2.Parameters.AddWithValue("@NetTaxPayable", Val(txtNetTax.Text))
                cmd2.Parameters.AddWithValue("@InterestPayable", Val(txtIntOnTax.Text))
                cmd2.Parameters.AddWithValue("@DeductibleAmtTotal", Val(txtAllowableDeduction.Text))
                cmd2.Parameters.AddWithValue("@TotLossSetOff", Val(txtTotalLossSetOff.Text))
                cmd2.Parameters.AddWithValue("@TaxPaidBeforeSA", Val(txtTaxPaidBeforeSA.Text))
                cmd2.Parameters.AddWithValue("@Rebate86", dblRegSurcharge)
                cmd2.Parameters.AddWithValue("@SAPayable", Val(txtSAPayable.Text))
                cmd2.Parameters.AddWithValue("@SAPaid", Val(txtSAPaid.Text))
                cmd2.Parameters.AddWithValue("@TaxOrRefund", Val(txtTaxOrRefund.Text))
                cmd2.Parameters.AddWithValue("@ReturnedIncome", dblReturnedIncome)
                cmd2.Parameters.AddWithValue("@AgricultureTax", dblAgriTax)
                cmd2.Parameters.AddWithValue("@RegularTax", dblRerularTax)
                cmd2.Parameters.AddWithValue("@TaxCredit", Val(txtTaxCredit.Text))
                If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    cmd2.Parameters.AddWithValue("@AOPMAxMarginalRate", If(chkAOPMaxMarginalRate.Checked = True, 1, 0))
                    cmd2.Parameters.AddWithValue("@AOPMaxMarginalIncome", Val(txtMaxMarginalIncome.Text))
                Else
                    cmd2.Parameters.AddWithValue("@AOPMAxMarginalRate", 0)
                    cmd2.Parameters.AddWithValue("@AOPMaxMarginalIncome", 0)
                End If
                cmd2.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd2.Parameters.AddWithValue("@AY", strAY.ToString)
                cmd2.ExecuteNonQuery()
            End If

            ' Clears every child table for this assessee and year so the grids below can be
            ' written back as fresh rows (delete-then-insert). On SQL Server the statements are
            ' joined with line breaks into one batch sent through a single RunSql call. The MySQL
            ' branch sends each DELETE on its own.
            If blnIsMySql = False Then
                StrSql = "delete from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" & vbCrLf
                StrSql = StrSql & "delete FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "Delete FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "Delete FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "Delete FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "Delete FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "delete from Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                StrSql = StrSql & "delete from Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
                ' TaxDetailsOther is matched with AssesseeNo quoted as text, while the other
                ' tables compare it unquoted.
                StrSql = StrSql & "delete from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                Call RunSql(StrSql)
            Else
                ' Same ten deletes as the SQL Server batch, run one at a time. A new child table
                ' needs a delete in both branches.
                StrSql = "delete from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(StrSql)
                StrSql = "delete FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "Delete FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "Delete FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "Delete FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "Delete FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "delete from Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "delete from Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                Call RunSql(StrSql)
                StrSql = "delete from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                Call RunSql(StrSql)
            End If
            'Save LTCG Details
            StrSql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            ' The matching rows were just deleted, so GetTable here returns the table's columns
            ' with no rows. New DataRows can then be built with the right schema and inserted by
            ' UpdateDataSet.
            Dim dt As DataTable = GetTable(StrSql)
            Dim dr As DataRow
            Dim cnt As Integer
            ' Grid row positions map to fixed descriptions. Rows 0, 1, 2, 4 and 5 get LTCG10,
            ' LTCG20, LTCG112A, LTCG112A125 and LTCG125. Row 3, and any row past 5, is still saved
            ' but gets no Desctiption value. Column 1 holds the gain and column 2 the tax.
            For cnt = 0 To sprLTCG_Sheet1.NonEmptyRowCount - 1
                dr = dt.NewRow
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("AY") = strAY
                If cnt = 0 Then
                    dr.Item("Desctiption") = "LTCG10"
                ElseIf cnt = 1 Then
                    dr.Item("Desctiption") = "LTCG20"
                ElseIf cnt = 2 Then
                    dr.Item("Desctiption") = "LTCG112A"
                ElseIf cnt = 4 Then
                    dr.Item("Desctiption") = "LTCG112A125"
                ElseIf cnt = 5 Then
                    dr.Item("Desctiption") = "LTCG125"
                End If

                dr.Item("LTCG") = Val(sprLTCG_Sheet1.Cells(cnt, 1).Value)
                dr.Item("Tax") = Val(sprLTCG_Sheet1.Cells(cnt, 2).Value)
                dt.Rows.Add(dr)
            Next
            ' Writes the new rows using the same SELECT text that produced the table. dt.Clear
            ' then empties the local copy before dt is replaced for the next section.
            Call UpdateDataSet(StrSql, dt)
            dt.Clear()

            '******* Interest Details
            dt = New DataTable
            StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            dt = GetTable(StrSql)
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo
            dr.Item("AY") = strAY
            dr.Item("Int234ASystem") = Val(txt234A.Text)
            dr.Item("Int234BSystem") = Val(txt234B.Text)
            dr.Item("Int234CSystem") = Val(txt234C.Text)
            dr.Item("Int234FSystem") = Val(txt234F.Text)
            dr.Item("Int234ISystem") = (Val(txt234I.Text))
            dr.Item("Int234AUser") = Val(txt234AUser.Text)
            dr.Item("Int234BUser") = Val(txt234BUser.Text)
            dr.Item("Int234CUser") = Val(txt234CUser.Text)
            dr.Item("Int234FUser") = Val(txt234FUser.Text)
            dr.Item("Int234IUser") = Val(txt234IUser.Text)
            ' Tick boxes are stored as 1 or 0, but ChkBasicLimit is stored as the text "True" or
            ' "False". Code that reads these columns back has to expect the two different
            ' encodings.
            dr.Item("Int234ATic") = IIf(chk234A.Checked = True, 1, 0)
            dr.Item("Int234BTic") = IIf(chk234B.Checked = True, 1, 0)
            dr.Item("Int234CTic") = IIf(chk234C.Checked = True, 1, 0)
            dr.Item("Int234FTic") = IIf(chk234F.Checked = True, 1, 0)
            dr.Item("Int234ITic") = IIf(chk234I.Checked = True, 1, 0)
            dr.Item("ChkBasicLimit") = IIf(ChkBasicLimit.Checked = True, "True", "False")
            ' Both dates are stored as the raw text of the masked boxes, with no parsing or
            ' validation here.
            dr.Item("ReturnFileOn") = mskReturnDate.Text
            dr.Item("DueDate") = mskDueDate.Text
            dt.Rows.Add(dr)
            Call UpdateDataSet(StrSql, dt)
            dt.Clear()

            'Save Rebate
            dt = New DataTable
            ' If the grid has no non-empty rows, nothing is written. The earlier delete then
            ' leaves the table empty for this assessee and year. Column 0 is the section text and
            ' column 1 the amount.
            If sprRebate_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                For cnt = 0 To sprRebate_Sheet1.NonEmptyRowCount - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Section") = sprRebate_Sheet1.Cells(cnt, 0).Text
                    dr.Item("Amount") = Val(sprRebate_Sheet1.Cells(cnt, 1).Value)
                    dt.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If
            'Relief Details
            dt = New DataTable
            ' Like the rebate grid, but rows whose section cell is blank are skipped. For example,
            ' three non-empty rows with the second section blank save two rows.
            If sprReliefDetails_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                For cnt = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                    If sprReliefDetails_Sheet1.Cells(cnt, 0).Text <> "" Then
                        dr = dt.NewRow
                        dr.Item("AssesseeNo") = intAssesseeNo
                        dr.Item("AY") = strAY
                        dr.Item("Section") = sprReliefDetails_Sheet1.Cells(cnt, 0).Text
                        dr.Item("Amount") = Val(sprReliefDetails_Sheet1.Cells(cnt, 1).Value)
                        dt.Rows.Add(dr)
                    End If
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If

            'Tax Paid Before SELF Assessment
            dt = New DataTable
            ' Each non-empty row becomes one payment record. Columns 0 to 3 are copied as text
            ' (bank, BSR code, payment date, challan number) and column 4 as the amount.
            If sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                For cnt = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("BankName") = sprTaxPaidBeforeSA_Sheet1.Cells(cnt, 0).Text
                    dr.Item("BSRCode") = sprTaxPaidBeforeSA_Sheet1.Cells(cnt, 1).Text
                    dr.Item("DateOfPayment") = sprTaxPaidBeforeSA_Sheet1.Cells(cnt, 2).Text
                    dr.Item("ChallanSrNo") = sprTaxPaidBeforeSA_Sheet1.Cells(cnt, 3).Text
                    dr.Item("Amount") = Val(sprTaxPaidBeforeSA_Sheet1.Cells(cnt, 4).Value)
                    dt.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If

            ' Self Assessment and Advance Tax Details
            dt = New DataTable
            ' Resets the self-assessment paid box before the loop, so it ends up holding only the
            ' sum of the SA grid's amount column. For example, amounts 1000 and 2500 leave 3500.
            ' If the grid is empty, the box stays 0.
            txtSAPaid.Text = 0
            If sprSATax_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                For cnt = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("BankName") = sprSATax_Sheet1.Cells(cnt, 0).Text
                    dr.Item("BSRCode") = sprSATax_Sheet1.Cells(cnt, 1).Text
                    dr.Item("DateOfPayment") = sprSATax_Sheet1.Cells(cnt, 2).Text
                    dr.Item("ChallanSrNo") = sprSATax_Sheet1.Cells(cnt, 3).Text
                    dr.Item("Amount") = Val(sprSATax_Sheet1.Cells(cnt, 4).Value)
                    ' The SA grid has one more column than the pre-SA payments grid. Column 5 is
                    ' stored as UpdatedSec.
                    dr.Item("UpdatedSec") = sprSATax_Sheet1.Cells(cnt, 5).Text
                    dt.Rows.Add(dr)
                    txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(cnt, 4).Value)
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If
            Dim int_i As Integer
            ' Chooses the first advance-tax grid row to save. Companies, and any year whose text
            ' sorts at or after "2017-18", start at row 0. Everyone else starts at row 1, so that
            ' row is never stored. The year test is a string comparison: "2016-17" sorts before
            ' "2017-18" and gives 1.
            If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
                int_i = 0
            Else
                int_i = 1
            End If
            dt = New DataTable
            If sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                ' InstallmentNo is the grid row index itself. When saving starts at row 1, the
                ' stored numbers also start at 1. Column 2 of the grid is not saved.
                For cnt = int_i To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("InstallmentNo") = cnt
                    dr.Item("TaxPayablePer") = Val(sprAdvanceTax_Sheet1.Cells(cnt, 1).Value)
                    dr.Item("InstallmentPaid") = Val(sprAdvanceTax_Sheet1.Cells(cnt, 3).Value)
                    dr.Item("TaxPaidPer") = Val(sprAdvanceTax_Sheet1.Cells(cnt, 4).Value)
                    dr.Item("Shortfall") = Val(sprAdvanceTax_Sheet1.Cells(cnt, 5).Value)
                    dr.Item("Interest") = Val(sprAdvanceTax_Sheet1.Cells(cnt, 6).Value)
                    dt.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If

            '******* Save 234A Wefdue From USER
            dt = New DataTable
            If spr234A_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                ' This loop runs over every row of the sheet, not only the non-empty ones. Blank
                ' rows are therefore stored too, with zeros and empty dates.
                For cnt = 0 To spr234A_Sheet1.Rows.Count - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo.ToString
                    dr.Item("AY") = strAY
                    ' The grid holds the rate as a fraction and the table as a percentage, so it
                    ' is multiplied by 100. For example, 0.01 becomes 1. A zero or blank cell
                    ' stays 0.
                    dr.Item("Rate") = IIf(Val(spr234A_Sheet1.Cells(cnt, 0).Value) = 0, 0, Val(spr234A_Sheet1.Cells(cnt, 0).Value) * 100)
                    dr.Item("DateFrom") = spr234A_Sheet1.Cells(cnt, 1).Text
                    dr.Item("DateTo") = spr234A_Sheet1.Cells(cnt, 2).Text
                    dr.Item("NoOfMonth") = Val(spr234A_Sheet1.Cells(cnt, 3).Value)
                    dr.Item("TaxAmount") = Val(spr234A_Sheet1.Cells(cnt, 4).Value)
                    dr.Item("IntrestAmount") = Val(spr234A_Sheet1.Cells(cnt, 5).Value)
                    dt.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If

            ' 234B
            dt = New DataTable
            If spr234BDetails_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
                dt = GetTable(StrSql)
                For cnt = 0 To spr234BDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo.ToString
                    dr.Item("AY") = strAY
                    ' Month and year are copied as text. The four amount columns go through Val.
                    dr.Item("Month") = spr234BDetails_Sheet1.Cells(cnt, 0).Text
                    dr.Item("Year") = spr234BDetails_Sheet1.Cells(cnt, 1).Text
                    dr.Item("BalTaxPayable") = Val(spr234BDetails_Sheet1.Cells(cnt, 2).Value)
                    dr.Item("Interest234B") = Val(spr234BDetails_Sheet1.Cells(cnt, 3).Value)
                    dr.Item("Interest") = Val(spr234BDetails_Sheet1.Cells(cnt, 4).Value)
                    dr.Item("BalInterest") = Val(spr234BDetails_Sheet1.Cells(cnt, 5).Value)
                    dt.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dt)
                dt.Clear()
            End If

            ' Save Tax Details
            dt = New DataTable
            If sprTaxDetails_Sheet1.NonEmptyRowCount > 0 Then
                ' TaxDetailsOther is read with AssesseeNo quoted, which matches its delete above.
                ' Unlike the earlier sections, dt is not cleared after this update.
                StrSql = "select * from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dt = GetTable(StrSql)
                For cnt = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                    dr = dt.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo.ToString
                    dr.Item("AY") = strAY
                    dr.Item("Description") = sprTaxDetails_Sheet1.Cells(cnt, 0).Text
                    dr.Item("Income") = Val(sprTaxDetails_Sheet1.Cells(cnt, 1).Value)
                    dr.Item("Tax") = Val(sprTaxDetails_Sheet1.Cells(cnt, 2).Value)
                    dr.Item("Rate") = Val(sprTaxDetails_Sheet1.Cells(cnt, 3).Value)
                    dt.Rows.Add(dr)
                Next
                Call UpdateDataSet(StrSql, dt)
            End If

            ' The print-console cell at row 5, column 0 counts as selected when its value compares
            ' equal to True or to 1. Both are accepted because the cell value is an Object. If the
            ' section-89 relief display is off or the cell is unselected, rows with Sec 105 or 103
            ' for this assessee and year are removed from strReportTable instead.
            If bln89ReliefShow = True And (sprPrintConsole_Sheet1.Cells(5, 0).Value = True Or sprPrintConsole_Sheet1.Cells(5, 0).Value = 1) Then
                STIncomeRelief89()
            Else
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec in (105,103) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
                Call RunSql(StrSql)
            End If

        Catch ex As Exception
            ' Any failure in the steps above lands here. It is logged and reported under this
            ' method's name instead of being rethrown, so callers cannot tell from a return value
            ' whether the save succeeded.
            ClsError.LogError("frmTaxDetail - SaveData()") : ClsError.ReportErrors()
        End Try

    End Sub
    
End Class
