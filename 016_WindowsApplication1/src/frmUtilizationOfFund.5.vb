' Saves every section of the trust utilisation form under one key: the assessee in intAssesseeNo
' and the assessment year in strAY. Most sections follow the same cycle. RunSql deletes the stored
' rows for the key, and GetTable reads the now-empty table to get its columns. New rows are then
' built from a grid or from fixed controls, and the table goes to UpdateDataSet together with the
' same select text. The AOPTrustScheduleAI and AOPTrustScheduleIE sections work differently: they
' load their single row and edit it in place, or add it if it is missing. The year string decides
' which grid layout feeds the expense fields and whether the two registration-detail sections are
' written at all; success is reported only through lblSave.
Imports System.Data.OleDb
Imports Microsoft.Office
Imports BriteRexReports

Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads all input from form controls and from the
    ''' form-level intAssesseeNo, strAY and dblTrustBP. Every section is keyed on the AssesseeNo and
    ''' AY pair, so saving twice for the same key replaces the earlier data instead of adding to it.
    ''' The two load-or-create sections are the exception: they update their one row in place.
    ''' </summary>
    Public Sub SaveOrUpdate()
        ' Reused by every section below. Each section reassigns it from NewRow or from a loaded
        ' row before setting any field, so no values carry over from one table to the next.
        Dim MyRow As DataRow


        ' The delete runs first so that the single insert below leaves exactly one AOPTrustDetails
        ' row for this assessee and year. Without it, each save would add another row beside the
        ' old one.
        StrSql = "Delete from AOPTrustDetails where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        RunSql(StrSql)

        ' This select runs after the delete, so it returns no rows. Its purpose is to get a table
        ' carrying the AOPTrustDetails columns, which NewRow needs before any field can be set by
        ' name.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        Dim mDt As DataTable = GetTable(StrSql)
        MyRow = mDt.NewRow()
        ' Both keys are written as strings, matching the quoted values in the delete and select
        ' filters above. Every section below writes its key columns the same way.
        MyRow("AssesseeNo") = intAssesseeNo.ToString
        MyRow("AY") = strAY.ToString
        MyRow("ReturnFurnished") = cboReturnFurnished.Text
        MyRow("Us10ExemptDesc1") = cboSecExemptionClaimed.Text
        ' Val reads the leading number of the text and ignores whatever follows. An empty box
        ' stores 0, and '1,500' stores 1 because the comma ends the number. The same holds for
        ' every Val applied to a text box or cell text in this method.
        MyRow("AmtApplied") = Val(txtAmtApplied.Text)
        MyRow("AmtApplied111A") = Val(txtAmtApplied111A.Text)
        ' The control names and column names do not line up here. Us10ExemptAmt1 is fed from
        ' txtUtilisedDeemedAmt, and AmtAccumulated11A below comes from txtPreYrAggrIncome. Match
        ' fields by these assignments, not by their names.
        MyRow("Us10ExemptAmt1") = Val(txtUtilisedDeemedAmt.Text)
        MyRow("AmtAppliedRepayment") = Val(txtAmtAppliedRepayment.Text)
        MyRow("AmtDeemedtoBeApplied") = Val(txtAmtDeemedToBeApplied.Text)
        MyRow("AmtAccumulated112") = Val(txtAmtAccumulated112.Text)
        MyRow("AmtExemption11C") = Val(txtAmtExemption11C.Text)
        MyRow("AmtExemption11D") = Val(txtAmtExemption11D.Text)
        MyRow("Us10ExemptAmtTotal") = Val(txtUs10ExemptAmtTotal.Text)
        MyRow("AmtAccumulatedAmtTotal") = Val(txtAmtAccumulatedAmtTotal.Text)
        MyRow("IncomeClaimed") = Val(txtIncomeClaimed.Text)
        MyRow("IncomeChargeable11B") = Val(txtIncomeChargeable11B.Text)
        MyRow("IncomeChargeable113") = Val(txtIncomeChargeable113.Text)
        MyRow("IncomeExemptionUs11") = Val(txtIncomeExemptionUs11.Text)
        MyRow("OtherIncomeExemptionUs11") = Val(txtOtherIncomeExemptionUs11.Text)
        MyRow("IncomeChargeableUs12") = Val(txtIncomeChargeableUs12.Text)
        MyRow("IncomeChargableUs114") = Val(txtBusinessTrustIncome.Text)
        MyRow("AmtAccumulated11A") = Val(txtPreYrAggrIncome.Text)
        MyRow("Total") = Val(txtTotal.Text)
        MyRow("TotalAddition") = Val(txtTotalAddition.Text)
        ' Combo and text box values are stored exactly as displayed. Whatever the user typed or
        ' picked goes into the column without checks.
        MyRow("cboYesNo") = cboYesno.Text
        MyRow("ApprovalNumber") = txtApprovalNo.Text
        ' The masked box's text is stored as shown, not parsed into a date. The same applies to
        ' AuditDate further down.
        MyRow("ApprovalDate") = mskApprovalDate.Text
        ' Each Yes/No pair is saved from its Yes button alone. A checked Yes button gives 'Yes';
        ' any other state, including neither button of the pair being checked, gives 'No'. The
        ' same rule applies to the three pairs that follow.
        If rdbIsBooksMaintainedYes.Checked = True Then
            MyRow("IsBooksMaintained") = "Yes"
        Else
            MyRow("IsBooksMaintained") = "No"
        End If
        If rdbIsRecordExcessYes.Checked = True Then
            MyRow("IsRecordExcess") = "Yes"
        Else
            MyRow("IsRecordExcess") = "No"
        End If
        If rdbIsAuditedYes.Checked = True Then
            MyRow("IsAudited") = "Yes"
        Else
            MyRow("IsAudited") = "No"
        End If
        If rdbIsReportSubmittedYes.Checked = True Then
            MyRow("IsReportSubmitted") = "Yes"
        Else
            MyRow("IsReportSubmitted") = "No"
        End If
        MyRow("AuditDate") = Me.mskAuditDate.Text
        ' Stored as a Boolean, unlike the Yes/No text columns above. Checked gives True and
        ' unchecked gives False.
        If chkAutoPupulateIncomeHeldUnderTrust.Checked = True Then
            MyRow("AutoPupulateIncomeHeldUnderTrust") = True
        Else
            MyRow("AutoPupulateIncomeHeldUnderTrust") = False
        End If
        ' These six values come straight from combos and text boxes as text. The two percentage
        ' boxes are not passed through Val, so their text is stored unparsed.
        MyRow("IsCharitable") = Me.cboCharitable.Text
        MyRow("IsCommercialUs215") = Me.cboCommercialUs215.Text
        MyRow("IsCommercialUs215Per") = Me.txtPercntNatOfTrade.Text
        MyRow("IsAggregatePer") = Me.txtPercntAnyTrade.Text
        MyRow("IsAggregate") = Me.cboAggregate.Text
        MyRow("IsClaimUs10") = Me.cboClaimUs10.Text

        ' sprDtl_Sheet1 holds a single record laid out down column 2, one field per row from 0 to
        ' 31. The row index is the only link between a grid row and its column. Inserting,
        ' removing or reordering grid rows would shift every field after that point into the wrong
        ' column.
        MyRow("IsRegisterUs12A") = Me.sprDtl_Sheet1.Cells(0, 2).Text
        MyRow("RegNoUs12A") = Me.sprDtl_Sheet1.Cells(1, 2).Text
        MyRow("RegAuthority12A") = Me.sprDtl_Sheet1.Cells(2, 2).Text
        MyRow("RegDateUs12A") = Me.sprDtl_Sheet1.Cells(3, 2).Text
        MyRow("Activity") = Me.sprDtl_Sheet1.Cells(4, 2).Text
        MyRow("IsApprovalUs35") = Me.sprDtl_Sheet1.Cells(5, 2).Text
        MyRow("ApprRegNoUS35") = Me.sprDtl_Sheet1.Cells(6, 2).Text
        MyRow("ApprDateUS35") = Me.sprDtl_Sheet1.Cells(7, 2).Text
        MyRow("AuthorityUS35") = Me.sprDtl_Sheet1.Cells(8, 2).Text
        MyRow("ResearchUS35") = Me.sprDtl_Sheet1.Cells(9, 2).Text
        MyRow("bussActivityUS35") = Me.sprDtl_Sheet1.Cells(10, 2).Text
        MyRow("IsApprovalUs80G") = Me.sprDtl_Sheet1.Cells(11, 2).Text
        MyRow("ApprNoUS80G") = Me.sprDtl_Sheet1.Cells(12, 2).Text
        MyRow("DateUs80G") = Me.sprDtl_Sheet1.Cells(13, 2).Text
        MyRow("IsChange") = Me.sprDtl_Sheet1.Cells(14, 2).Text
        MyRow("IsChangeDate") = Me.sprDtl_Sheet1.Cells(15, 2).Text
        MyRow("FreshReg") = Me.sprDtl_Sheet1.Cells(16, 2).Text
        MyRow("FreshReg12A") = Me.sprDtl_Sheet1.Cells(17, 2).Text
        MyRow("FreshRegDate") = Me.sprDtl_Sheet1.Cells(18, 2).Text
        MyRow("IsPoliticalUs13A") = Me.sprDtl_Sheet1.Cells(19, 2).Text
        MyRow("IsRegNo13A") = Me.sprDtl_Sheet1.Cells(20, 2).Text
        MyRow("PolRegNoUs13A") = Me.sprDtl_Sheet1.Cells(21, 2).Text
        MyRow("ElectoralTrust") = Me.sprDtl_Sheet1.Cells(22, 2).Text
        MyRow("ApprovalNo") = Me.sprDtl_Sheet1.Cells(23, 2).Text
        MyRow("DateOfApproval") = Me.sprDtl_Sheet1.Cells(24, 2).Text
        MyRow("FCRA") = Me.sprDtl_Sheet1.Cells(25, 2).Text
        MyRow("RegistrationNo") = Me.sprDtl_Sheet1.Cells(26, 2).Text
        MyRow("DateOfRege") = Me.sprDtl_Sheet1.Cells(27, 2).Text
        ' Row 28 is the only row of this grid read through Value and Val, so TotalAmt is stored as
        ' a number. Every other row here is stored as text.
        MyRow("TotalAmt") = Val(Me.sprDtl_Sheet1.Cells(28, 2).Value)
        MyRow("Purpose") = Me.sprDtl_Sheet1.Cells(29, 2).Text
        MyRow("LiabletoTaxUS164") = Me.sprDtl_Sheet1.Cells(30, 2).Text
        MyRow("FirstReturn") = Me.sprDtl_Sheet1.Cells(31, 2).Text

        ' These fund amounts come from text boxes and pass through Val. Empty boxes therefore save
        ' as 0.
        MyRow("IncomeHeldUnderTrust") = Val(Me.txtIncomeHeldUnderTrust.Text)
        MyRow("NonCorpusFund") = Val(Me.txtNonCorpusFund.Text)
        MyRow("CorpusFund") = Val(Me.txtCorpusFund.Text)
        ' Not read from any control. It takes the form-level dblTrustBP, so it holds whatever was
        ' last assigned to that field before the save started.
        MyRow("TrustBP") = dblTrustBP
        MyRow("Exempt13A") = Val(Me.txtExempt13A.Text)
        MyRow("Exempt13B") = Val(Me.txtExempt13B.Text)


        ' Adding the row puts it in the table's Added state, which is what marks it for insertion.
        ' UpdateDataSet then receives the same select text the table was read with, which ties the
        ' write to AOPTrustDetails.
        mDt.Rows.Add(MyRow)
        UpdateDataSet(StrSql, mDt)

        'Income The trust was entitled to receive but which it could not receive or apply
        StrSql = "Delete from AOPIncDtlUS10 where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Same delete, empty select and rebuild cycle as AOPTrustDetails, but writing one row per
        ' filled row of the sprIncUS10 grid.
        RunSql(StrSql)

        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        Dim RtDt As New DataTable
        RtDt = GetTable(StrSql)
        ' NonEmptyRowCount is the exclusive upper bound, so grid rows are read from 0 upward. When
        ' it is 0 the loop body never runs and nothing is inserted, so the delete above leaves
        ' this section empty for the key.
        For Cnt As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString

            ' Column 0 gives the description as text. Column 1 is read through Value and converted
            ' with Val, so the amount is stored as a number.
            MyRow("Description") = sprIncUS10_Sheet1.Cells(Cnt, 0).Text
            MyRow("Amt") = Val(sprIncUS10_Sheet1.Cells(Cnt, 1).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'Trust Details of Amount Accumulated/set Apart
        StrSql = "Delete from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Same cycle for AOPTrustDetailsofAmountAccumulated. Each grid row maps columns 0 to 7
        ' onto eight fields.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"

        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString

            ' Columns 0 and 2, the year and the purpose, are stored as text. The remaining six
            ' columns are read through Value and stored as numbers.
            MyRow("YearOfAccumulation") = sprAccumulated_Sheet1.Cells(Cnt, 0).Text
            MyRow("AmountAccumulated") = Val(sprAccumulated_Sheet1.Cells(Cnt, 1).Value)
            MyRow("PurposeOfAccumulation") = sprAccumulated_Sheet1.Cells(Cnt, 2).Text
            MyRow("AmtCharitableUptoBegOfPrevYr") = Val(sprAccumulated_Sheet1.Cells(Cnt, 3).Value)
            MyRow("AmtDepositedUS115") = Val(sprAccumulated_Sheet1.Cells(Cnt, 4).Value)
            MyRow("AmtCharitableDuringPrevYr") = Val(sprAccumulated_Sheet1.Cells(Cnt, 5).Value)
            MyRow("BalanceAmtAvailable") = Val(sprAccumulated_Sheet1.Cells(Cnt, 6).Value)
            MyRow("AmtDeemedtAOPoBeIncome") = Val(sprAccumulated_Sheet1.Cells(Cnt, 7).Value)

            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)


        'Part A  Details of investments outside India
        StrSql = "Delete from AOPTrustInvestmentSection11of5 where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Part A uses the same delete, empty select and rebuild cycle on
        ' AOPTrustInvestmentSection11of5, with one row per filled grid row.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprPartA_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString

            MyRow("Description") = sprPartA_Sheet1.Cells(Cnt, 0).Text
            ' Both dates are stored as cell text, not parsed. The two amounts in columns 3 and 4
            ' pass through Val.
            MyRow("InvestmentDate") = sprPartA_Sheet1.Cells(Cnt, 1).Text
            MyRow("MaturityDate") = sprPartA_Sheet1.Cells(Cnt, 2).Text
            MyRow("InvestmentAMT") = Val(sprPartA_Sheet1.Cells(Cnt, 3).Value)
            MyRow("MaturityAMT") = Val(sprPartA_Sheet1.Cells(Cnt, 4).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)


        'Part B  Details of investments made by the trust And,or anystudents/members of 
        StrSql = "Delete from AOPTrustInvestmentSection13of3 where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Part B uses the same cycle on AOPTrustInvestmentSection13of3. Each grid row carries a
        ' name, four address lines, state and pin, then the investment details.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"

        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprPartB_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString

            MyRow("FName") = sprPartB_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprPartB_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprPartB_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprPartB_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprPartB_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprPartB_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprPartB_Sheet1.Cells(Cnt, 6).Text
            MyRow("StateName") = sprPartB_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprPartB_Sheet1.Cells(Cnt, 8).Text
            MyRow("IsCompany") = sprPartB_Sheet1.Cells(Cnt, 9).Text
            ' Part B passes the numeric columns 10, 12 and 13 to Val from the cell Text, not from
            ' Value. If the displayed text carries a thousands separator, as in '1,000', Val stops
            ' at the comma and stores 1.
            MyRow("NoOfShare") = Val(sprPartB_Sheet1.Cells(Cnt, 10).Text)
            MyRow("ClassOfShare") = sprPartB_Sheet1.Cells(Cnt, 11).Text
            MyRow("NominalValueOfInvestment") = Val(sprPartB_Sheet1.Cells(Cnt, 12).Text)
            MyRow("IncomeFromInvestment") = Val(sprPartB_Sheet1.Cells(Cnt, 13).Text)
            MyRow("IsAmountExceed") = sprPartB_Sheet1.Cells(Cnt, 14).Text
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'Part C  Other Investments and Loans including deposits with banks,bodies corp
        StrSql = "Delete from AOPTrustOtherInvestment where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"

        ' Part C uses the same cycle on AOPTrustOtherInvestment. The column order differs from
        ' Part B: class of share is column 10 and number of shares is column 11.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"

        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprPartC_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            MyRow("FName") = sprPartC_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprPartC_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprPartC_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprPartC_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprPartC_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprPartC_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprPartC_Sheet1.Cells(Cnt, 6).Text
            MyRow("StateName") = sprPartC_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprPartC_Sheet1.Cells(Cnt, 8).Text
            MyRow("IsCompany") = sprPartC_Sheet1.Cells(Cnt, 9).Text
            MyRow("ClassOfShare") = sprPartC_Sheet1.Cells(Cnt, 10).Text
            ' Unlike Part B, NoOfShare and NominalValueOfInvestment are assigned straight from the
            ' cell text without Val. The values therefore reach the row exactly as the grid shows
            ' them.
            MyRow("NoOfShare") = sprPartC_Sheet1.Cells(Cnt, 11).Text
            MyRow("NominalValueOfInvestment") = sprPartC_Sheet1.Cells(Cnt, 12).Text
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'Part D  Voluntary contributions forming part of the corpus of the trust received by way of 
        StrSql = "Delete from AOPTrustVoluntaryContribution where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Part D uses the same cycle on AOPTrustVoluntaryContribution, with one row per filled
        ' grid row.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprPartD_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            MyRow("FName") = sprPartD_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprPartD_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprPartD_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprPartD_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprPartD_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprPartD_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprPartD_Sheet1.Cells(Cnt, 6).Text
            ' This table names its state column State, where the other address tables in this
            ' method use StateName.
            MyRow("State") = sprPartD_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprPartD_Sheet1.Cells(Cnt, 8).Text
            ' Columns 9 to 12 are the contribution amounts. They are read through Value and stored
            ' as numbers.
            MyRow("ValueOfContribution") = Val(sprPartD_Sheet1.Cells(Cnt, 9).Value)
            MyRow("Amount115") = Val(sprPartD_Sheet1.Cells(Cnt, 10).Value)
            MyRow("Amount113") = Val(sprPartD_Sheet1.Cells(Cnt, 11).Value)
            MyRow("ValueOfObjective") = Val(sprPartD_Sheet1.Cells(Cnt, 12).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'Other Details1
        StrSql = "Delete from AOPTrustOtherDetails1 where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Same cycle for AOPTrustOtherDetails1, with two grid columns per row.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprOtherDetails1_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            MyRow("ApprovalDate") = sprOtherDetails1_Sheet1.Cells(Cnt, 0).Text
            ' RegistrationNo passes through Val, so only the leading number of the cell is kept.
            ' For example, '12A' is stored as 12, and text that does not start with a digit is
            ' stored as 0.
            MyRow("RegistrationNo") = Val(sprOtherDetails1_Sheet1.Cells(Cnt, 1).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'Other Details2
        StrSql = "Delete from AOPTrustOtherDetails2 where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"
        ' Same cycle for AOPTrustOtherDetails2. Section and university name are stored as text,
        ' and the receipts column is parsed with Val from the cell text.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustOtherDetails2 where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"

        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprOtherDetails2_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            MyRow("Section") = sprOtherDetails2_Sheet1.Cells(Cnt, 0).Text
            MyRow("UniversityName") = sprOtherDetails2_Sheet1.Cells(Cnt, 1).Text
            MyRow("AggrAnnualReceipt") = Val(sprOtherDetails2_Sheet1.Cells(Cnt, 2).Text)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'Schedule K
        '**SchK **

        '**Schedule K Part A and B

        'Schedule K Part A
        StrSql = "Delete from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "' and Flag='1'"
        ' ScheduleK holds four grids in one table, told apart by Flag values 1 to 4. Each delete
        ' and select is filtered on its own Flag, so replacing one part leaves the rows of the
        ' other three untouched. Removing the Flag filter from any of these deletes would wipe
        ' rows that an earlier part had just saved.
        RunSql(StrSql)

        StrSql = "Select * from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' and Flag='1'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprSchK_PointA_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            ' The Flag written into each new row must match the filter of this part's delete.
            ' Otherwise a later save would not remove the row, and it would pile up.
            MyRow("Flag") = 1
            MyRow("FName") = sprSchK_PointA_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprSchK_PointA_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprSchK_PointA_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprSchK_PointA_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprSchK_PointA_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprSchK_PointA_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprSchK_PointA_Sheet1.Cells(Cnt, 6).Text
            MyRow("StateName") = sprSchK_PointA_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprSchK_PointA_Sheet1.Cells(Cnt, 8).Text
            MyRow("PAN") = sprSchK_PointA_Sheet1.Cells(Cnt, 9).Text
            ' Columns 0 to 10 of every ScheduleK grid follow the same layout: name parts, four
            ' address lines, state, pin, PAN and AadharNo, all stored as text.
            MyRow("AadharNo") = sprSchK_PointA_Sheet1.Cells(Cnt, 10).Text

            RtDt.Rows.Add(MyRow)

        Next
        UpdateDataSet(StrSql, RtDt)

        'Schedule K Part B

        StrSql = "Delete from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "' and Flag='2'"
        ' Part B of ScheduleK: the same delete, empty select and rebuild cycle, limited to Flag 2.
        RunSql(StrSql)

        StrSql = "Select * from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' and Flag='2'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprSchK_PointB_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            ' Must stay 2 to match this part's delete and select filter.
            MyRow("Flag") = 2
            MyRow("FName") = sprSchK_PointB_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprSchK_PointB_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprSchK_PointB_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprSchK_PointB_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprSchK_PointB_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprSchK_PointB_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprSchK_PointB_Sheet1.Cells(Cnt, 6).Text
            MyRow("StateName") = sprSchK_PointB_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprSchK_PointB_Sheet1.Cells(Cnt, 8).Text
            MyRow("PAN") = sprSchK_PointB_Sheet1.Cells(Cnt, 9).Text
            MyRow("AadharNo") = sprSchK_PointB_Sheet1.Cells(Cnt, 10).Text


            RtDt.Rows.Add(MyRow)

        Next
        UpdateDataSet(StrSql, RtDt)

        'Schedule K Part C

        StrSql = "Delete from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "' and Flag='3'"
        ' Part C of ScheduleK: the same cycle, limited to Flag 3.
        RunSql(StrSql)

        StrSql = "Select * from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' and Flag='3'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprSchK_PointC_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            ' Must stay 3 to match this part's delete and select filter.
            MyRow("Flag") = 3

            MyRow("FName") = sprSchK_PointC_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprSchK_PointC_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprSchK_PointC_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprSchK_PointC_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprSchK_PointC_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprSchK_PointC_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprSchK_PointC_Sheet1.Cells(Cnt, 6).Text
            MyRow("StateName") = sprSchK_PointC_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprSchK_PointC_Sheet1.Cells(Cnt, 8).Text
            MyRow("PAN") = sprSchK_PointC_Sheet1.Cells(Cnt, 9).Text
            MyRow("AadharNo") = sprSchK_PointC_Sheet1.Cells(Cnt, 10).Text


            RtDt.Rows.Add(MyRow)

        Next
        UpdateDataSet(StrSql, RtDt)

        'Schedule K Part D

        StrSql = "Delete from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "' and Flag='4'"
        ' Part D of ScheduleK: the same cycle, limited to Flag 4.
        RunSql(StrSql)

        StrSql = "Select * from ScheduleK where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' and Flag='4'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprSchK_PointD_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            ' Must stay 4 to match this part's delete and select filter.
            MyRow("Flag") = 4
            MyRow("FName") = sprSchK_PointD_Sheet1.Cells(Cnt, 0).Text
            MyRow("MName") = sprSchK_PointD_Sheet1.Cells(Cnt, 1).Text
            MyRow("LName") = sprSchK_PointD_Sheet1.Cells(Cnt, 2).Text
            MyRow("Address1") = sprSchK_PointD_Sheet1.Cells(Cnt, 3).Text
            MyRow("Address2") = sprSchK_PointD_Sheet1.Cells(Cnt, 4).Text
            MyRow("Address3") = sprSchK_PointD_Sheet1.Cells(Cnt, 5).Text
            MyRow("Address4") = sprSchK_PointD_Sheet1.Cells(Cnt, 6).Text
            MyRow("StateName") = sprSchK_PointD_Sheet1.Cells(Cnt, 7).Text
            MyRow("Pin") = sprSchK_PointD_Sheet1.Cells(Cnt, 8).Text
            MyRow("PAN") = sprSchK_PointD_Sheet1.Cells(Cnt, 9).Text
            MyRow("AadharNo") = sprSchK_PointD_Sheet1.Cells(Cnt, 10).Text


            RtDt.Rows.Add(MyRow)

        Next
        UpdateDataSet(StrSql, RtDt)

        'Updation For Project Details

        StrSql = "Delete from DetailsOfProject where AssesseeNo='" + intAssesseeNo.ToString + "'  and AY='" + strAY.ToString + "'"

        ' Same delete, empty select and rebuild cycle for DetailsOfProject, with one row per
        ' filled row of the project grid.
        RunSql(StrSql)

        StrSql = "Select * from DetailsOfProject where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)

        For Cnt As Integer = 0 To sprProjectDetails_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString

            ' All twelve project columns, including the amount in column 7 and the date in column
            ' 8, are stored as cell text without Val.
            MyRow("ProjectName") = sprProjectDetails_Sheet1.Cells(Cnt, 0).Text
            MyRow("NatureOfActivity") = sprProjectDetails_Sheet1.Cells(Cnt, 1).Text
            MyRow("Classification") = sprProjectDetails_Sheet1.Cells(Cnt, 2).Text
            MyRow("ApprovalNo") = sprProjectDetails_Sheet1.Cells(Cnt, 3).Text
            MyRow("ApprovingAuthority") = sprProjectDetails_Sheet1.Cells(Cnt, 4).Text
            MyRow("SecExemption") = sprProjectDetails_Sheet1.Cells(Cnt, 5).Text
            MyRow("SecExemOth") = sprProjectDetails_Sheet1.Cells(Cnt, 6).Text
            MyRow("AggAnnuAmt") = sprProjectDetails_Sheet1.Cells(Cnt, 7).Text
            MyRow("RegDate") = sprProjectDetails_Sheet1.Cells(Cnt, 8).Text
            MyRow("RegSec") = sprProjectDetails_Sheet1.Cells(Cnt, 9).Text
            MyRow("RegsecOth") = sprProjectDetails_Sheet1.Cells(Cnt, 10).Text
            MyRow("ProjectAddress") = sprProjectDetails_Sheet1.Cells(Cnt, 11).Text
            RtDt.Rows.Add(MyRow)
        Next

        UpdateDataSet(StrSql, RtDt)

        'CR 68380
        If strAY >= "2019-20" Then

            ' Runs only when strAY compares at or above '2019-20'. The comparison is between
            ' strings, which orders years correctly only while every value keeps the same
            ' four-digit 'YYYY-YY' form. '2020-21' passes because its third character '2' is above
            ' '1'. '2018-19' fails because its fourth character '8' is below '9'. For a failing
            ' year neither table below is touched, so any rows already stored for the key stay as
            ' they were.
            StrSql = "Delete from AOPTrustUnderITADtls where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
            RunSql(StrSql)

            StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
            RtDt = New DataTable
            RtDt = GetTable(StrSql)
            For Cnt As Integer = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
                MyRow = RtDt.NewRow
                MyRow("AssesseeNo") = intAssesseeNo.ToString
                MyRow("AY") = strAY.ToString

                ' Five grid columns per row, all stored as text, including the date in column 2.
                MyRow("AOPSec") = sprRegApprUnderITADtls_Sheet1.Cells(Cnt, 0).Text
                MyRow("AOPOthSec") = sprRegApprUnderITADtls_Sheet1.Cells(Cnt, 1).Text
                MyRow("AOPDate") = sprRegApprUnderITADtls_Sheet1.Cells(Cnt, 2).Text
                MyRow("AOPApproveNo") = sprRegApprUnderITADtls_Sheet1.Cells(Cnt, 3).Text
                MyRow("AOPAppAuth") = sprRegApprUnderITADtls_Sheet1.Cells(Cnt, 4).Text

                RtDt.Rows.Add(MyRow)
            Next
            UpdateDataSet(StrSql, RtDt)

            ' Same cycle for AOPTrustUnderOthITADtls, inside the same year test as the table
            ' above.
            StrSql = "Delete from AOPTrustUnderOthITADtls where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
            RunSql(StrSql)

            StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
            RtDt = New DataTable
            RtDt = GetTable(StrSql)
            For Cnt As Integer = 0 To sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1
                MyRow = RtDt.NewRow
                MyRow("AssesseeNo") = intAssesseeNo.ToString
                MyRow("AY") = strAY.ToString

                MyRow("AOPTrustUndLaw") = sprRegApprUnderOthITADtls_Sheet1.Cells(Cnt, 0).Text
                MyRow("AOPTrustDate") = sprRegApprUnderOthITADtls_Sheet1.Cells(Cnt, 1).Text
                MyRow("AOPTrustReg") = sprRegApprUnderOthITADtls_Sheet1.Cells(Cnt, 2).Text
                MyRow("AOPTrustAuth") = sprRegApprUnderOthITADtls_Sheet1.Cells(Cnt, 3).Text

                RtDt.Rows.Add(MyRow)
            Next
            UpdateDataSet(StrSql, RtDt)
        End If


        '/////////////SchLa////////////
        StrSql = "Delete from ScheduleLA  where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        ' Same delete and empty select, but ScheduleLA always receives exactly one row. No row
        ' count is checked, so a row is inserted even when every cell of the grid is blank.
        RunSql(StrSql)
        StrSql = "Select * from ScheduleLA where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        Dim SchLADt As New DataTable()
        SchLADt = GetTable(StrSql)


        MyRow = SchLADt.NewRow()
        MyRow("AssesseeNo") = intAssesseeNo.ToString
        MyRow("AY") = strAY.ToString

        ' The values come from column 1, rows 0 to 5, one field per row, all stored as text,
        ' including both dates.
        MyRow("BooksMaintained") = sprSchLA_Sheet1.Cells(0, 1).Text
        MyRow("VoluntaryContribution") = sprSchLA_Sheet1.Cells(1, 1).Text
        MyRow("AccountAudited") = sprSchLA_Sheet1.Cells(2, 1).Text
        MyRow("DateOfAudit") = sprSchLA_Sheet1.Cells(3, 1).Text
        MyRow("29CSubmitted") = sprSchLA_Sheet1.Cells(4, 1).Text
        MyRow("DateOfSubmission") = sprSchLA_Sheet1.Cells(5, 1).Text

        SchLADt.Rows.Add(MyRow)
        UpdateDataSet(StrSql, SchLADt)

        '/////////////SchLA////////////

        '/////////////SchET////////////
        StrSql = "Delete from ScheduleET  where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        ' ScheduleET also always receives exactly one row per save, built from fixed cells of
        ' sprET_Sheet1.
        RunSql(StrSql)

        StrSql = "Select * from ScheduleET where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        Dim SchETDt As New DataTable()
        SchETDt = GetTable(StrSql)

        MyRow = SchETDt.NewRow()
        MyRow("AssesseeNo") = intAssesseeNo.ToString
        MyRow("AY") = strAY.ToString

        ' Rows 0 to 5 of column 2 are stored as text.
        MyRow("BooksMaintained") = sprET_Sheet1.Cells(0, 2).Text
        MyRow("RecordOfViluntary") = sprET_Sheet1.Cells(1, 2).Text
        MyRow("RecordOfPerson") = sprET_Sheet1.Cells(2, 2).Text
        MyRow("AccountAudited") = sprET_Sheet1.Cells(3, 2).Text
        MyRow("DateOfAudit") = sprET_Sheet1.Cells(4, 2).Text
        MyRow("rule17CA") = sprET_Sheet1.Cells(5, 2).Text
        ' Row 6 of the grid is not read. Rows 7 to 13 hold the amounts and are read through Value
        ' and Val.
        MyRow("OpeningBal") = Val(sprET_Sheet1.Cells(7, 2).Value)
        MyRow("VoluntaryContribution") = Val(sprET_Sheet1.Cells(8, 2).Value)
        MyRow("TotalVoluntary") = Val(sprET_Sheet1.Cells(9, 2).Value)
        MyRow("AmtDistributed") = Val(sprET_Sheet1.Cells(10, 2).Value)
        MyRow("AmtSpent") = Val(sprET_Sheet1.Cells(11, 2).Value)
        MyRow("TotalAmt") = Val(sprET_Sheet1.Cells(12, 2).Value)
        MyRow("ClosingBal") = Val(sprET_Sheet1.Cells(13, 2).Value)


        SchETDt.Rows.Add(MyRow)
        UpdateDataSet(StrSql, SchETDt)

        '/////////////SchET////////////

        '/////////////SchVC////////////
        StrSql = "Delete from ScheduleVC  where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        ' ScheduleVC likewise always receives exactly one row built from fixed cells.
        RunSql(StrSql)
        StrSql = "Select * from ScheduleVC where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        Dim SchVCDt As New DataTable()
        SchVCDt = GetTable(StrSql)

        MyRow = SchVCDt.NewRow()
        MyRow("AssesseeNo") = intAssesseeNo.ToString
        MyRow("AY") = strAY.ToString

        ' All amounts come from column 4. Rows 0, 2, 9 and 14 are not read, and each other row
        ' from 1 to 17 feeds exactly one field. Moving a grid row would therefore send an amount
        ' to the wrong column.
        MyRow("Local_corpus") = Val(sprVC_Sheet1.Cells(1, 4).Value)
        MyRow("GrantsReceivedFormGovt") = Val(sprVC_Sheet1.Cells(3, 4).Value)
        MyRow("GrantsReceivedFromCompanie") = Val(sprVC_Sheet1.Cells(4, 4).Value)
        MyRow("OtherSpecificGrants") = Val(sprVC_Sheet1.Cells(5, 4).Value)
        MyRow("Local_other") = Val(sprVC_Sheet1.Cells(6, 4).Value)
        MyRow("TotLocalother") = Val(sprVC_Sheet1.Cells(7, 4).Value)
        MyRow("Local_Voluntary") = Val(sprVC_Sheet1.Cells(8, 4).Value)
        MyRow("Foreign_corpus") = Val(sprVC_Sheet1.Cells(10, 4).Value)
        MyRow("Foreign_other") = Val(sprVC_Sheet1.Cells(11, 4).Value)
        MyRow("Foreign_Foreign") = Val(sprVC_Sheet1.Cells(12, 4).Value)
        MyRow("TotalContribution") = Val(sprVC_Sheet1.Cells(13, 4).Value)
        MyRow("Aggregate") = Val(sprVC_Sheet1.Cells(15, 4).Value)
        MyRow("donation5per") = Val(sprVC_Sheet1.Cells(16, 4).Value)
        MyRow("Donation115BBC") = Val(sprVC_Sheet1.Cells(17, 4).Value)

        SchVCDt.Rows.Add(MyRow)
        UpdateDataSet(StrSql, SchVCDt)

        '/////////////SchVC////////////

        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        Dim AIDt As New DataTable
        AIDt = GetTable(StrSql)
        ' Records which path was taken so that only a newly built row is added to AIDt. Adding the
        ' loaded row as well would fail, because it already belongs to that table.
        Dim NewRoww As Boolean = False
        If AIDt.Rows.Count > 0 Then
            ' If more than one row exists for this key, only the first is loaded and updated.
            MyRow = AIDt.Rows(0)
            NewRoww = False
        Else
            MyRow = AIDt.NewRow
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            NewRoww = True
        End If
        ' The income fields in this block are written for every year before the year-specific
        ' expense fields.
        MyRow("RecptMainObjAI") = Val(Me.txtSchAIRec.Text)
        MyRow("RecptsIncidentalObjAI") = Val(Me.txtSchAIIncidental.Text)
        MyRow("RentAI") = Val(Me.txtSchAIRent.Text)
        MyRow("CommissionAI") = Val(Me.txtSchAIComm.Text)
        MyRow("DividendIncomeAI") = Val(Me.txtSchAIDivident.Text)
        MyRow("InterestIncomeAI") = Val(Me.txtSchAIInterest.Text)
        MyRow("AgricultureIncomeAI") = Val(Me.txtSchAIAgri.Text)
        MyRow("TotalofOtherIncomesAI") = Val(Me.txtSchAIOtherInc.Text)
        MyRow("TotalAIIncomeAI") = Val(Me.txtSchAITot.Text)

        ' Cases are tested in order using string comparison. '2020-21' and later take the first
        ' branch, exactly '2019-20' takes the second, and anything else, such as '2018-19' or
        ' '2017-18', falls to the third. The first two branches both read sprER19_Sheet1 and the
        ' txtEC text boxes, but they take several fields from different grid rows.
        Select Case strAY
            Case Is >= "2020-21"
                ' Several ER2 columns are fed from text boxes whose names do not match them, for
                ' example DonationER2 from txtSchAINetConsdrnTrnsfrCapAsst. The pairing is defined
                ' only by these assignments.
                MyRow("DonationER2") = Val(Me.txtSchAINetConsdrnTrnsfrCapAsst.Text)
                MyRow("ShlrshipER2") = Val(Me.txtAmtExemption11D2017.Text)

                MyRow("DonationER") = Val(txtVoluntryCorpus.Text)
                MyRow("ForegTrvExpER2") = Val(Me.txtVolContribution.Text)
                MyRow("CommissionER2") = Val(Me.txtAmtDsllwblUs111RWS40AIA.Text)
                MyRow("RoyaltyER2") = Val(Me.txtIncChargeableUs11_1.Text)

                ' In this layout, grid rows 1 to 15 feed the first run of fields. Rows 0, 16 and
                ' 17 are not read, so OthThanCorpusER starts at row 18.
                MyRow("RentER") = Val(Me.sprER19_Sheet1.Cells(1, 1).Value)
                MyRow("RepairER") = Val(Me.sprER19_Sheet1.Cells(2, 1).Value)
                MyRow("CompensationER") = Val(Me.sprER19_Sheet1.Cells(3, 1).Value)
                MyRow("InsuranceER") = Val(Me.sprER19_Sheet1.Cells(4, 1).Value)
                MyRow("WorkStafWelfareExpER") = Val(Me.sprER19_Sheet1.Cells(5, 1).Value)
                MyRow("EntertainHospitER") = Val(Me.sprER19_Sheet1.Cells(6, 1).Value)
                MyRow("AdvertisementER") = Val(Me.sprER19_Sheet1.Cells(7, 1).Value)
                MyRow("CommissionER") = Val(Me.sprER19_Sheet1.Cells(8, 1).Value)
                MyRow("RoyaltyER") = Val(Me.sprER19_Sheet1.Cells(9, 1).Value)
                MyRow("PrfnlCsulncyFeeER") = Val(Me.sprER19_Sheet1.Cells(10, 1).Value)
                MyRow("CovncTrvlExpER") = Val(Me.sprER19_Sheet1.Cells(11, 1).Value)
                MyRow("ForegTrvExpER") = Val(Me.sprER19_Sheet1.Cells(12, 1).Value)
                MyRow("ShlrshipER") = Val(Me.sprER19_Sheet1.Cells(13, 1).Value)
                MyRow("GiftER") = Val(Me.sprER19_Sheet1.Cells(14, 1).Value)
                MyRow("DepAmoztionER") = Val(Me.sprER19_Sheet1.Cells(15, 1).Value)

                MyRow("OthThanCorpusER") = Val(Me.sprER19_Sheet1.Cells(18, 1).Value)
                MyRow("RatesTaxPaidPayGovtER") = Val(Me.sprER19_Sheet1.Cells(19, 1).Value)
                MyRow("AuditFeeER") = Val(Me.sprER19_Sheet1.Cells(20, 1).Value)
                MyRow("TotothRevExpER") = Val(Me.sprER19_Sheet1.Cells(21, 1).Value)
                MyRow("ExpTotalER") = Val(Me.sprER19_Sheet1.Cells(22, 1).Value)
                MyRow("BadDebtsER") = Val(Me.sprER19_Sheet1.Cells(23, 1).Value)
                MyRow("ProvisionER") = Val(Me.sprER19_Sheet1.Cells(24, 1).Value)
                MyRow("InterestER") = Val(Me.sprER19_Sheet1.Cells(25, 1).Value)
                MyRow("ProvisionER2") = Val(Me.sprER19_Sheet1.Cells(26, 1).Value)
                MyRow("InterestER2") = Val(Me.sprER19_Sheet1.Cells(27, 1).Value)
                MyRow("RentER2") = Val(Me.sprER19_Sheet1.Cells(29, 1).Value)
                MyRow("RepairER2") = Val(Me.sprER19_Sheet1.Cells(30, 1).Value)

                ' CorpusER comes from row 31 in this layout. Row 28 and rows 33 to 35 are not
                ' read.
                MyRow("CorpusER") = Val(Me.sprER19_Sheet1.Cells(31, 1).Value)
                MyRow("CompensationER2") = Val(Me.sprER19_Sheet1.Cells(32, 1).Value)


                MyRow("InsuranceER2") = Val(Me.sprER19_Sheet1.Cells(36, 1).Value)
                MyRow("WorkStafWelfareExpER2") = Val(Me.sprER19_Sheet1.Cells(37, 1).Value)
                MyRow("EntertainHospitER2") = Val(Me.sprER19_Sheet1.Cells(38, 1).Value)
                MyRow("AdvertisementER2") = Val(Me.sprER19_Sheet1.Cells(39, 1).Value)
                MyRow("AuditFeeER2") = Val(Me.sprER19_Sheet1.Cells(40, 1).Value) 'End CR 68380

                ' The EC columns take text boxes whose names differ from the columns, for example
                ' TotofCapExpEC from txtECBorrowedFund. The same pairing is repeated in the
                ' 2019-20 branch.
                MyRow("AddCapWorkEC") = Val(txtSchECCapitalWork19.Text)
                MyRow("AcqtFixAsstEC") = Val(txtECAcqtFixAsst.Text)
                MyRow("AddCapWorkEC2") = Val(txtECExetnus111A.Text)
                MyRow("NetTrasferCapAsstEC") = Val(txtECOtherCapitalExp.Text)
                MyRow("TotofAddCapAcqEC") = Val(txtECTotofOthCapExp.Text)
                MyRow("Exetnus111AEC") = Val(txtECIncDerFrmPrprty.Text)
                MyRow("NetTranfCapAssExeus111AEC") = Val(txtECIncDeemdPrcdngYr.Text)
                MyRow("TotofOthCapExpEC") = Val(txtECEarlierYrIncUpto15Per.Text)
                MyRow("TotofCapExpEC") = Val(txtECBorrowedFund.Text)
                MyRow("NetTranfCapAssExeus111AEC2") = Val(txtECTotOthInc.Text)

            Case Is = "2019-20"
                ' Same fields as the branch above, but the 2019-20 grid places several of them at
                ' different rows. For example, CorpusER comes from row 19 instead of 31, and
                ' InsuranceER2 from row 37 instead of 36.
                MyRow("DonationER2") = Val(Me.txtSchAINetConsdrnTrnsfrCapAsst.Text)
                MyRow("ShlrshipER2") = Val(Me.txtAmtExemption11D2017.Text)

                MyRow("DonationER") = Val(txtVoluntryCorpus.Text)
                MyRow("ForegTrvExpER2") = Val(Me.txtVolContribution.Text)
                MyRow("CommissionER2") = Val(Me.txtAmtDsllwblUs111RWS40AIA.Text)
                MyRow("RoyaltyER2") = Val(Me.txtIncChargeableUs11_1.Text)

                MyRow("RentER") = Val(Me.sprER19_Sheet1.Cells(1, 1).Value)
                MyRow("RepairER") = Val(Me.sprER19_Sheet1.Cells(2, 1).Value)
                MyRow("CompensationER") = Val(Me.sprER19_Sheet1.Cells(3, 1).Value)
                MyRow("InsuranceER") = Val(Me.sprER19_Sheet1.Cells(4, 1).Value)
                MyRow("WorkStafWelfareExpER") = Val(Me.sprER19_Sheet1.Cells(5, 1).Value)
                MyRow("EntertainHospitER") = Val(Me.sprER19_Sheet1.Cells(6, 1).Value)
                MyRow("AdvertisementER") = Val(Me.sprER19_Sheet1.Cells(7, 1).Value)
                MyRow("CommissionER") = Val(Me.sprER19_Sheet1.Cells(8, 1).Value)
                MyRow("RoyaltyER") = Val(Me.sprER19_Sheet1.Cells(9, 1).Value)
                MyRow("PrfnlCsulncyFeeER") = Val(Me.sprER19_Sheet1.Cells(10, 1).Value)
                MyRow("CovncTrvlExpER") = Val(Me.sprER19_Sheet1.Cells(11, 1).Value)
                MyRow("ForegTrvExpER") = Val(Me.sprER19_Sheet1.Cells(12, 1).Value)
                MyRow("ShlrshipER") = Val(Me.sprER19_Sheet1.Cells(13, 1).Value)
                MyRow("GiftER") = Val(Me.sprER19_Sheet1.Cells(14, 1).Value)
                MyRow("DepAmoztionER") = Val(Me.sprER19_Sheet1.Cells(15, 1).Value)
                ' In this layout rows 16 to 18 and row 30 are not read, so RentER2 comes from row
                ' 31 and RepairER2 from row 32.
                MyRow("CorpusER") = Val(Me.sprER19_Sheet1.Cells(19, 1).Value)
                MyRow("OthThanCorpusER") = Val(Me.sprER19_Sheet1.Cells(20, 1).Value)
                MyRow("RatesTaxPaidPayGovtER") = Val(Me.sprER19_Sheet1.Cells(21, 1).Value)
                MyRow("AuditFeeER") = Val(Me.sprER19_Sheet1.Cells(22, 1).Value)
                MyRow("TotothRevExpER") = Val(Me.sprER19_Sheet1.Cells(23, 1).Value)
                MyRow("ExpTotalER") = Val(Me.sprER19_Sheet1.Cells(24, 1).Value)
                MyRow("BadDebtsER") = Val(Me.sprER19_Sheet1.Cells(25, 1).Value)
                MyRow("ProvisionER") = Val(Me.sprER19_Sheet1.Cells(26, 1).Value)
                MyRow("InterestER") = Val(Me.sprER19_Sheet1.Cells(27, 1).Value)
                MyRow("ProvisionER2") = Val(Me.sprER19_Sheet1.Cells(28, 1).Value)
                MyRow("InterestER2") = Val(Me.sprER19_Sheet1.Cells(29, 1).Value)
                MyRow("RentER2") = Val(Me.sprER19_Sheet1.Cells(31, 1).Value)
                MyRow("RepairER2") = Val(Me.sprER19_Sheet1.Cells(32, 1).Value)
                MyRow("CompensationER2") = Val(Me.sprER19_Sheet1.Cells(33, 1).Value)
                ' Rows 34 to 36 are not read here, and AuditFeeER2 comes from row 41 rather than
                ' row 40.
                MyRow("InsuranceER2") = Val(Me.sprER19_Sheet1.Cells(37, 1).Value)
                MyRow("WorkStafWelfareExpER2") = Val(Me.sprER19_Sheet1.Cells(38, 1).Value)
                MyRow("EntertainHospitER2") = Val(Me.sprER19_Sheet1.Cells(39, 1).Value)
                MyRow("AdvertisementER2") = Val(Me.sprER19_Sheet1.Cells(40, 1).Value)
                MyRow("AuditFeeER2") = Val(Me.sprER19_Sheet1.Cells(41, 1).Value) 'End CR 68380
                MyRow("AddCapWorkEC") = Val(txtSchECCapitalWork19.Text)
                MyRow("AcqtFixAsstEC") = Val(txtECAcqtFixAsst.Text)
                MyRow("AddCapWorkEC2") = Val(txtECExetnus111A.Text)
                MyRow("NetTrasferCapAsstEC") = Val(txtECOtherCapitalExp.Text)
                MyRow("TotofAddCapAcqEC") = Val(txtECTotofOthCapExp.Text)
                MyRow("Exetnus111AEC") = Val(txtECIncDerFrmPrprty.Text)
                MyRow("NetTranfCapAssExeus111AEC") = Val(txtECIncDeemdPrcdngYr.Text)
                MyRow("TotofOthCapExpEC") = Val(txtECEarlierYrIncUpto15Per.Text)
                MyRow("TotofCapExpEC") = Val(txtECBorrowedFund.Text)
                MyRow("NetTranfCapAssExeus111AEC2") = Val(txtECTotOthInc.Text)

            Case Else
                ' Years before 2019-20 use sprER_Sheet1. Column 1 holds one field per row from 0
                ' to 25, with row 14 not read.
                MyRow("RentER") = Val(sprER_Sheet1.Cells(0, 1).Value)
                MyRow("RepairER") = Val(sprER_Sheet1.Cells(1, 1).Value)
                MyRow("CompensationER") = Val(sprER_Sheet1.Cells(2, 1).Value)

                MyRow("InsuranceER") = Val(sprER_Sheet1.Cells(3, 1).Value)
                MyRow("WorkStafWelfareExpER") = Val(sprER_Sheet1.Cells(4, 1).Value)
                MyRow("EntertainHospitER") = Val(sprER_Sheet1.Cells(5, 1).Value)
                MyRow("AdvertisementER") = Val(sprER_Sheet1.Cells(6, 1).Value)
                MyRow("CommissionER") = Val(sprER_Sheet1.Cells(7, 1).Value)
                MyRow("RoyaltyER") = Val(sprER_Sheet1.Cells(8, 1).Value)
                MyRow("PrfnlCsulncyFeeER") = Val(sprER_Sheet1.Cells(9, 1).Value)
                MyRow("CovncTrvlExpER") = Val(sprER_Sheet1.Cells(10, 1).Value)
                MyRow("ForegTrvExpER") = Val(sprER_Sheet1.Cells(11, 1).Value)
                MyRow("ShlrshipER") = Val(sprER_Sheet1.Cells(12, 1).Value)
                MyRow("GiftER") = Val(sprER_Sheet1.Cells(13, 1).Value)
                MyRow("CorpusER") = Val(sprER_Sheet1.Cells(15, 1).Value)
                MyRow("OthThanCorpusER") = Val(sprER_Sheet1.Cells(16, 1).Value)
                MyRow("RatesTaxPaidPayGovtER") = Val(sprER_Sheet1.Cells(17, 1).Value)
                MyRow("AuditFeeER") = Val(sprER_Sheet1.Cells(18, 1).Value)
                MyRow("TotothRevExpER") = Val(sprER_Sheet1.Cells(19, 1).Value)
                MyRow("ExpTotalER") = Val(sprER_Sheet1.Cells(20, 1).Value)
                MyRow("BadDebtsER") = Val(sprER_Sheet1.Cells(21, 1).Value)
                MyRow("ProvisionER") = Val(sprER_Sheet1.Cells(22, 1).Value)
                MyRow("InterestER") = Val(sprER_Sheet1.Cells(23, 1).Value)
                ' In this layout DepAmoztionER is read from row 24, after InterestER, and
                ' TotRevExpER from row 25. This branch writes TotRevExpER, which neither of the
                ' two branches above assigns.
                MyRow("DepAmoztionER") = Val(sprER_Sheet1.Cells(24, 1).Value)
                MyRow("TotRevExpER") = Val(sprER_Sheet1.Cells(25, 1).Value)

                If strAY >= "2018-19" Then
                    ' The second column of amounts is saved only from '2018-19' on. For an earlier
                    ' year no ER2 column is assigned, so an existing row keeps its previous ER2
                    ' values.
                    MyRow("RentER2") = Val(sprER_Sheet1.Cells(0, 2).Value)
                    MyRow("RepairER2") = Val(sprER_Sheet1.Cells(1, 2).Value)
                    MyRow("CompensationER2") = Val(sprER_Sheet1.Cells(2, 2).Value)
                    MyRow("InsuranceER2") = Val(sprER_Sheet1.Cells(3, 2).Value)
                    MyRow("WorkStafWelfareExpER2") = Val(sprER_Sheet1.Cells(4, 2).Value)
                    MyRow("EntertainHospitER2") = Val(sprER_Sheet1.Cells(5, 2).Value)
                    MyRow("AdvertisementER2") = Val(sprER_Sheet1.Cells(6, 2).Value)
                    MyRow("CommissionER2") = Val(sprER_Sheet1.Cells(7, 2).Value)
                    MyRow("RoyaltyER2") = Val(sprER_Sheet1.Cells(8, 2).Value)
                    MyRow("PrfnlCsulncyFeeER2") = Val(sprER_Sheet1.Cells(9, 2).Value)
                    MyRow("CovncTrvlExpER2") = Val(sprER_Sheet1.Cells(10, 2).Value)
                    MyRow("ForegTrvExpER2") = Val(sprER_Sheet1.Cells(11, 2).Value)
                    MyRow("ShlrshipER2") = Val(sprER_Sheet1.Cells(12, 2).Value)
                    MyRow("GiftER2") = Val(sprER_Sheet1.Cells(13, 2).Value)
                    MyRow("CorpusER2") = Val(sprER_Sheet1.Cells(15, 2).Value)
                    MyRow("OthThanCorpusER2") = Val(sprER_Sheet1.Cells(16, 2).Value)
                    MyRow("RatesTaxPaidPayGovtER2") = Val(sprER_Sheet1.Cells(17, 2).Value)
                    MyRow("AuditFeeER2") = Val(sprER_Sheet1.Cells(18, 2).Value)
                    MyRow("TotothRevExpER2") = Val(sprER_Sheet1.Cells(19, 2).Value)
                    MyRow("ExpTotalER2") = Val(sprER_Sheet1.Cells(20, 2).Value)
                    MyRow("BadDebtsER2") = Val(sprER_Sheet1.Cells(21, 2).Value)
                    MyRow("ProvisionER2") = Val(sprER_Sheet1.Cells(22, 2).Value)
                    MyRow("InterestER2") = Val(sprER_Sheet1.Cells(23, 2).Value)
                    MyRow("DepAmoztionER2") = Val(sprER_Sheet1.Cells(24, 2).Value)
                    MyRow("TotRevExpER2") = Val(sprER_Sheet1.Cells(25, 2).Value)
                End If

                ' The older years read the EC values from the text boxes without the 19 suffix.
                MyRow("AddCapWorkEC") = Val(txtSchECCapitalWork.Text)
                MyRow("AcqtFixAsstEC") = Val(txtSchECCapAsset.Text)
                MyRow("TotofAddCapAcqEC") = Val(txtCapTotal.Text)
                MyRow("NetTrasferCapAsstEC") = Val(txtNetTrasferCapAsst.Text)
                MyRow("Exetnus111AEC") = Val(txtSchECExempt.Text)
                MyRow("NetTranfCapAssExeus111AEC") = Val(txtSchECConsi.Text)
                MyRow("TotofOthCapExpEC") = Val(txtSchECDesc.Text)
                MyRow("TotofCapExpEC") = Val(txtSchECTotal.Text)
                If strAY >= "2018-19" Then
                    ' Same year test as above. This second set has no counterpart for
                    ' TotofOthCapExpEC.
                    MyRow("AddCapWorkEC2") = Val(txtSchECCapitalWork2.Text)
                    MyRow("AcqtFixAsstEC2") = Val(txtSchECCapAsset2.Text)
                    MyRow("TotofAddCapAcqEC2") = Val(txtCapTotal2.Text)
                    MyRow("NetTrasferCapAsstEC2") = Val(txtNetTrasferCapAsst2.Text)
                    MyRow("Exetnus111AEC2") = Val(txtSchECExempt2.Text)
                    MyRow("NetTranfCapAssExeus111AEC2") = Val(txtSchECConsi2.Text)
                    MyRow("TotofCapExpEC2") = Val(txtSchECTotal2.Text)

                End If
        End Select


        ' Written after the Select Case, so every year branch stores these fields. Rows 0 to 10 of
        ' column 1 map one to one onto the 115TD fields.
        MyRow("FMVTotTrustInstTD") = Val(spr115TD_Sheet1.Cells(0, 1).Value)
        MyRow("LessTotLiaTrustInstTD") = Val(spr115TD_Sheet1.Cells(1, 1).Value)
        MyRow("NetValAsstTD") = Val(spr115TD_Sheet1.Cells(2, 1).Value)
        MyRow("FMVAsstAcqrdRfrdSec101TD") = Val(spr115TD_Sheet1.Cells(3, 1).Value)
        MyRow("FMVAsstAcqPeriodFromDateCrtnTD") = Val(spr115TD_Sheet1.Cells(4, 1).Value)
        MyRow("FMVAsstTrnfsrdSec115TD2TD") = Val(spr115TD_Sheet1.Cells(5, 1).Value)
        MyRow("FMVTotalTD") = Val(spr115TD_Sheet1.Cells(6, 1).Value)
        MyRow("LiabilityRespectofAsset4AboveTD") = Val(spr115TD_Sheet1.Cells(7, 1).Value)
        MyRow("AccretedIncomeSection115TD") = Val(spr115TD_Sheet1.Cells(8, 1).Value)
        MyRow("AddIncPay115TDMarginalRateTD") = Val(spr115TD_Sheet1.Cells(9, 1).Value)
        MyRow("InterestPayable115TETD") = Val(spr115TD_Sheet1.Cells(10, 1).Value)

        ' Only a newly built row is added here. A loaded row is already in AIDt, and its edits
        ' reach UpdateDataSet as changes to that row.
        If NewRoww = True Then
            AIDt.Rows.Add(MyRow)
        End If
        UpdateDataSet(StrSql, AIDt)

        'Add Bank Data

        StrSql = "Delete from AOPTrust115TDBank  where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        ' Same delete, empty select and rebuild cycle for AOPTrust115TDBank, with one row per
        ' filled row of the bank grid.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrust115TDBank where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            ' Bank name, BSR code, challan serial and deposit date are stored as text. Only the
            ' amount in column 4 is converted with Val.
            MyRow("NameBankBranch") = spr115TDDetails_Sheet1.Cells(Cnt, 0).Text
            MyRow("BSRCode") = spr115TDDetails_Sheet1.Cells(Cnt, 1).Text
            MyRow("SrlNoOfChaln") = spr115TDDetails_Sheet1.Cells(Cnt, 2).Text
            MyRow("DateDep") = spr115TDDetails_Sheet1.Cells(Cnt, 3).Text
            MyRow("Amount115TD") = Val(spr115TDDetails_Sheet1.Cells(Cnt, 4).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)


        ' Uses the same load-or-create pattern as the AI section: there is no delete, and
        ' unassigned columns keep their stored values. In this filter AssesseeNo is written
        ' without quotes.
        StrSql = "select * from AOPTrustScheduleIE where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        ' Reset before reuse. Both branches below set the flag anyway, so the value left over from
        ' the AI section has no effect.
        NewRoww = False
        If RtDt.Rows.Count > 0 Then
            ' Only the first matching row is loaded and edited.
            MyRow = RtDt.Rows(0)
            NewRoww = False
        Else
            MyRow = RtDt.NewRow
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            NewRoww = True
        End If
        ' The IE1 fields come from the unprefixed text boxes and the IE2 fields from the txtIE2
        ' boxes, all parsed with Val.
        MyRow("IE1_TotRcptVoluntaryContr") = Val(txtTotRcptVoluntaryContr.Text)
        MyRow("IE1_AppIncTwrdsObjInstn") = Val(Me.txtAppIncTwrdsObjInstn.Text)
        MyRow("IE1_AccmltnOfInc") = Val(Me.txtAccmltnOfInc.Text)

        MyRow("IE2_TotRcptVoluntaryContr") = Val(Me.txtIE2TotRcptVoluntaryContr.Text)
        MyRow("IE2_AppIncTwrdsObjInstn") = Val(Me.txtIE2AppIncTwrdsObjInstn.Text)
        MyRow("IE2_AccmltnOfInc") = Val(Me.txtIE2AccmltnOfInc.Text)

        ' The combo's text is stored verbatim. The four income heads that follow are parsed with
        ' Val whatever the combo says.
        MyRow("IE2_AnyIncomeTaxable") = Me.cboIE2AnyIncomeTaxable.Text
        MyRow("IE2_IncomeFromHP") = Val(Me.txtIE2IncomeFromHP.Text)
        MyRow("IE2_IncomeFromBP") = Val(Me.txtIE2IncomeFromBP.Text)
        MyRow("IE2_IncomeFromCG") = Val(Me.txtIE2IncomeFromCG.Text)
        MyRow("IE2_IncomeFromOS") = Val(Me.txtIE2IncomeFromOS.Text)
        ' As with AIDt, only a newly built row is added, so a loaded row is not placed into the
        ' table twice.
        If NewRoww = True Then
            RtDt.Rows.Add(MyRow)
        End If
        UpdateDataSet(StrSql, RtDt)

        'IE Sch3
        StrSql = "Delete from AOPTrustSchIEIII  where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        ' Same delete, empty select and rebuild cycle for AOPTrustSchIEIII, with one row per
        ' filled grid row.
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprSchduleIE3_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            ' Columns 0 to 7 give the objective and the address parts, all stored as text,
            ' including the pin code.
            MyRow("ObjectiveOfInstitution") = sprSchduleIE3_Sheet1.Cells(Cnt, 0).Text
            MyRow("FlatDoorBlockNumber") = sprSchduleIE3_Sheet1.Cells(Cnt, 1).Text
            MyRow("PremisesBuildingName") = sprSchduleIE3_Sheet1.Cells(Cnt, 2).Text
            MyRow("RoadStreetPostOffice") = sprSchduleIE3_Sheet1.Cells(Cnt, 3).Text
            MyRow("AreaLocality") = sprSchduleIE3_Sheet1.Cells(Cnt, 4).Text
            MyRow("TownCityDistrict") = sprSchduleIE3_Sheet1.Cells(Cnt, 5).Text
            MyRow("StateCodeIE") = sprSchduleIE3_Sheet1.Cells(Cnt, 6).Text
            MyRow("PinCode") = sprSchduleIE3_Sheet1.Cells(Cnt, 7).Text
            ' Columns 8 to 11 are the four amounts, read through Value and stored as numbers.
            MyRow("TotRcptVoluntaryContr") = Val(sprSchduleIE3_Sheet1.Cells(Cnt, 8).Value)
            MyRow("GovtGrants") = Val(sprSchduleIE3_Sheet1.Cells(Cnt, 9).Value)
            MyRow("AmountAppliedObj") = Val(sprSchduleIE3_Sheet1.Cells(Cnt, 10).Value)
            MyRow("BalanceAccumulated") = Val(sprSchduleIE3_Sheet1.Cells(Cnt, 11).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        'IE Sch4
        StrSql = "Delete from AOPTrustSchIEIV  where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "' "
        ' Same cycle for AOPTrustSchIEIV. Its grid has one amount column fewer than the IE III
        ' grid.
        RunSql(StrSql)

        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY.ToString + "'"
        RtDt = New DataTable
        RtDt = GetTable(StrSql)
        For Cnt As Integer = 0 To sprSchduleIE4_Sheet1.NonEmptyRowCount - 1
            MyRow = RtDt.NewRow()
            MyRow("AssesseeNo") = intAssesseeNo.ToString
            MyRow("AY") = strAY.ToString
            MyRow("ObjectiveOfInstitution") = sprSchduleIE4_Sheet1.Cells(Cnt, 0).Text
            MyRow("FlatDoorBlockNumber") = sprSchduleIE4_Sheet1.Cells(Cnt, 1).Text
            MyRow("PremisesBuildingName") = sprSchduleIE4_Sheet1.Cells(Cnt, 2).Text
            MyRow("RoadStreetPostOffice") = sprSchduleIE4_Sheet1.Cells(Cnt, 3).Text
            MyRow("AreaLocality") = sprSchduleIE4_Sheet1.Cells(Cnt, 4).Text
            MyRow("TownCityDistrict") = sprSchduleIE4_Sheet1.Cells(Cnt, 5).Text
            MyRow("StateCodeIE") = sprSchduleIE4_Sheet1.Cells(Cnt, 6).Text
            MyRow("PinCode") = sprSchduleIE4_Sheet1.Cells(Cnt, 7).Text
            ' Columns 8 to 10 are the amounts. The address columns before them follow the same
            ' layout as the IE III grid.
            MyRow("GrossAnnualReceipts") = Val(sprSchduleIE4_Sheet1.Cells(Cnt, 8).Value)
            MyRow("AmountAppliedObj") = Val(sprSchduleIE4_Sheet1.Cells(Cnt, 9).Value)
            MyRow("BalanceAccumulated") = Val(sprSchduleIE4_Sheet1.Cells(Cnt, 10).Value)
            RtDt.Rows.Add(MyRow)
        Next
        UpdateDataSet(StrSql, RtDt)

        ' Set only after the calls of every section have returned. If any earlier step throws,
        ' this line is not reached and the label keeps its previous text.
        lblSave.Text = "Data Saved Successfully..."
    End Sub

End Class
