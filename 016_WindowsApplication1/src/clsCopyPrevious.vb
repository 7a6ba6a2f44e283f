' Fills spreadsheet sheets with the assessee's records from the previous assessment year, copies
' residential status rows from the previous year into the current one, and writes a tab-separated
' export of one deduction's assessees to a text file. Every method builds its query in the shared
' StrSql variable and runs it through Connect.GetTable. The load methods read intAssesseeNo and
' strPrevAY, the export reads strAY, and the status copy reads both years. A caller must set these
' values before calling. Each load method writes one query result into one sheet, row index to row
' index, and sets only the columns it names.
Imports FarPoint.Win.Spread

Public Class clsCopyPrevious

#Region "Iteam Code"

    ''' <summary>
    ''' Runs one query per foreign-asset schedule table for the current assessee and previous year,
    ''' in the order FA, FB, FC, FD, FE, FF, FG, then the equity/debt interest table. Each result
    ''' goes into the matching sheet passed by the caller, starting at row 0. Rows beyond the
    ''' fetched count keep their old contents.
    ''' </summary>
    Public Sub LoadScheduleFA(ByRef sprFA As SheetView, ByRef sprFB As SheetView, ByRef sprFC As SheetView, ByRef sprFD As SheetView,
                              ByRef sprFE As SheetView, ByRef sprFF As SheetView, ByRef sprFG As SheetView, ByRef sprFAA3 As SheetView)

        Dim i As Integer

        Dim dt As New DataTable()
        ' Only rows matching both the assessee number and the previous-year string are fetched.
        StrSql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt = Connect.GetTable(StrSql)

        ' A sheet with fewer rows than records gains one row per missing index. With 3 sheet rows
        ' and 5 records, the sheet grows at i = 3 and again at i = 4, ending with exactly 5 rows.
        For i = 0 To dt.Rows.Count - 1
            If sprFA.Rows.Count <= i Then
                sprFA.RowCount += 1
            End If
            sprFA.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString

            sprFA.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFA.Cells(i, 2).Text = dt.Rows(i).Item("NameOfBank").ToString
            sprFA.Cells(i, 3).Text = dt.Rows(i).Item("AddressOfBank").ToString
            sprFA.Cells(i, 4).Text = dt.Rows(i).Item("NameInAccount").ToString
            sprFA.Cells(i, 5).Text = dt.Rows(i).Item("OwnerStatus").ToString
            sprFA.Cells(i, 6).Text = dt.Rows(i).Item("AccountNo").ToString
            sprFA.Cells(i, 7).Text = dt.Rows(i).Item("AccountDate").ToString
            ' Columns 8 and 10 are never written and keep what they held. From here the code
            ' assigns Value instead of Text, but the value is still the string from ToString.
            sprFA.Cells(i, 9).Value = dt.Rows(i).Item("InterestAccrued").ToString
            sprFA.Cells(i, 11).Value = dt.Rows(i).Item("Schedule").ToString
            sprFA.Cells(i, 12).Value = dt.Rows(i).Item("ItemNumber").ToString

            sprFA.Cells(i, 13).Value = dt.Rows(i).Item("ZipCode").ToString

            sprFA.Cells(i, 14).Value = dt.Rows(i).Item("SwiftCode").ToString
        Next i
        StrSql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        ' dt is replaced by the new query's table, so the next loop reads only ScheduleFAB rows.
        dt.Clear()
        dt = New DataTable()
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If sprFB.Rows.Count <= i Then
                sprFB.RowCount += 1
            End If
            sprFB.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
            sprFB.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFB.Cells(i, 2).Text = dt.Rows(i).Item("NatureOfEntity").ToString
            sprFB.Cells(i, 3).Text = dt.Rows(i).Item("NameOfEntity").ToString
            sprFB.Cells(i, 4).Text = dt.Rows(i).Item("AddressOfEntity").ToString
            sprFB.Cells(i, 5).Text = dt.Rows(i).Item("NatureInterest").ToString
            sprFB.Cells(i, 6).Text = dt.Rows(i).Item("DateSince").ToString
            ' Column 7 and column 10 of this sheet are skipped.
            sprFB.Cells(i, 8).Value = dt.Rows(i).Item("IncomeAccrued").ToString
            sprFB.Cells(i, 9).Value = dt.Rows(i).Item("NatureOfIncome").ToString
            sprFB.Cells(i, 11).Value = dt.Rows(i).Item("Schedule").ToString
            sprFB.Cells(i, 12).Value = dt.Rows(i).Item("ItemNumber").ToString

            sprFB.Cells(i, 13).Value = dt.Rows(i).Item("ZipCode").ToString
        Next i
        dt.Clear()
        dt = New DataTable()
        StrSql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt = Connect.GetTable(StrSql)
        ' Columns 5 and 8 are skipped in this sheet. Schedule goes to column 9 and ZipCode to
        ' column 11.
        For i = 0 To dt.Rows.Count - 1
            If sprFC.Rows.Count <= i Then
                sprFC.RowCount += 1
            End If
            sprFC.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
            sprFC.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFC.Cells(i, 2).Text = dt.Rows(i).Item("ProAddress").ToString
            sprFC.Cells(i, 3).Text = dt.Rows(i).Item("Ownership").ToString
            sprFC.Cells(i, 4).Text = dt.Rows(i).Item("DateAquisition").ToString
            sprFC.Cells(i, 6).Text = dt.Rows(i).Item("IncomeDerivedFrom").ToString
            sprFC.Cells(i, 7).Text = dt.Rows(i).Item("NatureOfIncome").ToString
            sprFC.Cells(i, 9).Text = dt.Rows(i).Item("Schedule").ToString
            sprFC.Cells(i, 10).Text = dt.Rows(i).Item("ItemNumber").ToString

            sprFC.Cells(i, 11).Text = dt.Rows(i).Item("ZipCode").ToString
        Next i
        dt.Clear()
        dt = New DataTable()
        StrSql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt.Clear()
        dt = Connect.GetTable(StrSql)
        ' This loop never copies Schedule. Columns 5 and 9 are left alone, and ItemNumber lands in
        ' column 10.
        For i = 0 To dt.Rows.Count - 1
            If sprFD.Rows.Count <= i Then
                sprFD.RowCount += 1
            End If
            sprFD.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
            sprFD.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFD.Cells(i, 2).Text = dt.Rows(i).Item("NatureOfAsset").ToString
            sprFD.Cells(i, 3).Text = dt.Rows(i).Item("Ownership").ToString
            sprFD.Cells(i, 4).Text = dt.Rows(i).Item("DateAquisition").ToString
            sprFD.Cells(i, 6).Text = dt.Rows(i).Item("IncomeDerivedFrom").ToString
            sprFD.Cells(i, 7).Text = dt.Rows(i).Item("NatureOfIncome").ToString
            sprFD.Cells(i, 8).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprFD.Cells(i, 10).Text = dt.Rows(i).Item("ItemNumber").ToString

            sprFD.Cells(i, 11).Text = dt.Rows(i).Item("ZipCode").ToString
        Next i
        dt.Clear()
        dt = New DataTable()
        StrSql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If sprFE.Rows.Count <= i Then
                sprFE.RowCount += 1
            End If
            ' In this sheet the institution fields come first, and country name, country code and
            ' zip code sit at the end, in columns 10 to 12.
            sprFE.Cells(i, 0).Text = dt.Rows(i).Item("IntitutionName").ToString
            sprFE.Cells(i, 1).Text = dt.Rows(i).Item("IntitutionAdd").ToString
            sprFE.Cells(i, 2).Text = dt.Rows(i).Item("AccountHolderName").ToString
            sprFE.Cells(i, 3).Text = dt.Rows(i).Item("AccountNo").ToString
            sprFE.Cells(i, 4).Text = dt.Rows(i).Item("PeakBanlance").ToString
            sprFE.Cells(i, 5).Text = dt.Rows(i).Item("IncomeAccrued").ToString
            sprFE.Cells(i, 6).Text = dt.Rows(i).Item("IncomeAccruedAmt").ToString
            sprFE.Cells(i, 8).Text = dt.Rows(i).Item("Schedule").ToString
            sprFE.Cells(i, 9).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprFE.Cells(i, 10).Text = dt.Rows(i).Item("CountryName").ToString
            sprFE.Cells(i, 11).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFE.Cells(i, 12).Text = dt.Rows(i).Item("ZipCode").ToString
        Next i
        dt.Clear()
        dt = New DataTable()
        StrSql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If sprFF.Rows.Count <= i Then
                sprFF.RowCount += 1
            End If
            sprFF.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
            sprFF.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFF.Cells(i, 2).Text = dt.Rows(i).Item("TrustName").ToString
            sprFF.Cells(i, 3).Text = dt.Rows(i).Item("TrustAddress").ToString
            sprFF.Cells(i, 4).Text = dt.Rows(i).Item("TrusteeName").ToString
            sprFF.Cells(i, 5).Text = dt.Rows(i).Item("TrusteeAddress").ToString
            sprFF.Cells(i, 6).Text = dt.Rows(i).Item("SettlorName").ToString
            sprFF.Cells(i, 7).Text = dt.Rows(i).Item("SettlorAddress").ToString
            sprFF.Cells(i, 8).Text = dt.Rows(i).Item("BeneficiaryName").ToString
            sprFF.Cells(i, 9).Text = dt.Rows(i).Item("BeneficiaryAdd").ToString
            sprFF.Cells(i, 10).Text = dt.Rows(i).Item("DateSince").ToString
            ' Columns 11 and 12 are skipped, so InterestAmount lands in column 13.
            sprFF.Cells(i, 13).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprFF.Cells(i, 14).Text = dt.Rows(i).Item("Schedule").ToString
            sprFF.Cells(i, 15).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprFF.Cells(i, 16).Text = dt.Rows(i).Item("ZipCode").ToString
        Next i
        dt.Clear()
        dt = New DataTable()
        StrSql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If sprFG.Rows.Count <= i Then
                sprFG.RowCount += 1
            End If
            sprFG.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
            sprFG.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFG.Cells(i, 2).Text = dt.Rows(i).Item("PersonName").ToString
            sprFG.Cells(i, 3).Text = dt.Rows(i).Item("PersonAddress").ToString
            sprFG.Cells(i, 4).Text = dt.Rows(i).Item("IncomeDerived").ToString
            sprFG.Cells(i, 5).Text = dt.Rows(i).Item("NatureOfIncome").ToString
            ' Column 7 is skipped. Schedule, item number and zip code fill columns 8 to 10.
            sprFG.Cells(i, 6).Text = dt.Rows(i).Item("WhetherTaxable").ToString
            sprFG.Cells(i, 8).Text = dt.Rows(i).Item("Schedule").ToString
            sprFG.Cells(i, 9).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprFG.Cells(i, 10).Text = dt.Rows(i).Item("ZipCode").ToString
        Next i

        ' In this sheet ZipCode is column 4, in the middle of the row. It does not come after the
        ' other fields, as it does in the earlier sheets.
        StrSql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt.Clear()
        dt = New DataTable()
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If sprFAA3.Rows.Count <= i Then
                sprFAA3.RowCount += 1
            End If
            sprFAA3.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
            sprFAA3.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprFAA3.Cells(i, 2).Text = dt.Rows(i).Item("NameOfEntity").ToString
            sprFAA3.Cells(i, 3).Text = dt.Rows(i).Item("AddressOfEntity").ToString
            sprFAA3.Cells(i, 4).Text = dt.Rows(i).Item("ZipCode").ToString
            sprFAA3.Cells(i, 5).Text = dt.Rows(i).Item("NatureOfEntity").ToString
            sprFAA3.Cells(i, 6).Text = dt.Rows(i).Item("InterestAcquiringDate").ToString
            sprFAA3.Cells(i, 7).Text = dt.Rows(i).Item("InitialValOfInvstmnt").ToString
            sprFAA3.Cells(i, 8).Text = dt.Rows(i).Item("PeakBalanceDuringPeriod").ToString
            sprFAA3.Cells(i, 9).Text = dt.Rows(i).Item("ClosingBalance").ToString
            sprFAA3.Cells(i, 10).Text = dt.Rows(i).Item("TotGrossAmtPaidCredited").ToString
            sprFAA3.Cells(i, 11).Text = dt.Rows(i).Item("TotGrossProceeds").ToString

        Next i

    End Sub

    ''' <summary>
    ''' Loads four previous-year tables for the current assessee: immovable assets, firm/AOP
    ''' interests, pass-through income and ICDS entries. Each goes into its own sheet in that order.
    ''' </summary>
    Public Sub LoadScheduleAL(ByRef sprALImmovable As SheetView, ByRef sprALAOP As SheetView, ByRef sprPTI As SheetView, ByRef sprICDS As SheetView)
        ' Short limits the row index to the Short range.
        Dim i As Short
        StrSql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            ' Unlike LoadScheduleFA, this test grows the sheet whenever the row being written is
            ' the sheet's last row or beyond. That leaves a spare row after the data. With
            ' RowCount 1 and one record, i = 0 meets 0 >= 0 and the sheet ends with 2 rows. With
            ' RowCount 5 and five records, i = 4 adds a sixth.
            If i >= sprALImmovable.RowCount - 1 Then sprALImmovable.RowCount += 1
            sprALImmovable.Cells(i, 0).Text = dt.Rows(i).Item("Description").ToString
            sprALImmovable.Cells(i, 1).Text = dt.Rows(i).Item("Flat").ToString
            sprALImmovable.Cells(i, 2).Text = dt.Rows(i).Item("Building").ToString
            sprALImmovable.Cells(i, 3).Text = dt.Rows(i).Item("Road").ToString
            sprALImmovable.Cells(i, 4).Text = dt.Rows(i).Item("Area").ToString
            sprALImmovable.Cells(i, 5).Text = dt.Rows(i).Item("Town").ToString
            sprALImmovable.Cells(i, 6).Text = dt.Rows(i).Item("StateName").ToString
            sprALImmovable.Cells(i, 7).Text = dt.Rows(i).Item("Country").ToString
            sprALImmovable.Cells(i, 8).Text = dt.Rows(i).Item("PinCode").ToString
        Next i

        StrSql = "select * from SchALAOP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        ' Clearing empties the previous schedule's table before the variable is pointed at the new
        ' result.
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprALAOP.RowCount - 1 Then sprALAOP.RowCount += 1
            sprALAOP.Cells(i, 0).Text = dt.Rows(i).Item("NameofFirm").ToString
            sprALAOP.Cells(i, 1).Text = dt.Rows(i).Item("PAN").ToString
            sprALAOP.Cells(i, 2).Text = dt.Rows(i).Item("Flat").ToString
            sprALAOP.Cells(i, 3).Text = dt.Rows(i).Item("Building").ToString
            sprALAOP.Cells(i, 4).Text = dt.Rows(i).Item("Road").ToString
            sprALAOP.Cells(i, 5).Text = dt.Rows(i).Item("Area").ToString
            sprALAOP.Cells(i, 6).Text = dt.Rows(i).Item("Town").ToString
            sprALAOP.Cells(i, 7).Text = dt.Rows(i).Item("StateName").ToString
            sprALAOP.Cells(i, 8).Text = dt.Rows(i).Item("Country").ToString
            sprALAOP.Cells(i, 9).Text = dt.Rows(i).Item("PinCode").ToString
        Next i

        StrSql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        ' Here dt is only replaced, not cleared first. The next assignment from GetTable discards
        ' this empty table at once.
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprPTI.RowCount - 1 Then sprPTI.RowCount += 1
            sprPTI.Cells(i, 0).Text = dt.Rows(i).Item("BusinessName").ToString
            sprPTI.Cells(i, 1).Text = dt.Rows(i).Item("BusinessPAN").ToString
            sprPTI.Cells(i, 2).Text = dt.Rows(i).Item("IncomeHead").ToString
            sprPTI.Cells(i, 3).Text = dt.Rows(i).Item("SecCode").ToString
            sprPTI.Cells(i, 4).Text = dt.Rows(i).Item("IncomeAmt").ToString
        Next i

        StrSql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprICDS.RowCount - 1 Then sprICDS.RowCount += 1
            sprICDS.Cells(i, 0).Text = dt.Rows(i).Item("ICDSDesc").ToString
            sprICDS.Cells(i, 1).Text = dt.Rows(i).Item("ICDSAmount").ToString
        Next i
        ' Only the last table fetched is disposed. The earlier ones were reassigned away without
        ' disposal.
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Exports name, PAN and mobile number of every assessee with a deduction row named '80CCE -
    ''' Investments and Deposits' in the current year. The output is one header line and then one
    ''' tab-separated line per assessee. The caller is told the file path.
    ''' </summary>
    Public Sub Deduction80CDetails()

        ' This uses strAY, the current year, not the previous one. The subquery lets an assessee
        ' with several matching deduction rows still appear once.
        StrSql = " select AssesseeName,PAN,PAMobileNo from AssesseeInfo where AssesseeNo in (select AssesseeNo from Deduction where AY='" & strAY & "' and Deduction='80CCE - Investments and Deposits')"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim filepath As String
        filepath = Application.StartupPath + "\ITRWord\Deduction80C.txt"
        ' False opens the file for overwrite, so each export replaces the earlier file. The
        ' ITRWord folder under the startup path must already exist for the writer to open the
        ' file.
        Dim wr As New IO.StreamWriter(filepath, False)
        Dim cellValueHeader As String
        Dim i As Short = 0
        ' Writes every column name except the last, each followed by a tab. With the three
        ' selected columns, the loop writes columns 0 and 1 and exits with i = 2.
        For i = 0 To dt.Columns.Count - 2
            cellValueHeader = dt.Columns(i).ColumnName
            wr.Write(cellValueHeader + vbTab)
        Next
        ' After the For loop, i equals Columns.Count - 1, so this writes the last column name with
        ' no trailing tab.
        cellValueHeader = dt.Columns(i).ColumnName
        wr.Write(cellValueHeader)
        ' The header line ends with the writer's default line terminator, while data lines below
        ' end with an explicit vbCrLf.
        wr.WriteLine()

        Dim RowDetail As String
        For Each row As DataRow In dt.Rows
            Dim lsappVal As Object() = row.ItemArray
            ' The same pattern as the header: all but the last field get a trailing tab. The loop
            ' exit leaves i at the last index for the line below.
            For i = 0 To lsappVal.Length - 2
                RowDetail = lsappVal(i).ToString()
                wr.Write(RowDetail + vbTab)
            Next
            ' ToString turns a null DBNull field into an empty string, so a missing mobile number
            ' leaves an empty field between tabs.
            RowDetail = lsappVal(i).ToString() + vbCrLf
            wr.Write(RowDetail)
        Next
        ' Close flushes the buffered text to disk. The message box would otherwise report a file
        ' that may still be empty.
        wr.Close()
        MsgBox("Data Saved in " + filepath.ToCharArray())

    End Sub

    ''' <summary>
    ''' Copies every assessee's residential status from the previous year into new rows stamped with
    ''' the current year, then saves them through Connect.UpdateDataSet.
    ''' </summary>
    Public Sub ResedentialStatusPreviousYear()
        ' There is no assessee filter here, so the copy covers every assessee with a previous-year
        ' row.
        StrSql = "Select * from Ass_ResidentStatus where AY='" & strPrevAY & "'"
        Dim dtResState As DataTable = Connect.GetTable(StrSql)

        StrSql = "Select * from Ass_ResidentStatus where AY='" & strAY & "'"
        ' The current-year table is loaded so that NewRow gets its schema. The added rows are then
        ' saved through the same select.
        Dim dtCuurentShareDetail As DataTable = Connect.GetTable(StrSql)
        Dim drCurrentShareDetail As DataRow

        ' No match is made against rows already present for the current year. Running this twice
        ' adds each previous-year row a second time.
        For indexRow As Int16 = 0 To dtResState.Rows.Count - 1
            drCurrentShareDetail = dtCuurentShareDetail.NewRow
            ' Val parses the number from the text form of AssesseeNo and returns 0 when the text
            ' does not start with a number.
            drCurrentShareDetail.Item("AssesseeNo") = Val(dtResState.Rows(indexRow).Item("AssesseeNo").ToString)
            drCurrentShareDetail.Item("AY") = strAY
            drCurrentShareDetail.Item("ResidentialStatus") = dtResState.Rows(indexRow).Item("ResidentialStatus").ToString
            drCurrentShareDetail.Item("SubResStatus") = dtResState.Rows(indexRow).Item("SubResStatus").ToString

            dtCuurentShareDetail.Rows.Add(drCurrentShareDetail)
        Next
        ' StrSql still holds the current-year select from above. The update relies on that
        ' statement matching dtCuurentShareDetail, so no other query may be assigned to StrSql
        ' between the two steps.
        Connect.UpdateDataSet(StrSql, dtCuurentShareDetail)
    End Sub

    Private Sub AssignPreYrReturnStatus()
    End Sub

#End Region

End Class
