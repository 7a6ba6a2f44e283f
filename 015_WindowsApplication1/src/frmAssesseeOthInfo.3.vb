' Loads the foreign-asset schedules for the current assessee and assessment year from database
' tables into spreadsheet grids, and saves the foreign-income and tax-relief grids back to their
' tables. Every query filters on the form-level intAssesseeNo and strAY and goes through the
' shared StrSql string, so both values must be set before either routine runs. Loading runs one
' query per grid, adds sheet rows when a result has more rows than the sheet, and then sets the
' applicability combo. Three extra grids are filled only for later assessment years. Saving
' deletes the stored rows, then inserts one row for each filled grid row.
Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprFA through sprFG from ScheduleFAA to ScheduleFAG, then fills sprFAA2 to sprFAA4
    ''' when the year qualifies, and finally sets cboFAYesNo. Every section follows the same steps:
    ''' build the query, fetch a DataTable, then copy fields into grid cells by fixed column index.
    ''' </summary>
    Private Sub LoadScheduleFA()

        Dim i As Integer

        Dim DTFA As New DataTable
        ' Single quotes in the year are doubled so the value stays inside its SQL string literal.
        ' The assessee number is numeric, so it is placed in the query without quotes.
        StrSql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                ' The sheet grows by one row only when the result has more rows than the sheet.
                ' The sheet never shrinks, so rows past the result count keep their earlier
                ' contents. For example, a 5-row sheet loaded with 3 records leaves rows 3 and 4
                ' unchanged.
                If sprFA_Sheet1.Rows.Count <= i Then
                    sprFA_Sheet1.RowCount += 1
                End If
                ' Cell positions are hard-coded. Reordering or inserting a grid column means
                ' changing these indices, or fields will land in the wrong column.
                sprFA_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                sprFA_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                sprFA_Sheet1.Cells(i, 2).Text = .Rows(i)("NameOfBank").ToString
                sprFA_Sheet1.Cells(i, 3).Text = .Rows(i)("AddressOfBank").ToString
                sprFA_Sheet1.Cells(i, 4).Text = .Rows(i)("NameInAccount").ToString
                sprFA_Sheet1.Cells(i, 5).Text = .Rows(i)("OwnerStatus").ToString
                sprFA_Sheet1.Cells(i, 6).Text = .Rows(i)("AccountNo").ToString
                sprFA_Sheet1.Cells(i, 7).Text = .Rows(i)("AccountDate").ToString
                ' From column 8 onward this grid is filled through Value rather than Text. The
                ' string is given to the cell's own type to interpret, instead of being shown as
                ' plain text.
                sprFA_Sheet1.Cells(i, 8).Value = .Rows(i)("PeakBalance").ToString
                sprFA_Sheet1.Cells(i, 9).Value = .Rows(i)("InterestAccrued").ToString
                sprFA_Sheet1.Cells(i, 10).Value = .Rows(i)("InterestAmount").ToString
                sprFA_Sheet1.Cells(i, 11).Value = .Rows(i)("Schedule").ToString
                sprFA_Sheet1.Cells(i, 12).Value = .Rows(i)("ItemNumber").ToString
                sprFA_Sheet1.Cells(i, 13).Value = .Rows(i)("ZipCode").ToString
                sprFA_Sheet1.Cells(i, 14).Value = .Rows(i)("SwiftCode").ToString
            Next

        End With

        StrSql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        ' DTFA is replaced by the next query's result, so rows from the previous section never
        ' carry into this loop.
        DTFA.Clear()
        DTFA = New DataTable
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                If sprFB_Sheet1.Rows.Count <= i Then
                    sprFB_Sheet1.RowCount += 1
                End If

                ' The foreign-entity columns follow their own order. Columns 7 to 13 are filled
                ' through Value, as in the first grid.
                sprFB_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                sprFB_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                sprFB_Sheet1.Cells(i, 2).Text = .Rows(i)("NatureOfEntity").ToString
                sprFB_Sheet1.Cells(i, 3).Text = .Rows(i)("NameOfEntity").ToString
                sprFB_Sheet1.Cells(i, 4).Text = .Rows(i)("AddressOfEntity").ToString
                sprFB_Sheet1.Cells(i, 5).Text = .Rows(i)("NatureInterest").ToString
                sprFB_Sheet1.Cells(i, 6).Text = .Rows(i)("DateSince").ToString
                sprFB_Sheet1.Cells(i, 7).Value = .Rows(i)("TotalInvestment").ToString
                sprFB_Sheet1.Cells(i, 8).Value = .Rows(i)("IncomeAccrued").ToString
                sprFB_Sheet1.Cells(i, 9).Value = .Rows(i)("NatureOfIncome").ToString
                sprFB_Sheet1.Cells(i, 10).Value = .Rows(i)("InterestAmount").ToString
                sprFB_Sheet1.Cells(i, 11).Value = .Rows(i)("Schedule").ToString
                sprFB_Sheet1.Cells(i, 12).Value = .Rows(i)("ItemNumber").ToString
                sprFB_Sheet1.Cells(i, 13).Value = .Rows(i)("ZipCode").ToString


            Next
        End With

        DTFA.Clear()
        DTFA = New DataTable
        StrSql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                If sprFC_Sheet1.Rows.Count <= i Then
                    sprFC_Sheet1.RowCount += 1
                End If
                ' Unlike the first two grids, this grid and the ones after it are filled entirely
                ' through Text, including the amount fields.
                sprFC_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                sprFC_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                sprFC_Sheet1.Cells(i, 2).Text = .Rows(i)("ProAddress").ToString
                sprFC_Sheet1.Cells(i, 3).Text = .Rows(i)("Ownership").ToString
                sprFC_Sheet1.Cells(i, 4).Text = .Rows(i)("DateAquisition").ToString
                sprFC_Sheet1.Cells(i, 5).Text = .Rows(i)("TotalInvestment").ToString
                sprFC_Sheet1.Cells(i, 6).Text = .Rows(i)("IncomeDerivedFrom").ToString
                sprFC_Sheet1.Cells(i, 7).Text = .Rows(i)("NatureOfIncome").ToString
                sprFC_Sheet1.Cells(i, 8).Text = .Rows(i)("InterestAmount").ToString
                sprFC_Sheet1.Cells(i, 9).Text = .Rows(i)("Schedule").ToString
                sprFC_Sheet1.Cells(i, 10).Text = .Rows(i)("ItemNumber").ToString
                sprFC_Sheet1.Cells(i, 11).Text = .Rows(i)("ZipCode").ToString


            Next
        End With

        DTFA.Clear()
        DTFA = New DataTable

        StrSql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTFA.Clear()
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                If sprFD_Sheet1.Rows.Count <= i Then
                    sprFD_Sheet1.RowCount += 1
                End If

                sprFD_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                sprFD_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                sprFD_Sheet1.Cells(i, 2).Text = .Rows(i)("NatureOfAsset").ToString
                sprFD_Sheet1.Cells(i, 3).Text = .Rows(i)("Ownership").ToString
                sprFD_Sheet1.Cells(i, 4).Text = .Rows(i)("DateAquisition").ToString
                sprFD_Sheet1.Cells(i, 5).Text = .Rows(i)("TotalInvestment").ToString
                sprFD_Sheet1.Cells(i, 6).Text = .Rows(i)("IncomeDerivedFrom").ToString
                sprFD_Sheet1.Cells(i, 7).Text = .Rows(i)("NatureOfIncome").ToString
                sprFD_Sheet1.Cells(i, 8).Text = .Rows(i)("InterestAmount").ToString
                sprFD_Sheet1.Cells(i, 9).Text = .Rows(i)("Schedule").ToString
                sprFD_Sheet1.Cells(i, 10).Text = .Rows(i)("ItemNumber").ToString
                sprFD_Sheet1.Cells(i, 11).Text = .Rows(i)("ZipCode").ToString


            Next
        End With

        DTFA.Clear()
        DTFA = New DataTable
        StrSql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                If sprFE_Sheet1.Rows.Count <= i Then
                    sprFE_Sheet1.RowCount += 1
                End If
                ' Column names are used exactly as stored in the table, including their spelling.
                ' This grid puts country name, code and zip in columns 10 to 12, at the end rather
                ' than the start.
                sprFE_Sheet1.Cells(i, 0).Text = .Rows(i)("IntitutionName").ToString
                sprFE_Sheet1.Cells(i, 1).Text = .Rows(i)("IntitutionAdd").ToString
                sprFE_Sheet1.Cells(i, 2).Text = .Rows(i)("AccountHolderName").ToString
                sprFE_Sheet1.Cells(i, 3).Text = .Rows(i)("AccountNo").ToString
                sprFE_Sheet1.Cells(i, 4).Text = .Rows(i)("PeakBanlance").ToString
                sprFE_Sheet1.Cells(i, 5).Text = .Rows(i)("IncomeAccrued").ToString
                sprFE_Sheet1.Cells(i, 6).Text = .Rows(i)("IncomeAccruedAmt").ToString
                sprFE_Sheet1.Cells(i, 7).Text = .Rows(i)("InterestAmount").ToString
                sprFE_Sheet1.Cells(i, 8).Text = .Rows(i)("Schedule").ToString
                sprFE_Sheet1.Cells(i, 9).Text = .Rows(i)("ItemNumber").ToString
                sprFE_Sheet1.Cells(i, 10).Text = .Rows(i)("CountryName").ToString
                sprFE_Sheet1.Cells(i, 11).Text = .Rows(i)("CountryCode").ToString
                sprFE_Sheet1.Cells(i, 12).Text = .Rows(i)("ZipCode").ToString

            Next
        End With

        DTFA.Clear()
        DTFA = New DataTable
        StrSql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                If sprFF_Sheet1.Rows.Count <= i Then
                    sprFF_Sheet1.RowCount += 1
                End If

                ' This is the widest grid, with 17 columns from 0 to 16. Trust, trustee, settlor
                ' and beneficiary each take a name column and an address column.
                sprFF_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                sprFF_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                sprFF_Sheet1.Cells(i, 2).Text = .Rows(i)("TrustName").ToString
                sprFF_Sheet1.Cells(i, 3).Text = .Rows(i)("TrustAddress").ToString
                sprFF_Sheet1.Cells(i, 4).Text = .Rows(i)("TrusteeName").ToString
                sprFF_Sheet1.Cells(i, 5).Text = .Rows(i)("TrusteeAddress").ToString
                sprFF_Sheet1.Cells(i, 6).Text = .Rows(i)("SettlorName").ToString
                sprFF_Sheet1.Cells(i, 7).Text = .Rows(i)("SettlorAddress").ToString
                sprFF_Sheet1.Cells(i, 8).Text = .Rows(i)("BeneficiaryName").ToString
                sprFF_Sheet1.Cells(i, 9).Text = .Rows(i)("BeneficiaryAdd").ToString
                sprFF_Sheet1.Cells(i, 10).Text = .Rows(i)("DateSince").ToString
                sprFF_Sheet1.Cells(i, 11).Text = .Rows(i)("IncomeDerived").ToString
                sprFF_Sheet1.Cells(i, 12).Text = .Rows(i)("IncomeDerivedAmt").ToString
                sprFF_Sheet1.Cells(i, 13).Text = .Rows(i)("InterestAmount").ToString
                sprFF_Sheet1.Cells(i, 14).Text = .Rows(i)("Schedule").ToString
                sprFF_Sheet1.Cells(i, 15).Text = .Rows(i)("ItemNumber").ToString
                sprFF_Sheet1.Cells(i, 16).Text = .Rows(i)("ZipCode").ToString

            Next
        End With

        DTFA.Clear()
        DTFA = New DataTable
        StrSql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTFA = GetTable(StrSql)
        With DTFA
            For i = 0 To .Rows.Count - 1
                If sprFG_Sheet1.Rows.Count <= i Then
                    sprFG_Sheet1.RowCount += 1
                End If

                sprFG_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                sprFG_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                sprFG_Sheet1.Cells(i, 2).Text = .Rows(i)("PersonName").ToString
                sprFG_Sheet1.Cells(i, 3).Text = .Rows(i)("PersonAddress").ToString
                sprFG_Sheet1.Cells(i, 4).Text = .Rows(i)("IncomeDerived").ToString
                sprFG_Sheet1.Cells(i, 5).Text = .Rows(i)("NatureOfIncome").ToString
                sprFG_Sheet1.Cells(i, 6).Text = .Rows(i)("WhetherTaxable").ToString
                sprFG_Sheet1.Cells(i, 7).Text = .Rows(i)("InterestAmount").ToString
                sprFG_Sheet1.Cells(i, 8).Text = .Rows(i)("Schedule").ToString
                sprFG_Sheet1.Cells(i, 9).Text = .Rows(i)("ItemNumber").ToString
                sprFG_Sheet1.Cells(i, 10).Text = .Rows(i)("ZipCode").ToString

            Next
        End With


        ' The years are compared as strings, which works only while they keep the same "YYYY-YY"
        ' shape. For example, "2020-21" passes because its fourth character '0' is after '9',
        ' while "2018-19" fails because '8' is before '9'. Earlier years skip these three grids
        ' entirely.
        If strAY >= "2019-20" Then
            StrSql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
            DTFA.Clear()
            DTFA = New DataTable
            DTFA = GetTable(StrSql)
            With DTFA
                For i = 0 To .Rows.Count - 1
                    If sprFAA2_Sheet1.Rows.Count <= i Then
                        sprFAA2_Sheet1.RowCount += 1
                    End If

                    ' In this grid the zip code comes directly after the address, in column 4,
                    ' rather than last.
                    sprFAA2_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                    sprFAA2_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                    sprFAA2_Sheet1.Cells(i, 2).Text = .Rows(i)("FinancialInstName").ToString
                    sprFAA2_Sheet1.Cells(i, 3).Text = .Rows(i)("FinancialInstAddress").ToString
                    sprFAA2_Sheet1.Cells(i, 4).Text = .Rows(i)("ZipCode").ToString
                    sprFAA2_Sheet1.Cells(i, 5).Text = .Rows(i)("AccountNumber").ToString
                    sprFAA2_Sheet1.Cells(i, 6).Text = .Rows(i)("FinStatus").ToString
                    sprFAA2_Sheet1.Cells(i, 7).Text = .Rows(i)("AccOpenDate").ToString
                    sprFAA2_Sheet1.Cells(i, 8).Text = .Rows(i)("PeakBalanceDuringPeriod").ToString
                    sprFAA2_Sheet1.Cells(i, 9).Text = .Rows(i)("ClosingBalance").ToString
                    sprFAA2_Sheet1.Cells(i, 10).Text = .Rows(i)("GrossAmtPaidCredited").ToString
                    sprFAA2_Sheet1.Cells(i, 11).Text = .Rows(i)("NatureOfAmount").ToString

                Next
            End With


            StrSql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
            DTFA.Clear()
            DTFA = New DataTable
            DTFA = GetTable(StrSql)
            With DTFA
                For i = 0 To .Rows.Count - 1
                    If sprFAA3_Sheet1.Rows.Count <= i Then
                        sprFAA3_Sheet1.RowCount += 1
                    End If

                    ' The equity and debt interest grid uses the same country, name, address and
                    ' zip layout in columns 0 to 4.
                    sprFAA3_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                    sprFAA3_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                    sprFAA3_Sheet1.Cells(i, 2).Text = .Rows(i)("NameOfEntity").ToString
                    sprFAA3_Sheet1.Cells(i, 3).Text = .Rows(i)("AddressOfEntity").ToString
                    sprFAA3_Sheet1.Cells(i, 4).Text = .Rows(i)("ZipCode").ToString
                    sprFAA3_Sheet1.Cells(i, 5).Text = .Rows(i)("NatureOfEntity").ToString
                    sprFAA3_Sheet1.Cells(i, 6).Text = .Rows(i)("InterestAcquiringDate").ToString
                    sprFAA3_Sheet1.Cells(i, 7).Text = .Rows(i)("InitialValOfInvstmnt").ToString
                    sprFAA3_Sheet1.Cells(i, 8).Text = .Rows(i)("PeakBalanceDuringPeriod").ToString
                    sprFAA3_Sheet1.Cells(i, 9).Text = .Rows(i)("ClosingBalance").ToString
                    sprFAA3_Sheet1.Cells(i, 10).Text = .Rows(i)("TotGrossAmtPaidCredited").ToString
                    sprFAA3_Sheet1.Cells(i, 11).Text = .Rows(i)("TotGrossProceeds").ToString

                Next
            End With

            StrSql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
            DTFA.Clear()
            DTFA = New DataTable
            DTFA = GetTable(StrSql)
            With DTFA
                For i = 0 To .Rows.Count - 1
                    If sprFAA4_Sheet1.Rows.Count <= i Then
                        sprFAA4_Sheet1.RowCount += 1
                    End If

                    ' The cash-value insurance grid has only 8 columns, 0 to 7.
                    sprFAA4_Sheet1.Cells(i, 0).Text = .Rows(i)("CountryName").ToString
                    sprFAA4_Sheet1.Cells(i, 1).Text = .Rows(i)("CountryCode").ToString
                    sprFAA4_Sheet1.Cells(i, 2).Text = .Rows(i)("FinancialInstName").ToString
                    sprFAA4_Sheet1.Cells(i, 3).Text = .Rows(i)("FinancialInstAddress").ToString
                    sprFAA4_Sheet1.Cells(i, 4).Text = .Rows(i)("ZipCode").ToString
                    sprFAA4_Sheet1.Cells(i, 5).Text = .Rows(i)("ContractDate").ToString
                    sprFAA4_Sheet1.Cells(i, 6).Text = .Rows(i)("CashValOrSurrenderVal").ToString
                    sprFAA4_Sheet1.Cells(i, 7).Text = .Rows(i)("TotGrossAmtPaidCredited").ToString

                Next
            End With
        End If

        ' The combo is set last, from the Assessee_OtherDetails row that matches the same assessee
        ' and year as the grids.
        StrSql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        cboFAYesNo.Text = GetSqlvalue(StrSql, Nothing).ToString

    End Sub

    ''' <summary>
    ''' Saves Schedule FSI and then Schedule TR with the same steps. All stored rows for the
    ''' assessee and year are deleted, the emptied table is fetched to get its columns, one DataRow
    ''' is added per filled grid row, and the rows are written with UpdateDataSet. The delete runs
    ''' as a separate statement, so if a later step throws, the old rows are already gone and the
    ''' success message is never shown.
    ''' </summary>
    Private Sub btnFSISave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFSISave.Click
        '-------------------Schedule FSI (Income from outside India)-------------------
        Dim DtFSI As New DataTable
        Dim DR As DataRow


        ' Deleting first makes a repeated save replace the stored rows instead of adding
        ' duplicates beside them.
        StrSql = "delete from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        RunSql(StrSql)

        ' After the delete this select returns no rows, but it gives DtFSI the table's columns so
        ' that NewRow has the right fields. StrSql is left holding this select because
        ' UpdateDataSet is called with it.
        StrSql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DtFSI = GetTable(StrSql)

        ' Grid rows are read from index 0 up to NonEmptyRowCount - 1. For example, a count of 3
        ' saves rows 0, 1 and 2.
        For I As Integer = 0 To sprFSI_Sheet1.NonEmptyRowCount - 1
            DR = DtFSI.NewRow

            ' Every new row is tied to the current assessee and year, the same keys the delete and
            ' select used, so a later load finds it.
            DR("AssesseeNo") = intAssesseeNo.ToString
            DR("AY") = strAY

            DR("CountryName") = sprFSI_Sheet1.Cells(I, 0).Text
            DR("CountryCode") = sprFSI_Sheet1.Cells(I, 1).Text
            DR("TIN") = sprFSI_Sheet1.Cells(I, 2).Text
            DR("IncomeHead") = sprFSI_Sheet1.Cells(I, 3).Text
            ' Val reads only the leading numeric part of the text. Val("1500") gives 1500, Val("")
            ' gives 0 and Val("1,500") gives 1, because the comma stops the parse.
            DR("IncomeOutsideIndia") = Val(sprFSI_Sheet1.Cells(I, 4).Value)
            DR("TaxPaid") = Val(sprFSI_Sheet1.Cells(I, 5).Value)
            DR("TaxPayable") = Val(sprFSI_Sheet1.Cells(I, 6).Value)
            DR("TaxRelief") = Val(sprFSI_Sheet1.Cells(I, 7).Value)
            DR("RelevantArticle") = sprFSI_Sheet1.Cells(I, 8).Text
            ' Grid column 9 is not stored. ReliefSection is read from column 10.
            DR("ReliefSection") = sprFSI_Sheet1.Cells(I, 10).Text
            DtFSI.Rows.Add(DR)
        Next
        ' Writes the added rows to ScheduleFSI. StrSql must still hold the ScheduleFSI select at
        ' this point, which is why the next section reassigns it only afterwards.
        UpdateDataSet(StrSql, DtFSI)

        '-------------------Schedule TR (Tax Relief Details)-------------------------------
        Dim DTTR As New DataTable
        Dim DRTR As DataRow

        ' Schedule TR repeats the delete-then-reinsert steps. Its rows are removed even if the FSI
        ' grid was empty.
        StrSql = "delete from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        RunSql(StrSql)

        StrSql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        DTTR = GetTable(StrSql)

        For I As Integer = 0 To sprTR_Sheet1.NonEmptyRowCount - 1
            DRTR = DTTR.NewRow
            DRTR("AssesseeNo") = intAssesseeNo.ToString
            DRTR("AY") = strAY

            DRTR("CountryName") = sprTR_Sheet1.Cells(I, 0).Text
            DRTR("CountryCode") = sprTR_Sheet1.Cells(I, 1).Text
            DRTR("TIN") = sprTR_Sheet1.Cells(I, 2).Text
            ' The three amount columns go through Val, so blank or non-numeric cells are stored as
            ' 0. The text columns are copied as they are.
            DRTR("TotalTaxPaid") = Val(sprTR_Sheet1.Cells(I, 3).Value)
            DRTR("TaxReliefClaimed90") = Val(sprTR_Sheet1.Cells(I, 4).Value)
            DRTR("TaxReliefClaimed91") = Val(sprTR_Sheet1.Cells(I, 5).Value)
            DRTR("TaxRelevantArticle") = sprTR_Sheet1.Cells(I, 6).Text
            DTTR.Rows.Add(DRTR)
        Next
        ' StrSql now holds the ScheduleTR select, so the rows are written to that table.
        UpdateDataSet(StrSql, DTTR)

        ' The message is reached only after both schedules are written without an exception.
        ShowMessage("Data Saved Successfully")

    End Sub
End Class
