' Loads the stored foreign-income, foreign-asset, Schedule 5A, asset-liability, pass-through and
' ICDS data for the current assessee and assessment year into the form's spreadsheet grids and a
' few text boxes. FillOtherSchedule runs a chain of independent blocks. Each block builds a query
' from the shared strsql, intAssesseeNo and strAY fields, fetches a DataTable through GetTable and
' copies its columns cell by cell into one sheet. List-style schedules grow their sheet one row at
' a time as records arrive, while Schedule 5A and the movable-asset part of Schedule AL send each
' record to a fixed row chosen by a text key. After the TR and PTI sheets are filled, their change
' handlers are called directly so that whatever those handlers derive follows the loaded rows.
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports VB = Microsoft.VisualBasic
Imports ClsITR2
Imports Microsoft.Office.Interop

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing here catches exceptions, so a failed query or a column name missing from a returned
    ''' table throws and stops every later block from running. Rows are only ever added to sheets,
    ''' never removed or cleared, so any content already on a sheet below the loaded record count
    ''' stays in place.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim i As Integer
        ' dtSch87A holds both the FSI and the TR results in turn, and dtSchFAA later holds every
        ' FA-series table and the 5A table, each query replacing the previous result.
        Dim dtSch87A As New DataTable
        Dim strCountryText As String = ""

        ' The assessee number is concatenated unquoted, as a number, while the assessment year
        ' sits inside quotes and is compared as text; every query in this method uses this same
        ' filter.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSch87A = GetTable(strsql)
        For i = 0 To dtSch87A.Rows.Count - 1
            ' Grows the sheet until it has as many rows as there are records: with a 2-row sheet
            ' and 4 records, iterations 0 and 1 add a row each to reach 4, and iterations 2 and 3
            ' add nothing.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dtSch87A.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' Reset for each record, so a blank CountryName gives an empty first column instead of
            ' the previous record's country.
            strCountryText = ""
            If Not dtSch87A.Rows(i).Item("CountryName").ToString = "" Then
                ' Keeps only the text before the first hyphen, and a value with no hyphen is kept
                ' whole; for example "ABC-XYZ" becomes "ABC".
                strCountryText = dtSch87A.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dtSch87A.Rows(i).Item("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dtSch87A.Rows(i).Item("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dtSch87A.Rows(i).Item("IncomeHead").ToString
            ' Columns 3 to 8 copy the stored text as is, with no numeric parsing, so the sheet
            ' shows exactly what the table holds.
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dtSch87A.Rows(i).Item("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dtSch87A.Rows(i).Item("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dtSch87A.Rows(i).Item("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dtSch87A.Rows(i).Item("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dtSch87A.Rows(i).Item("RelevantArticle").ToString
        Next

        ' Tax relief rows go to the TR sheet with six columns, and the fifth of them is computed
        ' here rather than read from a single stored column.
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSch87A = GetTable(strsql)
        For i = 0 To dtSch87A.Rows.Count - 1
            ' Adds a row only when index i is past the last existing row, so after the loop the
            ' sheet has at least as many rows as records.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then sprITR2SchdTR_Sheet1.RowCount += 1
            If Not dtSch87A.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSch87A.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dtSch87A.Rows(i).Item("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dtSch87A.Rows(i).Item("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dtSch87A.Rows(i).Item("TotalTaxPaid").ToString
            ' Val parses each stored text as a number and gives 0 for an empty value, so the cell
            ' shows the sum of the two relief columns; for example "1500" and "" give 1500,
            ' written back as its string form.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text =
                Val(dtSch87A.Rows(i).Item("TaxReliefClaimed90").ToString) +
                Val(dtSch87A.Rows(i).Item("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dtSch87A.Rows(i).Item("TaxRelevantArticle").ToString
        Next
        ' Called once after all TR rows are written, with Nothing for both sender and event
        ' arguments, so the handler must not dereference either of them.
        sprITR2SchdTR_Change(Nothing, Nothing)

        Dim dtSchFAA As New DataTable
        ' Rows from ScheduleFAA fill a fifteen-column sheet, with the country name split on its
        ' hyphen as in the blocks above.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            strCountryText = ""
            ' Uses the same growth rule as the TR sheet: a row is added only when i reaches the
            ' current row count.
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then sprSchITR2FAA_Sheet1.RowCount += 1
            If Not dtSchFAA.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = strCountryText
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("AccountDate").ToString
            ' From column 8 onward the cells are set through Value instead of Text, still with the
            ' string from ToString.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dtSchFAA.Rows(i).Item("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dtSchFAA.Rows(i).Item("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 13).Value = dtSchFAA.Rows(i).Item("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 14).Value = dtSchFAA.Rows(i).Item("SwiftCode").ToString
        Next

        strCountryText = ""
        ' FAB rows fill a fourteen-column sheet. Columns 7 to 13 are assigned through Value, like
        ' the later FAA columns.
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then sprITR2SchFAB_Sheet1.RowCount += 1
            If Not dtSchFAA.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dtSchFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dtSchFAA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = dtSchFAA.Rows(i).Item("ZipCode").ToString
        Next
        strCountryText = ""
        ' The FAC block and the FAD block below share the same twelve-column layout. They differ
        ' only in the column-2 source (ProAddress here, NatureOfAsset there) and in the target
        ' sheet.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then sprITR2SchFAC_Sheet1.RowCount += 1
            If Not dtSchFAA.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = dtSchFAA.Rows(i).Item("ZipCode").ToString
        Next

        strCountryText = ""
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then sprITR2SchFAD_Sheet1.RowCount += 1
            If Not dtSchFAA.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = dtSchFAA.Rows(i).Item("ZipCode").ToString
        Next

        strCountryText = ""
        ' The FAE layout differs from the other FA blocks: institution details come first, and the
        ' country name sits whole in column 10 with no hyphen split.
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then sprITR2SchFAE_Sheet1.RowCount += 1
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dtSchFAA.Rows(i).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("AccountNo").ToString
            ' The column is read under the name PeakBanlance, which has to match the table's
            ' column name exactly or the lookup throws.
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = dtSchFAA.Rows(i).Item("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = dtSchFAA.Rows(i).Item("ZipCode").ToString
        Next

        strCountryText = ""
        ' FAF rows fill a seventeen-column sheet. Country, trust, trustee, settlor and beneficiary
        ' fields come first, followed by date, income, interest, schedule, item and zip columns.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then sprITR2SchFAF_Sheet1.RowCount += 1
            If Not dtSchFAA.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dtSchFAA.Rows(i).Item("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dtSchFAA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dtSchFAA.Rows(i).Item("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = dtSchFAA.Rows(i).Item("ZipCode").ToString
        Next

        strCountryText = ""
        ' FAG rows fill an eleven-column sheet with the same leading country split as the other FA
        ' blocks.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then sprITR2SchFAG_Sheet1.RowCount += 1
            If Not dtSchFAA.Rows(i).Item("CountryName").ToString = "" Then
                strCountryText = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = strCountryText
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = dtSchFAA.Rows(i).Item("ZipCode").ToString
        Next

        strCountryText = ""
        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        Dim strIncomeHead As String = ""

        ' Each record picks one fixed sheet row by its income head: House Property row 3, Business
        ' or profession row 4, Capital gains row 5, Other sources row 6. Columns 2 to 5 hold
        ' received income, apportioned amount, TDS and apportioned TDS. Any other head text is
        ' ignored, and a later record with the same head overwrites the earlier one.
        For i = 0 To dtSchFAA.Rows.Count - 1
            ' The combo is set to Yes only when at least one 5A record exists; with no records it
            ' keeps its current value.
            cboSch5A.Text = "Yes"
            strIncomeHead = IIf(IsDBNull(dtSchFAA.Rows(i).Item("IncomeHead").ToString), "", dtSchFAA.Rows(i).Item("IncomeHead").ToString)
            Select Case strIncomeHead
                Case Is = "House Property"
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
                Case Is = "Business or profession"
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
                Case Is = "Capital gains"
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
                Case Is = "Other sources"
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
            End Select
        Next

        ' dt1 is a class-level table reused by the three asset-liability queries. The New before
        ' each GetTable is replaced at once by the table GetTable returns.
        strsql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If (dt1.Rows.Count > 0) Then
            ' iRow advances in step with intM and serves as the write position on the sheet.
            Dim iRow As Integer = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' Keeps one spare row below the last filled one. From a 1-row sheet, record 0 sees
                ' 0 >= 0 and grows it to 2, then record 1 sees 1 >= 1 and grows it to 3, so n
                ' records leave at least n+1 rows.
                If iRow >= sprImmovableAsset_Sheet1.RowCount - 1 Then
                    sprImmovableAsset_Sheet1.RowCount += 1
                End If
                sprImmovableAsset_Sheet1.Cells(iRow, 0).Text = dt1.Rows(intM).Item("Description").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 1).Text = dt1.Rows(intM).Item("Flat").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 2).Text = dt1.Rows(intM).Item("Building").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 3).Text = dt1.Rows(intM).Item("Road").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 4).Text = dt1.Rows(intM).Item("Area").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 5).Text = dt1.Rows(intM).Item("Town").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 6).Text = dt1.Rows(intM).Item("StateName").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 7).Text = dt1.Rows(intM).Item("Country").ToString
                sprImmovableAsset_Sheet1.Cells(iRow, 8).Text = dt1.Rows(intM).Item("PinCode").ToString
                ' The amount column is set through Value; the address columns before it are set
                ' through Text.
                sprImmovableAsset_Sheet1.Cells(iRow, 9).Value = dt1.Rows(intM).Item("ImmAmount").ToString
                iRow += 1
            Next
        End If

        ' AOP rows follow the same pattern as immovable assets, with firm name and PAN in front of
        ' the address and the amount in column 10.
        strsql = "select * from SchALAOP where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If (dt1.Rows.Count > 0) Then
            Dim iRow As Integer = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' Same spare-row rule as the immovable-asset sheet: a row is added whenever the
                ' write position reaches the last existing row.
                If iRow >= sprAOPDetails_Sheet1.RowCount - 1 Then
                    sprAOPDetails_Sheet1.RowCount += 1
                End If
                sprAOPDetails_Sheet1.Cells(iRow, 0).Text = dt1.Rows(intM).Item("NameofFirm").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 1).Text = dt1.Rows(intM).Item("PAN").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 2).Text = dt1.Rows(intM).Item("Flat").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 3).Text = dt1.Rows(intM).Item("Building").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 4).Text = dt1.Rows(intM).Item("Road").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 5).Text = dt1.Rows(intM).Item("Area").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 6).Text = dt1.Rows(intM).Item("Town").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 7).Text = dt1.Rows(intM).Item("StateName").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 8).Text = dt1.Rows(intM).Item("Country").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 9).Text = dt1.Rows(intM).Item("PinCode").ToString
                sprAOPDetails_Sheet1.Cells(iRow, 10).Value = dt1.Rows(intM).Item("AOPAmount").ToString
                iRow += 1
            Next
        End If

        ' Only the description and amount are fetched, because the description text alone chooses
        ' where each amount is written.
        strsql = "select Discription,AmountCost from ScheduleAL where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If (dt1.Rows.Count > 0) Then
            For intM = 0 To dt1.Rows.Count - 1
                ' Descriptions map to fixed rows in column 1 of the movable-asset sheet (rows 1 to
                ' 3 and 5 to 9), and row 4 is never written here. A description that matches no
                ' case is ignored, and a repeated description overwrites the earlier amount.
                Select Case dt1.Rows(intM).Item("Discription").ToString
                    Case Is = "Jewellery"
                        ' Val turns the stored text into a Double, so an empty or non-numeric
                        ' amount shows as 0, and the cell text is that number's string form.
                        sprSchAlMobable_Sheet1.Cells(1, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Archeological Collection"
                        sprSchAlMobable_Sheet1.Cells(2, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Vehicle Yacht"
                        sprSchAlMobable_Sheet1.Cells(3, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Deposit In Bank"
                        sprSchAlMobable_Sheet1.Cells(5, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Share and Securities"
                        sprSchAlMobable_Sheet1.Cells(6, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Insurance Policies"
                        sprSchAlMobable_Sheet1.Cells(7, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Loan And Advance"
                        sprSchAlMobable_Sheet1.Cells(8, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Cash In Hand"
                        sprSchAlMobable_Sheet1.Cells(9, 1).Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                    Case Is = "Liability2017"
                        ' The Liability2017 amount goes to a separate text box rather than to a
                        ' sheet cell, using the same Val conversion.
                        txtScheduleAL.Text = Val(dt1.Rows(intM).Item("AmountCost").ToString)
                End Select
            Next
        End If

        ' Pass-through income rows fill a six-column sheet indexed directly by i, with no separate
        ' write counter.
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        Dim dtPTI As New DataTable
        dtPTI = GetTable(strsql)
        For i = 0 To dtPTI.Rows.Count - 1
            ' Same spare-row rule as the asset sheets: when i reaches the last row, one more row
            ' is added, leaving a blank row after the data.
            If i >= sprPTI_Sheet1.RowCount - 1 Then
                sprPTI_Sheet1.RowCount += 1
            End If
            sprPTI_Sheet1.Cells(i, 0).Text = dtPTI.Rows(i).Item("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = dtPTI.Rows(i).Item("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = dtPTI.Rows(i).Item("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = dtPTI.Rows(i).Item("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = dtPTI.Rows(i).Item("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = dtPTI.Rows(i).Item("TDSAmt").ToString
        Next

        ' Called once after all PTI rows are written, again with Nothing for sender and arguments.
        sprPTI_Change(Nothing, Nothing)

        strsql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo & " and AY='" & strAY & "'"
        ' The cleared table is then replaced twice, first by New and then by the table GetTable
        ' returns, so the ICDS rows never mix with the PTI rows.
        dtPTI.Clear()
        dtPTI = New DataTable
        dtPTI = GetTable(strsql)
        For i = 0 To dtPTI.Rows.Count - 1
            ' ICDS rows keep the same spare-row rule, with the description in column 0 and the
            ' amount in column 1.
            If i >= sprSchICDS_Sheet1.RowCount - 1 Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            sprSchICDS_Sheet1.Cells(i, 0).Text = dtPTI.Rows(i).Item("ICDSDesc").ToString
            sprSchICDS_Sheet1.Cells(i, 1).Text = dtPTI.Rows(i).Item("ICDSAmount").ToString
            ' Reads the amount back from the cell just written and adds it onto the number already
            ' in the text box; Val treats an empty box or cell as 0. For example, with an empty
            ' box and amounts 200 and 300, the box shows 200 and then 500.
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

End Class
