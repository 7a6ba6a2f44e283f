' Loads one assessee's saved schedules for the current assessment year from the database into the
' form's spreadsheet grids, one combo box and one text box. Each query filters on the class-level
' intAssesseeNo and strAY, is built in the shared strsql, and is run through Connect.GetTable. The
' returned DataTable is then copied cell by cell into a fixed column layout for its grid. Grids
' are grown when needed but never shrunk or cleared here, so grid rows beyond the loaded records
' keep their earlier contents. After the TR and PTI grids are filled, their Change handlers are
' called directly so that whatever they compute runs against the new cells.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the schedules in a fixed sequence that share only variables. dtSch is replaced for each
    ''' schedule, and i is reused as a row index. dt1 and strsql are declared outside this method,
    ''' so they still hold the last query and table after it returns. A schedule with no records
    ''' leaves its grid untouched, because its loop then runs zero times.
    ''' </summary>
    Private Sub FillOtherSchedule()

        Dim i As Integer
        Dim dtSch As New DataTable
        ' Backslashes and single quotes are each doubled so strAY can sit inside the quoted AY
        ' literal of every query below. For example, an AY of 2017-18 passes unchanged, while a
        ' value containing ' gets ''. The numeric AssesseeNo is concatenated without quotes.
        Dim strAYSql As String = Replace(Replace(strAY, "\", "\\"), "'", "''")

        'Schedule FSI
        strsql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        ' Connect.GetTable hands back the rows as a DataTable. Each column name read below must
        ' exist in that table, or the DataRow indexer throws.
        dtSch = Connect.GetTable(strsql)
        ' Record i goes to grid row i, so grid order follows whatever order the unsorted select *
        ' returns.
        For i = 0 To dtSch.Rows.Count - 1
            ' Adds one row while the grid has fewer rows than there are records, so the grid ends
            ' with at least one row per record. For example, a 2-row grid with 4 records grows to
            ' 3 at i=0 and to 4 at i=1, then stays at 4.
            If sprITR2SchdFSI_Sheet1.Rows.Count < dtSch.Rows.Count Then
                sprITR2SchdFSI_Sheet1.RowCount += 1
            End If
            ' Declared with an initializer inside the loop, so each record starts from an empty
            ' name and never inherits the previous one.
            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                ' Keeps only the text before the first hyphen, so a stored "Abc-12" shows as
                ' "Abc". A value with no hyphen is shown whole. The code goes into column 1 from
                ' its own field.
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If
            ' Column positions are fixed per schedule, so reordering a grid's columns means
            ' changing these indexes.
            sprITR2SchdFSI_Sheet1.Cells(i, 0).Text = CountryName
            sprITR2SchdFSI_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("TIN").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("IncomeHead").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("IncomeOutsideIndia").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("TaxPaid").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("TaxPayable").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("TaxRelief").ToString
            sprITR2SchdFSI_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("RelevantArticle").ToString
        Next

        'Schedule TR
        strsql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            ' Grows the grid by one only when i has reached its row count, so existing rows are
            ' reused first. The grid ends with the larger of its old row count and the record
            ' count.
            If sprITR2SchdTR_Sheet1.Rows.Count <= i Then
                sprITR2SchdTR_Sheet1.RowCount += 1
            End If
            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchdTR_Sheet1.Cells(i, 0).Text = CountryName
            sprITR2SchdTR_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("TIN").ToString
            sprITR2SchdTR_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("TotalTaxPaid").ToString
            ' Val turns each relief column into a number and treats empty or non-numeric text as
            ' 0. For example, "1500" and "" give 1500, and the sum is written back as cell text.
            sprITR2SchdTR_Sheet1.Cells(i, 4).Text = Val(dtSch.Rows(i)("TaxReliefClaimed90").ToString) + Val(dtSch.Rows(i)("TaxReliefClaimed91").ToString)
            sprITR2SchdTR_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("TaxRelevantArticle").ToString
        Next
        ' Invokes the grid's Change handler directly with Nothing as sender and event arguments,
        ' so the handler must not rely on them. It runs only after every TR row is in place.
        sprITR2SchdTR_Change(Nothing, Nothing)
        'Schedule FA A
        strsql = "select * from ScheduleFAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprSchITR2FAA_Sheet1.Rows.Count <= i Then
                sprSchITR2FAA_Sheet1.RowCount += 1
            End If
            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If
            sprSchITR2FAA_Sheet1.Cells(i, 0).Text = CountryName
            sprSchITR2FAA_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("NameOfBank").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("AddressOfBank").ToString
            ' This cell and columns 8 to 10 are set through Value rather than Text, still with the
            ' string taken from the table.
            sprSchITR2FAA_Sheet1.Cells(i, 4).Value = dtSch.Rows(i)("ZipCode").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("AccountNo").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("OwnerStatus").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("AccountDate").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 8).Value = dtSch.Rows(i)("PeakBalance").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 9).Value = dtSch.Rows(i)("InterestAccrued").ToString
            sprSchITR2FAA_Sheet1.Cells(i, 10).Value = dtSch.Rows(i)("swiftcode").ToString
        Next

        'Schedule FA B
        strsql = "select * from ScheduleFAB where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprITR2SchFAB_Sheet1.Rows.Count <= i Then
                sprITR2SchFAB_Sheet1.RowCount += 1
            End If

            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            sprITR2SchFAB_Sheet1.Cells(i, 0).Text = CountryName
            sprITR2SchFAB_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("NatureOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("NameOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("AddressOfEntity").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("NatureInterest").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("DateSince").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("InterestAmount").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("Schedule").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 12).Text = dtSch.Rows(i)("ItemNumber").ToString
            sprITR2SchFAB_Sheet1.Cells(i, 13).Text = dtSch.Rows(i)("ZipCode").ToString
        Next

        'Schedule FA C
        strsql = "select * from ScheduleFAC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprITR2SchFAC_Sheet1.Rows.Count <= i Then
                sprITR2SchFAC_Sheet1.RowCount += 1
            End If

            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            sprITR2SchFAC_Sheet1.Cells(i, 0).Text = CountryName
            sprITR2SchFAC_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("ProAddress").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("Ownership").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("DateAquisition").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("InterestAmount").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("Schedule").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("ItemNumber").ToString
            sprITR2SchFAC_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("ZipCode").ToString
        Next

        'Schedule FA D
        strsql = "select * from ScheduleFAD where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprITR2SchFAD_Sheet1.Rows.Count <= i Then
                sprITR2SchFAD_Sheet1.RowCount += 1
            End If

            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            sprITR2SchFAD_Sheet1.Cells(i, 0).Text = CountryName
            sprITR2SchFAD_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("NatureOfAsset").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("Ownership").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("DateAquisition").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("TotalInvestment").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("IncomeDerivedFrom").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("InterestAmount").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("Schedule").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("ItemNumber").ToString
            sprITR2SchFAD_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("ZipCode").ToString
        Next

        'Schedule FA E
        strsql = "select * from ScheduleFAE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprITR2SchFAE_Sheet1.Rows.Count <= i Then
                sprITR2SchFAE_Sheet1.RowCount += 1
            End If
            ' Column names are read exactly as spelled in ScheduleFAE, such as IntitutionName and
            ' PeakBanlance. Renaming the database columns means changing these strings too.
            sprITR2SchFAE_Sheet1.Cells(i, 0).Text = dtSch.Rows(i)("IntitutionName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("IntitutionAdd").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("AccountHolderName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("AccountNo").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("PeakBanlance").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("IncomeAccrued").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("IncomeAccruedAmt").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("InterestAmount").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("Schedule").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("ItemNumber").ToString
            ' Here the country name is written as stored, without cutting at a hyphen, and it goes
            ' in column 10 rather than column 0. The FA F, G and H sections below also write it
            ' unsplit, though in column 0.
            sprITR2SchFAE_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("CountryName").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchFAE_Sheet1.Cells(i, 12).Text = dtSch.Rows(i)("ZipCode").ToString
        Next


        'Schedule FA F
        strsql = "select * from ScheduleFADtlsForeignCustodialAcc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch.Clear()
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            ' In this single-line If, only the row addition is conditional; the cell writes after
            ' it run for every record.
            If sprSchITR2FA2_Sheet1.Rows.Count <= i Then sprSchITR2FA2_Sheet1.RowCount += 1
            sprSchITR2FA2_Sheet1.Cells(i, 0).Text = dtSch.Rows(i)("CountryName").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("FinancialInstName").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("FinancialInstAddress").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("ZipCode").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("AccountNumber").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("FinStatus").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("AccOpenDate").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("PeakBalanceDuringPeriod").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("ClosingBalance").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("GrossAmtPaidCredited").ToString
            sprSchITR2FA2_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("NatureOfAmount").ToString
        Next

        'Schedule FA G
        strsql = "select * from ScheduleFADtlsForeignEquityDebtInterest where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch.Clear()
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprSchITR2FA3_Sheet1.Rows.Count <= i Then sprSchITR2FA3_Sheet1.RowCount += 1
            sprSchITR2FA3_Sheet1.Cells(i, 0).Text = dtSch.Rows(i)("CountryName").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("NameOfEntity").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("AddressOfEntity").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("ZipCode").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("NatureOfEntity").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("InterestAcquiringDate").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("InitialValOfInvstmnt").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("PeakBalanceDuringPeriod").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("ClosingBalance").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("TotGrossAmtPaidCredited").ToString
            sprSchITR2FA3_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("TotGrossProceeds").ToString
        Next

        'Schedule FA H
        strsql = "select * from ScheduleFADtlsForeignCashValueInsurance where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch.Clear()
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprSchITR2FA4_Sheet1.Rows.Count <= i Then sprSchITR2FA4_Sheet1.RowCount += 1
            sprSchITR2FA4_Sheet1.Cells(i, 0).Text = dtSch.Rows(i)("CountryName").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("FinancialInstName").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("FinancialInstAddress").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("ZipCode").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("ContractDate").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("CashValOrSurrenderVal").ToString
            sprSchITR2FA4_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("TotGrossAmtPaidCredited").ToString
        Next
        ' Declared once for the rest of the method, unlike the per-loop CountryName variables.
        Dim CountryName1 As String = ""
        'Schedule FA I
        strsql = "select * from ScheduleFAF where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprITR2SchFAF_Sheet1.Rows.Count <= i Then
                sprITR2SchFAF_Sheet1.RowCount += 1
            End If

            ' Reset for every record because the variable lives outside the loop. Without this, a
            ' record with an empty country name would show the previous record's value.
            CountryName1 = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                ' Same hyphen cut as the earlier schedules.
                CountryName1 = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If

            sprITR2SchFAF_Sheet1.Cells(i, 0).Text = CountryName1
            sprITR2SchFAF_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("TrustName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("TrustAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("TrusteeName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("TrusteeAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("SettlorName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("SettlorAddress").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("BeneficiaryName").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("BeneficiaryAdd").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("DateSince").ToString

            sprITR2SchFAF_Sheet1.Cells(i, 11).Text = dtSch.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 12).Text = dtSch.Rows(i)("IncomeDerivedAmt").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 13).Text = dtSch.Rows(i)("InterestAmount").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 14).Text = dtSch.Rows(i)("Schedule").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 15).Text = dtSch.Rows(i)("ItemNumber").ToString
            sprITR2SchFAF_Sheet1.Cells(i, 16).Text = dtSch.Rows(i)("ZipCode").ToString
        Next

        'Schedule FA J
        strsql = "select * from ScheduleFAG where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)
        For i = 0 To dtSch.Rows.Count - 1
            If sprITR2SchFAG_Sheet1.Rows.Count <= i Then
                sprITR2SchFAG_Sheet1.RowCount += 1
            End If

            Dim CountryName As String = ""
            If Not dtSch.Rows(i)("CountryName").ToString = "" Then
                CountryName = dtSch.Rows(i)("CountryName").ToString.Split("-")(0)
            End If
            sprITR2SchFAG_Sheet1.Cells(i, 0).Text = CountryName
            sprITR2SchFAG_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("CountryCode").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("PersonName").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("PersonAddress").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("IncomeDerived").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("NatureOfIncome").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 6).Text = dtSch.Rows(i)("WhetherTaxable").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 7).Text = dtSch.Rows(i)("InterestAmount").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 8).Text = dtSch.Rows(i)("Schedule").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 9).Text = dtSch.Rows(i)("ItemNumber").ToString
            sprITR2SchFAG_Sheet1.Cells(i, 10).Text = dtSch.Rows(i)("ZipCode").ToString
        Next

        'Schedule 5A
        Dim s As String
        strsql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)

        Dim DesciptionOfAsset As String = ""
        ' No rows are added for Schedule5A; values go into fixed rows 3 to 6, so the grid must
        ' already have at least 7 rows.
        For i = 0 To dtSch.Rows.Count - 1
            ' Set for every record, so any Schedule5A row selects Yes. With no records, the combo
            ' box keeps whatever text it had.
            cboSch5A.Text = "Yes"
            s = dtSch.Rows(i)("IncomeHead").ToString
            ' Each income head maps to one fixed grid row, with columns 2 to 5 taking the
            ' received, apportioned, TDS and TDS-apportioned values. A head not listed here is
            ' ignored, and if two records share a head, the later one overwrites the earlier.
            Select Case s
                Case "House Property"
                    sprITR2Sch5A_Sheet1.Cells(3, 2).Text = dtSch.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 3).Text = dtSch.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 4).Text = dtSch.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(3, 5).Text = dtSch.Rows(i)("TDSapportioned").ToString
                Case "Business or profession"
                    sprITR2Sch5A_Sheet1.Cells(4, 2).Text = dtSch.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 3).Text = dtSch.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 4).Text = dtSch.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(4, 5).Text = dtSch.Rows(i)("TDSapportioned").ToString
                Case "Capital gains"
                    sprITR2Sch5A_Sheet1.Cells(5, 2).Text = dtSch.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 3).Text = dtSch.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 4).Text = dtSch.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(5, 5).Text = dtSch.Rows(i)("TDSapportioned").ToString
                Case "Other sources"
                    sprITR2Sch5A_Sheet1.Cells(6, 2).Text = dtSch.Rows(i)("IncomeReceived").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 3).Text = dtSch.Rows(i)("Amtapportioned").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 4).Text = dtSch.Rows(i)("AmtTDS").ToString
                    sprITR2Sch5A_Sheet1.Cells(6, 5).Text = dtSch.Rows(i)("TDSapportioned").ToString
            End Select

        Next

        'Schedule ALI

        strsql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        ' dt1 is declared outside this method, so this table stays referenced after it returns
        ' until it is replaced for Schedule AL below.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' With no immovable-asset records, the grid fill is skipped and control goes straight to
        ' the Schedule AL query.
        If Not dt1.Rows.Count > 0 Then GoTo Schedule_AL
        ' i is reused as the grid row index, counted apart from the record index intM; both
        ' advance by one per record.
        i = 0

        For intM = 0 To dt1.Rows.Count - 1
            ' Adds a row whenever i reaches the last grid row, so one empty row always remains
            ' after the data. For example, a 1-row grid with one record grows to 2 before row 0 is
            ' written.
            If Not i < sprImmovableAsset_Sheet1.RowCount - 1 Then sprImmovableAsset_Sheet1.RowCount += 1
            sprImmovableAsset_Sheet1.Cells(i, 0).Text = dt1.Rows(intM)("Description").ToString
            sprImmovableAsset_Sheet1.Cells(i, 1).Text = dt1.Rows(intM)("Flat").ToString
            sprImmovableAsset_Sheet1.Cells(i, 2).Text = dt1.Rows(intM)("Building").ToString
            sprImmovableAsset_Sheet1.Cells(i, 3).Text = dt1.Rows(intM)("Road").ToString
            sprImmovableAsset_Sheet1.Cells(i, 4).Text = dt1.Rows(intM)("Area").ToString
            sprImmovableAsset_Sheet1.Cells(i, 5).Text = dt1.Rows(intM)("Town").ToString
            sprImmovableAsset_Sheet1.Cells(i, 6).Text = dt1.Rows(intM)("StateName").ToString
            sprImmovableAsset_Sheet1.Cells(i, 7).Text = dt1.Rows(intM)("Country").ToString
            sprImmovableAsset_Sheet1.Cells(i, 8).Text = dt1.Rows(intM)("PinCode").ToString
            sprImmovableAsset_Sheet1.Cells(i, 9).Value = dt1.Rows(intM)("ImmAmount").ToString
            i += 1
        Next
