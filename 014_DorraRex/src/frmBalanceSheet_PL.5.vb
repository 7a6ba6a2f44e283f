' Fills the balance-sheet grid sprBalSheetInd_Sheet1 from the FinBSIndOrHUF row that matches the
' current assessee, a given financial year and the business shown in cboBusinessBS. The year
' decides the column: strPreFY goes to column 7 and any other year to column 6. When no row is
' saved, only gross block and depreciation are filled in, using PopulateGrossBlock and
' PopulateDepreciationValue. After loading a year other than strPreFY, the method goes on to load
' strPreFY, so one call fills both columns. It uses the form-level fields StrSql, col,
' intAssesseeNo and strPreFY.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SQLite
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    Public Sub LoadBSIndOrHUF(ByVal StrFy As String)
        ' Single quotes in the year and business name are doubled so that an apostrophe cannot end
        ' the SQL string literal early. AssesseeNo is numeric, so it is written without quotes.
        StrSql = "Select * from FinBSIndOrHUF " & _
                "where AssesseeNo=" & intAssesseeNo.ToString & _
                " and FY='" & Replace(StrFy.ToString, "'", "''") & _
                "' and BusinessName='" & Replace(cboBusinessBS.Text, "'", "''") & "'"

        Dim tblTmp As DataTable
        tblTmp = Connect.GetTable(StrSql)
        ' col is a field, not a local, so its value is still set after this method returns. For
        ' example, with StrFy "2015-16" and strPreFY "2014-15", the values go to column 6.
        If StrFy = strPreFY Then
            col = 7
        Else
            col = 6
        End If
        ' Only the first matching row is read; any further rows for the same assessee, year and
        ' business are ignored.
        If tblTmp.Rows.Count > 0 Then
            'Liabilities
            sprBalSheetInd_Sheet1.Cells(1, col).Text = Val(tblTmp.Rows(0).Item("PropritorCapital").ToString)
            sprBalSheetInd_Sheet1.Cells(3, col).Text = Val(tblTmp.Rows(0).Item("RevaluationReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(4, col).Text = Val(tblTmp.Rows(0).Item("CapitalReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(5, col).Text = Val(tblTmp.Rows(0).Item("StatutaryReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(6, col).Text = Val(tblTmp.Rows(0).Item("AnyOtherReserve").ToString)
            sprBalSheetInd_Sheet1.Cells(11, col).Text = Val(tblTmp.Rows(0).Item("ForeginCurrencyLoan").ToString)
            sprBalSheetInd_Sheet1.Cells(13, col).Text = Val(tblTmp.Rows(0).Item("SecLoanFromBank").ToString)
            sprBalSheetInd_Sheet1.Cells(14, col).Text = Val(tblTmp.Rows(0).Item("SecLoanFromOther").ToString)
            sprBalSheetInd_Sheet1.Cells(18, col).Text = Val(tblTmp.Rows(0).Item("UnSecLoanFromBank").ToString)
            sprBalSheetInd_Sheet1.Cells(19, col).Text = Val(tblTmp.Rows(0).Item("UnSecLoanFromOther").ToString)
            sprBalSheetInd_Sheet1.Cells(22, col).Text = Val(tblTmp.Rows(0).Item("DeferredtaxLiability").ToString)

            'assests
            sprBalSheetInd_Sheet1.Cells(24, col).Text = Val(tblTmp.Rows(0).Item("AdvITAct").ToString)
            sprBalSheetInd_Sheet1.Cells(25, col).Text = Val(tblTmp.Rows(0).Item("AdvOther").ToString)
            sprBalSheetInd_Sheet1.Cells(29, col).Text = Val(tblTmp.Rows(0).Item("GrossBlock").ToString)
            sprBalSheetInd_Sheet1.Cells(30, col).Text = Val(tblTmp.Rows(0).Item("Depriciation").ToString)
            sprBalSheetInd_Sheet1.Cells(32, col).Text = Val(tblTmp.Rows(0).Item("CapitalWorkInProgress").ToString)
            sprBalSheetInd_Sheet1.Cells(36, col).Text = Val(tblTmp.Rows(0).Item("QuotedGovtOthSecurities").ToString)
            sprBalSheetInd_Sheet1.Cells(37, col).Text = Val(tblTmp.Rows(0).Item("UnquotedGovtOthSecurities").ToString)
            sprBalSheetInd_Sheet1.Cells(40, col).Text = Val(tblTmp.Rows(0).Item("EquityShare").ToString)
            sprBalSheetInd_Sheet1.Cells(41, col).Text = Val(tblTmp.Rows(0).Item("PreferenceShare").ToString)
            sprBalSheetInd_Sheet1.Cells(42, col).Text = Val(tblTmp.Rows(0).Item("Debenture").ToString)
            sprBalSheetInd_Sheet1.Cells(48, col).Text = Val(tblTmp.Rows(0).Item("PackagingMaterial").ToString)
            sprBalSheetInd_Sheet1.Cells(49, col).Text = Val(tblTmp.Rows(0).Item("RawMaterial").ToString)
            sprBalSheetInd_Sheet1.Cells(50, col).Text = Val(tblTmp.Rows(0).Item("StockInProcess").ToString)
            sprBalSheetInd_Sheet1.Cells(51, col).Text = Val(tblTmp.Rows(0).Item("FinishedGood").ToString)
            sprBalSheetInd_Sheet1.Cells(53, col).Text = Val(tblTmp.Rows(0).Item("SundryDebtors").ToString)
            sprBalSheetInd_Sheet1.Cells(55, col).Text = Val(tblTmp.Rows(0).Item("CashInHand").ToString)
            sprBalSheetInd_Sheet1.Cells(56, col).Text = Val(tblTmp.Rows(0).Item("BalanceWithBank").ToString)
            sprBalSheetInd_Sheet1.Cells(58, col).Text = Val(tblTmp.Rows(0).Item("OtherCurrentAsset").ToString)
            sprBalSheetInd_Sheet1.Cells(61, col).Text = Val(tblTmp.Rows(0).Item("AdvanceRecoverable").ToString)
            sprBalSheetInd_Sheet1.Cells(62, col).Text = Val(tblTmp.Rows(0).Item("Deposits").ToString)
            sprBalSheetInd_Sheet1.Cells(63, col).Text = Val(tblTmp.Rows(0).Item("BalanceWithTaxAuthorities").ToString)

            'other liabilities
            sprBalSheetInd_Sheet1.Cells(68, col).Text = Val(tblTmp.Rows(0).Item("SundryCreditors").ToString)
            sprBalSheetInd_Sheet1.Cells(69, col).Text = Val(tblTmp.Rows(0).Item("LiabilityForLeasedAsset").ToString)
            sprBalSheetInd_Sheet1.Cells(70, col).Text = Val(tblTmp.Rows(0).Item("InterestAccured").ToString)
            sprBalSheetInd_Sheet1.Cells(71, col).Text = Val(tblTmp.Rows(0).Item("InterestAccuredDueOnLoan").ToString)
            sprBalSheetInd_Sheet1.Cells(74, col).Text = Val(tblTmp.Rows(0).Item("ProvisionForIT").ToString)
            sprBalSheetInd_Sheet1.Cells(75, col).Text = Val(tblTmp.Rows(0).Item("ProvisionForWT").ToString)
            sprBalSheetInd_Sheet1.Cells(76, col).Text = Val(tblTmp.Rows(0).Item("ProvisionForLeaveEncashment").ToString)
            sprBalSheetInd_Sheet1.Cells(77, col).Text = Val(tblTmp.Rows(0).Item("OtherProvision").ToString)

            'other assets
            sprBalSheetInd_Sheet1.Cells(81, col).Text = Val(tblTmp.Rows(0).Item("MiscExpend").ToString)
            sprBalSheetInd_Sheet1.Cells(82, col).Text = Val(tblTmp.Rows(0).Item("DeferredTaxAsset").ToString)
            sprBalSheetInd_Sheet1.Cells(83, col).Text = Val(tblTmp.Rows(0).Item("PLAccount").ToString)
            'Other information
            sprBalSheetInd_Sheet1.Cells(87, col).Text = Val(tblTmp.Rows(0).Item("AmtTotalSundryDebtors").ToString)
            sprBalSheetInd_Sheet1.Cells(88, col).Text = Val(tblTmp.Rows(0).Item("AmtTotalSundryCreaditors").ToString)
            sprBalSheetInd_Sheet1.Cells(89, col).Text = Val(tblTmp.Rows(0).Item("AmtTotalStockInTrade").ToString)
            sprBalSheetInd_Sheet1.Cells(90, col).Text = Val(tblTmp.Rows(0).Item("AmtCashBalance").ToString)
        Else
            'Gross block and depreciation
            sprBalSheetInd_Sheet1.Cells(29, col).Value = Val(PopulateGrossBlock(StrFy.ToString))
            sprBalSheetInd_Sheet1.Cells(30, col).Value = Val(PopulateDepreciationValue(StrFy.ToString))
        End If
        ' The table can be disposed here because every value has already been copied into the
        ' grid.
        tblTmp.Dispose()
        If StrFy <> strPreFY Then
            ' When the previous year is "2013-14", LoadPRYearDataIndBS fills it instead of this
            ' method.
            If strPreFY = "2013-14" Then
                LoadPRYearDataIndBS()
            Else
                ' The recursive call passes strPreFY, so inside it col becomes 7 and the test
                ' above is false, which stops the recursion after one more level. When it returns,
                ' col holds 7.
                LoadBSIndOrHUF(strPreFY)
            End If
        End If
    End Sub

End Class
