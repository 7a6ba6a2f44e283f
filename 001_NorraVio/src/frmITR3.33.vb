' Loads one assessee's saved foreign-income, foreign-asset, Schedule5A, asset-and-liability and
' PTI data for one year from the database into this form's spreadsheet grids. FillOtherSchedule
' runs one query per table, each filtered by the class-level intAssesseeNo and strAY, and copies
' each result row into the matching sheet by fixed column index, growing the sheet when it is too
' short. Rows already in a sheet below the loaded data are not cleared, so older contents there
' stay in place. After the TR and PTI grids are filled, their Change handlers are called directly
' so that their logic runs over the loaded cells.
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Net.Mail
Imports System.Data
Imports FarPoint.Win.Spread.Model
Imports System.Math
Imports ElvaTec
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the schedule tables in a fixed order and writes each result into its grid. The blocks
    ''' share only the reused variables strCountry, k and the dt, dt3 and dt1 tables. Grid positions
    ''' are tied to column order in each sheet, so adding or moving a sheet column means shifting
    ''' the indexes here as well.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim k As Integer
        Dim dt As New DataTable
        Dim strCountry As String = ""

        ' Each query selects only the current assessee's rows for strAY by joining both values
        ' into the SQL text. The row order the database returns becomes the grid row order.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' dt is replaced by the TR result further down, so the FSI rows are only available until
        ' that query runs.
        dt = Connect.GetTable(strsql)
        For k = 0 To dt.Rows.Count - 1
            ' Grows the sheet one row per pass until it has at least as many rows as the result
            ' set, so row k exists before it is written. For example, an empty sheet with 3
            ' results reaches 3 rows after passes 0, 1 and 2, and no spare row is added.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dt.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' Cleared for every FSI row, so a blank CountryName leaves column 0 empty.
            strCountry = ""
            If dt.Rows(k)("CountryName").ToString <> "" Then
                ' Only the text before the first hyphen is shown: a stored value "A-B" displays as
                ' "A", and a value with no hyphen is kept whole.
                strCountry = dt.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdFSI_Sheet1.Cells(k, 0).Text = strCountry
            ' The remaining FSI columns are copied straight from their fields as text with no
            ' conversion, so a database null shows as an empty cell.
            sprITR2SchdFSI_Sheet1.Cells(k, 1).Text = dt.Rows(k)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 2).Text = dt.Rows(k)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 3).Text = dt.Rows(k)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 4).Text = dt.Rows(k)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 5).Text = dt.Rows(k)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 6).Text = dt.Rows(k)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 7).Text = dt.Rows(k)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(k, 8).Text = dt.Rows(k)("RelevantArticle").ToString
        Next

        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        For k = 0 To dt.Rows.Count - 1
            ' Adds a row only when the sheet has k rows or fewer. The sheet therefore ends with
            ' exactly as many rows as results, unless it was already longer.
            If Not sprITR2SchdTR_Sheet1.Rows.Count > k Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            If dt.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdTR_Sheet1.Cells(k, 0).Text = strCountry
            sprITR2SchdTR_Sheet1.Cells(k, 1).Text = dt.Rows(k)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(k, 2).Text = dt.Rows(k)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(k, 3).Text = dt.Rows(k)("TotalTaxPaid").ToString
            ' The relief column is the sum of the two stored relief amounts. Val turns blank or
            ' non-numeric text into 0, so "1500" and "" give 1500, and the Double result is
            ' written back as text.
            sprITR2SchdTR_Sheet1.Cells(k, 4).Text = Val(dt.Rows(k)("TaxReliefClaimed90").ToString) + Val(dt.Rows(k)("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(k, 5).Text = dt.Rows(k)("TaxRelevantArticle").ToString
        Next
        ' The TR Change handler is invoked explicitly once all TR rows are in place, with Nothing
        ' for both sender and event arguments. Its logic therefore runs over the loaded data and
        ' cannot depend on either argument.
        sprITR2SchdTR_Change(Nothing, Nothing)

        ' FAA and every later foreign-asset block share dt3, and each block replaces it with its
        ' own result.
        Dim dt3 As New DataTable
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        ' In the foreign account rows, columns 8 onward are assigned through Value rather than
        ' Text, but each still receives the string form of its database field.
        For k = 0 To dt3.Rows.Count - 1
            strCountry = ""
            If Not sprSchITR2FAA_Sheet1.Rows.Count > k Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            If dt3.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt3.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprSchITR2FAA_Sheet1.Cells(k, 0).Text = strCountry
            sprSchITR2FAA_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 7).Text = dt3.Rows(k)("AccountDate").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 8).Value = dt3.Rows(k)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 9).Value = dt3.Rows(k)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 10).Value = dt3.Rows(k)("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 11).Value = dt3.Rows(k)("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 12).Value = dt3.Rows(k)("ItemNumber").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 13).Value = dt3.Rows(k)("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(k, 14).Value = dt3.Rows(k)("SwiftCode").ToString
        Next

        strCountry = ""
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        ' FAB, FAC, FAD, FAF and FAG follow the FAA pattern: grow the sheet to k+1 rows, take the
        ' country text before the first hyphen, then copy the fields by fixed column index.
        For k = 0 To dt3.Rows.Count - 1
            If Not sprITR2SchFAB_Sheet1.Rows.Count > k Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            If dt3.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt3.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAB_Sheet1.Cells(k, 0).Text = strCountry
            sprITR2SchFAB_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 7).Value = dt3.Rows(k)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 8).Value = dt3.Rows(k)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 9).Value = dt3.Rows(k)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 10).Value = dt3.Rows(k)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 11).Value = dt3.Rows(k)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 12).Value = dt3.Rows(k)("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(k, 13).Value = dt3.Rows(k)("ZipCode").ToString
        Next
        strCountry = ""
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        For k = 0 To dt3.Rows.Count - 1
            If Not sprITR2SchFAC_Sheet1.Rows.Count > k Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            If dt3.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt3.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAC_Sheet1.Cells(k, 0).Text = strCountry
            sprITR2SchFAC_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 7).Text = dt3.Rows(k)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 8).Text = dt3.Rows(k)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 9).Text = dt3.Rows(k)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 10).Text = dt3.Rows(k)("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(k, 11).Text = dt3.Rows(k)("ZipCode").ToString
        Next
        strCountry = ""
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        For k = 0 To dt3.Rows.Count - 1
            If Not sprITR2SchFAD_Sheet1.Rows.Count > k Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            If dt3.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt3.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAD_Sheet1.Cells(k, 0).Text = strCountry
            sprITR2SchFAD_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 7).Text = dt3.Rows(k)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 8).Text = dt3.Rows(k)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 9).Text = dt3.Rows(k)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 10).Text = dt3.Rows(k)("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(k, 11).Text = dt3.Rows(k)("ZipCode").ToString
        Next
        strCountry = ""
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        ' FAE differs from the other foreign-asset blocks. CountryName is copied whole into column
        ' 10 with no hyphen split, and the country columns come after the amounts instead of at
        ' columns 0 and 1. Field names must match the table's column names exactly as spelled,
        ' such as IntitutionName and PeakBanlance.
        For k = 0 To dt3.Rows.Count - 1
            If Not sprITR2SchFAE_Sheet1.Rows.Count > k Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            sprITR2SchFAE_Sheet1.Cells(k, 0).Text = dt3.Rows(k)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 7).Text = dt3.Rows(k)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 8).Text = dt3.Rows(k)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 9).Text = dt3.Rows(k)("ItemNumber").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 10).Text = dt3.Rows(k)("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 11).Text = dt3.Rows(k)("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(k, 12).Text = dt3.Rows(k)("ZipCode").ToString
        Next
        strCountry = ""
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        For k = 0 To dt3.Rows.Count - 1
            If Not sprITR2SchFAF_Sheet1.Rows.Count > k Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            If dt3.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt3.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAF_Sheet1.Cells(k, 0).Text = strCountry
            sprITR2SchFAF_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 7).Text = dt3.Rows(k)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 8).Text = dt3.Rows(k)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 9).Text = dt3.Rows(k)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 10).Text = dt3.Rows(k)("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 11).Text = dt3.Rows(k)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 12).Text = dt3.Rows(k)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 13).Text = dt3.Rows(k)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 14).Text = dt3.Rows(k)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 15).Text = dt3.Rows(k)("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(k, 16).Text = dt3.Rows(k)("ZipCode").ToString
        Next
        strCountry = ""
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        For k = 0 To dt3.Rows.Count - 1
            If Not sprITR2SchFAG_Sheet1.Rows.Count > k Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            If dt3.Rows(k)("CountryName").ToString <> "" Then
                strCountry = dt3.Rows(k)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAG_Sheet1.Cells(k, 0).Text = strCountry
            sprITR2SchFAG_Sheet1.Cells(k, 1).Text = dt3.Rows(k)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 2).Text = dt3.Rows(k)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 3).Text = dt3.Rows(k)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 4).Text = dt3.Rows(k)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 5).Text = dt3.Rows(k)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 6).Text = dt3.Rows(k)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 7).Text = dt3.Rows(k)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 8).Text = dt3.Rows(k)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 9).Text = dt3.Rows(k)("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(k, 10).Text = dt3.Rows(k)("ZipCode").ToString
        Next
        strCountry = ""

        ' Schedule5A rows are not laid out one per grid row; each row is placed by its income head
        ' in the Select below.
        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)
        Dim strIncomeHead As String = ""
        For k = 0 To dt3.Rows.Count - 1
            ' The Yes choice is set as soon as any Schedule5A row exists. With no rows, the combo
            ' keeps whatever it already showed.
            cboSch5A.Text = "Yes"
            ' The head is compared as text. ToString of a database null gives an empty string,
            ' which matches no Case and is skipped.
            strIncomeHead = IIf(IsDBNull(dt3.Rows(k)("IncomeHead").ToString), "", dt3.Rows(k)("IncomeHead").ToString)
            ' Each income head maps to a fixed sheet row: 3 for house property, 4 for business, 5
            ' for capital gains and 6 for other sources. Columns 2 to 5 hold income received,
            ' apportioned amount, TDS and TDS apportioned. Heads not listed are ignored, and a
            ' second row with the same head overwrites the first.
            Select Case strIncomeHead
                Case "House Property"
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = dt3.Rows(k)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = dt3.Rows(k)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = dt3.Rows(k)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = dt3.Rows(k)("TDSapportioned").ToString
                Case "Business or profession"
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = dt3.Rows(k)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = dt3.Rows(k)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = dt3.Rows(k)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = dt3.Rows(k)("TDSapportioned").ToString
                Case "Capital gains"
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = dt3.Rows(k)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = dt3.Rows(k)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = dt3.Rows(k)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = dt3.Rows(k)("TDSapportioned").ToString
                Case "Other sources"
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = dt3.Rows(k)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = dt3.Rows(k)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = dt3.Rows(k)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = dt3.Rows(k)("TDSapportioned").ToString
            End Select
        Next

        ' dt1 is a class-level table shared by this block and the next two, and each block
        ' replaces it with a fresh result.
        strsql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            k = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' Grows the sheet whenever k reaches its last row, which keeps one empty row below
                ' the data. A one-row sheet becomes 2 rows before row 0 is written and 3 rows
                ' before row 1, so n results leave at least n+1 rows.
                If k >= sprImmovableAsset_Sheet1.RowCount - 1 Then
                    sprImmovableAsset_Sheet1.RowCount += 1
                End If
                ' k and intM advance together, so sheet row k mirrors result row intM.
                sprImmovableAsset_Sheet1.Cells(k, 0).Text = dt1.Rows(intM)("Description").ToString
                sprImmovableAsset_Sheet1.Cells(k, 1).Text = dt1.Rows(intM)("Flat").ToString
                sprImmovableAsset_Sheet1.Cells(k, 2).Text = dt1.Rows(intM)("Building").ToString
                sprImmovableAsset_Sheet1.Cells(k, 3).Text = dt1.Rows(intM)("Road").ToString
                sprImmovableAsset_Sheet1.Cells(k, 4).Text = dt1.Rows(intM)("Area").ToString
                sprImmovableAsset_Sheet1.Cells(k, 5).Text = dt1.Rows(intM)("Town").ToString
                sprImmovableAsset_Sheet1.Cells(k, 6).Text = dt1.Rows(intM)("StateName").ToString
                sprImmovableAsset_Sheet1.Cells(k, 7).Text = dt1.Rows(intM)("Country").ToString
                sprImmovableAsset_Sheet1.Cells(k, 8).Text = dt1.Rows(intM)("PinCode").ToString
                sprImmovableAsset_Sheet1.Cells(k, 9).Value = dt1.Rows(intM)("ImmAmount").ToString
                k = k + 1
            Next
        End If
        strsql = "select * from SchALAOP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            k = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' Uses the same spare-row rule as the immovable asset grid, so the AOP grid also
                ' keeps an empty row below its data.
                If k >= sprAOPDetails_Sheet1.RowCount - 1 Then
                    sprAOPDetails_Sheet1.RowCount += 1
                End If
                sprAOPDetails_Sheet1.Cells(k, 0).Text = dt1.Rows(intM)("NameofFirm").ToString
                sprAOPDetails_Sheet1.Cells(k, 1).Text = dt1.Rows(intM)("PAN").ToString
                sprAOPDetails_Sheet1.Cells(k, 2).Text = dt1.Rows(intM)("Flat").ToString
                sprAOPDetails_Sheet1.Cells(k, 3).Text = dt1.Rows(intM)("Building").ToString
                sprAOPDetails_Sheet1.Cells(k, 4).Text = dt1.Rows(intM)("Road").ToString
                sprAOPDetails_Sheet1.Cells(k, 5).Text = dt1.Rows(intM)("Area").ToString
                sprAOPDetails_Sheet1.Cells(k, 6).Text = dt1.Rows(intM)("Town").ToString
                sprAOPDetails_Sheet1.Cells(k, 7).Text = dt1.Rows(intM)("StateName").ToString
                sprAOPDetails_Sheet1.Cells(k, 8).Text = dt1.Rows(intM)("Country").ToString
                sprAOPDetails_Sheet1.Cells(k, 9).Text = dt1.Rows(intM)("PinCode").ToString
                sprAOPDetails_Sheet1.Cells(k, 10).Value = dt1.Rows(intM)("AOPAmount").ToString
                k = k + 1
            Next
        End If
        ' Only the description and cost are read. Each description string selects a fixed cell in
        ' column 1 of the movable-asset sheet, and sheet rows 0 and 4 are never written here.
        ' Descriptions not listed are ignored, and a repeated description overwrites the earlier
        ' amount.
        strsql = "select Discription,AmountCost from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM)("Discription").ToString
                    Case "Jewellery"
                        ' Val converts the stored cost to a Double before display, so blank text
                        ' shows as 0 and "1200.50" shows as 1200.5.
                        sprSchAlMobable_Sheet1.Cells(1, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Archeological Collection"
                        sprSchAlMobable_Sheet1.Cells(2, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Vehicle Yacht"
                        sprSchAlMobable_Sheet1.Cells(3, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Deposit In Bank"
                        sprSchAlMobable_Sheet1.Cells(5, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Share and Securities"
                        sprSchAlMobable_Sheet1.Cells(6, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Insurance Policies"
                        sprSchAlMobable_Sheet1.Cells(7, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Loan And Advance"
                        sprSchAlMobable_Sheet1.Cells(8, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Cash In Hand"
                        sprSchAlMobable_Sheet1.Cells(9, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    ' This description sends its amount to the txtScheduleAL text box instead of
                    ' the grid.
                    Case "Liability2017"
                        txtScheduleAL.Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                End Select
            Next
        End If


        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt9 As New DataTable
        dt9 = Connect.GetTable(strsql)
        ' dt9 holds the pass-through rows, and k indexes both the result row and the sheet row.
        For k = 0 To dt9.Rows.Count - 1
            ' The Then branch is empty, so the sheet grows only once k reaches its last row. This
            ' is the same spare-row rule as the immovable asset grid: 2 results on a one-row sheet
            ' leave 3 rows.
            If k < sprPTI_Sheet1.RowCount - 1 Then
            Else : sprPTI_Sheet1.RowCount += 1
            End If
            sprPTI_Sheet1.Cells(k, 0).Text = dt9.Rows(k)("BusinessName").ToString
            sprPTI_Sheet1.Cells(k, 1).Text = dt9.Rows(k)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(k, 2).Text = dt9.Rows(k)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(k, 3).Text = dt9.Rows(k)("SecCode").ToString
            sprPTI_Sheet1.Cells(k, 4).Text = dt9.Rows(k)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(k, 5).Text = dt9.Rows(k)("TDSAmt").ToString
        Next
        ' As with the TR grid, the PTI Change handler is called directly with Nothing arguments
        ' after every PTI row has been written.
        sprPTI_Change(Nothing, Nothing)

    End Sub

End Class
