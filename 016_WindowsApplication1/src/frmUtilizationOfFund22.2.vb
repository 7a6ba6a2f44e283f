' Fills the form's spreadsheet grids with the stored records of the assessee in intAssesseeNo for
' one assessment year, read from a series of database tables. Every block builds a query in the
' shared StrSql field, fetches rows through GetTable, adds sheet rows only when the record index
' reaches the current row count, and copies columns into cells. Some columns are written as text
' and some as numbers through Val. After three of the grids are filled, their change handlers are
' run. LoadTrusteeDtls also sends each ScheduleK row to one of five sheets by its Flag value, and
' for some of them picks a layout by year.
Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads five grids in a fixed order: project details, registration under the Act, registration
    ''' under other laws, approval/registration numbers, and income under the US10 table. Each grid
    ''' is written from row 0. Rows are added but never removed, so rows past the loaded record
    ''' count keep whatever they already held.
    ''' </summary>
    Private Sub LoadProjectDtls(ByVal strProjAY As String)
        Dim tblProject As DataTable
        Dim i As Integer
        ' The query matches on both the assessee number and the year string passed in. StrSql is
        ' overwritten for every table that follows, so it holds only the last query once the
        ' method returns.
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strProjAY.ToString & "'"
        tblProject = GetTable(StrSql)

        For i = 0 To tblProject.Rows.Count - 1
            ' This grows the sheet only when the record index reaches the current row count. A
            ' sheet that starts with 3 rows and receives 5 records gets rows 3 and 4 added, and
            ' its existing rows 0 to 2 are overwritten.
            If i >= sprProjectDetails_Sheet1.Rows.Count Then
                sprProjectDetails_Sheet1.RowCount += 1
            End If
            ' These cells take the raw column text, so a null column shows as an empty cell and
            ' not as 0.
            sprProjectDetails_Sheet1.Cells(i, 0).Text = tblProject.Rows(i).Item("ProjectName").ToString
            sprProjectDetails_Sheet1.Cells(i, 1).Text = tblProject.Rows(i).Item("NatureOfActivity").ToString
            sprProjectDetails_Sheet1.Cells(i, 2).Text = tblProject.Rows(i).Item("Classification").ToString
        Next

        tblProject = New DataTable
        ' Second table: registration under the Act. It is loaded into its own sheet with the same
        ' grow-then-fill pattern, in six columns.
        StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strProjAY.ToString & "'"
        tblProject = GetTable(StrSql)
        For i = 0 To tblProject.Rows.Count - 1
            If i >= sprRegApprUnderITADtls_Sheet1.Rows.Count Then
                sprRegApprUnderITADtls_Sheet1.RowCount += 1
            End If
            sprRegApprUnderITADtls_Sheet1.Cells(i, 0).Text = tblProject.Rows(i).Item("AOPSec").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(i, 1).Text = tblProject.Rows(i).Item("AOPOthSec").ToString
            ' The date column is copied as text just as the database returns it, with no parsing
            ' or reformatting here.
            sprRegApprUnderITADtls_Sheet1.Cells(i, 2).Text = tblProject.Rows(i).Item("AOPDate").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(i, 3).Text = tblProject.Rows(i).Item("AOPApproveNo").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(i, 4).Text = tblProject.Rows(i).Item("AOPAppAuth").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(i, 5).Text = tblProject.Rows(i).Item("AppnForRegAsPerNewProv").ToString
        Next
        tblProject = New DataTable
        ' Third table: registration under other laws. It is shaped like the previous block, with
        ' six text columns in a different field order.
        StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strProjAY.ToString & "'"
        tblProject = GetTable(StrSql)
        For i = 0 To tblProject.Rows.Count - 1
            If i >= sprRegApprUnderOthITADtls_Sheet1.Rows.Count Then
                sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
            End If
            sprRegApprUnderOthITADtls_Sheet1.Cells(i, 0).Text = tblProject.Rows(i).Item("AOPTrustUndLaw").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(i, 1).Text = tblProject.Rows(i).Item("AOPTrustDate").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(i, 2).Text = tblProject.Rows(i).Item("AOPTrustReg").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(i, 3).Text = tblProject.Rows(i).Item("AOPRegNo").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(i, 4).Text = tblProject.Rows(i).Item("AOPTrustAuth").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(i, 5).Text = tblProject.Rows(i).Item("AOPRegDate").ToString
        Next

        ' The fourth table feeds a two-column sheet: approval date and registration number.
        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strProjAY.ToString & "'"
        tblProject = New DataTable
        tblProject = GetTable(StrSql)

        For i = 0 To tblProject.Rows.Count - 1
            If i >= sprOtherDetails1_Sheet1.Rows.Count Then
                sprOtherDetails1_Sheet1.RowCount += 1
            End If
            sprOtherDetails1_Sheet1.Cells(i, 0).Text = tblProject.Rows(i).Item("ApprovalDate").ToString
            ' The registration number is assigned through Value as a string and not as a number,
            ' so leading zeros in the stored text are kept.
            sprOtherDetails1_Sheet1.Cells(i, 1).Value = tblProject.Rows(i).Item("RegistrationNo").ToString
        Next

        ' Income rows go into a description column and an amount column. This is the only grid in
        ' this method whose handler is run afterwards.
        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strProjAY.ToString & "'"
        tblProject = New DataTable
        tblProject = GetTable(StrSql)

        For i = 0 To tblProject.Rows.Count - 1
            If i >= sprIncUS10_Sheet1.Rows.Count Then
                sprIncUS10_Sheet1.RowCount += 1
            End If
            sprIncUS10_Sheet1.Cells(i, 0).Text = tblProject.Rows(i).Item("Description").ToString
            ' Val reads the leading numeric part of the text and returns 0 when there is none. An
            ' empty or null Amt becomes 0, and "1500abc" becomes 1500.
            sprIncUS10_Sheet1.Cells(i, 1).Value = Val(tblProject.Rows(i).Item("Amt").ToString)
        Next
        ' The sheet's change handler is called directly with Nothing for sender and arguments. The
        ' call comes only after the loop, so it runs once and sees every loaded row.
        sprIncUS10_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Loads the trustee and person schedules, then the corpus and loan schedules, then the three
    ''' investment parts and the voluntary contribution part, all for the year passed in. ScheduleK
    ''' rows are split across five sheets by Flag. Each of those sheets keeps its own row cursor, so
    ''' records land in consecutive rows per sheet whatever order they arrive in.
    ''' </summary>
    Private Sub LoadTrusteeDtls(ByVal strTrusteeAY As String)
        ' These are all Int16 and start at 0. m, k, n, z and p are the next free row for Point A,
        ' B, C, D and the Flag 5 sheet. Since i is Int16 too, a table with more than 32768 rows
        ' makes the loop bound overflow.
        Dim i, m, k, n, z, p As Int16
        Dim tblTrusteeDtls As DataTable
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = GetTable(StrSql)

        ' Example trace: Flags arriving as 1, 2, 1 fill Point A row 0, Point B row 0, then Point A
        ' row 1, because m advanced and k did not.
        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            ' The Flag column is compared as text. Any value other than "1" to "5", including an
            ' empty or null one, matches no Case and the row is skipped without advancing any
            ' cursor.
            Select Case tblTrusteeDtls.Rows(i).Item("Flag").ToString
                Case "1" 'Point A
                    If m >= sprSchK_PointA_Sheet1.Rows.Count Then
                        sprSchK_PointA_Sheet1.RowCount += 1
                    End If
                    ' For year "2021-22" the three name parts go into one cell, and columns 5 and
                    ' 10 are not written. Every other year keeps the name parts in separate
                    ' columns 0, 9 and 10 and writes Address3 to column 5.
                    If strTrusteeAY = "2021-22" Then
                        ' Trim removes only the outer spaces, so an empty middle name still leaves
                        ' two inner spaces. "A" + "" + "B" becomes "A  B".
                        sprSchK_PointA_Sheet1.Cells(m, 0).Text = Trim(tblTrusteeDtls.Rows(i).Item("FName").ToString & " " & tblTrusteeDtls.Rows(i).Item("MName").ToString & " " & tblTrusteeDtls.Rows(i).Item("LName").ToString)
                        ' For this year, column 9 gets this fixed text for every row instead of a
                        ' value from the record.
                        sprSchK_PointA_Sheet1.Cells(m, 9).Text = "INDIA-91"
                    Else
                        ' In this layout, column 9, which holds fixed text for 2021-22, holds
                        ' MName instead, and column 10 holds LName.
                        sprSchK_PointA_Sheet1.Cells(m, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
                        sprSchK_PointA_Sheet1.Cells(m, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
                        sprSchK_PointA_Sheet1.Cells(m, 9).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
                        sprSchK_PointA_Sheet1.Cells(m, 10).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
                    End If

                    ' Columns 1 to 4 and 6 to 8 are filled the same way for every year. Only
                    ' columns 0, 5, 9 and 10 depend on the year branch above.
                    sprSchK_PointA_Sheet1.Cells(m, 1).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
                    sprSchK_PointA_Sheet1.Cells(m, 2).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
                    sprSchK_PointA_Sheet1.Cells(m, 3).Text = tblTrusteeDtls.Rows(i).Item("StateName").ToString
                    sprSchK_PointA_Sheet1.Cells(m, 4).Text = tblTrusteeDtls.Rows(i).Item("Pin").ToString

                    sprSchK_PointA_Sheet1.Cells(m, 6).Text = tblTrusteeDtls.Rows(i).Item("PAN").ToString
                    sprSchK_PointA_Sheet1.Cells(m, 7).Text = tblTrusteeDtls.Rows(i).Item("AadharNo").ToString
                    sprSchK_PointA_Sheet1.Cells(m, 8).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
                    ' The cursor advances only after the whole row is written, so the next Flag 1
                    ' record goes to the following row.
                    m += 1
                Case "2" 'Point B
                    If k >= sprSchK_PointB_Sheet1.Rows.Count Then
                        sprSchK_PointB_Sheet1.RowCount += 1
                    End If
                    ' The choice here compares with the strAY field and not with a fixed year.
                    ' Loading the form's current year gives split columns 0 to 8; any other year
                    ' packs name and address into two cells.
                    If strAY = strTrusteeAY Then
                        sprSchK_PointB_Sheet1.Cells(k, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
                        sprSchK_PointB_Sheet1.Cells(k, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
                        sprSchK_PointB_Sheet1.Cells(k, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString

                        sprSchK_PointB_Sheet1.Cells(k, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
                        sprSchK_PointB_Sheet1.Cells(k, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
                        sprSchK_PointB_Sheet1.Cells(k, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString

                        sprSchK_PointB_Sheet1.Cells(k, 6).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
                        sprSchK_PointB_Sheet1.Cells(k, 7).Text = tblTrusteeDtls.Rows(i).Item("StateName").ToString

                        sprSchK_PointB_Sheet1.Cells(k, 8).Text = tblTrusteeDtls.Rows(i).Item("AadharNo").ToString
                    Else
                        ' This branch writes only columns 0 and 6 and leaves columns 1 to 5, 7 and
                        ' 8 untouched.
                        sprSchK_PointB_Sheet1.Cells(k, 0).Text = Trim(tblTrusteeDtls.Rows(i).Item("FName").ToString & " " & tblTrusteeDtls.Rows(i).Item("MName").ToString & " " & tblTrusteeDtls.Rows(i).Item("LName").ToString)
                        ' The five parts are joined with single spaces and are not trimmed, so
                        ' empty parts leave extra spaces, including at the ends.
                        sprSchK_PointB_Sheet1.Cells(k, 6).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString & " " & tblTrusteeDtls.Rows(i).Item("Address2").ToString & " " & tblTrusteeDtls.Rows(i).Item("Address3").ToString & " " & tblTrusteeDtls.Rows(i).Item("Address4").ToString & " " & tblTrusteeDtls.Rows(i).Item("StateName").ToString
                    End If

                    k += 1
                ' Points C and D use the same eleven-column layout for every year, with no year
                ' branch.
                Case "3" 'Point C
                    If n >= sprSchK_PointC_Sheet1.Rows.Count Then
                        sprSchK_PointC_Sheet1.RowCount += 1
                    End If
                    sprSchK_PointC_Sheet1.Cells(n, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 6).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 7).Text = tblTrusteeDtls.Rows(i).Item("StateName").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 8).Text = tblTrusteeDtls.Rows(i).Item("Pin").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 9).Text = tblTrusteeDtls.Rows(i).Item("PAN").ToString
                    sprSchK_PointC_Sheet1.Cells(n, 10).Text = tblTrusteeDtls.Rows(i).Item("AadharNo").ToString
                    n += 1
                Case "4" 'Point D
                    If z >= sprSchK_PointD_Sheet1.Rows.Count Then
                        sprSchK_PointD_Sheet1.RowCount += 1
                    End If
                    sprSchK_PointD_Sheet1.Cells(z, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 6).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 7).Text = tblTrusteeDtls.Rows(i).Item("StateName").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 8).Text = tblTrusteeDtls.Rows(i).Item("Pin").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 9).Text = tblTrusteeDtls.Rows(i).Item("PAN").ToString
                    sprSchK_PointD_Sheet1.Cells(z, 10).Text = tblTrusteeDtls.Rows(i).Item("AadharNo").ToString
                    z += 1
                ' Flag 5 rows fill six name and address columns only. PIN, PAN and Aadhaar are not
                ' copied for this sheet.
                Case "5"
                    If p >= sprSchLNamePY_Sheet1.Rows.Count Then
                        sprSchLNamePY_Sheet1.RowCount += 1
                    End If
                    sprSchLNamePY_Sheet1.Cells(p, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
                    sprSchLNamePY_Sheet1.Cells(p, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
                    sprSchLNamePY_Sheet1.Cells(p, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
                    sprSchLNamePY_Sheet1.Cells(p, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
                    sprSchLNamePY_Sheet1.Cells(p, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
                    sprSchLNamePY_Sheet1.Cells(p, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
                    p += 1
            End Select
        Next

        ' The query uses the ScheduleJ_A1 table, but the rows are loaded into the sheet named for
        ' Schedule K Part B.
        StrSql = "Select * from ScheduleJ_A1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = New DataTable
        tblTrusteeDtls = GetTable(StrSql)

        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            If i >= sprSchKPartB_Sheet1.Rows.Count Then
                sprSchKPartB_Sheet1.RowCount += 1
            End If
            ' CorpusDonation goes in as a string Value. The balance and amount columns go in as
            ' numbers through Val, and a missing value becomes 0.
            sprSchKPartB_Sheet1.Cells(i, 0).Value = tblTrusteeDtls.Rows(i).Item("CorpusDonation").ToString
            sprSchKPartB_Sheet1.Cells(i, 1).Value = Val(tblTrusteeDtls.Rows(i).Item("OpeningBlc").ToString)
            sprSchKPartB_Sheet1.Cells(i, 2).Value = Val(tblTrusteeDtls.Rows(i).Item("ReceivedCorpus").ToString)
            sprSchKPartB_Sheet1.Cells(i, 3).Value = Val(tblTrusteeDtls.Rows(i).Item("AppliedPY").ToString)
            sprSchKPartB_Sheet1.Cells(i, 4).Value = Val(tblTrusteeDtls.Rows(i).Item("AmtDepositedBack").ToString)
            ' The financial year is kept as text so that a value such as "2019-20" is not cut to
            ' 2019 by Val.
            sprSchKPartB_Sheet1.Cells(i, 5).Text = tblTrusteeDtls.Rows(i).Item("FinacialYr").ToString
            sprSchKPartB_Sheet1.Cells(i, 6).Value = Val(tblTrusteeDtls.Rows(i).Item("ClosingBlc").ToString)
            sprSchKPartB_Sheet1.Cells(i, 7).Value = Val(tblTrusteeDtls.Rows(i).Item("Investment_11_5").ToString)
            sprSchKPartB_Sheet1.Cells(i, 8).Value = Val(tblTrusteeDtls.Rows(i).Item("Investment_11_5_Other").ToString)
        Next
        ' Like the income grid, the handler is called once after all corpus rows are written,
        ' passing Nothing for both arguments.
        sprSchKPartB_Change(Nothing, Nothing)

        ' The second schedule's layout has no corpus-name column. Its numeric columns follow the
        ' same Val conversion, with the year kept as text in column 4.
        StrSql = "Select * from ScheduleJ_A2 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = New DataTable
        tblTrusteeDtls = GetTable(StrSql)

        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            If i >= sprSchjA2_Sheet1.Rows.Count Then
                sprSchjA2_Sheet1.RowCount += 1
            End If
            sprSchjA2_Sheet1.Cells(i, 0).Value = Val(tblTrusteeDtls.Rows(i).Item("OpeningBlc").ToString)
            sprSchjA2_Sheet1.Cells(i, 1).Value = Val(tblTrusteeDtls.Rows(i).Item("LoanBorrow").ToString)
            sprSchjA2_Sheet1.Cells(i, 2).Value = Val(tblTrusteeDtls.Rows(i).Item("AppliedPY").ToString)
            sprSchjA2_Sheet1.Cells(i, 3).Value = Val(tblTrusteeDtls.Rows(i).Item("Repayment").ToString)
            sprSchjA2_Sheet1.Cells(i, 4).Text = tblTrusteeDtls.Rows(i).Item("FinacialYr").ToString
            sprSchjA2_Sheet1.Cells(i, 5).Value = Val(tblTrusteeDtls.Rows(i).Item("ClosingBlc").ToString)
            sprSchjA2_Sheet1.Cells(i, 6).Value = Val(tblTrusteeDtls.Rows(i).Item("Investment_11_5").ToString)
            sprSchjA2_Sheet1.Cells(i, 7).Value = Val(tblTrusteeDtls.Rows(i).Item("Investment_11_5_Other").ToString)
        Next
        ' Each of these three handler calls follows its own grid's loop, so each runs on a fully
        ' loaded sheet.
        sprSchjA2_Change(Nothing, Nothing)
        ' Investment rows for part A copy description, the two dates and the amount, all as text.
        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = GetTable(StrSql)
        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            If i >= sprPartA_Sheet1.Rows.Count Then
                sprPartA_Sheet1.RowCount += 1
            End If
            sprPartA_Sheet1.Cells(i, 0).Text = tblTrusteeDtls.Rows(i).Item("Description").ToString
            sprPartA_Sheet1.Cells(i, 1).Text = tblTrusteeDtls.Rows(i).Item("InvestmentDate").ToString
            sprPartA_Sheet1.Cells(i, 2).Text = tblTrusteeDtls.Rows(i).Item("MaturityDate").ToString
            ' The amount is written as raw text here, not through Val, so the cell shows exactly
            ' what the database holds.
            sprPartA_Sheet1.Cells(i, 3).Text = tblTrusteeDtls.Rows(i).Item("Amount").ToString
        Next
        tblTrusteeDtls = New DataTable
        ' Part B rows hold a person's name and address plus share details. All thirteen columns
        ' are text, with no numeric conversion.
        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = GetTable(StrSql)

        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            If i >= sprPartB_Sheet1.Rows.Count Then
                sprPartB_Sheet1.RowCount += 1
            End If
            sprPartB_Sheet1.Cells(i, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
            sprPartB_Sheet1.Cells(i, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
            sprPartB_Sheet1.Cells(i, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
            sprPartB_Sheet1.Cells(i, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
            sprPartB_Sheet1.Cells(i, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
            sprPartB_Sheet1.Cells(i, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
            sprPartB_Sheet1.Cells(i, 6).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
            sprPartB_Sheet1.Cells(i, 7).Text = tblTrusteeDtls.Rows(i).Item("StateName").ToString
            sprPartB_Sheet1.Cells(i, 8).Text = tblTrusteeDtls.Rows(i).Item("Pin").ToString
            ' IsCompany is copied as stored text and not turned into a check value.
            sprPartB_Sheet1.Cells(i, 9).Text = tblTrusteeDtls.Rows(i).Item("IsCompany").ToString
            sprPartB_Sheet1.Cells(i, 10).Text = tblTrusteeDtls.Rows(i).Item("NoOfShare").ToString
            sprPartB_Sheet1.Cells(i, 11).Text = tblTrusteeDtls.Rows(i).Item("ClassOfShare").ToString
            sprPartB_Sheet1.Cells(i, 12).Text = tblTrusteeDtls.Rows(i).Item("NominalValueOfInvestment").ToString
        Next
        tblTrusteeDtls = New DataTable
        ' Part C matches Part B's columns, except that share count and nominal value go in as
        ' numbers through Val and the class of share moves ahead of them.
        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = GetTable(StrSql)

        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            If i >= sprPartC_Sheet1.Rows.Count Then
                sprPartC_Sheet1.RowCount += 1
            End If
            sprPartC_Sheet1.Cells(i, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
            sprPartC_Sheet1.Cells(i, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
            sprPartC_Sheet1.Cells(i, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
            sprPartC_Sheet1.Cells(i, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
            sprPartC_Sheet1.Cells(i, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
            sprPartC_Sheet1.Cells(i, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
            sprPartC_Sheet1.Cells(i, 6).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
            sprPartC_Sheet1.Cells(i, 7).Text = tblTrusteeDtls.Rows(i).Item("StateName").ToString
            sprPartC_Sheet1.Cells(i, 8).Text = tblTrusteeDtls.Rows(i).Item("Pin").ToString
            sprPartC_Sheet1.Cells(i, 9).Text = tblTrusteeDtls.Rows(i).Item("IsCompany").ToString
            sprPartC_Sheet1.Cells(i, 10).Text = tblTrusteeDtls.Rows(i).Item("ClassOfShare").ToString
            sprPartC_Sheet1.Cells(i, 11).Value = Val(tblTrusteeDtls.Rows(i).Item("NoOfShare").ToString)
            sprPartC_Sheet1.Cells(i, 12).Value = Val(tblTrusteeDtls.Rows(i).Item("NominalValueOfInvestment").ToString)
        Next
        tblTrusteeDtls = New DataTable
        ' Part D lists voluntary contributions. Its State column name differs from the StateName
        ' column used in the other tables.
        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strTrusteeAY.ToString & "'"
        tblTrusteeDtls = GetTable(StrSql)

        For i = 0 To tblTrusteeDtls.Rows.Count - 1
            If i >= sprPartD_Sheet1.Rows.Count Then
                sprPartD_Sheet1.RowCount += 1
            End If
            sprPartD_Sheet1.Cells(i, 0).Text = tblTrusteeDtls.Rows(i).Item("FName").ToString
            sprPartD_Sheet1.Cells(i, 1).Text = tblTrusteeDtls.Rows(i).Item("MName").ToString
            sprPartD_Sheet1.Cells(i, 2).Text = tblTrusteeDtls.Rows(i).Item("LName").ToString
            sprPartD_Sheet1.Cells(i, 3).Text = tblTrusteeDtls.Rows(i).Item("Address1").ToString
            sprPartD_Sheet1.Cells(i, 4).Text = tblTrusteeDtls.Rows(i).Item("Address2").ToString
            sprPartD_Sheet1.Cells(i, 5).Text = tblTrusteeDtls.Rows(i).Item("Address3").ToString
            sprPartD_Sheet1.Cells(i, 6).Text = tblTrusteeDtls.Rows(i).Item("Address4").ToString
            sprPartD_Sheet1.Cells(i, 7).Text = tblTrusteeDtls.Rows(i).Item("State").ToString
            sprPartD_Sheet1.Cells(i, 8).Text = tblTrusteeDtls.Rows(i).Item("Pin").ToString
            ' CStr(Val(...)) turns the stored text into a normalised number string: "00150.50"
            ' becomes "150.5", and empty text becomes "0".
            sprPartD_Sheet1.Cells(i, 9).Text = CStr(Val(tblTrusteeDtls.Rows(i).Item("ValueOfContribution").ToString))
            sprPartD_Sheet1.Cells(i, 10).Text = CStr(Val(tblTrusteeDtls.Rows(i).Item("Amount115").ToString))
            ' Unlike the two columns before it, this amount is stored as a numeric Value and not
            ' as text.
            sprPartD_Sheet1.Cells(i, 11).Value = Val(tblTrusteeDtls.Rows(i).Item("Amount113").ToString)
        Next

    End Sub

End Class
