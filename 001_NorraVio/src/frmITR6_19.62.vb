' Loads an assessee's saved schedule rows from a series of database tables into the matching
' spreadsheet grids on this form. The single routine runs one block per table. Each block selects
' every column for the current intAssesseeNo and strAY, grows its grid when it needs more rows,
' and copies fields into fixed column positions. The blocks share the form-level strsql string,
' the Connect helper and one reused DataTable variable. After the ScheduleTR and SchedulePTI grids
' are filled, their change handlers are called directly, so logic normally triggered by edits also
' runs on the loaded values.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

#Region "FillOtherSchedule"
    ''' <summary>
    ''' The blocks run in a fixed sequence and do not depend on each other's results, except that
    ''' each handler call comes right after its own grid is filled. Each block only writes cells and
    ''' adds rows. Grid rows past the number of rows loaded keep whatever text they already held,
    ''' and an empty result leaves that grid untouched.
    ''' </summary>
    Private Sub FillOtherSchedule()
        ' Because i is Int16, a table with more than 32767 rows makes the For upper bound overflow
        ' and throws before any row of that block is written.
        Dim i As Int16
        ' Holds the trimmed country text for the ScheduleFAA block only.
        Dim strAdd As String
        ' AssesseeNo is compared as an unquoted number and AY as a quoted string. A value of 12
        ' and 2019-20 gives "where AssesseeNo=12 and AY='2019-20'". The same filter shape is
        ' rebuilt for every table below.
        strsql = "select * from " & "ScheduleFSI" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim sqlDtb As DataTable = Connect.GetTable(strsql)

        ' Fields are read by column name, so these names must match the table exactly. A DBNull
        ' field turns into an empty string through ToString.
        For i = 0 To sqlDtb.Rows.Count - 1
            ' Unlike the later blocks, this one adds a row while the sheet has fewer rows than the
            ' table. With a 2-row sheet and a 5-row table, rows are added at i=0, 1 and 2, which
            ' reaches 5 before row 3 is written. The sheet ends with the larger of the two counts.
            If sprITR2SchdFSI_Sheet1.Rows.Count < sqlDtb.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' Grid columns are filled by position, 0 through 8. Moving or inserting a grid column
            ' means renumbering every index after it.
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("TIN").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("IncomeHead").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("IncomeOutsideIndia").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("TaxPaid").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("TaxPayable").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("TaxRelief").ToString()
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("RelevantArticle").ToString()
        Next


        ' The tax relief table reuses the same DataTable variable. From here on, each block
        ' reassigns it before reading.
        strsql = "select * from " & "ScheduleTR" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            ' Rows are appended one at a time, just before they are needed. With 1 existing row,
            ' i=0 writes into it, i=1 finds Count 1 <= 1 and adds row 1 first, and so on.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("TIN").ToString()
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("TotalTaxPaid").ToString()
            ' The two stored relief columns are combined into one displayed figure. Val reads each
            ' string's leading number and returns 0 for an empty field, so "1500" and "" give
            ' 1500, and "200" and "300" give 500. The Double result becomes cell text through
            ' implicit conversion.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(sqlDtb.Rows(i)("TaxReliefClaimed90").ToString()) + Val(sqlDtb.Rows(i)("TaxReliefClaimed91").ToString())
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("TaxRelevantArticle").ToString()

        Next

        ' Called with Nothing for both sender and event arguments, so that handler must not rely
        ' on either. It runs once, after every ScheduleTR row is in the grid.
        sprITR2SchdTR_Change(Nothing, Nothing)

        ' This block reshapes one field. CountryName is cut down before display, while the other
        ' fields are copied unchanged.
        strsql = "select * from " & "ScheduleFAA" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            ' Reset on every row, so a blank CountryName produces an empty cell instead of
            ' carrying over the previous row's text.
            strAdd = ""
            If sqlDtb.Rows(i)("CountryName").ToString <> "" Then
                ' Keeps only the text before the first hyphen: "A-B" becomes "A". A name with no
                ' hyphen is kept whole. The empty check above skips the split for blank names.
                strAdd = sqlDtb.Rows(i)("CountryName").ToString.Split("-")(0)
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = strAdd
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("NameOfBank").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("AddressOfBank").ToString()
            ' ZipCode, PeakBalance, InterestAccrued and SwiftCode are set through Value, the rest
            ' through Text. Keep the same property when editing a column so the cell receives its
            ' content the same way as before.
            sprSchITR2FAA_Sheet1.Cells(i, 4).Value = sqlDtb.Rows(i)("ZipCode").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("AccountNo").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("OwnerStatus").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("AccountDate").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = sqlDtb.Rows(i)("PeakBalance").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = sqlDtb.Rows(i)("InterestAccrued").ToString()
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = sqlDtb.Rows(i)("SwiftCode").ToString()

        Next

        ' ScheduleFAB mixes Value and Text by column, like the block above. Columns 7 to 10, 12
        ' and 13 are assigned through Value.
        strsql = "select * from " & "ScheduleFAB" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If
            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("NatureOfEntity").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("NameOfEntity").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("AddressOfEntity").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("NatureInterest").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("DateSince").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 7).Value = sqlDtb.Rows(i)("TotalInvestment").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 8).Value = sqlDtb.Rows(i)("IncomeAccrued").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 9).Value = sqlDtb.Rows(i)("NatureOfIncome").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 10).Value = sqlDtb.Rows(i)("InterestAmount").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("Schedule").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 12).Value = sqlDtb.Rows(i)("ItemNumber").ToString()
            sprITR2SchFAB_Sheet1.Cells(i, 13).Value = sqlDtb.Rows(i)("ZipCode").ToString()

        Next

        ' ScheduleFAC and ScheduleFAD fill twelve columns with the same layout from column 3
        ' onward. Only column 2 differs, ProAddress here and NatureOfAsset below, and every column
        ' here is assigned through Text.
        strsql = "select * from " & "ScheduleFAC" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If
            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("ProAddress").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("Ownership").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("DateAquisition").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("TotalInvestment").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("IncomeDerivedFrom").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("NatureOfIncome").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("InterestAmount").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("Schedule").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("ItemNumber").ToString()
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("ZipCode").ToString()

        Next

        ' Same growth rule and column positions as the ScheduleFAC block. Changes to one layout
        ' usually need the matching change here.
        strsql = "select * from " & "ScheduleFAD" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If
            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("NatureOfAsset").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("Ownership").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("DateAquisition").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("TotalInvestment").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("IncomeDerivedFrom").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("NatureOfIncome").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("InterestAmount").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("Schedule").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("ItemNumber").ToString()
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("ZipCode").ToString()

        Next

        ' In this table the country fields sit at grid columns 10 and 11, not 0 and 1 as
        ' elsewhere. Column names such as IntitutionName and PeakBanlance are read exactly as
        ' spelled, so they must match the table's own spelling.
        strsql = "select * from " & "ScheduleFAE" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("IntitutionName").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("IntitutionAdd").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("AccountHolderName").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("AccountNo").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("PeakBanlance").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("IncomeAccrued").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("IncomeAccruedAmt").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("InterestAmount").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("Schedule").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("ItemNumber").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = sqlDtb.Rows(i)("ZipCode").ToString()

        Next

        ' ScheduleFAF fills the widest grid, columns 0 to 16. Every field is copied as text with
        ' no conversion.
        strsql = "select * from " & "ScheduleFAF" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If
            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("TrustName").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("TrustAddress").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("TrusteeName").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("TrusteeAddress").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("SettlorName").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("SettlorAddress").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("BeneficiaryName").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("BeneficiaryAdd").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("DateSince").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("IncomeDerived").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = sqlDtb.Rows(i)("IncomeDerivedAmt").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = sqlDtb.Rows(i)("InterestAmount").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = sqlDtb.Rows(i)("Schedule").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = sqlDtb.Rows(i)("ItemNumber").ToString()
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = sqlDtb.Rows(i)("ZipCode").ToString()

        Next

        ' ScheduleFAG follows the same one-row-at-a-time growth rule. It fills columns 0 to 10.
        strsql = "select * from " & "ScheduleFAG" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("PersonName").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("PersonAddress").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("IncomeDerived").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("NatureOfIncome").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("WhetherTaxable").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("InterestAmount").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("Schedule").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("ItemNumber").ToString()
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("ZipCode").ToString()

        Next


        strsql = "select * from " & "ScheduleFADtlsForeignCustodialAcc" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Clear empties the rows of the previous block's table before the variable is pointed
        ' elsewhere. The loop below reads only the table that GetTable returns.
        sqlDtb.Clear()
        sqlDtb = New DataTable
        sqlDtb = Connect.GetTable(strsql)

        ' ZipCode here sits at column 4, between the institution address and the account number.
        For i = 0 To sqlDtb.Rows.Count - 1
            If sprSchITR2FA2_Sheet1.Rows.Count <= i Then
                sprSchITR2FA2_Sheet1.RowCount += 1
            End If
            sprSchITR2FA2_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("FinancialInstName").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("FinancialInstAddress").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("ZipCode").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("AccountNumber").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("FinStatus").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("AccOpenDate").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("PeakBalanceDuringPeriod").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("ClosingBalance").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("GrossAmtPaidCredited").ToString()
            sprSchITR2FA2_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("NatureOfAmount").ToString()

        Next


        ' Same reset-and-load sequence as the custodial account block.
        strsql = "select * from " & "ScheduleFADtlsForeignEquityDebtInterest" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb.Clear()
        sqlDtb = New DataTable
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprSchITR2FA3_Sheet1.Rows.Count <= i Then
                sprSchITR2FA3_Sheet1.RowCount += 1
            End If
            sprSchITR2FA3_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("NameOfEntity").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("AddressOfEntity").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("ZipCode").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("NatureOfEntity").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("InterestAcquiringDate").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("InitialValOfInvstmnt").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 8).Text = sqlDtb.Rows(i)("PeakBalanceDuringPeriod").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 9).Text = sqlDtb.Rows(i)("ClosingBalance").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 10).Text = sqlDtb.Rows(i)("TotGrossAmtPaidCredited").ToString()
            sprSchITR2FA3_Sheet1.Cells(i, 11).Text = sqlDtb.Rows(i)("TotGrossProceeds").ToString()

        Next


        ' This block fills only eight columns, 0 to 7.
        strsql = "select * from " & "ScheduleFADtlsForeignCashValueInsurance" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb.Clear()
        sqlDtb = New DataTable
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            If sprSchITR2FA4_Sheet1.Rows.Count <= i Then
                sprSchITR2FA4_Sheet1.RowCount += 1
            End If
            sprSchITR2FA4_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("CountryName").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("CountryCode").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("FinancialInstName").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("FinancialInstAddress").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("ZipCode").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("ContractDate").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 6).Text = sqlDtb.Rows(i)("CashValOrSurrenderVal").ToString()
            sprSchITR2FA4_Sheet1.Cells(i, 7).Text = sqlDtb.Rows(i)("TotGrossAmtPaidCredited").ToString()

        Next

        ' The SchedulePTI rows go to sprPTI, which grows by a different rule from the other grids.
        strsql = "select * from " & "SchedulePTI" & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        sqlDtb = New DataTable
        sqlDtb = Connect.GetTable(strsql)

        For i = 0 To sqlDtb.Rows.Count - 1
            ' A row is added whenever i reaches the last existing row, which leaves one spare row
            ' after the data. With RowCount 1 and 3 table rows, rows are added at i=0, 1 and 2,
            ' ending with 4 rows. Starting from RowCount 0, the sheet ends with exactly 3 rows.
            If i >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
            sprPTI_Sheet1.Cells(i, 0).Text = sqlDtb.Rows(i)("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = sqlDtb.Rows(i)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = sqlDtb.Rows(i)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = sqlDtb.Rows(i)("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = sqlDtb.Rows(i)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = sqlDtb.Rows(i)("TDSAmt").ToString
        Next
        ' Called like the handler for the tax relief grid, with Nothing for both arguments, after
        ' all SchedulePTI rows are written.
        sprPTI_Change(Nothing, Nothing)

    End Sub
#End Region

End Class
