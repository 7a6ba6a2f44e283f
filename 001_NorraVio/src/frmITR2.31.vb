' Loads an assessee's saved schedule records for the current assessment year from the database
' into the form's spread sheets, combo boxes and one text box. Each section builds a query in the
' shared strsql field, filtered by intAssesseeNo and strAY, and copies columns into fixed cell
' positions by index, so the column order here must match each sheet's layout. Most sections fetch
' a DataTable through GetTable. The immovable-asset and asset-liability sections instead use data
' readers with a parameter, choosing SQL Server or MySQL by blnIsMySql. The immovable-asset
' section opens the connection that the asset-liability section reuses, so those two must stay in
' this order. The change handlers of the relief and PTI sheets are called at the end of their
' sections.
#Region "Imports"
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win
#End Region

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every section in a fixed order and never shrinks a sheet: rows are only added and
    ''' cells only overwritten, so rows beyond the loaded count keep their earlier contents. It
    ''' depends on the shared fields strsql, intAssesseeNo, strAY and blnIsMySql and on the
    ''' connections cnTPIT and cnTPITMysql.
    ''' </summary>
    Private Sub FillOtherSchedule()

        Dim i As Integer
        ' tblFSI is reused by every GetTable-based section, and each section replaces it, so no
        ' rows carry over from one table to the next.
        Dim tblFSI As New DataTable
        ' The assessee number goes in as a bare number and the assessment year inside quotes, e.g.
        ' AssesseeNo=12 and AY='2018-19'. Because strsql is shared, after this method it holds the
        ' last query built.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            ' Adds one row per pass while the sheet has fewer rows than the table. With an empty
            ' sheet and 3 table rows, passes 0, 1 and 2 raise RowCount to 1, 2 and 3, so row i
            ' exists before it is written.
            If sprITR2SchdFSI_Sheet1.Rows.Count < tblFSI.Rows.Count Then sprITR2SchdFSI_Sheet1.RowCount += 1

            Dim strCountry As String
            strCountry = ""
            ' Keeps only the text before the first hyphen of the stored country name, so "Abc-12"
            ' shows as "Abc". A value without a hyphen is kept whole, and an empty value leaves
            ' the cell blank.
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            ' The quoted names must match the ScheduleFSI columns exactly, because a DataRow
            ' lookup by an unknown column name throws.
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = tblFSI.Rows(i)("RelevantArticle").ToString


        Next

        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            ' This growth test differs from the one above: a row is added only once i reaches the
            ' current row count. The result is the same, since row i exists before it is written.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then sprITR2SchdTR_Sheet1.RowCount += 1

            Dim strCountry As String
            strCountry = ""
            ' Uses the same country-name trimming as the foreign-income sheet.
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("TotalTaxPaid").ToString
            ' Val adds the two relief amounts as numbers before display. "1500" and "250.50" give
            ' 1750.5, an empty or non-numeric field counts as 0, and "300abc" counts as 300. Only
            ' the sum is shown; the two parts are not kept separately.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(tblFSI.Rows(i)("TaxReliefClaimed90").ToString) + Val(tblFSI.Rows(i)("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("TaxRelevantArticle").ToString
        Next
        ' Calls the relief sheet's change handler directly with Nothing for both sender and event
        ' data. Whatever it does therefore runs once over the loaded rows without a user edit, so
        ' the handler must not use its arguments.
        sprITR2SchdTR_Change(Nothing, Nothing)

        'Filling Schedule FA Annex
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then sprSchITR2FAA_Sheet1.RowCount += 1

            Dim strCountry As String
            strCountry = ""
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = strCountry
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("AccountDate").ToString
            ' Columns 8 to 14 are set through Value rather than Text, but each value is still the
            ' string from ToString. Any numeric handling is left to those columns' cell settings.
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = tblFSI.Rows(i)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = tblFSI.Rows(i)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = tblFSI.Rows(i)("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 11).Value = tblFSI.Rows(i)("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 12).Value = tblFSI.Rows(i)("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 13).Value = tblFSI.Rows(i)("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 14).Value = tblFSI.Rows(i)("SwiftCode").ToString
        Next

        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then sprITR2SchFAB_Sheet1.RowCount += 1
            Dim strCountry As String
            strCountry = ""
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("DateSince").ToString
            ' As on the FAA sheet, the amount and later columns from 7 on are assigned through
            ' Value as strings.
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = tblFSI.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = tblFSI.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = tblFSI.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = tblFSI.Rows(i)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Value = tblFSI.Rows(i)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = tblFSI.Rows(i)("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = tblFSI.Rows(i)("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then sprITR2SchFAC_Sheet1.RowCount += 1

            Dim strCountry As String
            strCountry = ""
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            ' Every column on this sheet, amounts included, is filled through Text.
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = tblFSI.Rows(i)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = tblFSI.Rows(i)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = tblFSI.Rows(i)("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = tblFSI.Rows(i)("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then sprITR2SchFAD_Sheet1.RowCount += 1

            Dim strCountry As String
            strCountry = ""
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            ' Uses the same layout as the FAC sheet, except that column 2 takes the asset nature
            ' instead of the property address.
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = tblFSI.Rows(i)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = tblFSI.Rows(i)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = tblFSI.Rows(i)("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = tblFSI.Rows(i)("ZipCode").ToString
        Next

        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then sprITR2SchFAE_Sheet1.RowCount += 1
            ' This sheet does not trim the country. CountryName goes in whole at column 10 and the
            ' code at 11, not at columns 0 and 1 as on the other foreign-asset sheets.
            ' IntitutionName, IntitutionAdd and PeakBanlance are read as spelled, so they must
            ' match the table's column names exactly.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = tblFSI.Rows(i)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = tblFSI.Rows(i)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = tblFSI.Rows(i)("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = tblFSI.Rows(i)("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = tblFSI.Rows(i)("ZipCode").ToString
        Next

        Dim strCo As String
        strCo = ""
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then sprITR2SchFAF_Sheet1.RowCount += 1

            ' strCo is declared outside the loop, so it is reset on each pass; without this, a row
            ' with no country name would show the previous row's trimmed name.
            strCo = ""
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCo = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            ' The 17 columns, 0 to 16, put the trimmed country in 0 and the code in 1, like the
            ' other trimmed sheets.
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = strCo
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = tblFSI.Rows(i)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = tblFSI.Rows(i)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = tblFSI.Rows(i)("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = tblFSI.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = tblFSI.Rows(i)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = tblFSI.Rows(i)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = tblFSI.Rows(i)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = tblFSI.Rows(i)("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = tblFSI.Rows(i)("ZipCode").ToString

        Next

        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then sprITR2SchFAG_Sheet1.RowCount += 1

            Dim strCountry As String
            strCountry = ""
            If tblFSI.Rows(i)("CountryName").ToString <> "" Then
                strCountry = tblFSI.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            ' Uses the same country trimming and the same per-index growth as the sheets above.
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = tblFSI.Rows(i)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = tblFSI.Rows(i)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = tblFSI.Rows(i)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = tblFSI.Rows(i)("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = tblFSI.Rows(i)("ZipCode").ToString
        Next

        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        Dim strch5A As String = ""
        For i = 0 To tblFSI.Rows.Count - 1
            ' The combo is set to "Yes" on every pass, so it reads "Yes" once any 5A row exists.
            ' With no rows, it keeps whatever value it already had.
            cboSch5A.Text = "Yes"
            strch5A = tblFSI.Rows(i)("IncomeHead").ToString
            ' Each income head maps to a fixed sheet row: House Property to 3, Business or
            ' profession to 4, Capital gains to 5 and Other sources to 6. Columns 2 to 5 take the
            ' received amount, apportioned amount, TDS and apportioned TDS. Case Else skips any
            ' other spelling, and a later row with the same head overwrites an earlier one.
            Select Case strch5A
                Case "House Property"
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = tblFSI.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = tblFSI.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = tblFSI.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = tblFSI.Rows(i)("TDSapportioned").ToString
                Case "Business or profession"
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = tblFSI.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = tblFSI.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = tblFSI.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = tblFSI.Rows(i)("TDSapportioned").ToString
                Case "Capital gains"
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = tblFSI.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = tblFSI.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = tblFSI.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = tblFSI.Rows(i)("TDSapportioned").ToString
                Case "Other sources"
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = tblFSI.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = tblFSI.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = tblFSI.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = tblFSI.Rows(i)("TDSapportioned").ToString
                Case Else
            End Select
        Next

        ' Both branches of this section and the next fill the same cells. Only the provider and
        ' the connection differ, and the year is passed as the @AY parameter instead of being
        ' placed in quotes.
        If blnIsMySql = False Then
            strsql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
            ' The connection is opened only if it is closed, and it is not closed here. The
            ' asset-liability query below uses it without opening it.
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
            Dim SqlImm As SqlCommand
            SqlImm = New SqlCommand(strsql, cnTPIT)
            ' Appending an empty string turns a Nothing strAY into an empty string, so the
            ' parameter never receives a null value.
            SqlImm.Parameters.AddWithValue("@AY", strAY & "")
            Dim SqlImmReader As SqlDataReader
            SqlImmReader = SqlImm.ExecuteReader()
            ' Because HasRows is checked first, the flag combo becomes "Yes" only when at least
            ' one immovable asset exists.
            If SqlImmReader.HasRows = True Then
                i = 0
                cboImmovableFlag.Text = "Yes"
                Do While SqlImmReader.Read
                    ' This test grows the sheet whenever i reaches its last row, which always
                    ' leaves one blank row below the data. With 1 row, writing row 0 first raises
                    ' RowCount to 2, and writing row 1 raises it to 3.
                    If sprImmovableAsset_Sheet1.RowCount - 1 <= i Then sprImmovableAsset_Sheet1.RowCount += 1
                    sprImmovableAsset_Sheet1.Cells(i, 0).Text = SqlImmReader("Description").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 1).Text = SqlImmReader("Flat").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 2).Text = SqlImmReader("Building").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 3).Text = SqlImmReader("Road").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 4).Text = SqlImmReader("Area").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 5).Text = SqlImmReader("Town").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 6).Text = SqlImmReader("StateName").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 7).Text = SqlImmReader("Country").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 8).Text = SqlImmReader("PinCode").ToString
                    ' The amount is assigned through Value as a string, like the amount columns on
                    ' the foreign-asset sheets.
                    sprImmovableAsset_Sheet1.Cells(i, 9).Value = SqlImmReader("ImmAmount").ToString
                    i = i + 1
                Loop
            End If
            ' A SqlConnection without multiple active result sets allows only one open reader.
            ' Closing this one lets the next ExecuteReader run on cnTPIT.
            SqlImmReader.Close()
        Else
            strsql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
            ' Mirrors the SQL Server branch cell for cell on the MySQL connection, which is
            ' likewise opened only if closed and then left open.
            If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()
            Dim sqlcmdmysql As New MySqlCommand(strsql, cnTPITMysql)
            sqlcmdmysql.Parameters.AddWithValue("@AY", strAY & "")
            Dim rdrMysql As MySqlDataReader = sqlcmdmysql.ExecuteReader
            If rdrMysql.HasRows = True Then
                i = 0
                cboImmovableFlag.Text = "Yes"
                Do While rdrMysql.Read
                    If sprImmovableAsset_Sheet1.RowCount - 1 <= i Then sprImmovableAsset_Sheet1.RowCount += 1
                    sprImmovableAsset_Sheet1.Cells(i, 0).Text = rdrMysql("Description").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 1).Text = rdrMysql("Flat").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 2).Text = rdrMysql("Building").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 3).Text = rdrMysql("Road").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 4).Text = rdrMysql("Area").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 5).Text = rdrMysql("Town").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 6).Text = rdrMysql("StateName").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 7).Text = rdrMysql("Country").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 8).Text = rdrMysql("PinCode").ToString
                    sprImmovableAsset_Sheet1.Cells(i, 9).Value = rdrMysql("ImmAmount").ToString
                    i = i + 1
                Loop
            End If
            ' The MySQL connector also allows one open reader per connection, so the reader must
            ' be closed before the asset-liability query.
            rdrMysql.Close()
        End If

        If blnIsMySql = False Then
            ' Only the description and cost are selected. Each row is placed by matching its
            ' description text, not by its position in the result.
            strsql = "select Discription,AmountCost from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
            Dim SqlImm As SqlCommand
            SqlImm = New SqlCommand(strsql, cnTPIT)
            SqlImm.Parameters.AddWithValue("@AY", strAY & "")
            Dim SqlImmReader As SqlDataReader
            SqlImmReader = SqlImm.ExecuteReader()
            If SqlImmReader.HasRows = True Then
                Do While SqlImmReader.Read
                    ' The year is compared as text, which orders correctly for same-width values:
                    ' "2018-19" >= "2017-18" is true and "2016-17" >= "2017-18" is false. For
                    ' earlier years, every row is read but nothing is shown.
                    If strAY >= "2017-18" Then
                        ' Each known description goes to column 1 of a fixed row: rows 1 to 3,
                        ' then 5 to 9, so row 4 is never written here. "Liability2017" goes to the
                        ' text box instead. Unmatched descriptions are ignored, and Val turns a
                        ' blank or non-numeric cost into 0.
                        Select Case SqlImmReader("Discription").ToString
                            Case "Jewellery"
                                sprSchAL17_Sheet1.Cells(1, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Archeological Collection"
                                sprSchAL17_Sheet1.Cells(2, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Vehicle Yacht"
                                sprSchAL17_Sheet1.Cells(3, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Deposit In Bank"
                                sprSchAL17_Sheet1.Cells(5, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Share and Securities"
                                sprSchAL17_Sheet1.Cells(6, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Insurance Policies"
                                sprSchAL17_Sheet1.Cells(7, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Loan And Advance"
                                sprSchAL17_Sheet1.Cells(8, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Cash In Hand"
                                sprSchAL17_Sheet1.Cells(9, 1).Text = Val(SqlImmReader("AmountCost").ToString)
                            Case "Liability2017"
                                txtScheduleAL.Text = Val(SqlImmReader("AmountCost").ToString)
                        End Select
                    End If
                Loop
            End If
            ' Closing the reader frees cnTPIT for any later command on it.
            SqlImmReader.Close()
        Else
            strsql = "select Discription,AmountCost from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
            ' There is no open check here, because the immovable-asset branch above has already
            ' opened cnTPITMysql.
            Dim sqlcmdmysql As New MySqlCommand(strsql, cnTPITMysql)
            sqlcmdmysql.Parameters.AddWithValue("@AY", strAY & "")
            Dim rdrMysql As MySqlDataReader = sqlcmdmysql.ExecuteReader
            If rdrMysql.HasRows = True Then
                Do While rdrMysql.Read
                    If strAY >= "2017-18" Then
                        Select Case rdrMysql("Discription").ToString
                            Case "Jewellery"
                                sprSchAL17_Sheet1.Cells(1, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Archeological Collection"
                                sprSchAL17_Sheet1.Cells(2, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Vehicle Yacht"
                                sprSchAL17_Sheet1.Cells(3, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Deposit In Bank"
                                sprSchAL17_Sheet1.Cells(5, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Share and Securities"
                                sprSchAL17_Sheet1.Cells(6, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Insurance Policies"
                                sprSchAL17_Sheet1.Cells(7, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Loan And Advance"
                                sprSchAL17_Sheet1.Cells(8, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Cash In Hand"
                                sprSchAL17_Sheet1.Cells(9, 1).Text = Val(rdrMysql("AmountCost").ToString)
                            Case "Liability2017"
                                txtScheduleAL.Text = Val(rdrMysql("AmountCost").ToString)
                        End Select
                    End If
                Loop
            End If
            rdrMysql.Close()
        End If


        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        tblFSI = New DataTable
        tblFSI = GetTable(strsql)
        For i = 0 To tblFSI.Rows.Count - 1
            ' Uses the same RowCount - 1 <= i test as the immovable-asset sheet, so one blank row
            ' stays below the loaded PTI rows.
            If sprPTI_Sheet1.RowCount - 1 <= i Then sprPTI_Sheet1.RowCount += 1
            sprPTI_Sheet1.Cells(i, 0).Text = tblFSI.Rows(i)("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = tblFSI.Rows(i)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = tblFSI.Rows(i)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = tblFSI.Rows(i)("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = tblFSI.Rows(i)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = tblFSI.Rows(i)("TDSAmt").ToString

        Next
        ' Runs the PTI sheet's change handler once over the loaded rows, again with Nothing
        ' arguments, so that handler must not rely on them.
        sprPTI_Change(Nothing, Nothing)

    End Sub

End Class
