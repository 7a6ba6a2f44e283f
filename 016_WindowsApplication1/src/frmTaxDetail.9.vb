' Saves the tax computation shown on this form for one assessee and assessment year, taken from
' intAssesseeNo and strAY. SaveData first copies the on-screen totals into row 0 of the shared
' BriteRexMain.dtTaxDetails table. It then writes the same values to the TaxDetails row with a
' parameterized UPDATE, using SQL Server or MySQL depending on BriteRexMain.blnIsMySql. Next it
' deletes every child-table row for that assessee and year and rebuilds each table from its
' spreadsheet grid: GetTable loads the now-empty table, new rows are added, and UpdateDataSet gets
' the table with the same select text. Last, it either calls STIncomeRelief89 or clears the rows
' whose Sec is 103 or 105 from the report table.
Imports WindowsApplication1.CrptDetails
Imports WindowsApplication1.Connect
Imports Microsoft.Office.Interop.Word
Imports Syncfusion.DocIO
Imports Syncfusion.Pdf
Imports Syncfusion.DocToPDFConverter
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every statement below is keyed on intAssesseeNo and strAY, so both must already name the
    ''' assessee and year shown on screen before SaveData is called. The parent TaxDetails row is
    ''' written first and the child tables are rebuilt after it, each from its own grid.
    ''' </summary>
    Sub SaveData()
        ' STAgricultureIncome runs before any value is read. Whatever boxes or fields it sets are
        ' therefore current when they are copied into the row below and sent to the database.
        STAgricultureIncome()
        ' Val turns each box into a Double by reading its leading number. Empty or non-numeric
        ' text gives 0, and "1,200" gives 1 because Val stops at the comma. These row-0
        ' assignments must stay in step with the two parameter lists further down, which send the
        ' same values to the TaxDetails table.
        BriteRexMain.dtTaxDetails.Rows(0)("IncomeAfterSetOff") = Val(txtIncome.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("LTCGAfterSetOff") = Val(txtLTCG.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("AgriIncome") = Val(txtAgriIncome.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("AgriReceipts") = Val(txtAgriReceipts.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("AgriExpenses") = Val(txtAgriExpenses.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("UnabAgriLoss") = Val(txtUnabAgriLoss.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxOnTotalIncome") = Val(txtTaxOnTotalIncome.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("LTCGTax") = Val(txtLTCGTax.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("Rebate88E") = Val(txtRebate88.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxAfterRebate") = Val(txtTaxAftRebate.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("Surcharge") = Val(txtSC.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxPlusSurcharge") = Val(txtTaxPlusSC.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("EduCess") = Val(txtCess.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxPlusCess") = Val(txtTaxPlusCess.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("Relief") = Val(txtRelief.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxAftRelief") = Val(txtTaxAftReliefAndCredit.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TDSTCS") = Val(txtTDS.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxAfterTDS") = Val(txtTaxAftTDS.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("AdvTaxPaid") = Val(txtAdvTax.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("NetTaxPayable") = Val(txtNetTax.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("InterestPayable") = Val(txtIntOnTax.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("DeductibleAmtTotal") = Val(txtAllowableDeduction.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TotLossSetOff") = Val(txtTotalLossSetOff.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxPaidBeforeSA") = Val(txtTaxPaidBeforeSA.Text)
        ' The Rebate86 column is filled from dblRegSurcharge rather than from a text box. Both
        ' parameter lists below send the same field under @Rebate86, so all three places must
        ' change together.
        BriteRexMain.dtTaxDetails.Rows(0)("Rebate86") = dblRegSurcharge
        BriteRexMain.dtTaxDetails.Rows(0)("SAPayable") = Val(txtSAPayable.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("SAPaid") = Val(txtSAPaid.Text)
        BriteRexMain.dtTaxDetails.Rows(0)("TaxOrRefund") = Val(txtTaxOrRefund.Text)
        ' These three columns come from form fields rather than boxes. They hold whatever was last
        ' stored in those fields before SaveData ran; nothing in this method assigns them.
        BriteRexMain.dtTaxDetails.Rows(0)("ReturnedIncome") = dblReturnedIncome
        BriteRexMain.dtTaxDetails.Rows(0)("AgricultureTax") = dblAgriTax
        BriteRexMain.dtTaxDetails.Rows(0)("RegularTax") = dblRerularTax
        BriteRexMain.dtTaxDetails.Rows(0)("TaxCredit") = Val(txtTaxCredit.Text)

        ' Only the two trust statuses keep the max-marginal-rate choice: the checkbox becomes 1 or
        ' 0 and the income comes from its box. For every other status both columns are forced to
        ' 0, whatever the controls hold. The same test is repeated in each parameter list below.
        If BriteRexMain.strAssesseeStatus = "AOP(Trust)" Or BriteRexMain.strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            BriteRexMain.dtTaxDetails.Rows(0)("AOPMAxMarginalRate") = If(chkAOPMaxMarginalRate.Checked = True, 1, 0)
            BriteRexMain.dtTaxDetails.Rows(0)("AOPMaxMarginalIncome") = Val(txtMaxMarginalIncome.Text)
        Else
            BriteRexMain.dtTaxDetails.Rows(0)("AOPMAxMarginalRate") = 0
            BriteRexMain.dtTaxDetails.Rows(0)("AOPMaxMarginalIncome") = 0
        End If
        ' One UPDATE text serves both providers, since both accept @name placeholders. It only
        ' changes an existing row matching the assessee and year. If no such row exists, the
        ' statement affects no rows and nothing is inserted here.
        BriteRexMain.StrSql = "Update TaxDetails set IncomeAfterSetOff=@IncomeAfterSetOff,LTCGAfterSetOff=@LTCGAfterSetOff,AgriIncome=@AgriIncome,AgriReceipts=@AgriReceipts,AgriExpenses=@AgriExpenses,UnabAgriLoss=@UnabAgriLoss,TaxOnTotalIncome=@TaxOnTotalIncome,LTCGTax=@LTCGTax,Rebate88E=@Rebate88E,TaxAfterRebate=@TaxAfterRebate,Surcharge=@Surcharge,TaxPlusSurcharge=@TaxPlusSurcharge,EduCess=@EduCess,TaxPlusCess=@TaxPlusCess,Relief=@Relief,TaxAftRelief=@TaxAftRelief,TDSTCS=@TDSTCS,TaxAfterTDS=@TaxAfterTDS,AdvTaxPaid=@AdvTaxPaid,NetTaxPayable=@NetTaxPayable,InterestPayable=@InterestPayable,DeductibleAmtTotal=@DeductibleAmtTotal,TotLossSetOff=@TotLossSetOff,TaxPaidBeforeSA=@TaxPaidBeforeSA,Rebate86=@Rebate86,SAPayable=@SAPayable,SAPaid=@SAPaid,TaxOrRefund=@TaxOrRefund,ReturnedIncome=@ReturnedIncome,AgricultureTax=@AgricultureTax,RegularTax=@RegularTax,TaxCredit=@TaxCredit,AOPMAxMarginalRate=@AOPMAxMarginalRate,AOPMaxMarginalIncome=@AOPMaxMarginalIncome Where AssesseeNo=@AssesseeNo and AY=@AY"
        ' OpenConnection is called before either command is built. The branch below then uses
        ' cnTPIT for SQL Server or cnTPITMysql for MySQL.
        OpenConnection()
        Dim intI As Integer
        Dim DR As DataRow
        Dim DT As DataTable
        ' The SQL Server and MySQL branches differ only in the command and connection types. A
        ' column added to the UPDATE needs a matching parameter in both branches and a matching
        ' assignment to dtTaxDetails above.
        If BriteRexMain.blnIsMySql = False Then
            Dim cmd As New SqlClient.SqlCommand(BriteRexMain.StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@IncomeAfterSetOff", Val(txtIncome.Text))
            cmd.Parameters.AddWithValue("@LTCGAfterSetOff", Val(txtLTCG.Text))
            cmd.Parameters.AddWithValue("@AgriIncome", Val(txtAgriIncome.Text))
            cmd.Parameters.AddWithValue("@AgriReceipts", Val(txtAgriReceipts.Text))
            cmd.Parameters.AddWithValue("@AgriExpenses", Val(txtAgriExpenses.Text))
            cmd.Parameters.AddWithValue("@UnabAgriLoss", Val(txtUnabAgriLoss.Text))
            cmd.Parameters.AddWithValue("@TaxOnTotalIncome", Val(txtTaxOnTotalIncome.Text))
            cmd.Parameters.AddWithValue("@LTCGTax", Val(txtLTCGTax.Text))
            cmd.Parameters.AddWithValue("@Rebate88E", Val(txtRebate88.Text))
            cmd.Parameters.AddWithValue("@TaxAfterRebate", Val(txtTaxAftRebate.Text))
            cmd.Parameters.AddWithValue("@Surcharge", Val(txtSC.Text))
            cmd.Parameters.AddWithValue("@TaxPlusSurcharge", Val(txtTaxPlusSC.Text))
            cmd.Parameters.AddWithValue("@EduCess", Val(txtCess.Text))
            cmd.Parameters.AddWithValue("@TaxPlusCess", Val(txtTaxPlusCess.Text))
            cmd.Parameters.AddWithValue("@Relief", Val(txtRelief.Text))
            cmd.Parameters.AddWithValue("@TaxAftRelief", Val(txtTaxAftReliefAndCredit.Text))
            cmd.Parameters.AddWithValue("@TDSTCS", Val(txtTDS.Text))
            cmd.Parameters.AddWithValue("@TaxAfterTDS", Val(txtTaxAftTDS.Text))
            cmd.Parameters.AddWithValue("@AdvTaxPaid", Val(txtAdvTax.Text))
            cmd.Parameters.AddWithValue("@NetTaxPayable", Val(txtNetTax.Text))
            cmd.Parameters.AddWithValue("@InterestPayable", Val(txtIntOnTax.Text))
            cmd.Parameters.AddWithValue("@DeductibleAmtTotal", Val(txtAllowableDeduction.Text))
            cmd.Parameters.AddWithValue("@TotLossSetOff", Val(txtTotalLossSetOff.Text))
            cmd.Parameters.AddWithValue("@TaxPaidBeforeSA", Val(txtTaxPaidBeforeSA.Text))
            cmd.Parameters.AddWithValue("@Rebate86", dblRegSurcharge)
            cmd.Parameters.AddWithValue("@SAPayable", Val(txtSAPayable.Text))
            cmd.Parameters.AddWithValue("@SAPaid", Val(txtSAPaid.Text))
            cmd.Parameters.AddWithValue("@TaxOrRefund", Val(txtTaxOrRefund.Text))
            cmd.Parameters.AddWithValue("@ReturnedIncome", dblReturnedIncome)
            cmd.Parameters.AddWithValue("@AgricultureTax", dblAgriTax)
            cmd.Parameters.AddWithValue("@RegularTax", dblRerularTax)
            cmd.Parameters.AddWithValue("@TaxCredit", Val(txtTaxCredit.Text))

            If BriteRexMain.strAssesseeStatus = "AOP(Trust)" Or BriteRexMain.strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                cmd.Parameters.AddWithValue("@AOPMAxMarginalRate", If(chkAOPMaxMarginalRate.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@AOPMaxMarginalIncome", Val(txtMaxMarginalIncome.Text))
            Else
                cmd.Parameters.AddWithValue("@AOPMAxMarginalRate", 0)
                cmd.Parameters.AddWithValue("@AOPMaxMarginalIncome", 0)
            End If
            ' The WHERE values are sent as the string forms of intAssesseeNo and strAY.
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New MySqlCommand(BriteRexMain.StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@IncomeAfterSetOff", Val(txtIncome.Text))
            cmd.Parameters.AddWithValue("@LTCGAfterSetOff", Val(txtLTCG.Text))
            cmd.Parameters.AddWithValue("@AgriIncome", Val(txtAgriIncome.Text))
            cmd.Parameters.AddWithValue("@AgriReceipts", Val(txtAgriReceipts.Text))
            cmd.Parameters.AddWithValue("@AgriExpenses", Val(txtAgriExpenses.Text))
            cmd.Parameters.AddWithValue("@UnabAgriLoss", Val(txtUnabAgriLoss.Text))
            cmd.Parameters.AddWithValue("@TaxOnTotalIncome", Val(txtTaxOnTotalIncome.Text))
            cmd.Parameters.AddWithValue("@LTCGTax", Val(txtLTCGTax.Text))
            cmd.Parameters.AddWithValue("@Rebate88E", Val(txtRebate88.Text))
            cmd.Parameters.AddWithValue("@TaxAfterRebate", Val(txtTaxAftRebate.Text))
            cmd.Parameters.AddWithValue("@Surcharge", Val(txtSC.Text))
            cmd.Parameters.AddWithValue("@TaxPlusSurcharge", Val(txtTaxPlusSC.Text))
            cmd.Parameters.AddWithValue("@EduCess", Val(txtCess.Text))
            cmd.Parameters.AddWithValue("@TaxPlusCess", Val(txtTaxPlusCess.Text))
            cmd.Parameters.AddWithValue("@Relief", Val(txtRelief.Text))
            cmd.Parameters.AddWithValue("@TaxAftRelief", Val(txtTaxAftReliefAndCredit.Text))
            cmd.Parameters.AddWithValue("@TDSTCS", Val(txtTDS.Text))
            cmd.Parameters.AddWithValue("@TaxAfterTDS", Val(txtTaxAftTDS.Text))
            cmd.Parameters.AddWithValue("@AdvTaxPaid", Val(txtAdvTax.Text))
            cmd.Parameters.AddWithValue("@NetTaxPayable", Val(txtNetTax.Text))
            cmd.Parameters.AddWithValue("@InterestPayable", Val(txtIntOnTax.Text))
            cmd.Parameters.AddWithValue("@DeductibleAmtTotal", Val(txtAllowableDeduction.Text))
            cmd.Parameters.AddWithValue("@TotLossSetOff", Val(txtTotalLossSetOff.Text))
            cmd.Parameters.AddWithValue("@TaxPaidBeforeSA", Val(txtTaxPaidBeforeSA.Text))
            cmd.Parameters.AddWithValue("@Rebate86", dblRegSurcharge)
            cmd.Parameters.AddWithValue("@SAPayable", Val(txtSAPayable.Text))
            cmd.Parameters.AddWithValue("@SAPaid", Val(txtSAPaid.Text))
            cmd.Parameters.AddWithValue("@TaxOrRefund", Val(txtTaxOrRefund.Text))
            cmd.Parameters.AddWithValue("@ReturnedIncome", dblReturnedIncome)
            cmd.Parameters.AddWithValue("@AgricultureTax", dblAgriTax)
            cmd.Parameters.AddWithValue("@RegularTax", dblRerularTax)
            cmd.Parameters.AddWithValue("@TaxCredit", Val(txtTaxCredit.Text))

            If BriteRexMain.strAssesseeStatus = "AOP(Trust)" Or BriteRexMain.strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                cmd.Parameters.AddWithValue("@AOPMAxMarginalRate", If(chkAOPMaxMarginalRate.Checked = True, 1, 0))
                cmd.Parameters.AddWithValue("@AOPMaxMarginalIncome", Val(txtMaxMarginalIncome.Text))
            Else
                cmd.Parameters.AddWithValue("@AOPMAxMarginalRate", 0)
                cmd.Parameters.AddWithValue("@AOPMaxMarginalIncome", 0)
            End If
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
            cmd.ExecuteNonQuery()
        End If

        ' Every child table for this assessee and year is emptied before being rebuilt from the
        ' grids, so a save replaces the earlier rows rather than adding to them. On SQL Server the
        ' DELETE statements are joined with line breaks and sent as one batch through a single
        ' RunSql call. The MySQL branch sends each DELETE in its own RunSql call.
        If BriteRexMain.blnIsMySql = False Then
            BriteRexMain.StrSql = "delete from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "delete FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "Delete FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "Delete FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "Delete FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "Delete FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "delete from Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            BriteRexMain.StrSql = BriteRexMain.StrSql & "delete from Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;" & vbCrLf
            ' TaxDetailsOther is matched on a quoted AssesseeNo, and the select built for it
            ' further down uses the same form.
            BriteRexMain.StrSql = BriteRexMain.StrSql & "delete from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            RunSql(BriteRexMain.StrSql)
        Else
            BriteRexMain.StrSql = "delete from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "delete FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "Delete FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "Delete FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "Delete FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "Delete FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "delete from Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "delete from Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            RunSql(BriteRexMain.StrSql)
            BriteRexMain.StrSql = "delete from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            RunSql(BriteRexMain.StrSql)
        End If
        'LTCG Details
        BriteRexMain.StrSql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The table was just emptied, so GetTable returns its columns with no rows. New rows are
        ' added to it, and the same select text goes with the table to UpdateDataSet. Unlike the
        ' later sections this one has no row-count check, so an empty grid passes an empty table.
        DT = GetTable(BriteRexMain.StrSql)

        ' The description is chosen by grid position: row 0 is LTCG10, row 1 is LTCG20, and every
        ' later row is LTCG112A. With four non-empty rows the saved descriptions are LTCG10,
        ' LTCG20, LTCG112A, LTCG112A. Column 1 gives the gain and column 2 the tax.
        For intI = 0 To sprLTCG_Sheet1.NonEmptyRowCount - 1
            DR = DT.NewRow
            DR("AssesseeNo") = intAssesseeNo.ToString
            DR("AY") = strAY
            If intI = 0 Then
                DR("Desctiption") = "LTCG10"
            Else
                If intI = 1 Then
                    DR("Desctiption") = "LTCG20"
                Else
                    DR("Desctiption") = "LTCG112A"
                End If
            End If
            DR("LTCG") = Val(sprLTCG_Sheet1.Cells(intI, 1).Value)
            DR("Tax") = Val(sprLTCG_Sheet1.Cells(intI, 2).Value)
            DT.Rows.Add(DR)
        Next

        UpdateDataSet(BriteRexMain.StrSql, DT)
        DT.Clear()
        ' A new DataTable is made before each section, so neither rows nor columns carry over to
        ' the next table's GetTable and UpdateDataSet pair.
        DT = New DataTable

        ''Interest Details
        BriteRexMain.StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        ' Exactly one interest row is written on every save, even when every amount is zero. For
        ' each section the row stores a system value, a user value and a tick saved as 1 or 0.
        DT = GetTable(BriteRexMain.StrSql)
        DR = DT.NewRow
        DR("AssesseeNo") = intAssesseeNo
        DR("AY") = strAY
        DR("Int234ASystem") = Val(txt234A.Text)
        DR("Int234BSystem") = Val(txt234B.Text)
        DR("Int234CSystem") = Val(txt234C.Text)
        DR("Int234FSystem") = Val(txt234F.Text)
        DR("Int234AUser") = Val(txt234AUser.Text)
        DR("Int234BUser") = Val(txt234BUser.Text)
        DR("Int234CUser") = Val(txt234CUser.Text)
        DR("Int234FUser") = Val(txt234FUser.Text)
        DR("Int234ATic") = IIf(chk234A.Checked = True, 1, 0)
        DR("Int234BTic") = IIf(chk234B.Checked = True, 1, 0)
        DR("Int234CTic") = IIf(chk234C.Checked = True, 1, 0)
        DR("Int234FTic") = IIf(chk234F.Checked = True, 1, 0)
        ' The return date and due date are stored as the masked boxes' text; they are not parsed
        ' here.
        DR("ReturnFileOn") = mskReturnDate.Text
        DR("DueDate") = mskDueDate.Text
        DT.Rows.Add(DR)
        UpdateDataSet(BriteRexMain.StrSql, DT)
        DT.Clear()
        DT = New DataTable

        ''Rebate Tab
        If sprRebate_Sheet1.NonEmptyRowCount > 0 Then
            ' Rebate rows are written only when the grid has data. With an empty grid the table
            ' stays empty after the delete above.
            BriteRexMain.StrSql = "Select * FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            For intI = 0 To sprRebate_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo
                DR("AY") = strAY
                DR("Section") = sprRebate_Sheet1.Cells(intI, 0).Text
                DR("Amount") = Val(sprRebate_Sheet1.Cells(intI, 1).Value)
                DT.Rows.Add(DR)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If

        DT = New DataTable


        ''Relief Details Tab
        If sprReliefDetails_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "Select * FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            For intI = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                ' Rows inside the non-empty range whose section cell is blank are skipped, so only
                ' relief lines that name a section are stored.
                If sprReliefDetails_Sheet1.Cells(intI, 0).Text <> "" Then
                    DR = DT.NewRow
                    DR("AssesseeNo") = intAssesseeNo
                    DR("AY") = strAY
                    DR("Section") = sprReliefDetails_Sheet1.Cells(intI, 0).Text
                    DR("Amount") = Val(sprReliefDetails_Sheet1.Cells(intI, 1).Value)
                    DT.Rows.Add(DR)
                End If
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If

        DT = New DataTable

        ''Tax paid before self assessment
        If sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            ' Bank name, BSR code, payment date and challan number are stored as cell text; only
            ' the amount in column 4 goes through Val. A row inside the range with empty cells is
            ' still saved, with a 0 amount.
            For intI = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo
                DR("AY") = strAY
                DR("BankName") = sprTaxPaidBeforeSA_Sheet1.Cells(intI, 0).Text
                DR("BSRCode") = sprTaxPaidBeforeSA_Sheet1.Cells(intI, 1).Text
                DR("DateOfPayment") = sprTaxPaidBeforeSA_Sheet1.Cells(intI, 2).Text
                DR("ChallanSrNo") = sprTaxPaidBeforeSA_Sheet1.Cells(intI, 3).Text
                DR("Amount") = Val(sprTaxPaidBeforeSA_Sheet1.Cells(intI, 4).Value)
                DT.Rows.Add(DR)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If

        DT = New DataTable

        ''Self Assessment Tax
        txtSAPaid.Text = 0
        ' txtSAPaid was set to 0 just above and is rebuilt here as the sum of column 4 of the
        ' grid. With an empty grid it stays 0. The SAPaid value written to TaxDetails at the top
        ' of SaveData was read from the box before this recount.
        If sprSATax_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "Select * FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            For intI = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo
                DR("AY") = strAY
                DR("BankName") = sprSATax_Sheet1.Cells(intI, 0).Text
                DR("BSRCode") = sprSATax_Sheet1.Cells(intI, 1).Text
                DR("DateOfPayment") = sprSATax_Sheet1.Cells(intI, 2).Text
                DR("ChallanSrNo") = sprSATax_Sheet1.Cells(intI, 3).Text
                DR("Amount") = Val(sprSATax_Sheet1.Cells(intI, 4).Value)
                DR("UpdatedSec") = sprSATax_Sheet1.Cells(intI, 5).Text
                DT.Rows.Add(DR)
                ' The running total reads the box back through Val on each pass. With amounts 5000
                ' and 2500 the box goes 0, 5000, 7500.
                txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(intI, 4).Value)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If

        ''Advance Tax
        Dim StarInt As Integer
        ' Companies, and any year from 2017-18 on, save the advance tax grid from row 0; every
        ' other case skips row 0. The year test is an ordinal string comparison, which orders
        ' correctly only while every year keeps the same shape, e.g. "2016-17" < "2017-18" <=
        ' "2018-19". This test reads BriteRexMain.strAY, whereas the rows are keyed on strAY.
        If BriteRexMain.strAssesseeStatus = "Private Company" Or BriteRexMain.strAssesseeStatus = "Public Company" Or BriteRexMain.strAssesseeStatus = "Foreign Company" Or BriteRexMain.strAY >= "2017-18" Then
            StarInt = 0
        Else
            StarInt = 1
        End If
        DT = New DataTable
        If sprAdvanceTax_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "Select * FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            ' InstallmentNo takes the grid row index, so when row 0 is skipped the saved numbers
            ' start at 1. For example, five non-empty rows with StarInt at 1 give installments 1
            ' to 4. Column 2 of the grid is not saved; columns 1 and 3 to 6 are.
            For intI = StarInt To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo
                DR("AY") = strAY
                DR("InstallmentNo") = intI
                DR("TaxPayablePer") = Val(sprAdvanceTax_Sheet1.Cells(intI, 1).Value)
                DR("InstallmentPaid") = Val(sprAdvanceTax_Sheet1.Cells(intI, 3).Value)
                DR("TaxPaidPer") = Val(sprAdvanceTax_Sheet1.Cells(intI, 4).Value)
                DR("Shortfall") = Val(sprAdvanceTax_Sheet1.Cells(intI, 5).Value)
                DR("Interest") = Val(sprAdvanceTax_Sheet1.Cells(intI, 6).Value)
                DT.Rows.Add(DR)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If
        DT = New DataTable
        If spr234A_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "Select * FROM Interest234A WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            ' This loop walks every row of the sheet rather than only the non-empty range. Blank
            ' rows at the end are therefore saved too, with Val giving 0 for their numbers and
            ' empty text for their dates.
            For intI = 0 To spr234A_Sheet1.Rows.Count - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY
                ' The rate cell's value is multiplied by 100 before storage, so 0.01 becomes 1 and
                ' 0.015 becomes 1.5. A zero or blank cell is stored as 0.
                DR("Rate") = IIf(Val(spr234A_Sheet1.Cells(intI, 0).Value) = 0, 0, Val(spr234A_Sheet1.Cells(intI, 0).Value) * 100)
                DR("DateFrom") = spr234A_Sheet1.Cells(intI, 1).Text
                DR("DateTo") = spr234A_Sheet1.Cells(intI, 2).Text
                DR("NoOfMonth") = Val(spr234A_Sheet1.Cells(intI, 3).Value)
                DR("TaxAmount") = Val(spr234A_Sheet1.Cells(intI, 4).Value)
                DR("IntrestAmount") = Val(spr234A_Sheet1.Cells(intI, 5).Value)
                DT.Rows.Add(DR)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If
        DT = New DataTable
        If spr234BDetails_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "Select * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
            DT = GetTable(BriteRexMain.StrSql)
            ' Month and year are kept as cell text; columns 2 to 5 are read as amounts through
            ' Val.
            For intI = 0 To spr234BDetails_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY
                DR("Month") = spr234BDetails_Sheet1.Cells(intI, 0).Text
                DR("Year") = spr234BDetails_Sheet1.Cells(intI, 1).Text
                DR("BalTaxPayable") = Val(spr234BDetails_Sheet1.Cells(intI, 2).Value)
                DR("Interest234B") = Val(spr234BDetails_Sheet1.Cells(intI, 3).Value)
                DR("Interest") = Val(spr234BDetails_Sheet1.Cells(intI, 4).Value)
                DR("BalInterest") = Val(spr234BDetails_Sheet1.Cells(intI, 5).Value)
                DT.Rows.Add(DR)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
            DT.Clear()
        End If
        DT = New DataTable
        If sprTaxDetails_Sheet1.NonEmptyRowCount > 0 Then
            BriteRexMain.StrSql = "select * from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            DT = GetTable(BriteRexMain.StrSql)
            ' Each line stores the description from column 0, followed by income, tax and rate
            ' from columns 1 to 3.
            For intI = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY
                DR("Description") = sprTaxDetails_Sheet1.Cells(intI, 0).Text
                DR("Income") = Val(sprTaxDetails_Sheet1.Cells(intI, 1).Value)
                DR("Tax") = Val(sprTaxDetails_Sheet1.Cells(intI, 2).Value)
                DR("Rate") = Val(sprTaxDetails_Sheet1.Cells(intI, 3).Value)
                DT.Rows.Add(DR)
            Next
            UpdateDataSet(BriteRexMain.StrSql, DT)
        End If

        ' Cell (5,0) of the print console sheet counts as ticked when its value equals True or 1.
        ' When relief is shown and ticked, STIncomeRelief89 takes over. Otherwise the rows whose
        ' Sec is 103 or 105 are removed for this assessee and year from the table named by
        ' strReportTable.
        If bln89ReliefShow = True And (sprPrintConsole_Sheet1.Cells(5, 0).Value = True Or sprPrintConsole_Sheet1.Cells(5, 0).Value = 1) Then
            STIncomeRelief89()
        Else
            BriteRexMain.StrSql = "DELETE FROM " & strReportTable & " WHERE Sec in (105,103) AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
            RunSql(BriteRexMain.StrSql)
        End If

    End Sub
End Class
