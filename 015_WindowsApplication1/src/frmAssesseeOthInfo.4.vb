' Saves the foreign asset schedule grids for the assessee in intAssesseeNo and the year in strAY,
' and supports entry in those grids. The save button replaces each table's rows for that assessee
' and year with the current grid rows. It then records the cboFAYesNo choice in
' Assessee_OtherDetails. Advance handlers add a blank row when the user moves past the last one. A
' change handler keeps three tax totals in step with sprTR, and a right-click menu acts on the
' grid stored in activeSpread. Every save step reuses the shared StrSql text, so its order within
' each block matters.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each table, the save deletes all rows for the key, reads the table back with the same
    ''' filter, and appends one DataRow per grid row. It then passes the query and table to
    ''' UpdateDataSet. Seven tables are written on every save, and three more are written only for
    ''' qualifying years. Values are copied from each cell's Text, so the stored value is the
    ''' displayed text, not the cell's underlying Value.
    ''' </summary>
    Private Sub btnFA_Click(sender As System.Object, e As System.EventArgs) Handles btnFA.Click
        Dim i As Integer
        Dim dt As New DataTable

        ' The delete has to run before the select on the next line. Otherwise the select would
        ' return the rows saved earlier, and the new grid rows would be added next to them instead
        ' of replacing them.
        StrSql = "delete from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Because the delete has already run, dt comes back with the table's columns but no rows
        ' for this key. Every row added below is therefore new.
        dt = GetTable(StrSql)

        ' The loop covers rows 0 through NonEmptyRowCount - 1. An empty sheet skips the loop
        ' entirely, so clearing a grid and saving leaves no rows for this key in that table.
        For i = 0 To sprFA_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            ' Both key columns are written on every row so the rows match the same AssesseeNo and
            ' AY filter that the delete and select use on the next save.
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            ' Grid column positions map one-to-one to named fields here. Moving or inserting a
            ' column in this sheet's layout requires the indexes in this block to change with it.
            dr.Item("CountryName") = sprFA_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprFA_Sheet1.Cells(i, 1).Text
            dr.Item("NameOfBank") = sprFA_Sheet1.Cells(i, 2).Text
            dr.Item("AddressOfBank") = sprFA_Sheet1.Cells(i, 3).Text
            dr.Item("NameInAccount") = sprFA_Sheet1.Cells(i, 4).Text
            dr.Item("OwnerStatus") = sprFA_Sheet1.Cells(i, 5).Text
            dr.Item("AccountNo") = sprFA_Sheet1.Cells(i, 6).Text
            dr.Item("AccountDate") = sprFA_Sheet1.Cells(i, 7).Text
            dr.Item("PeakBalance") = sprFA_Sheet1.Cells(i, 8).Text
            dr.Item("InterestAccrued") = sprFA_Sheet1.Cells(i, 9).Text
            dr.Item("InterestAmount") = sprFA_Sheet1.Cells(i, 10).Text
            dr.Item("Schedule") = sprFA_Sheet1.Cells(i, 11).Text
            dr.Item("ItemNumber") = sprFA_Sheet1.Cells(i, 12).Text
            dr.Item("ZipCode") = sprFA_Sheet1.Cells(i, 13).Text
            dr.Item("SwiftCode") = sprFA_Sheet1.Cells(i, 14).Text
            dt.Rows.Add(dr)
        Next
        ' UpdateDataSet receives the select text together with the filled table. StrSql must still
        ' hold this table's select at this point, which is why it is reassigned to the next
        ' table's delete only after this call.
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt.Clear()
        dt = GetTable(StrSql)

        ' This block follows the same pattern for sprFB, with fourteen columns (0 to 13) and
        ' entity fields in place of the bank fields of the first sheet.
        For i = 0 To sprFB_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("CountryName") = sprFB_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprFB_Sheet1.Cells(i, 1).Text
            dr.Item("NatureOfEntity") = sprFB_Sheet1.Cells(i, 2).Text
            dr.Item("NameOfEntity") = sprFB_Sheet1.Cells(i, 3).Text
            dr.Item("AddressOfEntity") = sprFB_Sheet1.Cells(i, 4).Text
            dr.Item("NatureInterest") = sprFB_Sheet1.Cells(i, 5).Text
            dr.Item("DateSince") = sprFB_Sheet1.Cells(i, 6).Text
            dr.Item("TotalInvestment") = sprFB_Sheet1.Cells(i, 7).Text
            dr.Item("IncomeAccrued") = sprFB_Sheet1.Cells(i, 8).Text
            dr.Item("NatureOfIncome") = sprFB_Sheet1.Cells(i, 9).Text
            dr.Item("InterestAmount") = sprFB_Sheet1.Cells(i, 10).Text
            dr.Item("Schedule") = sprFB_Sheet1.Cells(i, 11).Text
            dr.Item("ItemNumber") = sprFB_Sheet1.Cells(i, 12).Text
            dr.Item("ZipCode") = sprFB_Sheet1.Cells(i, 13).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        ' For sprFC, ZipCode is read from column 11. Each sheet has its own width, so the index of
        ' a field with the same name differs from grid to grid.
        For i = 0 To sprFC_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("CountryName") = sprFC_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprFC_Sheet1.Cells(i, 1).Text
            dr.Item("ProAddress") = sprFC_Sheet1.Cells(i, 2).Text
            dr.Item("Ownership") = sprFC_Sheet1.Cells(i, 3).Text
            dr.Item("DateAquisition") = sprFC_Sheet1.Cells(i, 4).Text
            dr.Item("TotalInvestment") = sprFC_Sheet1.Cells(i, 5).Text
            dr.Item("IncomeDerivedFrom") = sprFC_Sheet1.Cells(i, 6).Text
            dr.Item("NatureOfIncome") = sprFC_Sheet1.Cells(i, 7).Text
            dr.Item("InterestAmount") = sprFC_Sheet1.Cells(i, 8).Text
            dr.Item("Schedule") = sprFC_Sheet1.Cells(i, 9).Text
            dr.Item("ItemNumber") = sprFC_Sheet1.Cells(i, 10).Text
            dr.Item("ZipCode") = sprFC_Sheet1.Cells(i, 11).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        For i = 0 To sprFD_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("CountryName") = sprFD_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprFD_Sheet1.Cells(i, 1).Text
            dr.Item("NatureOfAsset") = sprFD_Sheet1.Cells(i, 2).Text
            dr.Item("Ownership") = sprFD_Sheet1.Cells(i, 3).Text
            dr.Item("DateAquisition") = sprFD_Sheet1.Cells(i, 4).Text
            dr.Item("TotalInvestment") = sprFD_Sheet1.Cells(i, 5).Text
            dr.Item("IncomeDerivedFrom") = sprFD_Sheet1.Cells(i, 6).Text
            dr.Item("NatureOfIncome") = sprFD_Sheet1.Cells(i, 7).Text
            dr.Item("InterestAmount") = sprFD_Sheet1.Cells(i, 8).Text
            dr.Item("Schedule") = sprFD_Sheet1.Cells(i, 9).Text
            dr.Item("ItemNumber") = sprFD_Sheet1.Cells(i, 10).Text
            dr.Item("ZipCode") = sprFD_Sheet1.Cells(i, 11).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        For i = 0 To sprFE_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            ' In sprFE, the country columns sit at 10 and 11, after the account fields, unlike the
            ' other sheets where they come first. The field names here, including IntitutionName
            ' and PeakBanlance, must be written exactly as the table defines them.
            dr.Item("IntitutionName") = sprFE_Sheet1.Cells(i, 0).Text
            dr.Item("IntitutionAdd") = sprFE_Sheet1.Cells(i, 1).Text
            dr.Item("AccountHolderName") = sprFE_Sheet1.Cells(i, 2).Text
            dr.Item("AccountNo") = sprFE_Sheet1.Cells(i, 3).Text
            dr.Item("PeakBanlance") = sprFE_Sheet1.Cells(i, 4).Text
            dr.Item("IncomeAccrued") = sprFE_Sheet1.Cells(i, 5).Text
            dr.Item("IncomeAccruedAmt") = sprFE_Sheet1.Cells(i, 6).Text
            dr.Item("InterestAmount") = sprFE_Sheet1.Cells(i, 7).Text
            dr.Item("Schedule") = sprFE_Sheet1.Cells(i, 8).Text
            dr.Item("ItemNumber") = sprFE_Sheet1.Cells(i, 9).Text
            dr.Item("CountryName") = sprFE_Sheet1.Cells(i, 10).Text
            dr.Item("CountryCode") = sprFE_Sheet1.Cells(i, 11).Text
            dr.Item("ZipCode") = sprFE_Sheet1.Cells(i, 12).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        ' sprFF is the widest sheet, read from seventeen columns (0 to 16), with trust, trustee,
        ' settlor and beneficiary pairs in that order.
        For i = 0 To sprFF_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("CountryName") = sprFF_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprFF_Sheet1.Cells(i, 1).Text
            dr.Item("TrustName") = sprFF_Sheet1.Cells(i, 2).Text
            dr.Item("TrustAddress") = sprFF_Sheet1.Cells(i, 3).Text
            dr.Item("TrusteeName") = sprFF_Sheet1.Cells(i, 4).Text
            dr.Item("TrusteeAddress") = sprFF_Sheet1.Cells(i, 5).Text
            dr.Item("SettlorName") = sprFF_Sheet1.Cells(i, 6).Text
            dr.Item("SettlorAddress") = sprFF_Sheet1.Cells(i, 7).Text
            dr.Item("BeneficiaryName") = sprFF_Sheet1.Cells(i, 8).Text
            dr.Item("BeneficiaryAdd") = sprFF_Sheet1.Cells(i, 9).Text
            dr.Item("DateSince") = sprFF_Sheet1.Cells(i, 10).Text
            dr.Item("IncomeDerived") = sprFF_Sheet1.Cells(i, 11).Text
            dr.Item("IncomeDerivedAmt") = sprFF_Sheet1.Cells(i, 12).Text
            dr.Item("InterestAmount") = sprFF_Sheet1.Cells(i, 13).Text
            dr.Item("Schedule") = sprFF_Sheet1.Cells(i, 14).Text
            dr.Item("ItemNumber") = sprFF_Sheet1.Cells(i, 15).Text
            dr.Item("ZipCode") = sprFF_Sheet1.Cells(i, 16).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        StrSql = "delete from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = GetTable(StrSql)

        For i = 0 To sprFG_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("CountryName") = sprFG_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprFG_Sheet1.Cells(i, 1).Text
            dr.Item("PersonName") = sprFG_Sheet1.Cells(i, 2).Text
            dr.Item("PersonAddress") = sprFG_Sheet1.Cells(i, 3).Text
            dr.Item("IncomeDerived") = sprFG_Sheet1.Cells(i, 4).Text
            dr.Item("NatureOfIncome") = sprFG_Sheet1.Cells(i, 5).Text
            dr.Item("WhetherTaxable") = sprFG_Sheet1.Cells(i, 6).Text
            dr.Item("InterestAmount") = sprFG_Sheet1.Cells(i, 7).Text
            dr.Item("Schedule") = sprFG_Sheet1.Cells(i, 8).Text
            dr.Item("ItemNumber") = sprFG_Sheet1.Cells(i, 9).Text
            dr.Item("ZipCode") = sprFG_Sheet1.Cells(i, 10).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
        '                      Foreign Assets                                        '
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'

        If strAY >= "2019-20" Then
            ' These three tables are handled only when strAY compares at or above "2019-20" as a
            ' string. The comparison runs character by character, so "2020-21" passes, while
            ' "2018-19" fails because '8' sorts before '9' in the fourth character. For years that
            ' fail, these tables are not touched, and rows saved earlier for the key stay as they
            ' were.
            StrSql = "delete from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)
            StrSql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = GetTable(StrSql)

            For i = 0 To sprFAA2_Sheet1.NonEmptyRowCount - 1
                Dim dr As DataRow
                dr = dt.NewRow
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("AY") = strAY
                dr.Item("CountryName") = sprFAA2_Sheet1.Cells(i, 0).Text
                dr.Item("CountryCode") = sprFAA2_Sheet1.Cells(i, 1).Text
                dr.Item("FinancialInstName") = sprFAA2_Sheet1.Cells(i, 2).Text
                dr.Item("FinancialInstAddress") = sprFAA2_Sheet1.Cells(i, 3).Text
                ' In these three grids, ZipCode is at column 4, directly after the address, rather
                ' than among the last columns.
                dr.Item("ZipCode") = sprFAA2_Sheet1.Cells(i, 4).Text
                dr.Item("AccountNumber") = sprFAA2_Sheet1.Cells(i, 5).Text
                dr.Item("FinStatus") = sprFAA2_Sheet1.Cells(i, 6).Text
                dr.Item("AccOpenDate") = sprFAA2_Sheet1.Cells(i, 7).Text
                dr.Item("PeakBalanceDuringPeriod") = sprFAA2_Sheet1.Cells(i, 8).Text
                dr.Item("ClosingBalance") = sprFAA2_Sheet1.Cells(i, 9).Text
                dr.Item("GrossAmtPaidCredited") = sprFAA2_Sheet1.Cells(i, 10).Text
                dr.Item("NatureOfAmount") = sprFAA2_Sheet1.Cells(i, 11).Text
                dt.Rows.Add(dr)
            Next
            UpdateDataSet(StrSql, dt)


            StrSql = "delete from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)
            StrSql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = GetTable(StrSql)

            For i = 0 To sprFAA3_Sheet1.NonEmptyRowCount - 1
                Dim dr As DataRow
                dr = dt.NewRow
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("AY") = strAY
                dr.Item("CountryName") = sprFAA3_Sheet1.Cells(i, 0).Text
                dr.Item("CountryCode") = sprFAA3_Sheet1.Cells(i, 1).Text
                dr.Item("NameOfEntity") = sprFAA3_Sheet1.Cells(i, 2).Text
                dr.Item("AddressOfEntity") = sprFAA3_Sheet1.Cells(i, 3).Text
                dr.Item("ZipCode") = sprFAA3_Sheet1.Cells(i, 4).Text
                dr.Item("NatureOfEntity") = sprFAA3_Sheet1.Cells(i, 5).Text
                dr.Item("InterestAcquiringDate") = sprFAA3_Sheet1.Cells(i, 6).Text
                dr.Item("InitialValOfInvstmnt") = sprFAA3_Sheet1.Cells(i, 7).Text
                dr.Item("PeakBalanceDuringPeriod") = sprFAA3_Sheet1.Cells(i, 8).Text
                dr.Item("ClosingBalance") = sprFAA3_Sheet1.Cells(i, 9).Text
                dr.Item("TotGrossAmtPaidCredited") = sprFAA3_Sheet1.Cells(i, 10).Text
                dr.Item("TotGrossProceeds") = sprFAA3_Sheet1.Cells(i, 11).Text
                dt.Rows.Add(dr)
            Next
            UpdateDataSet(StrSql, dt)


            StrSql = "delete from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)
            StrSql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = GetTable(StrSql)

            For i = 0 To sprFAA4_Sheet1.NonEmptyRowCount - 1
                Dim dr As DataRow
                dr = dt.NewRow
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("AY") = strAY
                dr.Item("CountryName") = sprFAA4_Sheet1.Cells(i, 0).Text
                dr.Item("CountryCode") = sprFAA4_Sheet1.Cells(i, 1).Text
                dr.Item("FinancialInstName") = sprFAA4_Sheet1.Cells(i, 2).Text
                dr.Item("FinancialInstAddress") = sprFAA4_Sheet1.Cells(i, 3).Text
                dr.Item("ZipCode") = sprFAA4_Sheet1.Cells(i, 4).Text
                dr.Item("ContractDate") = sprFAA4_Sheet1.Cells(i, 5).Text
                dr.Item("CashValOrSurrenderVal") = sprFAA4_Sheet1.Cells(i, 6).Text
                dr.Item("TotGrossAmtPaidCredited") = sprFAA4_Sheet1.Cells(i, 7).Text
                dt.Rows.Add(dr)
            Next
            UpdateDataSet(StrSql, dt)
        End If

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
        '                      Foreign Assets                                        '
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++'
        StrSql = "select count(*) from Assessee_OtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The count result is turned into text and passed through Val. Val reads leading digits
        ' and gives 0 when there are none, so a zero or non-numeric result leads to the insert
        ' branch.
        Dim icnt As Integer = CInt(Val(GetSqlvalue(StrSql, Nothing).ToString))
        If icnt > 0 Then
            ' Single quotes in the combo text are doubled so the text stays inside one SQL string
            ' literal. Only FAApplicable changes; the other columns of the existing row are left
            ' as they are.
            StrSql = "Update Assessee_OtherDetails set FAApplicable='" & cboFAYesNo.Text.Replace("'", "''") & "'  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            RunSql(StrSql)
        Else
            ' The new row carries only the two key values and FAApplicable. Every other column
            ' gets whatever the table defines for columns that are omitted.
            StrSql = "Insert into Assessee_OtherDetails (AssesseeNo,AY,FAApplicable)values (" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & cboFAYesNo.Text.Replace("'", "''") & "' )"
            RunSql(StrSql)
        End If
        ' The message appears once, after all schedule tables and the FAApplicable flag have been
        ' written.
        ShowMessage("Data Saved Successfully")
    End Sub

    ''' <summary>
    ''' The Advance event reports the user moving past the edge of the sheet. When e.AdvanceNext is
    ''' true, one blank row is appended so typing can continue on a new line. Each Advance handler
    ''' below does the same for its own grid.
    ''' </summary>
    Private Sub sprFAA2_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFAA2.Advance
        If e.AdvanceNext Then sprFAA2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFAA3_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFAA3.Advance
        If e.AdvanceNext Then sprFAA3_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFAA4_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFAA4.Advance
        If e.AdvanceNext Then sprFAA4_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFA_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFA.Advance
        If e.AdvanceNext Then sprFA_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFB_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFB.Advance
        If e.AdvanceNext Then sprFB_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFC_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFC.Advance
        If e.AdvanceNext Then sprFC_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFD_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFD.Advance
        If e.AdvanceNext Then sprFD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFE_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFE.Advance
        If e.AdvanceNext Then sprFE_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFF_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFF.Advance
        If e.AdvanceNext Then sprFF_Sheet1.RowCount += 1
    End Sub


    Private Sub sprFSI_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFSI.Advance
        If e.AdvanceNext Then sprFSI_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTR_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTR.Advance
        If e.AdvanceNext Then sprTR_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Rebuilds three totals from scratch on every change in sprTR. The three boxes are zeroed,
    ''' then column 4 is summed over every row up to NonEmptyRowCount. The text in column 6 decides
    ''' which relief box a row also adds to. Every row adds to the overall total, whatever its
    ''' column 6 text.
    ''' </summary>
    Private Sub sprTR_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTR.Change
        ' Assigning 0 to Text stores "0". Each addition below reads the box back through Val, so
        ' the text boxes act as running sums.
        txtTotTaxPaid.Text = 0
        txtTaxReliefDTAAapplicable.Text = 0
        txtTaxReliefDTAANotapplicable.Text = 0
        Dim j As Integer
        For j = 0 To sprTR_Sheet1.NonEmptyRowCount - 1
            ' Example: take rows with column 4 values of 100, 50 and 30 and column 6 texts of
            ' "90", "91" and "X". The first box ends at 100, the second at 50, and the total at
            ' 180, because the "X" row adds only to the total.
            If sprTR_Sheet1.Cells(j, 6).Text = "90" Or sprTR_Sheet1.Cells(j, 6).Text = "90A" Then
                txtTaxReliefDTAAapplicable.Text = Val(txtTaxReliefDTAAapplicable.Text) + Val(sprTR_Sheet1.Cells(j, 4).Value)
            ElseIf sprTR_Sheet1.Cells(j, 6).Text = "91" Then
                txtTaxReliefDTAANotapplicable.Text = Val(txtTaxReliefDTAANotapplicable.Text) + Val(sprTR_Sheet1.Cells(j, 4).Value)
            End If
            ' Val turns the cell value into a number and gives 0 for text without leading digits.
            ' Such rows add nothing to any total but do not stop the loop.
            txtTotTaxPaid.Text = Val(txtTotTaxPaid.Text) + Val(sprTR_Sheet1.Cells(j, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' Only a close-up in column 0 sets column 1, to the trimmed text after the first hyphen. "A -
    ''' B" gives "B", and "A - B - C" also gives "B", because only the second piece of the split is
    ''' used. Text without a hyphen clears column 1.
    ''' </summary>
    Private Sub sprFSI_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFSI.ComboCloseUp
        If e.Column = 0 Then
            Dim str As String
            str = sprFSI_Sheet1.Cells(e.Row, 0).Text
            If str.Contains("-") Then
                sprFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
            Else
                sprFSI_Sheet1.Cells(e.Row, 1).Text = ""
            End If
        End If
        ' Tab is sent for a close-up in any column, moving focus to the next cell once a choice is
        ' made.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprFSI_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprFSI.MouseDown
        ' MouseButtons here is the form's read of the buttons currently held down, not e.Button. A
        ' right press shows ContextMenuStrip1 at the pointer position inside sprFSI, and any other
        ' press hides the menu.
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprFSI, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        ' activeSpread is set on every press, whichever button is used, so the menu commands below
        ' act on this grid.
        activeSpread = sprFSI
    End Sub

    ''' <summary>
    ''' The menu commands act on whichever grid last stored itself in activeSpread. Items 3 and 4
    ''' both make the same print call.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
End Class
