' Copies one assessee's saved schedule records for one assessment year from the database into the
' ITR2 form's spreadsheet grids. FillOtherSchedule relies on the form fields intAssesseeNo and
' strAY being set beforehand. It reuses the shared strsql field for each query and fetches rows
' through GetTable. It then writes columns into fixed grid positions section by section. The TR
' and PTI grids have their change handlers called once their rows are loaded, and the AL and PTI
' sections run only for later assessment years.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System
Imports System.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.Win32


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every "other schedule" grid from the database in a fixed order: FSI, TR, FA A–G, 5A,
    ''' then AL and PTI for later years. Grids are grown but never cleared or shrunk. If a grid
    ''' already has more rows than the table returns, the extra rows keep their earlier contents,
    ''' and any cell not written here keeps its old text.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim i As Integer
        Dim dtTable As New DataTable
        Dim strIncomeHead As String

        '-------------------------ScheduleFSI------------------
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Each query selects every column of the schedule table for this assessee and year. The
        ' values are concatenated straight into the SQL text, with strAY wrapped in quotes.
        dtTable = GetTable(strsql)
        For i = 0 To dtTable.Rows.Count - 1
            ' The FSI grid grows by one row on each pass while its row count is below the table's
            ' row count. A grid that starts with one row and receives three records reaches three
            ' rows by the loop's second pass. Row i is therefore addressable before it is written.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dtTable.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If

            ' The country cell is written only when the stored name contains a hyphen, and then
            ' only the trimmed text before the first hyphen is kept. For example, "ABC - 123"
            ' becomes "ABC". A name without a hyphen leaves column 0 unchanged.
            If dtTable.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = Trim(Split(dtTable.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dtTable.Rows(i)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dtTable.Rows(i)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dtTable.Rows(i)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dtTable.Rows(i)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dtTable.Rows(i)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dtTable.Rows(i)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dtTable.Rows(i)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dtTable.Rows(i)("RelevantArticle").ToString
        Next i

        '--------------------------ScheduleTR-----------------------
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTable = GetTable(strsql)
        For i = 0 To dtTable.Rows.Count - 1
            ' This and the following schedules grow the grid only when row i does not yet exist.
            ' The grid therefore ends with at least as many rows as there are records.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If

            If dtTable.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchdTR_Sheet1.Cells(i, 0).Text = Trim(Split(dtTable.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dtTable.Rows(i)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dtTable.Rows(i)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dtTable.Rows(i)("TotalTaxPaid").ToString
            ' The two relief columns are summed with Val, which reads the leading number from each
            ' string and treats an empty string as 0. For example, "1500" and "250" give "1750",
            ' and "1500" with a null value gives "1500".
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = CStr(Val(dtTable.Rows(i)("TaxReliefClaimed90").ToString) + Val(dtTable.Rows(i)("TaxReliefClaimed91").ToString))

            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dtTable.Rows(i)("TaxRelevantArticle").ToString


        Next i


        ' The TR grid's change handler is called directly with no sender and no event arguments.
        ' Whatever it does then runs once over the freshly loaded rows. The handler must accept
        ' Nothing for both parameters.
        sprITR2SchdTR_Change(Nothing, Nothing)
        '-------------------------------ScheduleFAA---------------------------

        Dim dtFA As New DataTable
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If

            If dtFA.Rows(i)("CountryName").ToString.Contains("-") Then sprSchITR2FAA_Sheet1.Cells(i, 0).Text = Trim(Split(dtFA.Rows(i)("CountryName").ToString, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dtFA.Rows(i)("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dtFA.Rows(i)("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dtFA.Rows(i)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dtFA.Rows(i)("AccountDate").ToString
            ' Columns 8 to 12 are assigned through Value rather than Text. The cell therefore
            ' holds the column's string form as its value.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dtFA.Rows(i)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dtFA.Rows(i)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dtFA.Rows(i)("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dtFA.Rows(i)("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dtFA.Rows(i)("ItemNumber").ToString

        Next i

        '-------------------------------ScheduleFAB---------------------------
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FAB follows the same pattern as FAA. Row i of the table maps to row i of the grid, and
        ' columns 0 and 1 hold the country.
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If

            If dtFA.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchFAB_Sheet1.Cells(i, 0).Text = Trim(Split(dtFA.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dtFA.Rows(i)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dtFA.Rows(i)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dtFA.Rows(i)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("DateSince").ToString
            ' As in FAA, the amount and reference columns from 7 onward are written through Value.
            ' The descriptive columns before them use Text.
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dtFA.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dtFA.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dtFA.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dtFA.Rows(i)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dtFA.Rows(i)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dtFA.Rows(i)("ItemNumber").ToString
        Next i

        '-------------------------------ScheduleFAC---------------------------
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FAC writes every column through Text, including the investment and interest amounts.
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If

            If dtFA.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchFAC_Sheet1.Cells(i, 0).Text = Trim(Split(dtFA.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dtFA.Rows(i)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dtFA.Rows(i)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dtFA.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dtFA.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dtFA.Rows(i)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = dtFA.Rows(i)("ItemNumber").ToString
        Next i

        '-------------------------------ScheduleFAD---------------------------
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FAD has the same column layout as FAC. Column 2 takes NatureOfAsset where FAC uses
        ' ProAddress.
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If

            If dtFA.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchFAD_Sheet1.Cells(i, 0).Text = Trim(Split(dtFA.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dtFA.Rows(i)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dtFA.Rows(i)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dtFA.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dtFA.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dtFA.Rows(i)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dtFA.Rows(i)("ItemNumber").ToString
        Next i

        '-------------------------------ScheduleFAE---------------------------
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FAE has no country columns. Grid column 0 starts directly with the institution name read
        ' from the IntitutionName field.
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dtFA.Rows(i)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dtFA.Rows(i)("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dtFA.Rows(i)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dtFA.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dtFA.Rows(i)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dtFA.Rows(i)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("ItemNumber").ToString


        Next i
        '-------------------------------ScheduleFAF---------------------------
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The FAF mapping writes several fields into the same cells. Only the last assignment to
        ' each cell remains visible.
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If

            If dtFA.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchFAF_Sheet1.Cells(i, 0).Text = Trim(Split(dtFA.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dtFA.Rows(i)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dtFA.Rows(i)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dtFA.Rows(i)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dtFA.Rows(i)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dtFA.Rows(i)("ItemNumber").ToString
        Next i

        '-------------------------------ScheduleFAG---------------------------
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' FAG maps ten table columns onto grid columns 0 to 9 in order. The country columns are
        ' handled as in the other FA sections.
        dtFA = GetTable(strsql)
        For i = 0 To dtFA.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If

            If dtFA.Rows(i)("CountryName").ToString.Contains("-") Then sprITR2SchFAG_Sheet1.Cells(i, 0).Text = Trim(Split(dtFA.Rows(i)("CountryName").ToString, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dtFA.Rows(i)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dtFA.Rows(i)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dtFA.Rows(i)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dtFA.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dtFA.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dtFA.Rows(i)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dtFA.Rows(i)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dtFA.Rows(i)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dtFA.Rows(i)("ItemNumber").ToString

        Next i
        '-------------------------------Schedule5A---------------------------

        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtFA = GetTable(strsql)
        ' strIncomeHead is reset before the loop. If no 5A rows exist, the Select below never runs
        ' and the 5A grid is left untouched.
        strIncomeHead = ""
        For i = 0 To dtFA.Rows.Count - 1
            ' The 5A combo is set to "Yes" on every pass, so it changes only when at least one 5A
            ' record exists.
            cboSch5A.Text = "Yes"
            ' The head is read as a string before being tested, so an empty field reaches the
            ' Select as an empty string and matches no case.
            strIncomeHead = IIf(IsDBNull(dtFA.Rows(i)("IncomeHead").ToString()), "", dtFA.Rows(i)("IncomeHead").ToString())
            ' Each income head fills a fixed grid row: House Property row 3, Business or
            ' profession row 4, Capital gains row 5, Other sources row 6. Columns 2 to 5 of that
            ' row are written. Matching is exact and case-sensitive, so any other spelling is
            ' ignored. If two records share a head, the later one overwrites the earlier.
            Select Case strIncomeHead

                Case "House Property"
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = dtFA.Rows(i)("IncomeReceived").ToString()
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = dtFA.Rows(i)("Amtapportioned").ToString()
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = dtFA.Rows(i)("AmtTDS").ToString()
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = dtFA.Rows(i)("TDSapportioned").ToString()


                Case "Business or profession"
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = dtFA.Rows(i)("IncomeReceived").ToString()
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = dtFA.Rows(i)("Amtapportioned").ToString()
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = dtFA.Rows(i)("AmtTDS").ToString()
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = dtFA.Rows(i)("TDSapportioned").ToString()

                Case "Capital gains"
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = dtFA.Rows(i)("IncomeReceived").ToString()
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = dtFA.Rows(i)("Amtapportioned").ToString()
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = dtFA.Rows(i)("AmtTDS").ToString()
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = dtFA.Rows(i)("TDSapportioned").ToString()

                Case "Other sources"
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = dtFA.Rows(i)("IncomeReceived").ToString()
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = dtFA.Rows(i)("Amtapportioned").ToString()
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = dtFA.Rows(i)("AmtTDS").ToString()
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = dtFA.Rows(i)("TDSapportioned").ToString()

            End Select

        Next i
        '-------------------------------ScheduleAL---------------------------
        If strAY >= "2016-17" Then
            Dim dtSchAL As New DataTable

            strsql = "select * from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtSchAL = GetTable(strsql)
            ' The loop is skipped when no AL rows exist, and the PTI section below still runs.
            If dtSchAL.Rows.Count <> 0 Then

                For i = 0 To dtSchAL.Rows.Count - 1

                    Dim Discrption As String = dtSchAL.Rows(i)("Discription").ToString()
                    ' Each description selects a fixed row in column 5 of the AL grid: Land row 2,
                    ' Building row 3, Cash In Hand row 5, Jewellery row 6, Vehicle Yacht row 7,
                    ' Liability In Relation row 9. Rows 4 and 8 are never written here. Unmatched
                    ' descriptions are ignored.
                    Select Case Discrption

                        Case "Land"

                            ' A database null is replaced by 0 before Val turns the amount into a
                            ' number. The cell therefore receives a numeric value rather than
                            ' text.
                            sprSchAL_Sheet1.Cells(2, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i)("AmountCost")), 0, dtSchAL.Rows(i)("AmountCost")))

                        Case "Building"
                            sprSchAL_Sheet1.Cells(3, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i)("AmountCost")), 0, dtSchAL.Rows(i)("AmountCost")))

                        Case "Cash In Hand"
                            sprSchAL_Sheet1.Cells(5, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i)("AmountCost")), 0, dtSchAL.Rows(i)("AmountCost")))

                        Case "Jewellery"
                            sprSchAL_Sheet1.Cells(6, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i)("AmountCost")), 0, dtSchAL.Rows(i)("AmountCost")))

                        Case "Vehicle Yacht"
                            sprSchAL_Sheet1.Cells(7, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i)("AmountCost")), 0, dtSchAL.Rows(i)("AmountCost")))

                        Case "Liability In Relation"
                            sprSchAL_Sheet1.Cells(9, 5).Value = Val(IIf(IsDBNull(dtSchAL.Rows(i)("AmountCost")), 0, dtSchAL.Rows(i)("AmountCost")))
                    End Select
                Next i
            End If
            '-------------------------------SchedulePTI---------------------------
            strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtSchPT As New DataTable
            dtSchPT = GetTable(strsql)
            For i = 0 To dtSchPT.Rows.Count - 1
                ' The PTI grid grows whenever i reaches the second-to-last row. At least one empty
                ' row is left after the last record. A one-row grid grows on i = 0 and again on
                ' each later pass, ending with one row more than the record count.
                If i >= sprPTI_Sheet1.RowCount - 1 Then
                    sprPTI_Sheet1.RowCount += 1
                End If
                ' The PTI grid is filled row for row in table order. Columns 0 to 5 hold name,
                ' PAN, head, section code, income and TDS.
                sprPTI_Sheet1.Cells(i, 0).Text = dtSchPT.Rows(i)("BusinessName").ToString
                sprPTI_Sheet1.Cells(i, 1).Text = dtSchPT.Rows(i)("BusinessPAN").ToString
                sprPTI_Sheet1.Cells(i, 2).Text = dtSchPT.Rows(i)("IncomeHead").ToString
                sprPTI_Sheet1.Cells(i, 3).Text = dtSchPT.Rows(i)("SecCode").ToString
                sprPTI_Sheet1.Cells(i, 4).Text = dtSchPT.Rows(i)("IncomeAmt").ToString
                sprPTI_Sheet1.Cells(i, 5).Text = dtSchPT.Rows(i)("TDSAmt").ToString
            Next i
            ' The PTI grid's change handler is called with Nothing arguments after loading. Its
            ' logic runs against the complete set of rows rather than per cell edit.
            sprPTI_Change(Nothing, Nothing)
            '------------------------------End----------------------------
        End If
    End Sub
End Class
