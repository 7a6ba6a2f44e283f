' Loads the foreign-income schedules for the current assessee and assessment year from the
' database into their spreadsheet sheets. Each block builds a query from intAssesseeNo and strAY,
' fetches it through Connect.GetTable and copies every record into fixed columns of one sheet, in
' the same order as the record index. Sheets are grown to fit the records but never shrunk, so
' rows left from earlier data stay visible below the new ones. After the tax-paid schedule is
' filled, its change handler runs so that anything derived from that sheet is refreshed. Any error
' stops the load at that point and is logged.
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One sheet per schedule, each written by a single block of FillOtherSchedule. WithEvents lets
    ''' the form's handlers, such as the TR change handler, attach to sheet events.
    ''' </summary>
    Friend WithEvents sprITR2SchdFSI_Sheet1 As SheetView
    Friend WithEvents sprITR2SchdTR_Sheet1 As SheetView
    Friend WithEvents sprITR2SchFAG_Sheet1 As SheetView
    Friend WithEvents sprITR2SchFAF_Sheet1 As SheetView
    Friend WithEvents sprITR2SchFAE_Sheet1 As SheetView
    Friend WithEvents sprITR2SchFAD_Sheet1 As SheetView
    Friend WithEvents sprITR2SchFAC_Sheet1 As SheetView
    Friend WithEvents sprITR2SchFAB_Sheet1 As SheetView
    Friend WithEvents sprSchITR2FAA_Sheet1 As SheetView

    ''' <summary>
    ''' Runs the schedule blocks in a fixed order: FSI, TR, then FA A through G. Each block writes
    ''' only its own sheet, so the blocks do not depend on each other's output. The one exception is
    ''' the TR block, which also calls its change handler.
    ''' </summary>
    Private Sub FillOtherSchedule()
        ' An exception in any block jumps to err_Renamed, which leaves the sub. Sheets filled
        ' before the failing block keep their new data, and later schedules are not loaded at all.
        On Error GoTo err_Renamed
        Dim i As Integer
        '-------------------------------------------
        Dim rsSchedule As New DataTable
        Dim strSchedule As String
        strSchedule = ""
        '---------------
        '-Foreign Source Income and Taxes Paid outside india(schedule FSI)
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The assessee number is concatenated as a bare number and the year inside quotes, so
        ' strAY must be a text column value. The returned table replaces the empty DataTable
        ' created above.
        rsSchedule = Connect.GetTable(strsql)
        For i = 0 To rsSchedule.Rows.Count - 1
            ' This sheet grows differently from the others. It compares its row count with the
            ' total record count, not with i, and adds one row per pass until the two match.
            ' Example: a sheet of 2 rows and 5 records goes to 3, 4, then 5 rows at i = 0, 1, 2,
            ' and no rows are added at i = 3 or 4. Row i therefore always exists before it is
            ' written.
            If sprITR2SchdFSI_Sheet1.Rows.Count < rsSchedule.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' ToString on a DBNull field gives an empty string, so null columns show as blank
            ' cells rather than raising an error.
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = rsSchedule.Rows(i).Item("CountryName").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = rsSchedule.Rows(i).Item("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = rsSchedule.Rows(i).Item("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = rsSchedule.Rows(i).Item("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = rsSchedule.Rows(i).Item("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = rsSchedule.Rows(i).Item("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = rsSchedule.Rows(i).Item("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = rsSchedule.Rows(i).Item("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = rsSchedule.Rows(i).Item("RelevantArticle").ToString
        Next i
        '--------------
        '--Details of Tax Paid outside india(schedule TR)
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        rsSchedule = Connect.GetTable(strsql)
        For i = 0 To rsSchedule.Rows.Count - 1
            ' A row is added only when index i reaches the current row count, so the sheet ends
            ' with at least as many rows as there are records. Example: a sheet of 3 rows with 1
            ' record overwrites only row 0, and rows 1 and 2 keep their old text.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = rsSchedule.Rows(i).Item("CountryName").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = rsSchedule.Rows(i).Item("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = rsSchedule.Rows(i).Item("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = rsSchedule.Rows(i).Item("TotalTaxPaid").ToString
            ' The two relief columns are added together. Val reads the leading number of each
            ' string and gives 0 for an empty or null field. Example: "1500" and an empty field
            ' give 1500. The Double result is turned into text when it is assigned to the cell.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = (Val(rsSchedule.Rows(i).Item("TaxReliefClaimed90").ToString) + _
                                                   Val(rsSchedule.Rows(i).Item("TaxReliefClaimed91").ToString))
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = rsSchedule.Rows(i).Item("TaxRelevantArticle").ToString
        Next i
        ' Calls the TR change handler directly with no sender or event arguments, so that whatever
        ' it computes from the freshly filled sheet runs now. The handler must therefore cope with
        ' Nothing for both arguments.
        sprITR2SchdTR_Change(Nothing, Nothing)
        ' Only the first table is released here. The FA blocks below use a separate variable,
        ' which is disposed at the end.
        rsSchedule.Dispose()

        '--Schedule FA
        Dim rsSchTable As New DataTable
        '---
        '--Details of Foreign Accounts  
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Schedule FA A uses the same grow-then-write pattern as TR. Each of the FA blocks below
        ' reuses rsSchTable, replacing the previous table with the new query result.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = rsSchTable.Rows(i).Item("AccountDate").ToString
            ' From this column on, the string is assigned through Value rather than Text. How it
            ' is displayed then depends on the cell type set for these columns.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = rsSchTable.Rows(i).Item("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = rsSchTable.Rows(i).Item("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = rsSchTable.Rows(i).Item("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 13).Value = rsSchTable.Rows(i).Item("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 14).Value = rsSchTable.Rows(i).Item("SwiftCode").ToString
        Next i
        '--
        '--Details of Foreign Equity and Debt Interest 
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FA B follows the same pattern. Columns 0 to 6 are set through Text and columns 7 to 13
        ' through Value.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("DateSince").ToString
            ' The investment and income columns receive strings through Value, just as in FA A.
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = rsSchTable.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = rsSchTable.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = rsSchTable.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = rsSchTable.Rows(i).Item("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = rsSchTable.Rows(i).Item("ZipCode").ToString
        Next i
        '--
        '--Details of Foreign Immovable Property 
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FA C sets all twelve columns through Text, including the amount columns.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = rsSchTable.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = rsSchTable.Rows(i).Item("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = rsSchTable.Rows(i).Item("ZipCode").ToString
        Next i
        '--------------------------------------------------------------
        '-details of Foreign Assets  
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FA D has the same column layout as FA C, apart from the asset-nature column at index 2.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = rsSchTable.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = rsSchTable.Rows(i).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = rsSchTable.Rows(i).Item("ZipCode").ToString
        Next i
        '-----------------------------------------------------------------
        '--details of Signing Authority in any Account outside india   
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' In FA E the country name and code sit at columns 10 and 11, not at 0 and 1 as in the
        ' other schedules.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            ' Field names such as IntitutionName and PeakBanlance must match the database columns
            ' exactly. Item raises an error for a missing column, which ends the whole load
            ' through the error handler.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = rsSchTable.Rows(i).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = rsSchTable.Rows(i).Item("ZipCode").ToString
        Next i
        '--------------------------------------------------------------------
        '-details of Transfer to any Foreign Trust, if any (Other Sources)Record the amounts as received 
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FA F fills seventeen columns, 0 through 16, covering the trust, trustee, settlor and
        ' beneficiary details.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = rsSchTable.Rows(i).Item("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = rsSchTable.Rows(i).Item("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = rsSchTable.Rows(i).Item("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = rsSchTable.Rows(i).Item("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = rsSchTable.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = rsSchTable.Rows(i).Item("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = rsSchTable.Rows(i).Item("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = rsSchTable.Rows(i).Item("ZipCode").ToString
        Next i
        '-------------------------------------------------
        '-details of Foreign Income taxable as per provisions of the Act, which is not included in (B) to (F) above 
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FA G is the last block. With no records, the loop body never runs and the sheet keeps
        ' whatever rows it already had.
        rsSchTable = Connect.GetTable(strsql)
        For i = 0 To rsSchTable.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = rsSchTable.Rows(i).Item("CountryName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = rsSchTable.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = rsSchTable.Rows(i).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = rsSchTable.Rows(i).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = rsSchTable.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = rsSchTable.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = rsSchTable.Rows(i).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = rsSchTable.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = rsSchTable.Rows(i).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = rsSchTable.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = rsSchTable.Rows(i).Item("ZipCode").ToString
        Next i
        ' Releases the last table fetched by the FA blocks. If an error occurs earlier, this line
        ' is skipped.
        rsSchTable.Dispose()
' The normal path falls through to this label, and the error handler also resumes here, so both
' paths end the sub at the same point.
exit_Renamed:
        Exit Sub
err_Renamed:
        ' The log entry names the form and method, then the errors are reported. Resume
        ' exit_Renamed clears the error state before leaving.
        ClsError.LogError("frmITR7 - FillOtherSchedule")
        ClsError.ReportErrors()
        Resume exit_Renamed
    End Sub

End Class
