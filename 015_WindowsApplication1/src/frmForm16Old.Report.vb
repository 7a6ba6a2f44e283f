' Fills a Crystal Reports Form 16 document from the form's current on-screen values and from six
' detail tables in the database. PopulateForm16 first copies text box, combo and masked-date
' contents into named text objects of the passed report. It then queries Form16Annexure1Details,
' Form16Annexure2Details, Form16Deduction10Details, Form16OtherIncomeDetails,
' Form16InvestmentDetails and Form16ChapVIADetails for the current assessee and assessment year,
' and binds each result to a subreport. The blnIsMySql flag picks SQL Server (cnTPIT) or MySQL
' (cnTPITMysql), and the two branches run the same steps in the same order, so a change to one has
' to be repeated in the other. The method reads shared form state (strAY, intAssesseeNo, StrSql
' and the two connections) and needs a loaded report whose object and subreport names match the
' ones used here.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

    ' The Form 16 report filler that frmForm16Old's print calls: taken from frmForm16, which holds it.

    Private Sub PopulateForm16(ByRef ReportToPreview As CrystalDecisions.CrystalReports.Engine.ReportClass)

        Dim StrSqldescription As String
        ' The provider flag decides which connection and adapter type are used. Everything inside
        ' this branch, down to the last subreport, has a twin in the Else branch that differs only
        ' in adapter class and connection.
        If blnIsMySql = False Then
            StrSqldescription = ""

            ' The header repeats some values in several report objects. The certificate number
            ' goes to txtCertificateNo2 and txtCertificateNo1, and the TAN goes to txtTAN and
            ' txtDeductorTAN, so each copy printed on the form shows the same text.
            SetCrText(ReportToPreview, "txtCertificateNo2", txtCertificateNo.Text)
            SetCrText(ReportToPreview, "txtTAN", txtTAN.Text)

            SetCrText(ReportToPreview, "txtDeducteePAN2", txtEmployeePAN.Text)
            ' The assessment year string is written unchanged into two objects. It is the same
            ' strAY later bound as @AY in every detail query, so the printed year and the fetched
            ' rows always agree.
            SetCrText(ReportToPreview, "txtAY2", strAY)
            SetCrText(ReportToPreview, "txtAY", strAY)
            SetCrText(ReportToPreview, "txtCertificateNo1", txtCertificateNo.Text)

            SetCrText(ReportToPreview, "txtEmployeeName", txtEmployeeName.Text)
            ' The footer is built by plain concatenation. With employee name "A Kumar" and strAY
            ' "2019-20" it reads "A Kumar / AY 2019-20"; an empty name still leaves " / AY
            ' 2019-20".
            SetCrText(ReportToPreview, "txtFooterNote", txtEmployeeName.Text + " / AY " + strAY)
            SetCrText(ReportToPreview, "txtEmployeeAddress", txtEmployeeAddress.Text)
            SetCrText(ReportToPreview, "txtDeductorPAN", txtEmployerPAN.Text)
            SetCrText(ReportToPreview, "txtEmployerName", txtEmployerName.Text)
            SetCrText(ReportToPreview, "txtEmployerAddress", txtEmployerAddress.Text)
            SetCrText(ReportToPreview, "txtDeducteePAN", txtEmployeePAN.Text)
            ' Text2 takes the combo's designation, while the txtDesignation objects further down
            ' take txtCapacity, so the two designation fields come from different controls.
            SetCrText(ReportToPreview, "Text2", cboDesignation.Text)
            SetCrText(ReportToPreview, "txtDeductorTAN", txtTAN.Text)

            SetCrText(ReportToPreview, "txtCITAddress", txtCITAddress.Text)
            SetCrText(ReportToPreview, "txtCITCity", txtCITCity.Text)
            SetCrText(ReportToPreview, "txtCityPin", txtCITPin.Text)
            ' This is a string comparison, not a numeric one. It works because the year text has a
            ' fixed "YYYY-YY" shape compared character by character: "2020-21" passes because its
            ' third character '2' beats '1', and "2018-19" fails at the fourth character. When it
            ' fails, Text186 is not touched here and keeps whatever the report design holds.
            If strAY >= "2019-20" Then
                SetCrText(ReportToPreview, "Text186", "Education cess @ 4% (on 14 & 15)")
            End If

            ' IsDate guards CDate, which would throw on an unfilled or invalid mask. A valid entry
            ' is reformatted to day, abbreviated month and four-digit year, for example
            ' "01-Apr-2019" under an English culture. An invalid entry leaves the report object
            ' untouched.
            If IsDate(mskPeriodFrom.Text) Then
                SetCrText(ReportToPreview, "txtPeriodFrom", CDate(mskPeriodFrom.Text).ToString("dd-MMM-yyyy"))
            End If
            If IsDate(mskPeriodTo.Text) Then
                SetCrText(ReportToPreview, "txtPeriodTo", CDate(mskPeriodTo.Text).ToString("dd-MMM-yyyy"))
            End If
            ' Receipt rows 1 to 4 map one-to-one onto form controls with the same suffix.
            SetCrText(ReportToPreview, "txtReceiptNumber1", txtReceiptNumber1.Text)
            SetCrText(ReportToPreview, "txtReceiptNumber2", txtReceiptNumber2.Text)
            SetCrText(ReportToPreview, "txtReceiptNumber3", txtReceiptNumber3.Text)
            SetCrText(ReportToPreview, "txtReceiptNumber4", txtReceiptNumber4.Text)

            ' Row 5 carries the total exactly as the form shows it. No sum of rows 1 to 4 is
            ' worked out here, so a wrong total on screen prints as it is.
            SetCrText(ReportToPreview, "txtAmtPaid1", txtAmtPaid1.Text)
            SetCrText(ReportToPreview, "txtAmtPaid2", txtAmtPaid2.Text)
            SetCrText(ReportToPreview, "txtAmtPaid3", txtAmtPaid3.Text)
            SetCrText(ReportToPreview, "txtAmtPaid4", txtAmtPaid4.Text)
            SetCrText(ReportToPreview, "txtAmtPaid5", txtAmtPaid5.Text) ' Total

            ' The deducted-tax column follows the same 1-to-4 pattern, with the total taken from
            ' its own text box.
            SetCrText(ReportToPreview, "txtTotalTaxDeducted1", txtTotalTaxDeducted1.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted2", txtTotalTaxDeducted2.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted3", txtTotalTaxDeducted3.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted4", txtTotalTaxDeducted4.Text)
            SetCrText(ReportToPreview, "txtTotalOfTotalTaxDeducted", txtTotalOfTotalTaxDeducted.Text) 'Total of total

            SetCrText(ReportToPreview, "txtTotalTaxDeposited1", txtTotalTaxDeposited1.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited2", txtTotalTaxDeposited2.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited3", txtTotalTaxDeposited3.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited4", txtTotalTaxDeposited4.Text)
            ' Report object names and control names do not always match. Here txtTotalTaxDeposited
            ' receives txtTotalOfTotalTaxDeposited, so look at both sides when renaming either.
            SetCrText(ReportToPreview, "txtTotalTaxDeposited", txtTotalOfTotalTaxDeposited.Text) ' Total of Total

            ' The responsible person's name, parentage, capacity and place feed several
            ' verification blocks. Each block is a separate set of report objects with its own
            ' numeric suffix, and all of them are filled from the same controls.
            SetCrText(ReportToPreview, "txtAuthorizePerson1", txtPersonResponsibleName.Text)
            SetCrText(ReportToPreview, "txtFatherName1", txtSonOrDaughterOf.Text)
            SetCrText(ReportToPreview, "txtDesignation1", txtCapacity.Text)
            SetCrText(ReportToPreview, "txtPlace1", txtPlace.Text)

            SetCrText(ReportToPreview, "txtDesignation", txtCapacity.Text)

            SetCrText(ReportToPreview, "txtAuthorizePerson2", txtPersonResponsibleName.Text)
            ' The TDS total is worked out here rather than read from a single box. Val reads the
            ' leading number of each text, returns a Double and gives 0 for empty text. For
            ' example, "1500" and "2500.50" give 4000.5, while "12,000" reads as 12 because Val
            ' stops at the comma.
            SetCrText(ReportToPreview, "txtTotalTDSDeducted", Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text))
            ' The words version is fed the same Val sum, so the figure and the wording match as
            ' long as both lines keep the same operands.
            SetCrText(ReportToPreview, "txtAmtToWord", AmtToWords(Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text)))

            ' Unlike the period dates, the verification date is passed as the raw mask text once
            ' IsDate accepts it, so it prints in whatever layout the user typed.
            If IsDate(mskDate.Text) Then
                SetCrText(ReportToPreview, "txtVerificationDate", mskDate.Text)
            End If

            ' The second verification block repeats the first with the 3/4 and 2 suffixes. It must
            ' receive the same values, or the two printed copies will disagree.
            SetCrText(ReportToPreview, "txtAuthorizePerson3", txtPersonResponsibleName.Text)
            SetCrText(ReportToPreview, "txtFatherName2", txtSonOrDaughterOf.Text)
            SetCrText(ReportToPreview, "txtDesignation2", txtCapacity.Text)
            SetCrText(ReportToPreview, "txtPlace2", txtPlace.Text)

            SetCrText(ReportToPreview, "txtDesignation3", txtCapacity.Text)
            SetCrText(ReportToPreview, "txtAuthorizePerson4", txtPersonResponsibleName.Text)
            ' The sum is computed again for the second block rather than reused, so any change to
            ' the operands above must be made here too.
            SetCrText(ReportToPreview, "txtTotalTDSDeducted1", Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text))
            SetCrText(ReportToPreview, "txtAmtToWord1", AmtToWords(Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text)))

            If IsDate(mskDate.Text) Then
                SetCrText(ReportToPreview, "txtVerificationDate1", mskDate.Text)
            End If

            ' The salary section is copied as display text. No arithmetic happens in this part, so
            ' the report shows the form's own totals and derived amounts.
            SetCrText(ReportToPreview, "txtSalaryA", txtSalaryA.Text)
            SetCrText(ReportToPreview, "txtSalaryB", txtSalaryB.Text)
            SetCrText(ReportToPreview, "txtSalaryC", txtSalaryC.Text)
            SetCrText(ReportToPreview, "txtTotalGrossSalary", txtTotalGrossSalary.Text)

            SetCrText(ReportToPreview, "txtDeduction10", txtDeduction10.Text)
            SetCrText(ReportToPreview, "txtEntertainmentAllowance", txtEntertainmentAllowance.Text)
            SetCrText(ReportToPreview, "txtProfTax", txtProfTax.Text)
            ' The source control is txtStandDediction, spelled differently from the report object
            ' txtStandardDed.
            SetCrText(ReportToPreview, "txtStandardDed", txtStandDediction.Text)
            SetCrText(ReportToPreview, "txtTotal16Deduction", txtTotal16Deduction.Text)

            SetCrText(ReportToPreview, "txtIncomeChargeableToSalary", txtIncomeChargeableToSalary.Text)
            SetCrText(ReportToPreview, "txtTotalOtherIncome", txtTotalOtherIncome.Text)

            SetCrText(ReportToPreview, "txtAgrDed", txtAgrDed.Text)
            SetCrText(ReportToPreview, "txtTotIncome", txtTotIncome.Text)
            SetCrText(ReportToPreview, "txtTaxOn11", txtTaxOn11.Text)

            ' Rebate, tax after rebate, surcharge, cess and tax payable are sent in the same order
            ' as the report's computation rows, each as it stands on the form.
            SetCrText(ReportToPreview, "txtRebate87A", txtRebate87A.Text)
            SetCrText(ReportToPreview, "txtTaxAfterRebate", txtTaxAfterRebate.Text)

            SetCrText(ReportToPreview, "txtSurcharge", txtSurcharge.Text)
            SetCrText(ReportToPreview, "txtEC", txtEC.Text)
            SetCrText(ReportToPreview, "txtTaxPayble", txtTaxPayble.Text)

            SetCrText(ReportToPreview, "txtRelief", txtRelief.Text)
            SetCrText(ReportToPreview, "txtGross80CCE", txtGross80CCE.Text)
            SetCrText(ReportToPreview, "txtDeductible80CCE", txtDeductible80CCE.Text)
            SetCrText(ReportToPreview, "txtTaxAfterRelief", txtTaxAfterRelief.Text)

            ' The closing rows set current-employer TDS, previous-employer TDS, their total and
            ' the payable-or-refund figure, again without being recomputed here.
            SetCrText(ReportToPreview, "txtTaxDeductedCurrEmployer", txtTaxDeductedCurrEmployer.Text)
            SetCrText(ReportToPreview, "txtTDSPrevEmployer", txtTDSPrevEmployer.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted", txtTotalTaxDeducted.Text)
            SetCrText(ReportToPreview, "txtTaxPayableOrRefund", txtTaxPayableOrRefund.Text)

            ' Sections is indexed from zero, so index 6 is the seventh section of the main report.
            ' The flag is only turned on when the box is checked; when unchecked, the section
            ' keeps whatever page-break setting it already has.
            If chkPartBPreview.Checked = True Then
                ReportToPreview.ReportDefinition.Sections(6).SectionFormat.EnableNewPageBefore = True
            End If


            ''---------------------------------' Form16 Annexure 1 details-----------

            Dim daTracesForm16AnnexureI As New SqlDataAdapter
            ' Each detail block follows the same pattern: build the query into the shared StrSql,
            ' fill a DataSet under a chosen table name, pull that table back out by the same name
            ' and bind it to one subreport.
            Dim dsTracesForm16AnnexureI As New DataSet
            Dim dtTracesForm16AnnexureI As New DataTable

            ' The assessee number is written into the SQL as its digits, while the year travels as
            ' the @AY parameter. With intAssesseeNo = 125 the text becomes "Select * From
            ' Form16Annexure1Details TracesForm16AnnexureI Where AssesseeNo =125 And AY =@AY". The
            ' word after the table name is a table alias.
            StrSql = "Select * From Form16Annexure1Details TracesForm16AnnexureI Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY"

            daTracesForm16AnnexureI = New SqlClient.SqlDataAdapter(StrSql, cnTPIT)
            ' AddWithValue infers the parameter type from the .NET String in strAY.
            daTracesForm16AnnexureI.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            ' Fill opens cnTPIT if it is closed and closes it again afterwards; an already open
            ' connection is left open. With no matching rows, the named table is still created
            ' with its columns and zero rows, so the subreport gets an empty but valid source.
            daTracesForm16AnnexureI.Fill(dsTracesForm16AnnexureI, "TracesForm16AnnexureI")

            ' The lookup name must be spelled exactly as passed to Fill, or Tables returns Nothing
            ' and the next line passes Nothing to the subreport.
            dtTracesForm16AnnexureI = dsTracesForm16AnnexureI.Tables("TracesForm16AnnexureI")

            ' OpenSubreport finds the subreport by its name in the report design. AnnexureI,
            ' AnnexureII, Section10Deduction, OtherIncome, Investment80CCE and ChapVIA must match
            ' the .rpt file.
            ReportToPreview.OpenSubreport("AnnexureI").SetDataSource(dtTracesForm16AnnexureI)


            ''''''''''''''''''''''''''' Form16 Annexure II Details

            Dim daTracesForm16AnnexureII As New SqlDataAdapter
            Dim dsTracesForm16AnnexureII As New DataSet
            Dim dtTracesForm16AnnexureII As New DataTable

            ' StrSql is overwritten for each block, so every adapter is created straight after its
            ' own query text is set and before the next block replaces it.
            StrSql = "Select * From Form16Annexure2Details TracesForm16AnnexureII Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY"

            daTracesForm16AnnexureII = New SqlClient.SqlDataAdapter(StrSql, cnTPIT)
            daTracesForm16AnnexureII.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daTracesForm16AnnexureII.Fill(dsTracesForm16AnnexureII, "TracesForm16AnnexureII")

            dtTracesForm16AnnexureII = dsTracesForm16AnnexureII.Tables("TracesForm16AnnexureII")

            ReportToPreview.OpenSubreport("AnnexureII").SetDataSource(DirectCast(dtTracesForm16AnnexureII, DataTable))

            ''''''''''''''''''''''''''' Form16 Section 10 Deduction Details

            Dim daTracesForm16Section10 As New SqlDataAdapter
            Dim dsTracesForm16Section10 As New DataSet
            Dim dtTracesForm16Section10 As New DataTable

            ' No ORDER BY is given for the annexures, Section 10 or other income, so their rows
            ' appear in whatever order the server returns them.
            StrSql = "Select * From Form16Deduction10Details TracesForm16Section10 Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "

            daTracesForm16Section10 = New SqlClient.SqlDataAdapter(StrSql, cnTPIT)
            daTracesForm16Section10.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daTracesForm16Section10.Fill(dsTracesForm16Section10, "TracesForm16Section10")

            dtTracesForm16Section10 = dsTracesForm16Section10.Tables("TracesForm16Section10")

            ReportToPreview.OpenSubreport("Section10Deduction").SetDataSource(DirectCast(dtTracesForm16Section10, DataTable))
            ''''''''''''''''''''''''''' Form16 Other Income Details

            Dim daForm16OtherInc As New SqlDataAdapter
            Dim dsForm16OtherInc As New DataSet
            Dim dtForm16OtherInc As New DataTable

            ' Other-income rows are bound under their own table name, which ties the table
            ' retrieval below to this Fill call.
            StrSql = "Select * From Form16OtherIncomeDetails TracesForm16OtherIncome Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "

            daForm16OtherInc = New SqlClient.SqlDataAdapter(StrSql, cnTPIT)
            daForm16OtherInc.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daForm16OtherInc.Fill(dsForm16OtherInc, "TracesForm16OtherIncome")

            dtForm16OtherInc = dsForm16OtherInc.Tables("TracesForm16OtherIncome")

            ReportToPreview.OpenSubreport("OtherIncome").SetDataSource(DirectCast(dtForm16OtherInc, DataTable))

            ''''''''''''''''''' Form16 80CCC CD Investment Details

            Dim daForm16Investment As New SqlDataAdapter
            Dim dsForm16Investment As New DataSet
            Dim dtForm16Investment As New DataTable

            StrSql = "Select * From Form16InvestmentDetails TracesForm16Investment Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "
            ' The investment rows are sorted by SectionID so the subreport lists sections in a
            ' fixed order. The trailing space on the previous line plus the leading space here
            ' keeps "@AY" and "Order" apart.
            StrSql = StrSql + " Order By SectionID"

            daForm16Investment = New SqlClient.SqlDataAdapter(StrSql, cnTPIT)
            daForm16Investment.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daForm16Investment.Fill(dsForm16Investment, "TracesForm16Investment")

            dtForm16Investment = dsForm16Investment.Tables("TracesForm16Investment")

            ReportToPreview.OpenSubreport("Investment80CCE").SetDataSource(DirectCast(dtForm16Investment, DataTable))

            ''''''''''''''''''' Form16 Chapter VI A Deduction Details

            Dim daForm16ChapVIA As New SqlDataAdapter
            Dim dsForm16ChapVIA As New DataSet
            Dim dtForm16ChapVIA As New DataTable

            StrSql = "Select * From Form16ChapVIADetails TracesForm16ChapVIA Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "
            ' Chapter VI-A rows use the same SectionID ordering as the investment block.
            StrSql = StrSql + " Order By SectionID"

            daForm16ChapVIA = New SqlClient.SqlDataAdapter(StrSql, cnTPIT)
            daForm16ChapVIA.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daForm16ChapVIA.Fill(dsForm16ChapVIA, "TracesForm16ChapVIA")

            dtForm16ChapVIA = dsForm16ChapVIA.Tables("TracesForm16ChapVIA")

            ' After this last binding, the report holds both the header text and all six subreport
            ' sources. Showing or printing it is left to the caller, which gets the same report
            ' object back.
            ReportToPreview.OpenSubreport("ChapVIA").SetDataSource(DirectCast(dtForm16ChapVIA, DataTable))


        Else 'cnTPITMysql
            ' The MySQL branch repeats every step above in the same order. Only the adapter class
            ' and the connection (cnTPITMysql) change, so fields, subreport names and query text
            ' must be kept in step with the SQL Server branch.
            Dim StrSqldescription1 As String
            StrSqldescription1 = ""

            SetCrText(ReportToPreview, "txtCertificateNo2", txtCertificateNo.Text)
            SetCrText(ReportToPreview, "txtTAN", txtTAN.Text)

            SetCrText(ReportToPreview, "txtDeducteePAN2", txtEmployeePAN.Text)
            SetCrText(ReportToPreview, "txtAY2", strAY)
            SetCrText(ReportToPreview, "txtAY", strAY)
            SetCrText(ReportToPreview, "txtCertificateNo1", txtCertificateNo.Text)

            SetCrText(ReportToPreview, "txtEmployeeName", txtEmployeeName.Text)
            SetCrText(ReportToPreview, "txtFooterNote", txtEmployeeName.Text + " / AY " + strAY)
            SetCrText(ReportToPreview, "txtEmployeeAddress", txtEmployeeAddress.Text)
            SetCrText(ReportToPreview, "txtDeductorPAN", txtEmployerPAN.Text)
            SetCrText(ReportToPreview, "txtEmployerName", txtEmployerName.Text)
            SetCrText(ReportToPreview, "txtEmployerAddress", txtEmployerAddress.Text)
            SetCrText(ReportToPreview, "txtDeducteePAN", txtEmployeePAN.Text)
            SetCrText(ReportToPreview, "Text2", cboDesignation.Text)
            SetCrText(ReportToPreview, "txtDeductorTAN", txtTAN.Text)


            SetCrText(ReportToPreview, "txtCITAddress", txtCITAddress.Text)
            SetCrText(ReportToPreview, "txtCITCity", txtCITCity.Text)
            SetCrText(ReportToPreview, "txtCityPin", txtCITPin.Text)
            ' This is the same fixed-width year comparison as in the SQL Server branch, so
            ' "2019-20" and later years get the 4% cess caption.
            If strAY >= "2019-20" Then
                SetCrText(ReportToPreview, "Text186", "Education cess @ 4% (on 14 & 15)")
            End If

            ' The same IsDate guard and day-month-year formatting apply to the period dates.
            If IsDate(mskPeriodFrom.Text) Then
                SetCrText(ReportToPreview, "txtPeriodFrom", CDate(mskPeriodFrom.Text).ToString("dd-MMM-yyyy"))
            End If
            If IsDate(mskPeriodTo.Text) Then
                SetCrText(ReportToPreview, "txtPeriodTo", CDate(mskPeriodTo.Text).ToString("dd-MMM-yyyy"))
            End If
            SetCrText(ReportToPreview, "txtReceiptNumber1", txtReceiptNumber1.Text)
            SetCrText(ReportToPreview, "txtReceiptNumber2", txtReceiptNumber2.Text)
            SetCrText(ReportToPreview, "txtReceiptNumber3", txtReceiptNumber3.Text)
            SetCrText(ReportToPreview, "txtReceiptNumber4", txtReceiptNumber4.Text)

            SetCrText(ReportToPreview, "txtAmtPaid1", txtAmtPaid1.Text)
            SetCrText(ReportToPreview, "txtAmtPaid2", txtAmtPaid2.Text)
            SetCrText(ReportToPreview, "txtAmtPaid3", txtAmtPaid3.Text)
            SetCrText(ReportToPreview, "txtAmtPaid4", txtAmtPaid4.Text)
            SetCrText(ReportToPreview, "txtAmtPaid5", txtAmtPaid5.Text) ' Total

            SetCrText(ReportToPreview, "txtTotalTaxDeducted1", txtTotalTaxDeducted1.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted2", txtTotalTaxDeducted2.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted3", txtTotalTaxDeducted3.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted4", txtTotalTaxDeducted4.Text)
            SetCrText(ReportToPreview, "txtTotalOfTotalTaxDeducted", txtTotalOfTotalTaxDeducted.Text) 'Total of total

            SetCrText(ReportToPreview, "txtTotalTaxDeposited1", txtTotalTaxDeposited1.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited2", txtTotalTaxDeposited2.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited3", txtTotalTaxDeposited3.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited4", txtTotalTaxDeposited4.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeposited", txtTotalOfTotalTaxDeposited.Text) ' Total of Total

            SetCrText(ReportToPreview, "txtAuthorizePerson1", txtPersonResponsibleName.Text)
            SetCrText(ReportToPreview, "txtFatherName1", txtSonOrDaughterOf.Text)
            SetCrText(ReportToPreview, "txtDesignation1", txtCapacity.Text)
            SetCrText(ReportToPreview, "txtPlace1", txtPlace.Text)

            SetCrText(ReportToPreview, "txtDesignation", txtCapacity.Text)

            SetCrText(ReportToPreview, "txtAuthorizePerson2", txtPersonResponsibleName.Text)
            ' The TDS total uses the same Val sum of the two deposited boxes as above, with empty
            ' text counted as 0.
            SetCrText(ReportToPreview, "txtTotalTDSDeducted", Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text))
            SetCrText(ReportToPreview, "txtAmtToWord", AmtToWords(Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text)))

            If IsDate(mskDate.Text) Then
                SetCrText(ReportToPreview, "txtVerificationDate", mskDate.Text)
            End If

            SetCrText(ReportToPreview, "txtAuthorizePerson3", txtPersonResponsibleName.Text)
            SetCrText(ReportToPreview, "txtFatherName2", txtSonOrDaughterOf.Text)
            SetCrText(ReportToPreview, "txtDesignation2", txtCapacity.Text)
            SetCrText(ReportToPreview, "txtPlace2", txtPlace.Text)

            SetCrText(ReportToPreview, "txtDesignation3", txtCapacity.Text)
            SetCrText(ReportToPreview, "txtAuthorizePerson4", txtPersonResponsibleName.Text)
            ' The second verification block's total is recomputed from the same two boxes.
            SetCrText(ReportToPreview, "txtTotalTDSDeducted1", Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text))
            SetCrText(ReportToPreview, "txtAmtToWord1", AmtToWords(Val(txtTotalDepositedII.Text) + Val(txtTotalDepositedI.Text)))

            If IsDate(mskDate.Text) Then
                SetCrText(ReportToPreview, "txtVerificationDate1", mskDate.Text)
            End If

            SetCrText(ReportToPreview, "txtSalaryA", txtSalaryA.Text)
            SetCrText(ReportToPreview, "txtSalaryB", txtSalaryB.Text)
            SetCrText(ReportToPreview, "txtSalaryC", txtSalaryC.Text)
            SetCrText(ReportToPreview, "txtTotalGrossSalary", txtTotalGrossSalary.Text)

            SetCrText(ReportToPreview, "txtDeduction10", txtDeduction10.Text)
            SetCrText(ReportToPreview, "txtEntertainmentAllowance", txtEntertainmentAllowance.Text)
            SetCrText(ReportToPreview, "txtProfTax", txtProfTax.Text)
            SetCrText(ReportToPreview, "txtStandardDed", txtStandDediction.Text)
            SetCrText(ReportToPreview, "txtTotal16Deduction", txtTotal16Deduction.Text)

            SetCrText(ReportToPreview, "txtIncomeChargeableToSalary", txtIncomeChargeableToSalary.Text)
            SetCrText(ReportToPreview, "txtTotalOtherIncome", txtTotalOtherIncome.Text)

            SetCrText(ReportToPreview, "txtAgrDed", txtAgrDed.Text)
            SetCrText(ReportToPreview, "txtTotIncome", txtTotIncome.Text)
            SetCrText(ReportToPreview, "txtTaxOn11", txtTaxOn11.Text)

            SetCrText(ReportToPreview, "txtRebate87A", txtRebate87A.Text)
            SetCrText(ReportToPreview, "txtTaxAfterRebate", txtTaxAfterRebate.Text)

            SetCrText(ReportToPreview, "txtSurcharge", txtSurcharge.Text)
            SetCrText(ReportToPreview, "txtEC", txtEC.Text)
            SetCrText(ReportToPreview, "txtTaxPayble", txtTaxPayble.Text)

            SetCrText(ReportToPreview, "txtRelief", txtRelief.Text)
            SetCrText(ReportToPreview, "txtGross80CCE", txtGross80CCE.Text)
            SetCrText(ReportToPreview, "txtDeductible80CCE", txtDeductible80CCE.Text)
            SetCrText(ReportToPreview, "txtTaxAfterRelief", txtTaxAfterRelief.Text)

            SetCrText(ReportToPreview, "txtTaxDeductedCurrEmployer", txtTaxDeductedCurrEmployer.Text)
            SetCrText(ReportToPreview, "txtTDSPrevEmployer", txtTDSPrevEmployer.Text)
            SetCrText(ReportToPreview, "txtTotalTaxDeducted", txtTotalTaxDeducted.Text)
            SetCrText(ReportToPreview, "txtTaxPayableOrRefund", txtTaxPayableOrRefund.Text)

            ' The same conditional page break applies to the seventh section; an unchecked box
            ' leaves the section's setting as it is.
            If chkPartBPreview.Checked = True Then
                ReportToPreview.ReportDefinition.Sections(6).SectionFormat.EnableNewPageBefore = True
            End If


            ''---------------------------------' Form16 Annexure 1 details-----------

            Dim daTracesForm16AnnexureI As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsTracesForm16AnnexureI As New DataSet
            Dim dtTracesForm16AnnexureI As New DataTable

            StrSql = "Select * From Form16Annexure1Details TracesForm16AnnexureI Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY"

            ' MySqlDataAdapter takes the same SQL text, and the MySQL connector accepts the @AY
            ' parameter name, so the query strings match the SQL Server branch word for word.
            daTracesForm16AnnexureI = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
            daTracesForm16AnnexureI.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            ' Fill manages cnTPITMysql the same way, opening it only if it is closed. An empty
            ' result still yields a named table with zero rows.
            daTracesForm16AnnexureI.Fill(dsTracesForm16AnnexureI, "TracesForm16AnnexureI")

            dtTracesForm16AnnexureI = dsTracesForm16AnnexureI.Tables("TracesForm16AnnexureI")

            ' The subreport names are the same as in the other branch, so one report design serves
            ' both providers.
            ReportToPreview.OpenSubreport("AnnexureI").SetDataSource(dtTracesForm16AnnexureI)


            ''''''''''''''''''''''''''' Form16 Annexure II Details

            Dim daTracesForm16AnnexureII As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsTracesForm16AnnexureII As New DataSet
            Dim dtTracesForm16AnnexureII As New DataTable

            StrSql = "Select * From Form16Annexure2Details TracesForm16AnnexureII Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY"

            daTracesForm16AnnexureII = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
            daTracesForm16AnnexureII.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daTracesForm16AnnexureII.Fill(dsTracesForm16AnnexureII, "TracesForm16AnnexureII")

            dtTracesForm16AnnexureII = dsTracesForm16AnnexureII.Tables("TracesForm16AnnexureII")

            ' Annexure II binds its rows just as in the SQL Server branch.
            ReportToPreview.OpenSubreport("AnnexureII").SetDataSource(DirectCast(dtTracesForm16AnnexureII, DataTable))

            ''''''''''''''''''''''''''' Form16 Section 10 Deduction Details

            Dim daTracesForm16Section10 As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsTracesForm16Section10 As New DataSet
            Dim dtTracesForm16Section10 As New DataTable

            StrSql = "Select * From Form16Deduction10Details TracesForm16Section10 Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "

            daTracesForm16Section10 = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
            daTracesForm16Section10.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daTracesForm16Section10.Fill(dsTracesForm16Section10, "TracesForm16Section10")

            dtTracesForm16Section10 = dsTracesForm16Section10.Tables("TracesForm16Section10")

            ' Section 10 rows are bound without explicit ordering, matching the other branch.
            ReportToPreview.OpenSubreport("Section10Deduction").SetDataSource(DirectCast(dtTracesForm16Section10, DataTable))
            ''''''''''''''''''''''''''' Form16 Other Income Details

            Dim daForm16OtherInc As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsForm16OtherInc As New DataSet
            Dim dtForm16OtherInc As New DataTable

            StrSql = "Select * From Form16OtherIncomeDetails TracesForm16OtherIncome Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "

            daForm16OtherInc = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
            daForm16OtherInc.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daForm16OtherInc.Fill(dsForm16OtherInc, "TracesForm16OtherIncome")

            dtForm16OtherInc = dsForm16OtherInc.Tables("TracesForm16OtherIncome")

            ' Other-income rows go to the OtherIncome subreport.
            ReportToPreview.OpenSubreport("OtherIncome").SetDataSource(DirectCast(dtForm16OtherInc, DataTable))

            ''''''''''''''''''' Form16 80CCC CD Investment Details

            Dim daForm16Investment As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsForm16Investment As New DataSet
            Dim dtForm16Investment As New DataTable

            StrSql = "Select * From Form16InvestmentDetails TracesForm16Investment Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "
            ' The SectionID ordering is repeated here so MySQL output lists investment sections in
            ' the same order as SQL Server output.
            StrSql = StrSql + " Order By SectionID"

            daForm16Investment = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
            daForm16Investment.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daForm16Investment.Fill(dsForm16Investment, "TracesForm16Investment")

            dtForm16Investment = dsForm16Investment.Tables("TracesForm16Investment")

            ReportToPreview.OpenSubreport("Investment80CCE").SetDataSource(DirectCast(dtForm16Investment, DataTable))

            ''''''''''''''''''' Form16 Chapter VI A Deduction Details

            Dim daForm16ChapVIA As New MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dsForm16ChapVIA As New DataSet
            Dim dtForm16ChapVIA As New DataTable

            StrSql = "Select * From Form16ChapVIADetails TracesForm16ChapVIA Where AssesseeNo =" + intAssesseeNo.ToString() + " And AY =@AY "
            ' The Chapter VI-A ordering matches the SQL Server branch.
            StrSql = StrSql + " Order By SectionID"

            daForm16ChapVIA = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
            daForm16ChapVIA.SelectCommand.Parameters.AddWithValue("@AY", strAY)
            daForm16ChapVIA.Fill(dsForm16ChapVIA, "TracesForm16ChapVIA")

            dtForm16ChapVIA = dsForm16ChapVIA.Tables("TracesForm16ChapVIA")

            ' This final binding completes the MySQL path, leaving the report in the same state
            ' the SQL Server path produces.
            ReportToPreview.OpenSubreport("ChapVIA").SetDataSource(DirectCast(dtForm16ChapVIA, DataTable))

        End If

    End Sub
End Class
