' Loads every saved schedule record of one assessee and one assessment year from the database into
' the form's schedule grids and fields, one schedule after another. Each section builds a query
' filtered on intAssesseeNo and strAY, fetches a DataTable through GetTable and copies its columns
' into fixed grid columns by position. The form's sheets are grown one row at a time as needed.
' Record-per-row schedules fill rows from index 0, while schedules 5A and AL map each record to a
' fixed grid row chosen by a text key. Two sheets get their change handlers called right after
' loading, so whatever those handlers derive runs once over the freshly loaded rows.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Scripting

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filling never clears a sheet first. Rows beyond the number of loaded records keep whatever
    ''' they held, and on schedules 5A and AL any unmatched fixed cell also keeps its old value. The
    ''' shared strsql field is overwritten by each section in turn.
    ''' </summary>
    Private Sub FillOtherSchedule()
        ' The same counter is reused by every section's loop. Each For statement resets it to 0.
        Dim i As Integer

        '********************Schedule FSI
        Dim dtSchFSI As New DataTable
        ' Holds the display part of a country name between rows. Where it is not reset per row, an
        ' empty CountryName makes the cell repeat the previous value.
        Dim strCountryName As String = ""
        ' Every query selects all columns, and cells are then addressed by column name. A renamed
        ' database column fails at run time when its Item lookup runs.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFSI = GetTable(strsql)
        For i = 0 To dtSchFSI.Rows.Count - 1
            ' Compares the sheet size with the total record count rather than with i. It adds one
            ' row per pass until the sheet has as many rows as records. A sheet that already has
            ' enough rows is left at its size.
            If (sprITR2SchdFSI_Sheet1.Rows.Count < dtSchFSI.Rows.Count) Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' Reset on each row, so a Schedule FSI record with an empty CountryName gets an empty
            ' country cell.
            strCountryName = ""
            If dtSchFSI.Rows(i).Item("CountryName").ToString <> "" Then
                ' Keeps only the text before the first hyphen, for example "Abc-12" becomes "Abc".
                ' A name with no hyphen is kept whole.
                strCountryName = dtSchFSI.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dtSchFSI.Rows(i).Item("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dtSchFSI.Rows(i).Item("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dtSchFSI.Rows(i).Item("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dtSchFSI.Rows(i).Item("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dtSchFSI.Rows(i).Item("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dtSchFSI.Rows(i).Item("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dtSchFSI.Rows(i).Item("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dtSchFSI.Rows(i).Item("RelevantArticle").ToString
        Next
        ''''*******************Schedule TR
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The FSI table variable is reused for Schedule TR, and GetTable's result replaces the
        ' previous table.
        dtSchFSI = GetTable(strsql)
        For i = 0 To dtSchFSI.Rows.Count - 1
            ' Adds a row only once i reaches the current row count, so row i exists before its
            ' cells are written.
            If (sprITR2SchdTR_Sheet1.Rows.Count <= i) Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            ' strCountryName is not cleared inside this loop. A TR record with an empty
            ' CountryName therefore shows the last name set, which may come from an earlier TR row
            ' or from the final FSI row.
            If dtSchFSI.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFSI.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dtSchFSI.Rows(i).Item("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dtSchFSI.Rows(i).Item("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dtSchFSI.Rows(i).Item("TotalTaxPaid").ToString
            ' The two relief amounts are combined into one cell. Val reads the leading numeric
            ' part of each text and gives 0 for empty or non-numeric text, for example "1500" and
            ' "250" give 1750.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = (Val(dtSchFSI.Rows(i).Item("TaxReliefClaimed90").ToString) + Val(dtSchFSI.Rows(i).Item("TaxReliefClaimed91").ToString))
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dtSchFSI.Rows(i).Item("TaxRelevantArticle").ToString
        Next
        ' Invokes the TR sheet's change handler directly with no sender or event arguments after
        ' all TR rows are written.
        Call sprITR2SchdTR_Change(Nothing, Nothing)
        Dim dtSchFAA As New DataTable
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)

        For i = 0 To dtSchFAA.Rows.Count - 1
            ' Cleared per row here, so an empty CountryName yields an empty cell on this sheet.
            strCountryName = ""
            If (sprSchITR2FAA_Sheet1.Rows.Count <= i) Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            If dtSchFAA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = strCountryName
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("AccountDate").ToString
            ' Columns 8 to 12 are set through Value rather than Text, but the assigned value is
            ' still the column's string form.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dtSchFAA.Rows(i).Item("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dtSchFAA.Rows(i).Item("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dtSchFAA.Rows(i).Item("ItemNumber").ToString
        Next
        ''''*********************Schedule FAB
        strCountryName = ""
        ' From here the FAA table variable is reused for each later schedule's result.
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If (sprITR2SchFAB_Sheet1.Rows.Count <= i) Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            ' As with Schedule TR, the name is cleared only before this loop, so an empty
            ' CountryName repeats the previous FAB row's country.
            If dtSchFAA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("DateSince").ToString
            ' Columns 7 to 12 are assigned through Value, while columns 0 to 6 use Text.
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dtSchFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dtSchFAA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dtSchFAA.Rows(i).Item("ItemNumber").ToString
        Next

        ''''*********************Schedule FAC
        strCountryName = ""
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            ' The same growth rule as the TR and FAA sheets: one row is added whenever i has
            ' reached the row count.
            If (sprITR2SchFAC_Sheet1.Rows.Count <= i) Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            ' Cleared only before the loop, so a blank CountryName reuses the previous FAC row's
            ' name.
            If dtSchFAA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            ' Every FAC column, amounts included, is written as Text.
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = strCountryName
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
        Next

        ''''*************************Schedule FAD
        strCountryName = ""
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If (sprITR2SchFAD_Sheet1.Rows.Count <= i) Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            ' Same carry-over rule for a blank country as in FAC.
            If dtSchFAA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            ' FAD shares FAC's column layout except that column 2 takes NatureOfAsset instead of a
            ' property address.
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
        Next

        ''''''**************Schedule FAE
        strCountryName = ""
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If (sprITR2SchFAE_Sheet1.Rows.Count <= i) Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            ' Schedule FAE has no country columns, so it starts at column 0 with the institution
            ' fields. The column names are looked up exactly as spelled in the table.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dtSchFAA.Rows(i).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("AccountNo").ToString
            ' "PeakBanlance" must match the ScheduleFAE column name exactly, or the lookup throws.
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
        Next

        ''''''*****************Schedule FAF
        strCountryName = ""
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        For i = 0 To dtSchFAA.Rows.Count - 1
            If (sprITR2SchFAF_Sheet1.Rows.Count <= i) Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            ' Same carry-over rule for a blank country as in the other foreign-asset sheets.
            If dtSchFAA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            ' FAF is the widest sheet filled here, with sixteen columns numbered 0 to 15.
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = strCountryName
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
        Next
        ' The reset comes before the FAG query. Within the FAG loop a blank country still repeats
        ' the previous row's value.
        strCountryName = ""

        ''''''*************************Schedule FAG
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)

        For i = 0 To dtSchFAA.Rows.Count - 1
            If (sprITR2SchFAG_Sheet1.Rows.Count <= i) Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            ' Same carry-over rule for a blank country as above.
            If dtSchFAA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountryName = dtSchFAA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            End If
            ' FAG fills ten columns, 0 to 9, with Schedule and ItemNumber last like the other
            ' foreign-asset sheets.
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = strCountryName
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dtSchFAA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dtSchFAA.Rows(i).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dtSchFAA.Rows(i).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dtSchFAA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dtSchFAA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dtSchFAA.Rows(i).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dtSchFAA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dtSchFAA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dtSchFAA.Rows(i).Item("ItemNumber").ToString
        Next
        ''''**************Schedule 5A
        strCountryName = ""
        ' Schedule 5A records do not get a row each. Each record is routed to a fixed grid row by
        ' its IncomeHead text.
        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchFAA = GetTable(strsql)
        Dim strIncomehead As String = ""

        ' With no 5A records the loop never runs, so cboSch5A keeps its current text.
        For i = 0 To dtSchFAA.Rows.Count - 1
            ' Set on each pass, so any 5A record at all turns the combo to "Yes".
            cboSch5A.Text = "Yes"
            ' The tested value is already a string and is never DBNull, so strIncomehead is simply
            ' the column text. A DBNull column reads as an empty string and matches no case.
            strIncomehead = IIf(IsDBNull(dtSchFAA.Rows(i).Item("IncomeHead").ToString), "", dtSchFAA.Rows(i).Item("IncomeHead").ToString)
            ' Only four head texts are recognised, each mapped to a fixed row from 3 to 6 and
            ' columns 2 to 5. Any other text is skipped, and a repeated head overwrites the
            ' earlier record's cells.
            Select Case strIncomehead
                Case "House Property"
                    ' Row 3 of the 5A grid holds the House Property amounts.
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
                Case "Business or profession"
                    ' Row 4 of the 5A grid holds the Business or profession amounts.
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
                Case "Capital gains"
                    ' Row 5 of the 5A grid holds the Capital gains amounts.
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
                Case "Other sources"
                    ' Row 6 of the 5A grid holds the Other sources amounts.
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = dtSchFAA.Rows(i).Item("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = dtSchFAA.Rows(i).Item("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = dtSchFAA.Rows(i).Item("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = dtSchFAA.Rows(i).Item("TDSapportioned").ToString
            End Select
        Next

        ''''''************************Schedule AL
        Dim dtSchAL As New DataTable
        ' Schedule AL also maps each record to a fixed row, chosen by its "Discription" text, and
        ' writes only column 5.
        strsql = "select * from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtSchAL = GetTable(strsql)
        ' The count check only skips the loop setup, since the loop would not run on zero rows
        ' anyway.
        If dtSchAL.Rows.Count > 0 Then
            Dim Str As String
            For i = 0 To dtSchAL.Rows.Count - 1
                Str = dtSchAL.Rows(i).Item("Discription").ToString
                ' Grid rows 4, 5 and 14 are never written here. A description with no matching
                ' case is ignored, and a repeated description overwrites the earlier amount.
                Select Case Str
                    Case "Land"
                        ' IIf evaluates both branches, then Val turns the cost into a number. A
                        ' DBNull cost becomes 0 and, for example, 2500.75 stays 2500.75.
                        sprSchAL_Sheet1.Cells(2, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Building"
                        sprSchAL_Sheet1.Cells(3, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Deposit In Bank"
                        sprSchAL_Sheet1.Cells(6, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Share and Securities"
                        sprSchAL_Sheet1.Cells(7, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Insurance Policies"
                        sprSchAL_Sheet1.Cells(8, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Loan And Advance"
                        sprSchAL_Sheet1.Cells(9, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Cash In Hand"
                        sprSchAL_Sheet1.Cells(10, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Jewellery"
                        sprSchAL_Sheet1.Cells(11, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Archeological Collection"
                        sprSchAL_Sheet1.Cells(12, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Vehicle Yacht"
                        sprSchAL_Sheet1.Cells(13, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                    Case "Liability In Relation"
                        ' Row 15, after the gap at row 14, takes the liability amount.
                        sprSchAL_Sheet1.Cells(15, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i).Item("AmountCost")), 0, dtSchAL.Rows(i).Item("AmountCost")))
                End Select
            Next
        End If

        ''''*********************Schedule PTI
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The AL table variable is cleared and replaced before reuse. GetTable's result then
        ' becomes the table that is read.
        dtSchAL.Clear()
        dtSchAL = New DataTable
        dtSchAL = GetTable(strsql)

        For i = 0 To dtSchAL.Rows.Count - 1
            ' This sheet grows while i is at or past its last row, so it always keeps one empty
            ' row after the last record. For example, with RowCount 3 and i = 2, the RowCount
            ' becomes 4.
            If (i >= (sprPTI_Sheet1.RowCount - 1)) Then
                sprPTI_Sheet1.RowCount += 1
            End If
            ' PTI columns 0 to 5 take business name, PAN, income head, section code, income and
            ' TDS in that order.
            sprPTI_Sheet1.Cells(i, 0).Text = dtSchAL.Rows(i).Item("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = dtSchAL.Rows(i).Item("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = dtSchAL.Rows(i).Item("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = dtSchAL.Rows(i).Item("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = dtSchAL.Rows(i).Item("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = dtSchAL.Rows(i).Item("TDSAmt").ToString
        Next
        ' Calls the PTI sheet's change handler directly with no sender or event arguments once all
        ' PTI rows are written.
        Call sprPTI_Change(Nothing, Nothing)
        ''''*********************Schedule ICDS (ICDS Details)
        strsql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The same clear-and-replace pattern as for Schedule PTI before the ICDS query.
        dtSchAL.Clear()
        dtSchAL = New DataTable
        dtSchAL = GetTable(strsql)


        For i = 0 To dtSchAL.Rows.Count - 1
            ' Same growth rule as the PTI sheet, keeping one spare row after the last ICDS record.
            If (i >= (sprSchICDS_Sheet1.RowCount - 1)) Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            ' Each ICDS record supplies only a description and an amount, in columns 0 and 1.
            sprSchICDS_Sheet1.Cells(i, 0).Text = dtSchAL.Rows(i).Item("ICDSDesc").ToString
            sprSchICDS_Sheet1.Cells(i, 1).Text = dtSchAL.Rows(i).Item("ICDSAmount").ToString
            ' Builds a running total by adding each amount, read back from the cell just written,
            ' to the current box text. The box is not zeroed first, so amounts add onto its
            ' existing value, for example "0" plus 1200 plus 300 gives 1500.
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)

        Next


    End Sub


End Class
