' Loads the saved details of one assessee for one assessment year into the form's spread sheets.
' LoadProjectDtls fills the project, registration, approval, other-details and exempt-income
' grids. LoadTrusteeDtls sends each ScheduleK row to one of five sheets by its Flag value, then
' fills the corpus, loan, investment and contribution grids. Every block builds a query from
' intAssesseeNo and the year, fetches a DataTable through GetTable, and copies it row by row into
' cells, adding sheet rows as needed. After some grids, the sheet's Change handler is called
' directly so that its logic runs over the newly loaded values.
Imports WindowsApplication1.Connect
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills five grids from five tables for the given year, in a fixed order. The exempt-income
    ''' grid is loaded last so that the Change handler at the end sees its cells already filled.
    ''' </summary>
    Private Sub LoadProjectDtls(ByVal strProjAY As String)
        ' StrSql is not declared in this method and is overwritten before every query. Each query
        ' matches AssesseeNo and AY as quoted text, so strProjAY must be in the exact form stored
        ' in the tables.
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strProjAY.ToString() & "'"
        Dim ds As DataTable = GetTable(StrSql)

        ' Rows keep the order GetTable returns them in. If the sheet already has at least p+1
        ' rows, row p is overwritten in place. Otherwise one row is appended, which is enough
        ' because p rises by one each pass. No rows are removed, so rows past the fetched count
        ' keep their earlier contents.
        For p = 0 To ds.Rows.Count - 1
            If p >= sprProjectDetails_Sheet1.Rows.Count Then sprProjectDetails_Sheet1.RowCount += 1

            ' Column layout: 0 is ProjectName, 1 is NatureOfActivity, 2 is Classification.
            ' ToString turns a null field into an empty cell.
            sprProjectDetails_Sheet1.Cells(p, 0).Text = ds.Rows(p)("ProjectName").ToString
            sprProjectDetails_Sheet1.Cells(p, 1).Text = ds.Rows(p)("NatureOfActivity").ToString
            sprProjectDetails_Sheet1.Cells(p, 2).Text = ds.Rows(p)("Classification").ToString

        Next

        ds = New DataTable
        ' Registration or approval details under the Act, one grid row per record.
        StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strProjAY.ToString() & "'"
        ds = GetTable(StrSql)
        For p = 0 To ds.Rows.Count - 1
            If p >= sprRegApprUnderITADtls_Sheet1.Rows.Count Then sprRegApprUnderITADtls_Sheet1.RowCount += 1
            ' Six columns are copied as text, including AOPDate, so dates appear in whatever
            ' string form the table returns and are not reformatted here.
            sprRegApprUnderITADtls_Sheet1.Cells(p, 0).Text = ds.Rows(p)("AOPSec").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(p, 1).Text = ds.Rows(p)("AOPOthSec").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(p, 2).Text = ds.Rows(p)("AOPDate").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(p, 3).Text = ds.Rows(p)("AOPApproveNo").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(p, 4).Text = ds.Rows(p)("AOPAppAuth").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(p, 5).Text = ds.Rows(p)("AppnForRegAsPerNewProv").ToString

        Next

        ds = New DataTable
        ' Registration details under other laws go to their own grid, using the same growth rule.
        StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strProjAY.ToString() & "'"
        ds = GetTable(StrSql)
        For p = 0 To ds.Rows.Count - 1
            If p >= sprRegApprUnderOthITADtls_Sheet1.Rows.Count Then sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
            ' Column order here is law, date, registration, number, authority, registration date.
            ' It does not follow the order of the previous grid, so each column index must be
            ' matched to its field name.
            sprRegApprUnderOthITADtls_Sheet1.Cells(p, 0).Text = ds.Rows(p)("AOPTrustUndLaw").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(p, 1).Text = ds.Rows(p)("AOPTrustDate").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(p, 2).Text = ds.Rows(p)("AOPTrustReg").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(p, 3).Text = ds.Rows(p)("AOPRegNo").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(p, 4).Text = ds.Rows(p)("AOPTrustAuth").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(p, 5).Text = ds.Rows(p)("AOPRegDate").ToString

        Next


        ' Two-column grid holding an approval date and a registration number.
        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strProjAY.ToString() & "'"
        ds = New DataTable
        ds = GetTable(StrSql)

        For p = 0 To ds.Rows.Count - 1
            If p >= sprOtherDetails1_Sheet1.Rows.Count Then sprOtherDetails1_Sheet1.RowCount += 1
            sprOtherDetails1_Sheet1.Cells(p, 0).Text = ds.Rows(p)("ApprovalDate").ToString()
            ' RegistrationNo is set through Value rather than Text, but it is still passed a
            ' string.
            sprOtherDetails1_Sheet1.Cells(p, 1).Value = ds.Rows(p)("RegistrationNo").ToString()
        Next

        ' Income lines with a description and an amount, one grid row each.
        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strProjAY.ToString() & "'"
        ds = New DataTable
        ds = GetTable(StrSql)
        For p = 0 To ds.Rows.Count - 1
            If p >= sprIncUS10_Sheet1.Rows.Count Then sprIncUS10_Sheet1.RowCount += 1
            sprIncUS10_Sheet1.Cells(p, 0).Text = ds.Rows(p)("Description").ToString()
            ' Val reads the leading numeric part of the text. For example, "2500" gives 2500,
            ' "12.5abc" gives 12.5, "1,200" gives 1 because the comma stops parsing, and an empty
            ' or null field gives 0.
            sprIncUS10_Sheet1.Cells(p, 1).Value = Val(ds.Rows(p)("Amt").ToString())
        Next

        ' Calls the grid's Change handler with no sender and no event arguments, so that handler
        ' must not rely on either of them.
        sprIncUS10_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Loads the trustee and beneficiary schedules and the corpus, loan and investment grids for
    ''' the given year. Several of these grids call their Change handler right after loading.
    ''' </summary>
    Private Sub LoadTrusteeDtls(ByVal strTrusteeAY As String)
        Dim intStep1 As Int16

        ' Every ScheduleK row for the assessee and year comes back in one result. The Flag column
        ' then decides which sheet each row goes to.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        Dim ds As DataTable = GetTable(StrSql)
        ' Each sheet has its own write index, A to E, all starting at 0. Rows from one result
        ' therefore pack tightly into separate sheets, no matter where they sit in the result.
        Dim intStepA As Int16
        Dim intStepB As Int16
        Dim intStepC As Int16
        Dim intStepD As Int16
        Dim intStepE As Int16

        For intStep1 = 0 To ds.Rows.Count - 1
            ' The Flag is compared as text. Any value other than "1" to "5" is skipped. For
            ' example, flags 1, 2, 1 in that order fill rows 0 and 1 of sheet A and row 0 of sheet
            ' B.
            Select Case ds.Rows(intStep1)("Flag").ToString()
                Case "1"
                    ' The growth check uses intStepA, the sheet's own row index, not the loop
                    ' index over the result.
                    If intStepA >= sprSchK_PointA_Sheet1.Rows.Count Then sprSchK_PointA_Sheet1.RowCount += 1

                    ' For the 2021-22 year, point A uses a different column layout. The full name
                    ' is combined into column 0, column 9 is set to a fixed text, and Address3 and
                    ' the separate middle and last names are not shown.
                    If strTrusteeAY = "2021-22" Then
                        ' Trim removes only leading and trailing spaces. FName "A", empty MName
                        ' and LName "B" give "A  B", with two spaces kept in the middle.
                        sprSchK_PointA_Sheet1.Cells(intStepA, 0).Text = Trim(ds.Rows(intStep1)("FName").ToString() & " " & ds.Rows(intStep1)("MName").ToString() & " " & ds.Rows(intStep1)("LName").ToString())
                        sprSchK_PointA_Sheet1.Cells(intStepA, 9).Text = "INDIA-91"
                    Else
                        ' For other years, the name parts are spread over columns 0, 9 and 10, and
                        ' Address3 goes in column 5.
                        sprSchK_PointA_Sheet1.Cells(intStepA, 0).Text = ds.Rows(intStep1)("FName").ToString()
                        sprSchK_PointA_Sheet1.Cells(intStepA, 5).Text = ds.Rows(intStep1)("Address3").ToString()
                        sprSchK_PointA_Sheet1.Cells(intStepA, 9).Text = ds.Rows(intStep1)("MName").ToString()
                        sprSchK_PointA_Sheet1.Cells(intStepA, 10).Text = ds.Rows(intStep1)("LName").ToString()
                    End If

                    ' These columns are filled the same way whatever the year: 1 and 2 hold
                    ' address lines, 3 the state, 4 the PIN, 6 the PAN, 7 the Aadhaar number and 8
                    ' Address4.
                    sprSchK_PointA_Sheet1.Cells(intStepA, 1).Text = ds.Rows(intStep1)("Address1").ToString()
                    sprSchK_PointA_Sheet1.Cells(intStepA, 2).Text = ds.Rows(intStep1)("Address2").ToString()
                    sprSchK_PointA_Sheet1.Cells(intStepA, 3).Text = ds.Rows(intStep1)("StateName").ToString()
                    sprSchK_PointA_Sheet1.Cells(intStepA, 4).Text = ds.Rows(intStep1)("Pin").ToString()
                    sprSchK_PointA_Sheet1.Cells(intStepA, 6).Text = ds.Rows(intStep1)("PAN").ToString()
                    sprSchK_PointA_Sheet1.Cells(intStepA, 7).Text = ds.Rows(intStep1)("AadharNo").ToString()
                    sprSchK_PointA_Sheet1.Cells(intStepA, 8).Text = ds.Rows(intStep1)("Address4").ToString()

                    intStepA += 1
                Case "2"
                    ' Point B uses nine columns: name parts in 0–2, Address1–4 in 3–6, state in 7
                    ' and Aadhaar in 8. It has no PIN or PAN column.
                    If intStepB >= sprSchK_PointB_Sheet1.Rows.Count Then sprSchK_PointB_Sheet1.RowCount += 1
                    ' The year is checked against BriteRexMain.strAY, which is held outside this
                    ' form.
                    If BriteRexMain.strAY = strTrusteeAY Then
                        sprSchK_PointB_Sheet1.Cells(intStepB, 0).Text = ds.Rows(intStep1)("FName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 1).Text = ds.Rows(intStep1)("MName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 2).Text = ds.Rows(intStep1)("LName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 3).Text = ds.Rows(intStep1)("Address1").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 4).Text = ds.Rows(intStep1)("Address2").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 5).Text = ds.Rows(intStep1)("Address3").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 6).Text = ds.Rows(intStep1)("Address4").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 7).Text = ds.Rows(intStep1)("StateName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 8).Text = ds.Rows(intStep1)("AadharNo").ToString()
                    Else
                        sprSchK_PointB_Sheet1.Cells(intStepB, 0).Text = ds.Rows(intStep1)("FName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 1).Text = ds.Rows(intStep1)("MName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 2).Text = ds.Rows(intStep1)("LName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 3).Text = ds.Rows(intStep1)("Address1").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 4).Text = ds.Rows(intStep1)("Address2").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 5).Text = ds.Rows(intStep1)("Address3").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 6).Text = ds.Rows(intStep1)("Address4").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 7).Text = ds.Rows(intStep1)("StateName").ToString()
                        sprSchK_PointB_Sheet1.Cells(intStepB, 8).Text = ds.Rows(intStep1)("AadharNo").ToString()
                    End If

                    intStepB += 1
                Case "3"
                    ' Point C has eleven columns. It adds PIN in column 8 and PAN in column 9 to
                    ' the point B layout, and Aadhaar moves to column 10.
                    If intStepC >= sprSchK_PointC_Sheet1.Rows.Count Then sprSchK_PointC_Sheet1.RowCount += 1
                    sprSchK_PointC_Sheet1.Cells(intStepC, 0).Text = ds.Rows(intStep1)("FName").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 1).Text = ds.Rows(intStep1)("MName").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 2).Text = ds.Rows(intStep1)("LName").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 3).Text = ds.Rows(intStep1)("Address1").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 4).Text = ds.Rows(intStep1)("Address2").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 5).Text = ds.Rows(intStep1)("Address3").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 6).Text = ds.Rows(intStep1)("Address4").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 7).Text = ds.Rows(intStep1)("StateName").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 8).Text = ds.Rows(intStep1)("Pin").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 9).Text = ds.Rows(intStep1)("PAN").ToString()
                    sprSchK_PointC_Sheet1.Cells(intStepC, 10).Text = ds.Rows(intStep1)("AadharNo").ToString()

                    intStepC += 1
                Case "4"
                    ' Point D uses the same eleven-column layout as point C.
                    If intStepD >= sprSchK_PointD_Sheet1.Rows.Count Then sprSchK_PointD_Sheet1.RowCount += 1
                    sprSchK_PointD_Sheet1.Cells(intStepD, 0).Text = ds.Rows(intStep1)("FName").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 1).Text = ds.Rows(intStep1)("MName").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 2).Text = ds.Rows(intStep1)("LName").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 3).Text = ds.Rows(intStep1)("Address1").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 4).Text = ds.Rows(intStep1)("Address2").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 5).Text = ds.Rows(intStep1)("Address3").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 6).Text = ds.Rows(intStep1)("Address4").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 7).Text = ds.Rows(intStep1)("StateName").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 8).Text = ds.Rows(intStep1)("Pin").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 9).Text = ds.Rows(intStep1)("PAN").ToString()
                    sprSchK_PointD_Sheet1.Cells(intStepD, 10).Text = ds.Rows(intStep1)("AadharNo").ToString()

                    intStepD += 1
                Case "5"
                    ' Flag 5 rows go to a six-column sheet that holds only the name parts and
                    ' Address1–3.
                    If intStepE >= sprSchLNamePY_Sheet1.Rows.Count Then sprSchLNamePY_Sheet1.RowCount += 1
                    sprSchLNamePY_Sheet1.Cells(intStepE, 0).Text = ds.Rows(intStep1)("FName").ToString()
                    sprSchLNamePY_Sheet1.Cells(intStepE, 1).Text = ds.Rows(intStep1)("MName").ToString()
                    sprSchLNamePY_Sheet1.Cells(intStepE, 2).Text = ds.Rows(intStep1)("LName").ToString()
                    sprSchLNamePY_Sheet1.Cells(intStepE, 3).Text = ds.Rows(intStep1)("Address1").ToString()
                    sprSchLNamePY_Sheet1.Cells(intStepE, 4).Text = ds.Rows(intStep1)("Address2").ToString()
                    sprSchLNamePY_Sheet1.Cells(intStepE, 5).Text = ds.Rows(intStep1)("Address3").ToString()

                    intStepE += 1

            End Select

        Next

        ' Corpus donation lines. All the amount columns go through Val, so blank or non-numeric
        ' fields load as 0 instead of raising an error.
        StrSql = "Select * from ScheduleJ_A1 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        ds = New DataTable
        ds = GetTable(StrSql)
        For p = 0 To ds.Rows.Count - 1
            If p >= sprSchKPartB_Sheet1.Rows.Count Then sprSchKPartB_Sheet1.RowCount += 1
            ' The donation description is stored through Value as a string. It is not passed
            ' through Val.
            sprSchKPartB_Sheet1.Cells(p, 0).Value = ds.Rows(p)("CorpusDonation").ToString()
            sprSchKPartB_Sheet1.Cells(p, 1).Value = Val(ds.Rows(p)("OpeningBlc").ToString())
            sprSchKPartB_Sheet1.Cells(p, 2).Value = Val(ds.Rows(p)("ReceivedCorpus").ToString())
            sprSchKPartB_Sheet1.Cells(p, 3).Value = Val(ds.Rows(p)("AppliedPY").ToString())
            sprSchKPartB_Sheet1.Cells(p, 4).Value = Val(ds.Rows(p)("AmtDepositedBack").ToString())
            sprSchKPartB_Sheet1.Cells(p, 5).Value = Val(ds.Rows(p)("TotalAmtDepositedBack").ToString())
            ' The financial year stays as text between the numeric balance columns.
            sprSchKPartB_Sheet1.Cells(p, 6).Text = ds.Rows(p)("FinacialYr").ToString()
            sprSchKPartB_Sheet1.Cells(p, 7).Value = Val(ds.Rows(p)("ClosingBlc").ToString())
            sprSchKPartB_Sheet1.Cells(p, 8).Value = Val(ds.Rows(p)("Investment_11_5").ToString())
            sprSchKPartB_Sheet1.Cells(p, 9).Value = Val(ds.Rows(p)("AmtTaxed").ToString())
            sprSchKPartB_Sheet1.Cells(p, 10).Value = Val(ds.Rows(p)("Investment_11_5_Other").ToString())

        Next

        ' Calls the Change handler once after every corpus row is in place, again with no sender
        ' and no event arguments.
        sprSchKPartB_Change(Nothing, Nothing)

        ' Loan or borrowing lines follow the same pattern, with opening balance, loan, amount
        ' applied, repayment, year, closing balance and investment.
        StrSql = "Select * from ScheduleJ_A2 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        ds = New DataTable
        ds = GetTable(StrSql)
        For p = 0 To ds.Rows.Count - 1
            If p >= sprSchjA2_Sheet1.Rows.Count Then sprSchjA2_Sheet1.RowCount += 1
            sprSchjA2_Sheet1.Cells(p, 0).Value = Val(ds.Rows(p)("OpeningBlc").ToString())
            sprSchjA2_Sheet1.Cells(p, 1).Value = Val(ds.Rows(p)("LoanBorrow").ToString())
            sprSchjA2_Sheet1.Cells(p, 2).Value = Val(ds.Rows(p)("AppliedPY").ToString())
            sprSchjA2_Sheet1.Cells(p, 3).Value = Val(ds.Rows(p)("Repayment").ToString())
            ' Column 4 is the only text column on this sheet. All the others get a numeric value
            ' through Val.
            sprSchjA2_Sheet1.Cells(p, 4).Text = ds.Rows(p)("FinacialYr").ToString()
            sprSchjA2_Sheet1.Cells(p, 5).Value = Val(ds.Rows(p)("ClosingBlc").ToString())
            sprSchjA2_Sheet1.Cells(p, 6).Value = Val(ds.Rows(p)("Investment_11_5").ToString())
        Next

        sprSchjA2_Change(Nothing, Nothing)

        ' GetTable returns a new table that replaces ds, so the rows from the loan query above are
        ' not reused here.
        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        ds = GetTable(StrSql)
        For p = 0 To ds.Rows.Count - 1
            If p >= sprSchJB_Sheet1.Rows.Count Then sprSchJB_Sheet1.RowCount += 1
            sprSchJB_Sheet1.Cells(p, 0).Text = ds.Rows(p)("Description").ToString()
            sprSchJB_Sheet1.Cells(p, 1).Text = ds.Rows(p)("InvestmentDate").ToString()
            ' Amount goes into column 3 as text. Column 2 is not written by this loader.
            sprSchJB_Sheet1.Cells(p, 3).Text = ds.Rows(p)("Amount").ToString()
        Next

        ' Calls this grid's Change handler after loading, in the same way as the corpus and loan
        ' grids.
        sprSchJB_Change(Nothing, Nothing)

        ds = New DataTable
        ' Investment details with name, address and share information, fifteen fields across
        ' thirteen columns.
        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        ds = GetTable(StrSql)

        For p = 0 To ds.Rows.Count - 1
            If p >= sprPartB_Sheet1.Rows.Count Then sprPartB_Sheet1.RowCount += 1
            sprPartB_Sheet1.Cells(p, 0).Text = ds.Rows(p)("FName").ToString()
            sprPartB_Sheet1.Cells(p, 1).Text = ds.Rows(p)("MName").ToString()
            sprPartB_Sheet1.Cells(p, 2).Text = ds.Rows(p)("LName").ToString()
            sprPartB_Sheet1.Cells(p, 3).Text = ds.Rows(p)("Address1").ToString()
            sprPartB_Sheet1.Cells(p, 4).Text = ds.Rows(p)("Address2").ToString()
            sprPartB_Sheet1.Cells(p, 5).Text = ds.Rows(p)("Address3").ToString()
            sprPartB_Sheet1.Cells(p, 6).Text = ds.Rows(p)("Address4").ToString()
            sprPartB_Sheet1.Cells(p, 7).Text = ds.Rows(p)("StateName").ToString()
            sprPartB_Sheet1.Cells(p, 8).Text = ds.Rows(p)("Pin").ToString()
            ' IsCompany, NoOfShare, ClassOfShare and the nominal value are all copied as text on
            ' this sheet.
            sprPartB_Sheet1.Cells(p, 9).Text = ds.Rows(p)("IsCompany").ToString()
            sprPartB_Sheet1.Cells(p, 10).Text = ds.Rows(p)("NoOfShare").ToString()
            sprPartB_Sheet1.Cells(p, 11).Text = ds.Rows(p)("ClassOfShare").ToString()
            sprPartB_Sheet1.Cells(p, 12).Text = ds.Rows(p)("NominalValueOfInvestment").ToString()

        Next

        ds = New DataTable
        ' Other investments. Columns 0–10 are text, and the share count and nominal value go
        ' through Val to become numbers.
        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        ds = GetTable(StrSql)

        For p = 0 To ds.Rows.Count - 1
            If p >= sprPartC_Sheet1.Rows.Count Then sprPartC_Sheet1.RowCount += 1
            sprPartC_Sheet1.Cells(p, 0).Text = ds.Rows(p)("FName").ToString()
            sprPartC_Sheet1.Cells(p, 1).Text = ds.Rows(p)("MName").ToString()
            sprPartC_Sheet1.Cells(p, 2).Text = ds.Rows(p)("LName").ToString()
            sprPartC_Sheet1.Cells(p, 3).Text = ds.Rows(p)("Address1").ToString()
            sprPartC_Sheet1.Cells(p, 4).Text = ds.Rows(p)("Address2").ToString()
            sprPartC_Sheet1.Cells(p, 5).Text = ds.Rows(p)("Address3").ToString()
            sprPartC_Sheet1.Cells(p, 6).Text = ds.Rows(p)("Address4").ToString()
            sprPartC_Sheet1.Cells(p, 7).Text = ds.Rows(p)("StateName").ToString()
            sprPartC_Sheet1.Cells(p, 8).Text = ds.Rows(p)("Pin").ToString()
            sprPartC_Sheet1.Cells(p, 9).Text = ds.Rows(p)("IsCompany").ToString()
            sprPartC_Sheet1.Cells(p, 10).Text = ds.Rows(p)("ClassOfShare").ToString()
            sprPartC_Sheet1.Cells(p, 11).Value = Val(ds.Rows(p)("NoOfShare").ToString())
            sprPartC_Sheet1.Cells(p, 12).Value = Val(ds.Rows(p)("NominalValueOfInvestment").ToString())
            ' IncomeFromInvestment is stored through Value as a string, so 0 is not filled in for
            ' a blank field.
            sprPartC_Sheet1.Cells(p, 13).Value = ds.Rows(p)("IncomeFromInvestment").ToString()
            sprPartC_Sheet1.Cells(p, 14).Text = ds.Rows(p)("IsAmountExceed").ToString()
        Next

        ds = New DataTable
        ' Voluntary contributions. The state comes from a field named State, not StateName as in
        ' the other tables.
        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strTrusteeAY.ToString() & "'"
        ds = GetTable(StrSql)

        For p = 0 To ds.Rows.Count - 1
            If p >= sprPartD_Sheet1.Rows.Count Then sprPartD_Sheet1.RowCount += 1
            sprPartD_Sheet1.Cells(p, 0).Text = ds.Rows(p)("FName").ToString()
            sprPartD_Sheet1.Cells(p, 1).Text = ds.Rows(p)("MName").ToString()
            sprPartD_Sheet1.Cells(p, 2).Text = ds.Rows(p)("LName").ToString()
            sprPartD_Sheet1.Cells(p, 3).Text = ds.Rows(p)("Address1").ToString()
            sprPartD_Sheet1.Cells(p, 4).Text = ds.Rows(p)("Address2").ToString()
            sprPartD_Sheet1.Cells(p, 5).Text = ds.Rows(p)("Address3").ToString()
            sprPartD_Sheet1.Cells(p, 6).Text = ds.Rows(p)("Address4").ToString()
            sprPartD_Sheet1.Cells(p, 7).Text = ds.Rows(p)("State").ToString()
            sprPartD_Sheet1.Cells(p, 8).Text = ds.Rows(p)("Pin").ToString()
            ' Val gives a number, which is turned back into text when it is set to Text. A blank
            ' field therefore shows as "0", not as an empty cell.
            sprPartD_Sheet1.Cells(p, 9).Text = Val(ds.Rows(p)("ValueOfContribution").ToString())
            sprPartD_Sheet1.Cells(p, 10).Text = Val(ds.Rows(p)("Amount115").ToString())
            ' The last two amounts are stored as numeric values, unlike the two columns just
            ' before them.
            sprPartD_Sheet1.Cells(p, 11).Value = Val(ds.Rows(p)("Amount113").ToString())
            sprPartD_Sheet1.Cells(p, 12).Value = Val(ds.Rows(p)("ValueOfObjective").ToString())
        Next
    End Sub
End Class
