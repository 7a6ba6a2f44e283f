' Fills the on-screen grids for the foreign-income, tax-relief, foreign-asset, pass-through-income
' and ICDS schedules from the database, for the assessee and assessment year currently held in the
' form fields intAssesseeNo and strAY. Each section follows the same steps: build a select on one
' schedule table into the shared strsql field, fetch it with Connect.GetTable, make sure the
' target sheet has enough rows, and copy the columns into cells by position. Those two fields must
' be set before this runs. After the tax-relief and pass-through sections, the matching sheet's
' change handler is called so that anything it derives is computed from the loaded rows.
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Convert
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "Schedule Other Details"
    ''' <summary>
    ''' Copies each stored schedule into its grid, row for row, so data row N lands in sheet row N.
    ''' Cells are only written, never cleared, so sheet rows beyond the loaded data keep whatever
    ''' they already held. Sections run one after another and share intCnt and the strsql field.
    ''' </summary>
    Private Sub FillOtherSchedule()
        Dim intCnt As Integer
        Dim objTbl As New DataTable
        ' Holds the display part of the country name for the FSI, TR and FAA sections.
        Dim strCountry As String = ""
        ' The assessee number goes into the text unquoted as a number, and the assessment year
        ' goes in as a quoted string literal, so both have to match the stored column types.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTbl = Connect.GetTable(strsql)
        For intCnt = 0 To objTbl.Rows.Count - 1
            ' The FSI sheet grows one row per pass while it has fewer rows than the result. For
            ' example, a sheet with 1 row and 3 result rows grows to 2 and then 3 during passes 0
            ' and 1, so every written index exists.
            If sprITR2SchdFSI_Sheet1.Rows.Count < objTbl.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' Reset on each FSI row, so an empty CountryName gives an empty first cell rather than
            ' the previous row's country.
            strCountry = ""
            If Not objTbl.Rows(intCnt)("CountryName").ToString = "" Then
                ' The stored name must contain a hyphen, and the piece between the first and
                ' second hyphen is shown. For example, "XX-Country" displays as "Country". A value
                ' without a hyphen would have no index 1 to read.
                strCountry = objTbl.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            ' Columns 0 to 8 follow a fixed order that the sheet's layout must match. Values are
            ' copied as text, and a database null becomes an empty string through ToString.
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 0).Text = strCountry
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 1).Text = objTbl.Rows(intCnt)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 2).Text = objTbl.Rows(intCnt)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 3).Text = objTbl.Rows(intCnt)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 4).Text = objTbl.Rows(intCnt)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 5).Text = objTbl.Rows(intCnt)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 6).Text = objTbl.Rows(intCnt)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 7).Text = objTbl.Rows(intCnt)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(intCnt, 8).Text = objTbl.Rows(intCnt)("RelevantArticle").ToString
        Next
        ' objTbl is reused for the tax-relief result, replacing the FSI rows, which have already
        ' been copied into their grid.
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTbl = Connect.GetTable(strsql)
        For intCnt = 0 To objTbl.Rows.Count - 1
            ' Unlike the FSI check, this grows the sheet only when the current index is past its
            ' last row, so it adds exactly the rows needed for index intCnt.
            If sprITR2SchdTR_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            If Not objTbl.Rows(intCnt)("CountryName").ToString = "" Then
                strCountry = objTbl.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprITR2SchdTR_Sheet1.Cells(intCnt, 0).Text = strCountry
            sprITR2SchdTR_Sheet1.Cells(intCnt, 1).Text = objTbl.Rows(intCnt)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(intCnt, 2).Text = objTbl.Rows(intCnt)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(intCnt, 3).Text = objTbl.Rows(intCnt)("TotalTaxPaid").ToString
            ' The relief shown is the sum of the two claimed columns. Val turns blank or
            ' non-numeric text into 0, so "1500" and "" give 1500, and "1500" and "250" give 1750.
            ' The numeric result is written back as text.
            sprITR2SchdTR_Sheet1.Cells(intCnt, 4).Text = Val(objTbl.Rows(intCnt)("TaxReliefClaimed90").ToString) + Val(objTbl.Rows(intCnt)("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(intCnt, 5).Text = objTbl.Rows(intCnt)("TaxRelevantArticle").ToString
        Next
        ' Calls the TR sheet's change handler directly, with no sender or event arguments, once
        ' all rows are in place, so whatever it computes from the cells reflects the loaded data.
        sprITR2SchdTR_Change(Nothing, Nothing)

        Dim objTblFAA As New DataTable
        ' Foreign bank accounts (FAA) get their own table variable. The same query shape filters
        ' by assessee and year.
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAA = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAA.Rows.Count - 1
            ' Cleared per row, so a blank CountryName shows as an empty cell for that row.
            strCountry = ""
            If sprSchITR2FAA_Sheet1.Rows.Count <= intCnt Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            If Not objTblFAA.Rows(intCnt)("CountryName").ToString = "" Then
                strCountry = objTblFAA.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprSchITR2FAA_Sheet1.Cells(intCnt, 0).Text = strCountry
            sprSchITR2FAA_Sheet1.Cells(intCnt, 1).Text = objTblFAA.Rows(intCnt)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 2).Text = objTblFAA.Rows(intCnt)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 3).Text = objTblFAA.Rows(intCnt)("AddressOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 4).Text = objTblFAA.Rows(intCnt)("NameInAccount").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 5).Text = objTblFAA.Rows(intCnt)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 6).Text = objTblFAA.Rows(intCnt)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 7).Text = objTblFAA.Rows(intCnt)("AccountDate").ToString
            ' From column 8 on, the FAA values are set through Value instead of Text, still as
            ' strings, so the cell type decides how each is stored and shown.
            sprSchITR2FAA_Sheet1.Cells(intCnt, 8).Value = objTblFAA.Rows(intCnt)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 9).Value = objTblFAA.Rows(intCnt)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 10).Value = objTblFAA.Rows(intCnt)("InterestAmount").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 11).Value = objTblFAA.Rows(intCnt)("Schedule").ToString
            sprSchITR2FAA_Sheet1.Cells(intCnt, 12).Value = objTblFAA.Rows(intCnt)("ItemNumber").ToString
        Next

        Dim objTblFAB As New DataTable
        Dim strFABCountry As String = ""
        ' The FAB section keeps its own country variable, declared once before the loop and not
        ' cleared inside it.
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAB = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAB.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            If Not objTblFAB.Rows(intCnt)("CountryName").ToString = "" Then
                strFABCountry = objTblFAB.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprITR2SchFAB_Sheet1.Cells(intCnt, 0).Text = strFABCountry
            sprITR2SchFAB_Sheet1.Cells(intCnt, 1).Text = objTblFAB.Rows(intCnt)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 2).Text = objTblFAB.Rows(intCnt)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 3).Text = objTblFAB.Rows(intCnt)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 4).Text = objTblFAB.Rows(intCnt)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 5).Text = objTblFAB.Rows(intCnt)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 6).Text = objTblFAB.Rows(intCnt)("DateSince").ToString
            ' As in FAA, the amount and reference columns 7 to 12 are assigned through Value,
            ' while the descriptive columns before them use Text.
            sprITR2SchFAB_Sheet1.Cells(intCnt, 7).Value = objTblFAB.Rows(intCnt)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 8).Value = objTblFAB.Rows(intCnt)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 9).Value = objTblFAB.Rows(intCnt)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 10).Value = objTblFAB.Rows(intCnt)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 11).Value = objTblFAB.Rows(intCnt)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(intCnt, 12).Value = objTblFAB.Rows(intCnt)("ItemNumber").ToString
        Next

        Dim objTblFAC As New DataTable
        Dim strFACCountry As String = ""
        ' The FAC rows fill columns 0 to 10, with the country in the first two columns and the
        ' schedule and item references last.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAC = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAC.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            If Not objTblFAC.Rows(intCnt)("CountryName").ToString = "" Then
                strFACCountry = objTblFAC.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprITR2SchFAC_Sheet1.Cells(intCnt, 0).Text = strFACCountry
            sprITR2SchFAC_Sheet1.Cells(intCnt, 1).Text = objTblFAC.Rows(intCnt)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 2).Text = objTblFAC.Rows(intCnt)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 3).Text = objTblFAC.Rows(intCnt)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 4).Text = objTblFAC.Rows(intCnt)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 5).Text = objTblFAC.Rows(intCnt)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 6).Text = objTblFAC.Rows(intCnt)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 7).Text = objTblFAC.Rows(intCnt)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 8).Text = objTblFAC.Rows(intCnt)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 9).Text = objTblFAC.Rows(intCnt)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(intCnt, 10).Text = objTblFAC.Rows(intCnt)("ItemNumber").ToString
        Next

        Dim objTblFAD As New DataTable
        Dim strFADCountry As String = ""
        ' FAD has the same eleven-column layout as FAC but reads NatureOfAsset into column 2.
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAD = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAD.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            If Not objTblFAD.Rows(intCnt)("CountryName").ToString = "" Then
                strFADCountry = objTblFAD.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprITR2SchFAD_Sheet1.Cells(intCnt, 0).Text = strFADCountry
            sprITR2SchFAD_Sheet1.Cells(intCnt, 1).Text = objTblFAD.Rows(intCnt)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 2).Text = objTblFAD.Rows(intCnt)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 3).Text = objTblFAD.Rows(intCnt)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 4).Text = objTblFAD.Rows(intCnt)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 5).Text = objTblFAD.Rows(intCnt)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 6).Text = objTblFAD.Rows(intCnt)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 7).Text = objTblFAD.Rows(intCnt)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 8).Text = objTblFAD.Rows(intCnt)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 9).Text = objTblFAD.Rows(intCnt)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(intCnt, 10).Text = objTblFAD.Rows(intCnt)("ItemNumber").ToString
        Next

        Dim objTblFAE As New DataTable
        Dim strFAECountry As String = ""
        ' FAE has no country columns, so its cells start directly with the institution details at
        ' column 0.
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAE = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAE.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            sprITR2SchFAE_Sheet1.Cells(intCnt, 0).Text = objTblFAE.Rows(intCnt)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 1).Text = objTblFAE.Rows(intCnt)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 2).Text = objTblFAE.Rows(intCnt)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 3).Text = objTblFAE.Rows(intCnt)("AccountNo").ToString
            ' The column name PeakBanlance is read as spelled, so it must match the stored column
            ' exactly.
            sprITR2SchFAE_Sheet1.Cells(intCnt, 4).Text = objTblFAE.Rows(intCnt)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 5).Text = objTblFAE.Rows(intCnt)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 6).Text = objTblFAE.Rows(intCnt)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 7).Text = objTblFAE.Rows(intCnt)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 8).Text = objTblFAE.Rows(intCnt)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(intCnt, 9).Text = objTblFAE.Rows(intCnt)("ItemNumber").ToString
        Next

        Dim objTblFAF As New DataTable
        Dim strFAFCountry As String = ""
        ' FAF fills sixteen columns, 0 to 15: trust, trustee, settlor and beneficiary name and
        ' address pairs, followed by dates, income and references.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAF = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAF.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            If Not objTblFAF.Rows(intCnt)("CountryName").ToString = "" Then
                strFAFCountry = objTblFAF.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprITR2SchFAF_Sheet1.Cells(intCnt, 0).Text = strFAFCountry
            sprITR2SchFAF_Sheet1.Cells(intCnt, 1).Text = objTblFAF.Rows(intCnt)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 2).Text = objTblFAF.Rows(intCnt)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 3).Text = objTblFAF.Rows(intCnt)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 4).Text = objTblFAF.Rows(intCnt)("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 5).Text = objTblFAF.Rows(intCnt)("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 6).Text = objTblFAF.Rows(intCnt)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 7).Text = objTblFAF.Rows(intCnt)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 8).Text = objTblFAF.Rows(intCnt)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 9).Text = objTblFAF.Rows(intCnt)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 10).Text = objTblFAF.Rows(intCnt)("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 11).Text = objTblFAF.Rows(intCnt)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 12).Text = objTblFAF.Rows(intCnt)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 13).Text = objTblFAF.Rows(intCnt)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 14).Text = objTblFAF.Rows(intCnt)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(intCnt, 15).Text = objTblFAF.Rows(intCnt)("ItemNumber").ToString
        Next

        Dim objTblFAG As New DataTable
        Dim strFAGCountry As String = ""
        ' FAG fills ten columns, 0 to 9, with the country pair first and the schedule reference
        ' and item number last.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objTblFAG = Connect.GetTable(strsql)
        For intCnt = 0 To objTblFAG.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= intCnt Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            If Not objTblFAG.Rows(intCnt)("CountryName").ToString = "" Then
                strFAGCountry = objTblFAG.Rows(intCnt)("CountryName").ToString.Split("-")(1)
            End If
            sprITR2SchFAG_Sheet1.Cells(intCnt, 0).Text = strFAGCountry
            sprITR2SchFAG_Sheet1.Cells(intCnt, 1).Text = objTblFAG.Rows(intCnt)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 2).Text = objTblFAG.Rows(intCnt)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 3).Text = objTblFAG.Rows(intCnt)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 4).Text = objTblFAG.Rows(intCnt)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 5).Text = objTblFAG.Rows(intCnt)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 6).Text = objTblFAG.Rows(intCnt)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 7).Text = objTblFAG.Rows(intCnt)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 8).Text = objTblFAG.Rows(intCnt)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(intCnt, 9).Text = objTblFAG.Rows(intCnt)("ItemNumber").ToString
        Next

        'PTI
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The pass-through income rows are read into a separately declared table.
        Dim objTbledu As New DataTable
        objTbledu = Connect.GetTable(strsql)
        For intCnt = 0 To objTbledu.Rows.Count - 1
            ' Grows when the index reaches the sheet's last row, which keeps one spare row below
            ' the data. With RowCount 1, pass 0 grows it to 2, and loading n rows leaves at least
            ' n+1 rows.
            If intCnt >= sprPTI_Sheet1.RowCount - 1 Then
                sprPTI_Sheet1.RowCount += 1
            End If
            sprPTI_Sheet1.Cells(intCnt, 0).Text = objTbledu.Rows(intCnt)("BusinessName").ToString
            sprPTI_Sheet1.Cells(intCnt, 1).Text = objTbledu.Rows(intCnt)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(intCnt, 2).Text = objTbledu.Rows(intCnt)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(intCnt, 3).Text = objTbledu.Rows(intCnt)("SecCode").ToString
            sprPTI_Sheet1.Cells(intCnt, 4).Text = objTbledu.Rows(intCnt)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(intCnt, 5).Text = objTbledu.Rows(intCnt)("TDSAmt").ToString
        Next
        ' Runs the PTI sheet's change handler once with no arguments after loading, so values
        ' derived from these cells are refreshed.
        sprPTI_Change(Nothing, Nothing)

        'ICDS
        strsql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' The ICDS rows are read into a separately declared table.
        Dim objTblICDS As New DataTable
        objTblICDS = Connect.GetTable(strsql)
        For intCnt = 0 To objTblICDS.Rows.Count - 1
            ' Uses the same spare-row rule as the PTI loop, so a trailing blank row stays
            ' available.
            If intCnt >= sprSchICDS_Sheet1.RowCount - 1 Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            sprSchICDS_Sheet1.Cells(intCnt, 0).Text = objTblICDS.Rows(intCnt)("ICDSDesc").ToString
            sprSchICDS_Sheet1.Cells(intCnt, 1).Text = objTblICDS.Rows(intCnt)("ICDSAmount").ToString
            ' Adds each amount to the total box as it is loaded, reading back the cell value just
            ' written, so blank amounts count as 0. The sum starts from whatever the box already
            ' holds. For example, a box showing 0 and amounts 100 and 250 ends at 350.
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub
#End Region
End Class
