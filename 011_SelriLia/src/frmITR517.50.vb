' Loads one assessee's saved foreign-income, tax-relief, foreign-asset, pass-through and ICDS
' schedule rows for one assessment year into the form's spreadsheet grids. FillOtherSchedule runs
' one query per table, each filtered by intAssesseeNo and strAY, and copies each record's columns
' into fixed cell positions. A grid gains rows when its table returns more records than it has.
' Rows are never removed, so rows past the loaded count keep what they held. After the TR and PTI
' grids are filled, their Change handlers run to recompute dependent values, while the ICDS total
' is summed here directly.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs intAssesseeNo and strAY set before the call. Its queries share the form-level strsql
    ''' and the Connect helper. The grids are filled in a fixed order: FSI, TR, FAA to FAG, PTI,
    ''' then ICDS.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim i As Integer
        Dim dttableitr As New DataTable
        ' AssesseeNo goes into the SQL as a bare number, while AY is wrapped in single quotes as a
        ' text literal. Each schedule below rebuilds strsql the same way, replacing the previous
        ' query text.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttableitr = Connect.GetTable(strsql)
        For i = 0 To dttableitr.Rows.Count - 1
            ' The FSI grid grows by one row per pass until its row count equals the record count,
            ' so row i always exists before it is written. For example, with 2 grid rows and 5
            ' records it grows to 3, 4 and then 5 on the first three passes, and then stops.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dttableitr.Rows.Count Then sprITR2SchdFSI_Sheet1.RowCount += 1
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = dttableitr.Rows(i)("CountryName").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dttableitr.Rows(i)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dttableitr.Rows(i)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dttableitr.Rows(i)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dttableitr.Rows(i)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dttableitr.Rows(i)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dttableitr.Rows(i)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dttableitr.Rows(i)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dttableitr.Rows(i)("RelevantArticle").ToString
        Next
        ' The same dttableitr variable is reused, so the FSI records are no longer referenced once
        ' this result is assigned.
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttableitr = Connect.GetTable(strsql)
        For i = 0 To dttableitr.Rows.Count - 1
            ' The grid grows only when row i does not exist yet. With 2 grid rows and 5 records,
            ' rows are added at i = 2, 3 and 4, ending with 5 rows.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then sprITR2SchdTR_Sheet1.RowCount += 1
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = dttableitr.Rows(i)("CountryName").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dttableitr.Rows(i)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dttableitr.Rows(i)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dttableitr.Rows(i)("TotalTaxPaid").ToString
            ' Val reads the leading numeric part of each text and yields 0 when there is none, so
            ' a blank relief column adds nothing. For example, "1500" and "250" give 1750, which
            ' is stored in Text as its string form.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(dttableitr.Rows(i)("TaxReliefClaimed90").ToString) + Val(dttableitr.Rows(i)("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dttableitr.Rows(i)("TaxRelevantArticle").ToString
        Next
        ' The handler is called with Nothing for both sender and event args, so it must not use
        ' either of them. It runs after every TR row is loaded so that any totals it computes see
        ' the full grid.
        sprITR2SchdTR_Change(Nothing, Nothing)
        ' A separate dttable serves every remaining schedule. Each GetTable call replaces the
        ' table it held before.
        Dim dttable As New DataTable
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then sprSchITR2FAA_Sheet1.RowCount += 1
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("CountryName").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dttable.Rows(i)("AccountDate").ToString
            ' From this column on, the FAA values are assigned through Value rather than Text. The
            ' source is still the string form of the database column.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dttable.Rows(i)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dttable.Rows(i)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dttable.Rows(i)("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dttable.Rows(i)("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dttable.Rows(i)("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 13).Value = dttable.Rows(i)("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 14).Value = dttable.Rows(i)("SwiftCode").ToString
        Next

        ' FAB keeps the same growth rule and the CountryName/CountryCode lead columns. Its money
        ' and code fields from column 7 onward are assigned through Value.
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then sprITR2SchFAB_Sheet1.RowCount += 1
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("CountryName").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dttable.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dttable.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dttable.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dttable.Rows(i)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dttable.Rows(i)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dttable.Rows(i)("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = dttable.Rows(i)("ZipCode").ToString
        Next

        ' FAC and FAD below share one twelve-column layout. They differ only in column 2, which
        ' holds the property address here and the nature of the asset in FAD.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then sprITR2SchFAC_Sheet1.RowCount += 1
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("CountryName").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dttable.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dttable.Rows(i)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dttable.Rows(i)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = dttable.Rows(i)("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = dttable.Rows(i)("ZipCode").ToString
        Next

        ' Same pattern for FAD. Every cell is set through Text.
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then sprITR2SchFAD_Sheet1.RowCount += 1
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("CountryName").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dttable.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dttable.Rows(i)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dttable.Rows(i)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dttable.Rows(i)("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = dttable.Rows(i)("ZipCode").ToString
        Next

        ' FAE puts the institution details first and the country name, country code and zip code
        ' in its last three columns (10 to 12), unlike the other FA grids.
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then sprITR2SchFAE_Sheet1.RowCount += 1
            ' The column-name strings must match the ScheduleFAE columns exactly as spelled. If a
            ' name is not found, the DataRow indexer throws an ArgumentException.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("AccountNo").ToString
            ' This key is likewise spelled as the table's column. Changing either side alone makes
            ' the load fail at runtime.
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dttable.Rows(i)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dttable.Rows(i)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dttable.Rows(i)("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = dttable.Rows(i)("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = dttable.Rows(i)("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = dttable.Rows(i)("ZipCode").ToString
        Next

        ' FAF is the widest grid, with seventeen cells per record covering trust, trustee, settlor
        ' and beneficiary names and addresses.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then sprITR2SchFAF_Sheet1.RowCount += 1
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("CountryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dttable.Rows(i)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dttable.Rows(i)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dttable.Rows(i)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dttable.Rows(i)("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dttable.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dttable.Rows(i)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = dttable.Rows(i)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = dttable.Rows(i)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = dttable.Rows(i)("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = dttable.Rows(i)("ZipCode").ToString
        Next

        ' FAG fills eleven cells per record, following the same country-first layout.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then sprITR2SchFAG_Sheet1.RowCount += 1
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("CountryName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dttable.Rows(i)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dttable.Rows(i)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dttable.Rows(i)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dttable.Rows(i)("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = dttable.Rows(i)("ZipCode").ToString
        Next

        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' This empty table is replaced at once by the one GetTable returns.
        dttable = New DataTable
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            ' The PTI test compares against RowCount - 1, so the grid always keeps one empty row
            ' after the last filled one. For example, with 3 rows and 3 records, i = 2 meets 2 >=
            ' 2 and the grid grows to 4, leaving row 3 blank. With no records the grid is left as
            ' it is.
            If i >= sprPTI_Sheet1.RowCount - 1 Then
                sprPTI_Sheet1.RowCount += 1
            End If
            sprPTI_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = dttable.Rows(i)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = dttable.Rows(i)("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = dttable.Rows(i)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = dttable.Rows(i)("TDSAmt").ToString
        Next
        ' This recomputes the PTI grid's dependent values after all rows are in, again passing
        ' Nothing for the sender and args.
        sprPTI_Change(Nothing, Nothing)

        strsql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dttable = New DataTable
        dttable = Connect.GetTable(strsql)
        For i = 0 To dttable.Rows.Count - 1
            ' The same spare-row rule as PTI applies, so one blank row remains after the last ICDS
            ' record.
            If i >= sprSchICDS_Sheet1.RowCount - 1 Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            sprSchICDS_Sheet1.Cells(i, 0).Text = dttable.Rows(i)("ICDSDesc").ToString
            sprSchICDS_Sheet1.Cells(i, 1).Text = dttable.Rows(i)("ICDSAmount").ToString
            ' The total is a running sum added to the box's current number, not reset first. For
            ' example, starting from 0 with amounts 100 and 250, the box shows 100 and then 350.
            ' If the box already held a figure, the loaded amounts are added on top of it.
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next
        ' Only the last table held is disposed here. The earlier query results are simply dropped
        ' when dttable and dttableitr are reassigned.
        dttable.Dispose()


    End Sub

End Class
