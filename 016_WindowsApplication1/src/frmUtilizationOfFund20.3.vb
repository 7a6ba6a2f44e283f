' Fills the FarPoint Spread grids on the utilization-of-fund form with rows read from the database
' for one assessee and one assessment year, and switches which of its panels is shown. Each loader
' builds a SELECT from BriteRexMain.intAssesseeNo and an escaped year string, puts it in the
' shared BriteRexMain.StrSql, fetches a DataTable through Connect.GetTable, and copies each record
' into the grid row with the same index, adding one sheet row whenever the record index reaches
' the current row count. Because StrSql is shared and overwritten by each query, it holds only the
' last statement run once a loader returns. LoadProjectDtls then calls the sprIncUS10 change
' handler over the amounts it just loaded. ShowGroupBox hides five panels and shows the one it is
' given, and the Advance handlers add a blank row when the user moves forward past the end of a
' sheet.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads five grids on the project and registration side, one table each, for the year in
    ''' strProjAY. Grids are only ever grown, never shrunk or cleared here, so if a sheet already
    ''' has more rows than the query returns, the rows past the fetched count keep whatever they
    ''' held.
    ''' </summary>
    Private Sub LoadProjectDtls(ByVal strProjAY As String)
        Dim tblProject As DataTable
        ' The assessee number comes from an integer's ToString and is wrapped in quotes as a
        ' string literal. Only the year text goes through MySqlHelper.EscapeString, which escapes
        ' quote characters so a quote in the year cannot end the literal early.
        BriteRexMain.StrSql = "Select * from DetailsOfProject where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strProjAY.ToString()) + "'"
        tblProject = Connect.GetTable(BriteRexMain.StrSql)
        Dim intProject As Integer
        For intProject = 0 To tblProject.Rows.Count - 1
            ' Grows the sheet one row at a time, just before a write would land past the last row.
            ' For example, a sheet with 3 rows and 5 records gets RowCount 4 at index 3 and
            ' RowCount 5 at index 4, so every Cells(index, …) write has a row to go to.
            If intProject >= sprProjectDetails_Sheet1.Rows.Count Then
                sprProjectDetails_Sheet1.RowCount += 1
            End If
            sprProjectDetails_Sheet1.Cells(intProject, 0).Text = tblProject.Rows(intProject).Item("ProjectName").ToString
            sprProjectDetails_Sheet1.Cells(intProject, 1).Text = tblProject.Rows(intProject).Item("NatureOfActivity").ToString
            sprProjectDetails_Sheet1.Cells(intProject, 2).Text = tblProject.Rows(intProject).Item("Classification").ToString
        Next

        ' The new DataTable is replaced on the next line by the table GetTable returns, so every
        ' loop below reads only the fresh result.
        tblProject = New DataTable
        BriteRexMain.StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strProjAY.ToString()) + "'"
        tblProject = Connect.GetTable(BriteRexMain.StrSql)
        For intProject = 0 To tblProject.Rows.Count - 1
            If intProject >= sprRegApprUnderITADtls_Sheet1.Rows.Count Then
                sprRegApprUnderITADtls_Sheet1.RowCount += 1
            End If
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 0).Text = tblProject.Rows(intProject).Item("AOPSec").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 1).Text = tblProject.Rows(intProject).Item("AOPOthSec").ToString
            ' The date column is shown through ToString, so if it comes back as a DateTime, the
            ' text in the cell follows the current culture's date format, not the stored form.
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 2).Text = tblProject.Rows(intProject).Item("AOPDate").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 3).Text = tblProject.Rows(intProject).Item("AOPApproveNo").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 4).Text = tblProject.Rows(intProject).Item("AOPAppAuth").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 5).Text = tblProject.Rows(intProject).Item("AppnForRegAsPerNewProv").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 6).Text = tblProject.Rows(intProject).Item("SectionRegnApplied").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 7).Text = tblProject.Rows(intProject).Item("DateOfAppnRegnOrApprPrv").ToString
            sprRegApprUnderITADtls_Sheet1.Cells(intProject, 8).Text = tblProject.Rows(intProject).Item("SecExempOptUndNewProvsn").ToString
        Next

        tblProject = New DataTable
        BriteRexMain.StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strProjAY.ToString()) + "'"
        tblProject = Connect.GetTable(BriteRexMain.StrSql)
        For intProject = 0 To tblProject.Rows.Count - 1
            If intProject >= sprRegApprUnderOthITADtls_Sheet1.Rows.Count Then
                sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
            End If
            sprRegApprUnderOthITADtls_Sheet1.Cells(intProject, 0).Text = tblProject.Rows(intProject).Item("AOPTrustUndLaw").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(intProject, 1).Text = tblProject.Rows(intProject).Item("AOPTrustDate").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(intProject, 2).Text = tblProject.Rows(intProject).Item("AOPTrustReg").ToString
            sprRegApprUnderOthITADtls_Sheet1.Cells(intProject, 3).Text = tblProject.Rows(intProject).Item("AOPTrustAuth").ToString
        Next

        BriteRexMain.StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strProjAY.ToString()) + "'"
        tblProject = New DataTable
        tblProject = Connect.GetTable(BriteRexMain.StrSql)
        For intProject = 0 To tblProject.Rows.Count - 1
            If intProject >= sprOtherDetails1_Sheet1.Rows.Count Then
                sprOtherDetails1_Sheet1.RowCount += 1
            End If
            sprOtherDetails1_Sheet1.Cells(intProject, 0).Text = tblProject.Rows(intProject).Item("ApprovalDate").ToString
            ' Unlike the other cells, this one is filled through Value, but the value given is
            ' still the column's string form, not a number.
            sprOtherDetails1_Sheet1.Cells(intProject, 1).Value = tblProject.Rows(intProject).Item("RegistrationNo").ToString
        Next

        BriteRexMain.StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strProjAY.ToString()) + "'"
        tblProject = New DataTable
        tblProject = Connect.GetTable(BriteRexMain.StrSql)
        For intProject = 0 To tblProject.Rows.Count - 1
            If intProject >= sprIncUS10_Sheet1.Rows.Count Then
                sprIncUS10_Sheet1.RowCount += 1
            End If
            sprIncUS10_Sheet1.Cells(intProject, 0).Text = tblProject.Rows(intProject).Item("Description").ToString
            ' Val reads only the leading numeric part of the text. A DBNull amount gives an empty
            ' string and so 0, and "12,500" stops at the comma and gives 12. The cell therefore
            ' gets a Double, whatever text the column held.
            sprIncUS10_Sheet1.Cells(intProject, 1).Value = Val(tblProject.Rows(intProject).Item("Amt").ToString)
        Next

        ' Runs the change handler once with Nothing for both sender and event args, so the handler
        ' must not depend on either argument. It runs only after the amounts are in the sheet, so
        ' the handler sees the loaded values.
        sprIncUS10_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Loads the ScheduleK people into four grids, picked by the Flag column, and then fills four
    ''' investment and contribution grids from one table each, all for the year in strTrusteeAY.
    ''' </summary>
    Private Sub LoadTrusteeDtls(ByVal strTrusteeAY As String)

        Dim tblSchK, tblSch As DataTable
        ' One write position for each of the four ScheduleK grids. Each starts at 0 and moves only
        ' when a row with its flag is written, so each grid is packed from row 0 however the flags
        ' are mixed in the table. Being Int16, each counter, like i, can reach at most 32767.
        Dim intSchK, intSchB, intSchC, intSchD As Int16
        BriteRexMain.StrSql = "Select * from ScheduleK where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strTrusteeAY.ToString()) + "'"
        tblSchK = Connect.GetTable(BriteRexMain.StrSql)
        ' i is Int16 too, so the For loops here overflow if any of these queries returns more than
        ' 32767 rows.
        Dim i As Int16
        For i = 0 To tblSchK.Rows.Count - 1
            ' The flag is compared as text, so only exactly "1" to "4" match, and any other value,
            ' including an empty one from DBNull, puts the row in no grid. For flags 1, 2, 1 in
            ' that order, grid A gets rows 0 and 1, and grid B gets row 0.
            Select Case tblSchK.Rows(i).Item("Flag").ToString()
                Case "1"
                    ' Same grow-before-write rule as in LoadProjectDtls, but checked against this
                    ' grid's own counter, not the loop index.
                    If intSchK >= sprSchK_PointA_Sheet1.Rows.Count Then
                        sprSchK_PointA_Sheet1.RowCount += 1
                    End If
                    sprSchK_PointA_Sheet1.Cells(intSchK, 0).Text = tblSchK.Rows(i).Item("FName").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 1).Text = tblSchK.Rows(i).Item("MName").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 2).Text = tblSchK.Rows(i).Item("LName").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 3).Text = tblSchK.Rows(i).Item("Address1").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 4).Text = tblSchK.Rows(i).Item("Address2").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 5).Text = tblSchK.Rows(i).Item("Address3").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 6).Text = tblSchK.Rows(i).Item("Address4").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 7).Text = tblSchK.Rows(i).Item("StateName").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 8).Text = tblSchK.Rows(i).Item("Pin").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 9).Text = tblSchK.Rows(i).Item("PAN").ToString
                    sprSchK_PointA_Sheet1.Cells(intSchK, 10).Text = tblSchK.Rows(i).Item("AadharNo").ToString
                    intSchK = intSchK + 1
                Case "2"
                    If intSchB >= sprSchK_PointB_Sheet1.Rows.Count Then
                        sprSchK_PointB_Sheet1.RowCount += 1
                    End If
                    sprSchK_PointB_Sheet1.Cells(intSchB, 0).Text = tblSchK.Rows(i).Item("FName").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 1).Text = tblSchK.Rows(i).Item("MName").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 2).Text = tblSchK.Rows(i).Item("LName").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 3).Text = tblSchK.Rows(i).Item("Address1").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 4).Text = tblSchK.Rows(i).Item("Address2").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 5).Text = tblSchK.Rows(i).Item("Address3").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 6).Text = tblSchK.Rows(i).Item("Address4").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 7).Text = tblSchK.Rows(i).Item("StateName").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 8).Text = tblSchK.Rows(i).Item("Pin").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 9).Text = tblSchK.Rows(i).Item("PAN").ToString
                    sprSchK_PointB_Sheet1.Cells(intSchB, 10).Text = tblSchK.Rows(i).Item("AadharNo").ToString
                    intSchB = intSchB + 1
                Case "3"
                    If intSchC >= sprSchK_PointC_Sheet1.Rows.Count Then
                        sprSchK_PointC_Sheet1.RowCount += 1
                    End If
                    sprSchK_PointC_Sheet1.Cells(intSchC, 0).Text = tblSchK.Rows(i).Item("FName").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 1).Text = tblSchK.Rows(i).Item("MName").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 2).Text = tblSchK.Rows(i).Item("LName").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 3).Text = tblSchK.Rows(i).Item("Address1").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 4).Text = tblSchK.Rows(i).Item("Address2").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 5).Text = tblSchK.Rows(i).Item("Address3").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 6).Text = tblSchK.Rows(i).Item("Address4").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 7).Text = tblSchK.Rows(i).Item("StateName").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 8).Text = tblSchK.Rows(i).Item("Pin").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 9).Text = tblSchK.Rows(i).Item("PAN").ToString
                    sprSchK_PointC_Sheet1.Cells(intSchC, 10).Text = tblSchK.Rows(i).Item("AadharNo").ToString
                    intSchC = intSchC + 1
                Case "4"
                    If intSchD >= sprSchK_PointD_Sheet1.Rows.Count Then
                        sprSchK_PointD_Sheet1.RowCount += 1
                    End If
                    sprSchK_PointD_Sheet1.Cells(intSchD, 0).Text = tblSchK.Rows(i).Item("FName").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 1).Text = tblSchK.Rows(i).Item("MName").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 2).Text = tblSchK.Rows(i).Item("LName").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 3).Text = tblSchK.Rows(i).Item("Address1").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 4).Text = tblSchK.Rows(i).Item("Address2").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 5).Text = tblSchK.Rows(i).Item("Address3").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 6).Text = tblSchK.Rows(i).Item("Address4").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 7).Text = tblSchK.Rows(i).Item("StateName").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 8).Text = tblSchK.Rows(i).Item("Pin").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 9).Text = tblSchK.Rows(i).Item("PAN").ToString
                    sprSchK_PointD_Sheet1.Cells(intSchD, 10).Text = tblSchK.Rows(i).Item("AadharNo").ToString
                    intSchD = intSchD + 1
            End Select

        Next

        ' Each table from here on feeds exactly one grid, so the loop index i is also the target
        ' row and no separate counter is needed.
        BriteRexMain.StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strTrusteeAY.ToString()) + "'"
        tblSch = Connect.GetTable(BriteRexMain.StrSql)
        For i = 0 To tblSch.Rows.Count - 1
            If i >= sprPartA_Sheet1.Rows.Count Then
                sprPartA_Sheet1.RowCount += 1
            End If
            sprPartA_Sheet1.Cells(i, 0).Text = tblSch.Rows(i).Item("Description").ToString
            sprPartA_Sheet1.Cells(i, 1).Text = tblSch.Rows(i).Item("InvestmentDate").ToString
            sprPartA_Sheet1.Cells(i, 2).Text = tblSch.Rows(i).Item("MaturityDate").ToString
            sprPartA_Sheet1.Cells(i, 3).Text = tblSch.Rows(i).Item("InvestmentAMT").ToString
            sprPartA_Sheet1.Cells(i, 4).Text = tblSch.Rows(i).Item("MaturityAMT").ToString
        Next

        ' Reset before the next query. The table GetTable returns replaces it at once.
        tblSch = New DataTable
        BriteRexMain.StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strTrusteeAY.ToString()) + "'"
        tblSch = Connect.GetTable(BriteRexMain.StrSql)
        For i = 0 To tblSch.Rows.Count - 1
            If i >= sprPartB_Sheet1.Rows.Count Then
                sprPartB_Sheet1.RowCount += 1
            End If
            sprPartB_Sheet1.Cells(i, 0).Text = tblSch.Rows(i).Item("FName").ToString
            sprPartB_Sheet1.Cells(i, 1).Text = tblSch.Rows(i).Item("MName").ToString
            sprPartB_Sheet1.Cells(i, 2).Text = tblSch.Rows(i).Item("LName").ToString
            sprPartB_Sheet1.Cells(i, 3).Text = tblSch.Rows(i).Item("Address1").ToString
            sprPartB_Sheet1.Cells(i, 4).Text = tblSch.Rows(i).Item("Address2").ToString
            sprPartB_Sheet1.Cells(i, 5).Text = tblSch.Rows(i).Item("Address3").ToString
            sprPartB_Sheet1.Cells(i, 6).Text = tblSch.Rows(i).Item("Address4").ToString
            sprPartB_Sheet1.Cells(i, 7).Text = tblSch.Rows(i).Item("StateName").ToString
            sprPartB_Sheet1.Cells(i, 8).Text = tblSch.Rows(i).Item("Pin").ToString
            ' The company indicator and the amount-exceeded indicator below are copied as plain
            ' text, with no mapping to check boxes or codes.
            sprPartB_Sheet1.Cells(i, 9).Text = tblSch.Rows(i).Item("IsCompany").ToString
            sprPartB_Sheet1.Cells(i, 10).Text = tblSch.Rows(i).Item("NoOfShare").ToString
            sprPartB_Sheet1.Cells(i, 11).Text = tblSch.Rows(i).Item("ClassOfShare").ToString
            sprPartB_Sheet1.Cells(i, 12).Text = tblSch.Rows(i).Item("NominalValueOfInvestment").ToString
            sprPartB_Sheet1.Cells(i, 13).Text = tblSch.Rows(i).Item("IncomeFromInvestment").ToString
            sprPartB_Sheet1.Cells(i, 14).Text = tblSch.Rows(i).Item("IsAmountExceed").ToString
        Next

        tblSch = New DataTable
        BriteRexMain.StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strTrusteeAY.ToString()) + "'"
        tblSch = Connect.GetTable(BriteRexMain.StrSql)
        For i = 0 To tblSch.Rows.Count - 1
            If i >= sprPartC_Sheet1.Rows.Count Then
                sprPartC_Sheet1.RowCount += 1
            End If
            sprPartC_Sheet1.Cells(i, 0).Text = tblSch.Rows(i).Item("FName").ToString
            sprPartC_Sheet1.Cells(i, 1).Text = tblSch.Rows(i).Item("MName").ToString
            sprPartC_Sheet1.Cells(i, 2).Text = tblSch.Rows(i).Item("LName").ToString
            sprPartC_Sheet1.Cells(i, 3).Text = tblSch.Rows(i).Item("Address1").ToString
            sprPartC_Sheet1.Cells(i, 4).Text = tblSch.Rows(i).Item("Address2").ToString
            sprPartC_Sheet1.Cells(i, 5).Text = tblSch.Rows(i).Item("Address3").ToString
            sprPartC_Sheet1.Cells(i, 6).Text = tblSch.Rows(i).Item("Address4").ToString
            sprPartC_Sheet1.Cells(i, 7).Text = tblSch.Rows(i).Item("StateName").ToString
            sprPartC_Sheet1.Cells(i, 8).Text = tblSch.Rows(i).Item("Pin").ToString
            sprPartC_Sheet1.Cells(i, 9).Text = tblSch.Rows(i).Item("IsCompany").ToString
            sprPartC_Sheet1.Cells(i, 10).Text = tblSch.Rows(i).Item("ClassOfShare").ToString
            ' Share count and nominal value go through Val into Value, so they are stored as
            ' numbers. An empty or non-numeric field becomes 0, while the Part B grid shows the
            ' same fields as raw text.
            sprPartC_Sheet1.Cells(i, 11).Value = Val(tblSch.Rows(i).Item("NoOfShare").ToString)
            sprPartC_Sheet1.Cells(i, 12).Value = Val(tblSch.Rows(i).Item("NominalValueOfInvestment").ToString)
        Next

        tblSch = New DataTable
        BriteRexMain.StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strTrusteeAY.ToString()) + "'"
        tblSch = Connect.GetTable(BriteRexMain.StrSql)
        For i = 0 To tblSch.Rows.Count - 1
            If i >= sprPartD_Sheet1.Rows.Count Then
                sprPartD_Sheet1.RowCount += 1
            End If
            sprPartD_Sheet1.Cells(i, 0).Text = tblSch.Rows(i).Item("FName").ToString
            sprPartD_Sheet1.Cells(i, 1).Text = tblSch.Rows(i).Item("MName").ToString
            sprPartD_Sheet1.Cells(i, 2).Text = tblSch.Rows(i).Item("LName").ToString
            sprPartD_Sheet1.Cells(i, 3).Text = tblSch.Rows(i).Item("Address1").ToString
            sprPartD_Sheet1.Cells(i, 4).Text = tblSch.Rows(i).Item("Address2").ToString
            sprPartD_Sheet1.Cells(i, 5).Text = tblSch.Rows(i).Item("Address3").ToString
            sprPartD_Sheet1.Cells(i, 6).Text = tblSch.Rows(i).Item("Address4").ToString
            ' This table names its state column State, not StateName as the ScheduleK and Part B/C
            ' tables do.
            sprPartD_Sheet1.Cells(i, 7).Text = tblSch.Rows(i).Item("State").ToString
            sprPartD_Sheet1.Cells(i, 8).Text = tblSch.Rows(i).Item("Pin").ToString
            ' Val returns a Double, but here it is assigned to Text, so it is turned back into a
            ' string. For example, "2500.50" becomes 2500.5 and then the text "2500.5", and empty
            ' input shows as "0".
            sprPartD_Sheet1.Cells(i, 9).Text = Val(tblSch.Rows(i).Item("ValueOfContribution").ToString)
            sprPartD_Sheet1.Cells(i, 10).Text = Val(tblSch.Rows(i).Item("Amount115").ToString)
            ' Only the last column stores the parsed Double through Value. The two before it store
            ' its text form.
            sprPartD_Sheet1.Cells(i, 11).Value = Val(tblSch.Rows(i).Item("Amount113").ToString)
        Next


    End Sub

    ''' <summary>
    ''' Loads the two IE schedule grids for the year in strIEAY, one table each, using the same
    ''' query, grow and copy pattern as the other loaders.
    ''' </summary>
    Private Sub LoadIE(ByVal strIEAY As String)
        BriteRexMain.StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strIEAY.ToString()) + "'"
        Dim tblIE As DataTable
        tblIE = Connect.GetTable(BriteRexMain.StrSql)
        Dim intIE As Integer
        For intIE = 0 To tblIE.Rows.Count - 1
            ' This uses the sheet's RowCount property, not Rows.Count as elsewhere. Both give the
            ' current number of rows, so the grow-before-write rule is the same.
            If intIE >= sprSchduleIE3_Sheet1.RowCount Then
                sprSchduleIE3_Sheet1.RowCount += 1
            End If

            sprSchduleIE3_Sheet1.Cells(intIE, 0).Text = tblIE.Rows(intIE).Item("ObjectiveOfInstitution").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 1).Text = tblIE.Rows(intIE).Item("FlatDoorBlockNumber").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 2).Text = tblIE.Rows(intIE).Item("PremisesBuildingName").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 3).Text = tblIE.Rows(intIE).Item("RoadStreetPostOffice").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 4).Text = tblIE.Rows(intIE).Item("AreaLocality").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 5).Text = tblIE.Rows(intIE).Item("TownCityDistrict").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 6).Text = tblIE.Rows(intIE).Item("StateCodeIE").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 7).Text = tblIE.Rows(intIE).Item("PinCode").ToString
            ' The amount columns in both IE grids are given the raw column string through Value,
            ' with no Val parsing, so a cell holds text such as "1500.00", not a number, and an
            ' empty string for DBNull.
            sprSchduleIE3_Sheet1.Cells(intIE, 8).Value = tblIE.Rows(intIE).Item("TotRcptVoluntaryContr").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 9).Value = tblIE.Rows(intIE).Item("GovtGrants").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 10).Value = tblIE.Rows(intIE).Item("AmountAppliedObj").ToString
            sprSchduleIE3_Sheet1.Cells(intIE, 11).Value = tblIE.Rows(intIE).Item("BalanceAccumulated").ToString
        Next

        ' Reuses the same DataTable variable and StrSql for the second schedule. The first grid is
        ' already filled, so overwriting them has no effect on it.
        BriteRexMain.StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString() + "' and AY='" + MySqlHelper.EscapeString(strIEAY.ToString()) + "'"
        tblIE = New DataTable
        tblIE = Connect.GetTable(BriteRexMain.StrSql)
        For intIE = 0 To tblIE.Rows.Count - 1
            If intIE >= sprSchduleIE4_Sheet1.RowCount Then
                sprSchduleIE4_Sheet1.RowCount += 1
            End If

            sprSchduleIE4_Sheet1.Cells(intIE, 0).Text = tblIE.Rows(intIE).Item("ObjectiveOfInstitution").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 1).Text = tblIE.Rows(intIE).Item("FlatDoorBlockNumber").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 2).Text = tblIE.Rows(intIE).Item("PremisesBuildingName").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 3).Text = tblIE.Rows(intIE).Item("RoadStreetPostOffice").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 4).Text = tblIE.Rows(intIE).Item("AreaLocality").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 5).Text = tblIE.Rows(intIE).Item("TownCityDistrict").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 6).Text = tblIE.Rows(intIE).Item("StateCodeIE").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 7).Text = tblIE.Rows(intIE).Item("PinCode").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 8).Value = tblIE.Rows(intIE).Item("GrossAnnualReceipts").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 9).Value = tblIE.Rows(intIE).Item("AmountAppliedObj").ToString
            sprSchduleIE4_Sheet1.Cells(intIE, 10).Value = tblIE.Rows(intIE).Item("BalanceAccumulated").ToString
        Next
    End Sub

    ''' <summary>
    ''' Hides all five known panels first, then shows only ctrl. Doing it in this order means
    ''' exactly one of them is visible afterwards when ctrl is one of the five. Passing any other
    ''' panel leaves all five hidden.
    ''' </summary>
    Private Sub ShowGroupBox(ByVal ctrl As Panel)

        pnlDetails.Visible = False
        pnlInvestment.Visible = False
        pnlUtilization.Visible = False
        pnlOtherDetails.Visible = False
        pnl115TD.Visible = False

        ctrl.Visible = True
        ' Dock Fill makes the shown panel take up all the client area of its container, so the
        ' panels can share one place on the form and the hidden ones leave no gaps.
        ctrl.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Receives the Advance event for the accumulated grid but does nothing, so moving past the end
    ''' of that sheet adds no row.
    ''' </summary>
    Private Sub sprAccumulated_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)

    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell. The new row is inserted
    ''' at the index NonEmptyRowCount reports, so with four rows holding data, the blank row goes in
    ''' at index 4. Moving backward adds nothing.
    ''' </summary>
    Private Sub sprPartA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprPartA_Sheet1.AddRows(sprPartA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same forward-only append as the Part A handler, applied to the Part B sheet, with the insert
    ''' position taken from that sheet's own NonEmptyRowCount.
    ''' </summary>
    Private Sub sprPartB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprPartB_Sheet1.AddRows(sprPartB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same forward-only append for the Part C sheet. No Part D handler is present, so the Part D
    ''' sheet only grows when the loader adds rows.
    ''' </summary>
    Private Sub sprPartC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprPartC_Sheet1.AddRows(sprPartC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

End Class