Schedule_AL:
        ' Only the description and amount are read. The description text picks the target cell
        ' below.
        strsql = "select Discription,AmountCost from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        '2017-18
        For intM = 0 To dt1.Rows.Count - 1

            ' Compares the year labels as strings, which orders fixed-width labels of the same
            ' form. For example, "2018-19" >= "2017-18" is true, while "2016-17" is not. For
            ' earlier years the empty Else branch leaves every Schedule AL record unused.
            If strAY >= "2017-18" Then
                Select Case dt1.Rows(intM)("Discription").ToString
                    Case "Jewellery"
                        ' Val turns an empty or non-numeric amount into 0. Grid row 4 and row 0
                        ' are not written by any case.
                        sprSchAL17_Sheet1.Cells(1, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Archeological Collection"
                        sprSchAL17_Sheet1.Cells(2, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Vehicle Yacht"
                        sprSchAL17_Sheet1.Cells(3, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Deposit In Bank"
                        sprSchAL17_Sheet1.Cells(5, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Share and Securities"
                        sprSchAL17_Sheet1.Cells(6, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Insurance Policies"
                        sprSchAL17_Sheet1.Cells(7, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Loan And Advance"
                        sprSchAL17_Sheet1.Cells(8, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Cash In Hand"
                        sprSchAL17_Sheet1.Cells(9, 1).Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                    Case "Liability2017"
                        ' The liability amount goes to a text box instead of the grid. A
                        ' description that matches no case is skipped, and a repeated description
                        ' keeps the last amount.
                        txtScheduleAL.Text = Val(dt1.Rows(intM)("AmountCost").ToString)
                End Select
            Else

            End If
        Next

        'Fill Partnership Linking 
        strsql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        dtSch = New DataTable
        dtSch = Connect.GetTable(strsql)

        For i = 0 To dtSch.Rows.Count - 1
            ' Same rule as the immovable-asset grid: a row is added once i reaches the last row,
            ' leaving one empty row after the data.
            If Not i < sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
            sprPTI_Sheet1.Cells(i, 0).Text = dtSch.Rows(i)("BusinessName").ToString
            sprPTI_Sheet1.Cells(i, 1).Text = dtSch.Rows(i)("BusinessPAN").ToString
            sprPTI_Sheet1.Cells(i, 2).Text = dtSch.Rows(i)("IncomeHead").ToString
            sprPTI_Sheet1.Cells(i, 3).Text = dtSch.Rows(i)("SecCode").ToString
            sprPTI_Sheet1.Cells(i, 4).Text = dtSch.Rows(i)("IncomeAmt").ToString
            sprPTI_Sheet1.Cells(i, 5).Text = dtSch.Rows(i)("TDSAmt").ToString
        Next
        ' As with Schedule TR, the PTI Change handler is called directly with Nothing arguments,
        ' only after every partnership row is written.
        sprPTI_Change(Nothing, Nothing)
    End Sub

End Class
