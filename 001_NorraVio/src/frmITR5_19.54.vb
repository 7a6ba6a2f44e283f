' Copies the saved rows of thirteen schedule tables for one assessee and assessment year into the
' form's grid sheets, one table per sheet. FillOtherSchedule builds each query in the shared
' strsql variable from intAssesseeNo and strAY, so both must hold the current values before it is
' called. Each result row goes into the sheet row with the same index, with each field at a fixed
' column index. Sheets gain rows as needed but never lose them. After the TR and PTI sheets are
' filled, their change handlers run once, so anything they do works on the loaded rows.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each block follows the same pattern: query the table, grow the sheet until row inti exists,
    ''' then write the fields by column index. The column indices must match the sheet's column
    ''' layout, so moving a sheet column means changing the index here. Rows are only added, never
    ''' removed or cleared, so sheet rows past the last loaded row keep whatever they already held.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim inti As Integer
        Dim dtbITR2 As New DataTable
        ' The assessee number goes into the SQL unquoted because it is an Integer. The year is
        ' placed in quotes with every single quote doubled, so a value such as 20'21 is sent as
        ' '20''21' and stays inside the string literal.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = GetTable(strsql)

        ' When the table has no rows the loop body never runs, and the sheet is left exactly as it
        ' was.
        For inti = 0 To dtbITR2.Rows.Count - 1
            ' This check compares the sheet's row count with the table's total row count, not with
            ' inti, and adds one row per pass while the sheet is short. For example, a sheet with
            ' 2 rows and a 5-row result grows to 3, 4 and then 5 rows in the first three passes.
            ' After that the check stays false, so the sheet ends with exactly enough rows.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dtbITR2.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' ToString on each field turns a database null into an empty string, so blank columns
            ' show as empty cells instead of raising an error.
            sprITR2SchdFSI_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("CountryName").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("RelevantArticle").ToString
        Next

        ' The same local DataTable variable is reused for each table, and it now points at the TR
        ' result.
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            ' Unlike the FSI block, this check grows the sheet only when row inti does not exist
            ' yet, adding one row just before it is written. For example, a 1-row sheet and a
            ' 3-row result grow to 2 rows at inti 1 and 3 rows at inti 2.
            If sprITR2SchdTR_Sheet1.Rows.Count <= inti Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            sprITR2SchdTR_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("CountryName").ToString
            sprITR2SchdTR_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("TotalTaxPaid").ToString
            ' Column 4 shows the sum of the two relief columns rather than either one. Val reads
            ' each text up to its first non-numeric character and gives 0 for an empty string. So
            ' "1500" and "" give 1500, and "200" and "300" give 500.
            sprITR2SchdTR_Sheet1.Cells(inti, 4).Text = CStr(Val(dtbITR2.Rows(inti)("TaxReliefClaimed90").ToString) + Val(dtbITR2.Rows(inti)("TaxReliefClaimed91").ToString))
            sprITR2SchdTR_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("TaxRelevantArticle").ToString
        Next
        ' The TR change handler is called directly once, after every TR row is in place, instead
        ' of once per edited cell. It receives Nothing for both the sender and the event
        ' arguments, so it must not depend on either.
        sprITR2SchdTR_Change(Nothing, Nothing)


        ' A new DataTable is created and then replaced at once by the one GetTable returns, so
        ' only the query result is used.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        ' strCountryID is declared once and shared by every block below that splits the country
        ' name.
        Dim strCountryID As String
        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= inti Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            ' Resetting the value for each row means a row with a blank CountryName shows an empty
            ' cell instead of the previous row's value.
            strCountryID = ""
            ' Only the text before the first hyphen is kept: a stored value of "A-B" shows as "A",
            ' and a value with no hyphen shows in full. The empty check leaves strCountryID as ""
            ' for blank names.
            If dtbITR2.Rows(inti)("CountryName").ToString <> "" Then
                strCountryID = dtbITR2.Rows(inti)("CountryName").ToString.Split("-"c)(0)
            End If
            ' Column 0 holds the shortened country text, and column 1 gets the separate
            ' CountryCode field.
            sprSchITR2FAA_Sheet1.Cells(inti, 0).Text = strCountryID
            sprSchITR2FAA_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("AddressOfBank").ToString
            ' For this column and columns 8 to 10 the string is assigned through Value instead of
            ' Text. What appears on screen then depends on how those cells are set up on the
            ' sheet.
            sprSchITR2FAA_Sheet1.Cells(inti, 4).Value = dtbITR2.Rows(inti)("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("AccountDate").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 8).Value = dtbITR2.Rows(inti)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 9).Value = dtbITR2.Rows(inti)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(inti, 10).Value = dtbITR2.Rows(inti)("SwiftCode").ToString
        Next

        ' The FAB block uses the same grow-then-write pattern and hyphen split as FAA, but with
        ' fourteen columns. Its ZipCode goes in the last column, index 13.
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= inti Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If

            strCountryID = ""


            ' This is the same rule as in FAA: keep the text before the first hyphen, or leave the
            ' cell empty when CountryName is blank.
            If dtbITR2.Rows(inti)("CountryName").ToString <> "" Then
                strCountryID = dtbITR2.Rows(inti)("CountryName").ToString.Split("-"c)(0)
            End If
            sprITR2SchFAB_Sheet1.Cells(inti, 0).Text = strCountryID

            sprITR2SchFAB_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("DateSince").ToString
            ' Columns 7 to 10, 12 and 13 are assigned through Value, while the other FAB columns
            ' use Text.
            sprITR2SchFAB_Sheet1.Cells(inti, 7).Value = dtbITR2.Rows(inti)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 8).Value = dtbITR2.Rows(inti)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 9).Value = dtbITR2.Rows(inti)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 10).Value = dtbITR2.Rows(inti)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 12).Value = dtbITR2.Rows(inti)("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(inti, 13).Value = dtbITR2.Rows(inti)("ZipCode").ToString
        Next

        ' The FAC block splits the country name like FAA and FAB but writes every cell through
        ' Text, ending with ZipCode in column 11.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= inti Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If

            strCountryID = ""
            If dtbITR2.Rows(inti)("CountryName").ToString <> "" Then
                strCountryID = dtbITR2.Rows(inti)("CountryName").ToString.Split("-"c)(0)
            End If
            sprITR2SchFAC_Sheet1.Cells(inti, 0).Text = strCountryID

            sprITR2SchFAC_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("ZipCode").ToString
        Next

        ' The FAD block has the same twelve-column shape as FAC. Only column 2 differs, where it
        ' reads NatureOfAsset instead of ProAddress.
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= inti Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            strCountryID = ""
            If dtbITR2.Rows(inti)("CountryName").ToString <> "" Then
                strCountryID = dtbITR2.Rows(inti)("CountryName").ToString.Split("-"c)(0)
            End If
            sprITR2SchFAD_Sheet1.Cells(inti, 0).Text = strCountryID
            sprITR2SchFAD_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("ZipCode").ToString
        Next


        ' The FAE block does not split the country name. Its country fields go into columns 10 and
        ' 11 rather than 0 and 1, so its column order differs from the blocks above.
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= inti Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            sprITR2SchFAE_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("AccountNo").ToString
            ' The column name is read exactly as spelled here. Changing it would make the lookup
            ' fail unless the table column is renamed to match.
            sprITR2SchFAE_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("ItemNumber").ToString
            ' The full CountryName goes into the sheet unchanged here, hyphen included.
            sprITR2SchFAE_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(inti, 12).Text = dtbITR2.Rows(inti)("ZipCode").ToString
        Next


        'To Load Values for "ScheduleFADtlsForeignCustodialAcc"
        strsql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        ' Clear empties the previous table's rows before the variable is pointed at a new table.
        ' The query result then replaces that new table.
        dtbITR2.Clear()
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        ' The three blocks filling the FA2, FA3 and FA4 sheets copy CountryName in full into
        ' column 0 with no hyphen split, unlike the FAA to FAD, FAF and FAG blocks.
        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprSchITR2FA2_Sheet1.Rows.Count <= inti Then
                sprSchITR2FA2_Sheet1.RowCount += 1
            End If
            sprSchITR2FA2_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("CountryName").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("FinancialInstName").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("FinancialInstAddress").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("ZipCode").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("AccountNumber").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("FinStatus").ToString
            ' The date and the amounts in columns 7 to 11 are copied as the text of the stored
            ' values, with no parsing or reformatting.
            sprSchITR2FA2_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("AccOpenDate").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("PeakBalanceDuringPeriod").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("ClosingBalance").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("GrossAmtPaidCredited").ToString
            sprSchITR2FA2_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("NatureOfAmount").ToString

        Next


        'To Load Values for "ScheduleFADtlsForeignEquityDebtInterest"
        strsql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        ' The equity and debt interest block follows the custodial account block, with the same
        ' twelve-column shape but different fields from column 2 on.
        dtbITR2.Clear()
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprSchITR2FA3_Sheet1.Rows.Count <= inti Then
                sprSchITR2FA3_Sheet1.RowCount += 1
            End If
            ' As in FA2, the country name is kept whole.
            sprSchITR2FA3_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("CountryName").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("NameOfEntity").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("AddressOfEntity").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("ZipCode").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("NatureOfEntity").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("InterestAcquiringDate").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("InitialValOfInvstmnt").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("PeakBalanceDuringPeriod").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("ClosingBalance").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("TotGrossAmtPaidCredited").ToString
            sprSchITR2FA3_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("TotGrossProceeds").ToString
        Next
        'To Load Values for "ScheduleFADtlsForeignCashValueInsurance"
        strsql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        ' This block has only eight columns. It ends with the gross amount paid or credited in
        ' column 7.
        dtbITR2.Clear()
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprSchITR2FA4_Sheet1.Rows.Count <= inti Then
                sprSchITR2FA4_Sheet1.RowCount += 1
            End If
            ' The country name is copied unsplit, matching the other two FADtls blocks.
            sprSchITR2FA4_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("CountryName").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("FinancialInstName").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("FinancialInstAddress").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("ZipCode").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("ContractDate").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("CashValOrSurrenderVal").ToString
            sprSchITR2FA4_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("TotGrossAmtPaidCredited").ToString
        Next

        strCountryID = ""
        ' The FAF block goes back to the hyphen split for column 0. At seventeen columns it is the
        ' widest sheet, ending with ZipCode at index 16.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= inti Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            ' The reset per row keeps a blank CountryName from showing the country of the row
            ' above.
            strCountryID = ""
            If dtbITR2.Rows(inti)("CountryName").ToString <> "" Then
                strCountryID = dtbITR2.Rows(inti)("CountryName").ToString.Split("-"c)(0)
            End If
            sprITR2SchFAF_Sheet1.Cells(inti, 0).Text = strCountryID

            sprITR2SchFAF_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 11).Text = dtbITR2.Rows(inti)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 12).Text = dtbITR2.Rows(inti)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 13).Text = dtbITR2.Rows(inti)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 14).Text = dtbITR2.Rows(inti)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 15).Text = dtbITR2.Rows(inti)("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(inti, 16).Text = dtbITR2.Rows(inti)("ZipCode").ToString

        Next

        ' The FAG block uses the same split and grow-then-write pattern as FAF, with eleven
        ' columns.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= inti Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            strCountryID = ""
            If dtbITR2.Rows(inti)("CountryName").ToString <> "" Then
                strCountryID = dtbITR2.Rows(inti)("CountryName").ToString.Split("-"c)(0)
            End If
            ' Column 0 again gets only the text before the first hyphen, or stays empty when the
            ' name is blank.
            sprITR2SchFAG_Sheet1.Cells(inti, 0).Text = strCountryID

            sprITR2SchFAG_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 6).Text = dtbITR2.Rows(inti)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 7).Text = dtbITR2.Rows(inti)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 8).Text = dtbITR2.Rows(inti)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 9).Text = dtbITR2.Rows(inti)("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(inti, 10).Text = dtbITR2.Rows(inti)("ZipCode").ToString
        Next

        'PTI
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        ' As in the other blocks, the new DataTable is replaced by the query result for the PTI
        ' table.
        dtbITR2 = New DataTable
        dtbITR2 = GetTable(strsql)

        For inti = 0 To dtbITR2.Rows.Count - 1
            ' This check grows the sheet whenever inti reaches the last existing row, which leaves
            ' one empty row after the loaded data. For example, a 1-row sheet and a 2-row result
            ' grow to 2 rows at inti 0 and 3 rows at inti 1, leaving row 2 blank.
            If inti >= sprPTI_Sheet1.RowCount - 1 Then
                sprPTI_Sheet1.RowCount += 1
            End If
            ' These six columns are the only ones filled on the PTI sheet. The amounts in columns
            ' 4 and 5 are written as text.
            sprPTI_Sheet1.Cells(inti, 0).Text = dtbITR2.Rows(inti)("BusinessName").ToString
            sprPTI_Sheet1.Cells(inti, 1).Text = dtbITR2.Rows(inti)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(inti, 2).Text = dtbITR2.Rows(inti)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(inti, 3).Text = dtbITR2.Rows(inti)("SecCode").ToString
            sprPTI_Sheet1.Cells(inti, 4).Text = dtbITR2.Rows(inti)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(inti, 5).Text = dtbITR2.Rows(inti)("TDSAmt").ToString

        Next
        ' As with the TR sheet, the PTI change handler runs once after loading, with Nothing for
        ' both arguments.
        sprPTI_Change(Nothing, Nothing)
        ' Only the table from the last query, the PTI result, is disposed here.
        dtbITR2.Dispose()
    End Sub

End Class
