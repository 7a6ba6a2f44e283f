' Loads the foreign-income, tax-relief, foreign-asset, apportionment and asset-liability schedules
' saved for one assessee and assessment year into the spread sheets of frmITR4. FillOtherSchedule
' runs one query per schedule table, each filtered by intAssesseeNo and strAY, and copies row i of
' each result into row i of the matching sheet, adding sheet rows when the data outgrows them. The
' tabular schedules keep the row order returned by the query, while the asset-liability schedule
' places each amount in a fixed cell picked by its description. The method shares strsql, Connect
' and the assessee fields with the rest of the partial class, so those fields must hold the wanted
' assessee and year before it is called. Option Strict Off lets numeric results, such as the
' relief sum, be assigned straight to cell text.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports SelriLia.clsDBHelper
Imports Microsoft.Office.Interop.Word
Imports FarPoint.Win.Spread


Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every schedule sheet in a fixed order: FSI, TR, FAA through FAG, 5A, then AL. Each
    ''' section is independent: a query, a loop over its rows and cell writes. Rows are only ever
    ''' added to a sheet, never removed, and cells past the last data row are not cleared, so a
    ''' sheet that already held more rows keeps their old contents.
    ''' </summary>
    Private Sub FillOtherSchedule()

        ' Shared row index for every loop; each For resets it to 0, so no value carries over
        ' between sections.
        Dim i As Integer
        ' Holds the FSI result, then is replaced by the TR result; the later sections use
        ' dtITR2SCHFA instead.
        Dim dtITR2SCH As New DataTable()
        ' Country text shown in column 0; several sections reset it so one row's country cannot
        ' leak into the next row or section.
        Dim strCountry As String = ""


        ' Every query in this method uses this same filter: the numeric assessee number unquoted
        ' and the assessment year as a quoted string.
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCH = Connect.GetTable(strsql)

        ' With no matching rows the loop body never runs and the sheet is left as it was.
        For i = 0 To dtITR2SCH.Rows.Count - 1

                ' Grows the sheet one row per pass until it matches the data count. Example: sheet
                ' has 2 rows, data has 5, so passes 0, 1 and 2 raise it to 3, 4 and 5, after which
                ' the test fails. Row i therefore always exists before it is written.
                If sprITR2SchdFSI_Sheet1.Rows.Count < dtITR2SCH.Rows.Count Then sprITR2SchdFSI_Sheet1.RowCount += 1

                ' Cleared each pass so a row with an empty CountryName shows blank instead of the
                ' previous row's country.
                strCountry = ""
                If dtITR2SCH.Rows(i).Item("CountryName").ToString <> "" Then
                    ' Keeps only the text before the first hyphen: "X-Y" gives "X", and a value
                    ' with no hyphen is kept whole.
                    strCountry = dtITR2SCH.Rows(i).Item("CountryName").ToString.Split("-")(0)
                End If


                ' Columns 0 to 8 follow the FSI layout: country, code, TIN, income head, outside
                ' income, tax paid, payable, relief and article.
                sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = strCountry
                sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dtITR2SCH.Rows(i).Item("CountryCode").ToString
                sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dtITR2SCH.Rows(i).Item("TIN").ToString
                sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dtITR2SCH.Rows(i).Item("IncomeHead").ToString
                ' A database null turns into an empty string through ToString, so missing amounts
                ' show as blank cells, not zero.
                sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dtITR2SCH.Rows(i).Item("IncomeOutsideIndia").ToString
                sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dtITR2SCH.Rows(i).Item("TaxPaid").ToString
                sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dtITR2SCH.Rows(i).Item("TaxPayable").ToString
                sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dtITR2SCH.Rows(i).Item("TaxRelief").ToString
                sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dtITR2SCH.Rows(i).Item("RelevantArticle").ToString

            Next

            ' Reuses the same DataTable variable; the FSI rows are no longer needed once their
            ' cells are written.
            strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtITR2SCH = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCH.Rows.Count - 1

                ' Adds a row only when index i is past the sheet's end. Example: sheet has 3 rows
                ' and data has 5, so rows are added at i = 3 and i = 4, giving 5.
                If sprITR2SchdTR_Sheet1.Rows.Count <= i Then sprITR2SchdTR_Sheet1.RowCount += 1

                ' Here the Else branch does the clearing that the FSI loop does at the top of each
                ' pass.
                If dtITR2SCH.Rows(i).Item("CountryName").ToString <> "" Then
                    strCountry = dtITR2SCH.Rows(i).Item("CountryName").ToString.Split("-")(0)
                Else
                    strCountry = ""
                End If

                sprITR2SchdTR_Sheet1.Cells(i, 0).Text = strCountry
                sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dtITR2SCH.Rows(i).Item("CountryCode").ToString
                sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dtITR2SCH.Rows(i).Item("TIN").ToString
                sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dtITR2SCH.Rows(i).Item("TotalTaxPaid").ToString

                ' Column 4 shows the total of the two relief columns. Val reads the leading number
                ' and gives 0 for empty text, so "1500" and "250" show as 1750, and "1500" with an
                ' empty second column shows 1500.
                sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(dtITR2SCH.Rows(i)("TaxReliefClaimed90").ToString) + Val(dtITR2SCH.Rows(i)("TaxReliefClaimed91").ToString)
                sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dtITR2SCH.Rows(i).Item("TaxRelevantArticle").ToString

            Next

            ' Second working table, reused below for every FA schedule and for 5A.
            Dim dtITR2SCHFA As New DataTable
            strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1
            ' Reset at the top of the pass, the same pattern as the FSI loop.
            strCountry = ""
                If sprSchITR2FAA_Sheet1.Rows.Count <= i Then sprSchITR2FAA_Sheet1.RowCount += 1

                If dtITR2SCHFA.Rows(i).Item("CountryName").ToString <> "" Then
                    strCountry = dtITR2SCHFA.Rows(i).Item("CountryName").ToString.Split("-")(0)
                End If

                sprSchITR2FAA_Sheet1.Cells(i, 0).Text = strCountry
                sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("CountryCode").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("NameOfBank").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("AddressOfBank").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("NameInAccount").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("OwnerStatus").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("AccountNo").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dtITR2SCHFA.Rows(i).Item("AccountDate").ToString
                ' Columns 8 to 12 receive the string through Value rather than Text, so the
                ' sheet's cell type decides how the amount is shown.
                sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dtITR2SCHFA.Rows(i).Item("PeakBalance").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dtITR2SCHFA.Rows(i).Item("InterestAccrued").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 11).Value = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
                sprSchITR2FAA_Sheet1.Cells(i, 12).Value = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString

        Next

        ' Clears the country left over from the last FAA row before the next section begins.
        strCountry = ""

            strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtITR2SCHFA = Connect.GetTable(strsql)

            ' Columns 0 to 12 follow the FAB layout of country, entity details, dates, amounts,
            ' schedule and item number.
            For i = 0 To dtITR2SCHFA.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then sprITR2SchFAB_Sheet1.RowCount += 1

            If dtITR2SCHFA.Rows(i).Item("CountryName").ToString <> "" Then
                    strCountry = dtITR2SCHFA.Rows(i).Item("CountryName").ToString.Split("-")(0)
                Else
                    strCountry = ""
                End If
                sprITR2SchFAB_Sheet1.Cells(i, 0).Text = strCountry
                sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("CountryCode").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("NatureOfEntity").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("NameOfEntity").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("AddressOfEntity").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("NatureInterest").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("DateSince").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 7).Value = dtITR2SCHFA.Rows(i).Item("TotalInvestment").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 8).Value = dtITR2SCHFA.Rows(i).Item("IncomeAccrued").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 9).Value = dtITR2SCHFA.Rows(i).Item("NatureOfIncome").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 10).Value = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 11).Value = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
                sprITR2SchFAB_Sheet1.Cells(i, 12).Value = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString
        Next

        strCountry = ""

        ' Same filter and row-growth pattern as the sections above, applied to the FAC table and
        ' sheet.
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then sprITR2SchFAC_Sheet1.RowCount += 1

            If dtITR2SCHFA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountry = dtITR2SCHFA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            Else
                strCountry = ""
            End If
            ' Country text comes from the split above, or is empty when CountryName is empty.
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' FAD section: eleven columns, 0 to 10, with the country split the same way.
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then sprITR2SchFAD_Sheet1.RowCount += 1

            If dtITR2SCHFA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountry = dtITR2SCHFA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            Else
                strCountry = ""
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dtITR2SCHFA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' FAE rows carry no country, so strCountry is reset but not used in this loop.
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then sprITR2SchFAE_Sheet1.RowCount += 1

            ' Columns are read by name exactly as spelled in the table, so renaming a database
            ' column breaks only that cell's lookup.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dtITR2SCHFA.Rows(i).Item("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString
        Next

        strCountry = ""

        ' FAF has the widest layout here: sixteen columns, 0 to 15, covering trust, trustee,
        ' settlor and beneficiary details.
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then sprITR2SchFAF_Sheet1.RowCount += 1

            If dtITR2SCHFA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountry = dtITR2SCHFA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            Else
                strCountry = ""
            End If
            ' Column 0 gets the country text from the split, or blank when CountryName is empty.
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dtITR2SCHFA.Rows(i).Item("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dtITR2SCHFA.Rows(i).Item("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtITR2SCHFA.Rows(i).Item("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dtITR2SCHFA.Rows(i).Item("DateSince").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dtITR2SCHFA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dtITR2SCHFA.Rows(i).Item("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' FAG section: ten columns, 0 to 9, with the same country handling.
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then sprITR2SchFAG_Sheet1.RowCount += 1

            If dtITR2SCHFA.Rows(i).Item("CountryName").ToString <> "" Then
                strCountry = dtITR2SCHFA.Rows(i).Item("CountryName").ToString.Split("-")(0)
            Else
                strCountry = ""
            End If
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = strCountry
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dtITR2SCHFA.Rows(i).Item("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dtITR2SCHFA.Rows(i).Item("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dtITR2SCHFA.Rows(i).Item("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dtITR2SCHFA.Rows(i).Item("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dtITR2SCHFA.Rows(i).Item("ItemNumber").ToString
        Next

        strCountry = ""
        ' Schedule 5A has no country column; its five columns hold the income head, received and
        ' apportioned amounts, and TDS amounts.
        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtITR2SCHFA = Connect.GetTable(strsql)

        For i = 0 To dtITR2SCHFA.Rows.Count - 1

                ' Same grow-on-demand test as the other sections, so row i exists before its cells
                ' are written.
                If sprITR2Sch5A_Sheet1.Rows.Count <= i Then sprITR2Sch5A_Sheet1.RowCount += 1
            sprITR2Sch5A_Sheet1.Cells(i, 0).Text = dtITR2SCHFA.Rows(i).Item("IncomeHead").ToString
                sprITR2Sch5A_Sheet1.Cells(i, 1).Text = dtITR2SCHFA.Rows(i).Item("IncomeReceived").ToString
                sprITR2Sch5A_Sheet1.Cells(i, 2).Text = dtITR2SCHFA.Rows(i).Item("Amtapportioned").ToString
                sprITR2Sch5A_Sheet1.Cells(i, 3).Text = dtITR2SCHFA.Rows(i).Item("AmtTDS").ToString
                sprITR2Sch5A_Sheet1.Cells(i, 4).Text = dtITR2SCHFA.Rows(i).Item("TDSapportioned").ToString
            Next

            ' ScheduleAL is not a row-per-record list: each record's description picks one fixed
            ' cell in column 5.
            Dim tbITR2Other As New DataTable()
            strsql = "select * from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            tbITR2Other = Connect.GetTable(strsql)

            ' With no AL rows, none of the fixed cells are written and they keep whatever the
            ' sheet held.
            If tbITR2Other.Rows.Count <> 0 Then

                For i = 0 To tbITR2Other.Rows.Count - 1

                    ' The description must equal a case label exactly as written; a description
                    ' with no matching label is skipped. If two rows share a description, the
                    ' later row overwrites the earlier one in the same cell.
                    Select Case tbITR2Other.Rows(i).Item("Discription").ToString
                        Case "Land"
                            ' IIf evaluates both branches, then picks 0 for a database null and
                            ' the stored AmountCost otherwise; Val turns the result into a number.
                            ' Example: null gives 0, and 250000 gives 250000 in row 2.
                            sprSchAL_Sheet1.Cells(2, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))
                        Case "Building"
                            sprSchAL_Sheet1.Cells(3, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        Case "Deposit In Bank"
                            sprSchAL_Sheet1.Cells(6, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        Case "Share and Securities"
                            sprSchAL_Sheet1.Cells(7, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        ' The label ends with a space, so only a stored description with that same
                        ' trailing space reaches row 8.
                        Case "Insurance Policies "
                            sprSchAL_Sheet1.Cells(8, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        Case "Loan And Advance"
                            sprSchAL_Sheet1.Cells(9, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        Case "Cash In Hand"
                            sprSchAL_Sheet1.Cells(10, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        Case "Jewellery"
                            sprSchAL_Sheet1.Cells(11, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))


                        Case "Archeological Collection"
                            sprSchAL_Sheet1.Cells(12, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        Case "Vehicle Yacht"
                            sprSchAL_Sheet1.Cells(13, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                        ' Row 15 is the last fixed target; rows 4, 5 and 14 of column 5 are never
                        ' written by this method.
                        Case "Liability In Relation"
                            sprSchAL_Sheet1.Cells(15, 5).Value = Val(IIf(IsDBNull(tbITR2Other.Rows(i).Item("AmountCost")) = True, 0, tbITR2Other.Rows(i).Item("AmountCost")))

                    End Select


                Next
            End If

    End Sub

End Class
