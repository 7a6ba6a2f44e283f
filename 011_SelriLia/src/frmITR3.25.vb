' Loads the saved foreign-income, tax-relief, foreign-asset, income-apportionment,
' asset-and-liability and pass-through-income schedules for one assessee and assessment year into
' the form's spreadsheet grids. Each block builds a select on one table, filtered by intAssesseeNo
' and strAY, and runs it through Connect.GetTable. It grows the target sheet's row count when
' needed, then copies each fetched record into the grid row with the same index. Country names are
' cut at the first hyphen before display. The tax-relief and pass-through grids have their change
' handlers called only after their rows are written, so those handlers see the complete data. The
' method uses strsql, dt1, intM, intAssesseeNo and strAY, which are not declared in it, so the
' assessee number and year must be set before it runs.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR3
    Inherits Form

#Region "Other Schedules"
    ''' <summary>
    ''' Fills every schedule grid from the database in a fixed order. It writes cells in place
    ''' starting at row 0 and does not clear grid rows beyond the number of fetched records. Each
    ''' record maps to the grid row with its own index, so row order follows whatever order the
    ''' query returns.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim i As Integer
        Dim dt As New DataTable
        Dim strCountryName As String
        ' AssesseeNo is concatenated as a bare number and AY as a quoted string, so strAY must
        ' hold the year text exactly as it is stored in the table.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' The foreign-source grid grows by one row per pass while it is shorter than the
            ' record count, so it ends with exactly as many rows as records unless it was already
            ' longer. For example, a 2-row sheet and 5 records grow on passes 0, 1 and 2, reaching
            ' 5 rows.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dt.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' The country name is reset for every record so that a blank CountryName cannot carry
            ' over the previous record's value.
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                ' Only the text before the first hyphen is shown: a stored "A-B" displays as "A",
                ' and a value with no hyphen is shown whole.
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("RelevantArticle").ToString
        Next
        ' The tax-relief grid uses a different growth test: it adds a row only when index i would
        ' fall past the last row. For example, with 3 rows and 5 records, i=3 makes 4 rows and i=4
        ' makes 5.
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("TotalTaxPaid").ToString
            ' The two relief columns are summed with Val, which reads an empty or non-numeric
            ' value as 0. For example, "1500" and "" give 1500, and the Double result is converted
            ' to text for the cell.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(dt.Rows(i).Item("TaxReliefClaimed90").ToString) + Val(dt.Rows(i).Item("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TaxRelevantArticle").ToString
        Next
        ' The change handler runs with Nothing for both sender and event arguments, so it must not
        ' depend on them. It runs only after all tax-relief rows are written.
        sprITR2SchdTR_Change(Nothing, Nothing)
        ' The foreign bank account grid follows the same grow-by-index rule as the tax-relief
        ' grid.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = strCountryName
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("AccountDate").ToString
            ' From the peak balance onward, the columns are assigned through Value instead of
            ' Text. The sheet therefore stores the string as the cell's value, and how it is shown
            ' depends on the cell type set on that column.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dt.Rows(i).Item("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dt.Rows(i).Item("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dt.Rows(i).Item("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dt.Rows(i).Item("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 13).Value = dt.Rows(i).Item("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 14).Value = dt.Rows(i).Item("SwiftCode").ToString
        Next
        ' Foreign entity interests are loaded the same way. Here Value is used from column 7
        ' onward.
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dt.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dt.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dt.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dt.Rows(i).Item("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dt.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = dt.Rows(i).Item("ZipCode").ToString
        Next
        ' Immovable property abroad is loaded with every column set as text.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("ZipCode").ToString
        Next
        ' Other foreign capital assets use the same column layout as the immovable-property grid,
        ' except that column 2 holds the nature of the asset.
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("ZipCode").ToString
        Next
        ' Accounts with signing authority put the country columns at the end (columns 10 and 11),
        ' and CountryName is written whole, without the hyphen split used elsewhere.
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = dt.Rows(i).Item("ZipCode").ToString
        Next
        strCountryName = ""
        ' Trust records fill 17 columns. The country name is reset again inside the loop, as in
        ' the other blocks.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dt.Rows(i).Item("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = dt.Rows(i).Item("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = dt.Rows(i).Item("ZipCode").ToString
        Next
        ' Other foreign income records include a taxability flag in column 6.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            strCountryName = ""
            If Not dt.Rows(i).Item("CountryName").ToString = "" Then
                strCountryName = dt.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("ZipCode").ToString
        Next
        ' Apportionment records are not placed by their index. Each record is routed to a fixed
        ' grid row chosen by its IncomeHead text, and columns 2 to 5 hold received income,
        ' apportioned amount, TDS and apportioned TDS.
        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        Dim strIncomeHead As String = ""
        For i = 0 To dt.Rows.Count - 1
            ' Any fetched record switches the combo to "Yes". With no records, the combo keeps
            ' whatever value it had before.
            cboSch5A.Text = "Yes"
            ' The match is exact and case-sensitive, so an unrecognised head is skipped. When two
            ' records share a head, the later one overwrites the earlier one in the same row.
            Select Case dt.Rows(i).Item("IncomeHead").ToString
                Case "House Property"
                    ' House Property goes to row 3. Business, capital gains and other sources
                    ' follow in rows 4, 5 and 6.
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = dt.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = dt.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = dt.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = dt.Rows(i).Item("TDSapportioned").ToString
                Case "Business or profession"
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = dt.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = dt.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = dt.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = dt.Rows(i).Item("TDSapportioned").ToString
                Case "Capital gains"
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = dt.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = dt.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = dt.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = dt.Rows(i).Item("TDSapportioned").ToString
                Case "Other sources"
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = dt.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = dt.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = dt.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = dt.Rows(i).Item("TDSapportioned").ToString
            End Select
        Next
        ' Immovable assets for the asset-and-liability schedule are read into dt1, with intM as
        ' the record index and i as the grid row; the two advance together.
        strsql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            i = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' The sheet grows when the row about to be written is its last row, which leaves
                ' one empty row below the data. For example, with 2 rows and 3 records, i=1 makes
                ' 3 rows and i=2 makes 4, so row 3 stays blank.
                If i >= sprImmovableAsset_Sheet1.RowCount - 1 Then
                    sprImmovableAsset_Sheet1.RowCount += 1
                End If
                sprImmovableAsset_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("Description").ToString
                sprImmovableAsset_Sheet1.Cells(i, 1).Text = dt1.Rows(intM).Item("Flat").ToString
                sprImmovableAsset_Sheet1.Cells(i, 2).Text = dt1.Rows(intM).Item("Building").ToString
                sprImmovableAsset_Sheet1.Cells(i, 3).Text = dt1.Rows(intM).Item("Road").ToString
                sprImmovableAsset_Sheet1.Cells(i, 4).Text = dt1.Rows(intM).Item("Area").ToString
                sprImmovableAsset_Sheet1.Cells(i, 5).Text = dt1.Rows(intM).Item("Town").ToString
                sprImmovableAsset_Sheet1.Cells(i, 6).Text = dt1.Rows(intM).Item("StateName").ToString
                sprImmovableAsset_Sheet1.Cells(i, 7).Text = dt1.Rows(intM).Item("Country").ToString
                sprImmovableAsset_Sheet1.Cells(i, 8).Text = dt1.Rows(intM).Item("PinCode").ToString
                ' The amount is written through Value rather than Text.
                sprImmovableAsset_Sheet1.Cells(i, 9).Value = dt1.Rows(intM).Item("ImmAmount").ToString
                i += 1
            Next
        End If
        ' Interests held as a partner or member are loaded with the same spare-row growth rule and
        ' loop shape as the immovable-asset grid.
        strsql = "select * from SchALAOP where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            i = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' The same growth test applies here: the sheet always keeps one blank row after
                ' the last filled row.
                If i >= sprAOPDetails_Sheet1.RowCount - 1 Then
                    sprAOPDetails_Sheet1.RowCount += 1
                End If
                sprAOPDetails_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("NameofFirm").ToString
                sprAOPDetails_Sheet1.Cells(i, 1).Text = dt1.Rows(intM).Item("PAN").ToString
                sprAOPDetails_Sheet1.Cells(i, 2).Text = dt1.Rows(intM).Item("Flat").ToString
                sprAOPDetails_Sheet1.Cells(i, 3).Text = dt1.Rows(intM).Item("Building").ToString
                sprAOPDetails_Sheet1.Cells(i, 4).Text = dt1.Rows(intM).Item("Road").ToString
                sprAOPDetails_Sheet1.Cells(i, 5).Text = dt1.Rows(intM).Item("Area").ToString
                sprAOPDetails_Sheet1.Cells(i, 6).Text = dt1.Rows(intM).Item("Town").ToString
                sprAOPDetails_Sheet1.Cells(i, 7).Text = dt1.Rows(intM).Item("StateName").ToString
                sprAOPDetails_Sheet1.Cells(i, 8).Text = dt1.Rows(intM).Item("Country").ToString
                sprAOPDetails_Sheet1.Cells(i, 9).Text = dt1.Rows(intM).Item("PinCode").ToString
                ' The amount is stored through Value in column 10, after the nine identity and
                ' address columns.
                sprAOPDetails_Sheet1.Cells(i, 10).Value = dt1.Rows(intM).Item("AOPAmount").ToString
                i += 1
            Next
        End If
        ' Only the description and cost columns are fetched. Each description is routed to a fixed
        ' cell, and rows with unmatched descriptions are ignored.
        strsql = "select Discription,AmountCost from ScheduleAL where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' The year is compared as text. Because years are stored in the same "YYYY-YY"
                ' form, text order matches year order: "2018-19" selects the newer grid, and
                ' "2016-17" selects the older one.
                If strAY >= "2017-18" Then
                    Select Case dt1.Rows(intM).Item("Discription").ToString
                        Case "Jewellery"
                            ' In the newer grid the cost goes in column 1 as the text of Val's
                            ' result, so a blank cost shows as "0".
                            sprSchAL17_Sheet1.Cells(1, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Archeological Collection"
                            sprSchAL17_Sheet1.Cells(2, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Vehicle Yacht"
                            sprSchAL17_Sheet1.Cells(3, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Deposit In Bank"
                            sprSchAL17_Sheet1.Cells(5, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Share and Securities"
                            sprSchAL17_Sheet1.Cells(6, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Insurance Policies"
                            sprSchAL17_Sheet1.Cells(7, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Loan And Advance"
                            sprSchAL17_Sheet1.Cells(8, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Cash In Hand"
                            sprSchAL17_Sheet1.Cells(9, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        ' In the newer layout the liability total goes to a text box, not a grid
                        ' cell. Land, Building and "Liability In Relation" have no case here, so
                        ' those records are dropped for these years.
                        Case "Liability2017"
                            txtScheduleAL.Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    End Select
                Else
                    ' The older grid keeps costs in column 5 and stores Val's numeric result
                    ' through Value. Its rows are ordered differently, for example Land in row 2
                    ' and Jewellery in row 11.
                    Select Case dt1.Rows(intM).Item("Discription").ToString
                        Case "Jewellery"
                            sprSchAL_Sheet1.Cells(11, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Archeological Collection"
                            sprSchAL_Sheet1.Cells(12, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Vehicle Yacht"
                            sprSchAL_Sheet1.Cells(13, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Deposit In Bank"
                            sprSchAL_Sheet1.Cells(6, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Share and Securities"
                            sprSchAL_Sheet1.Cells(7, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Insurance Policies"
                            sprSchAL_Sheet1.Cells(8, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Loan And Advance"
                            sprSchAL_Sheet1.Cells(9, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Cash In Hand"
                            sprSchAL_Sheet1.Cells(10, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Land"
                            sprSchAL_Sheet1.Cells(2, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Building"
                            sprSchAL_Sheet1.Cells(3, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                        Case "Liability In Relation"
                            ' This is the only liability entry in the older layout. It sits in row
                            ' 15, below the asset rows.
                            sprSchAL_Sheet1.Cells(15, 5).Value = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    End Select
                End If
            Next
        End If
        ' Pass-through income records are read back into dt and indexed directly by i.
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' This test matches the spare-row rule: a row is added when i reaches the last
            ' existing row. For example, 1 row and 1 record grow to 2 rows.
            If sprPTI_Sheet1.RowCount - 1 <= i Then
                sprPTI_Sheet1.RowCount += 1
            End If
            sprPTI_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("SecCode").ToString
            ' Income and TDS amounts are written as text, exactly as stored.
            sprPTI_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TDSAmt").ToString
        Next
        ' The pass-through change handler runs last with Nothing arguments, so it sees all rows
        ' that were loaded.
        sprPTI_Change(Nothing, Nothing)
    End Sub

#End Region
End Class
