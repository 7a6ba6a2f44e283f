' Opens the detail panel that matches the clicked button in the capital-gain grid, where each
' column is one asset and the clicked row picks the panel. The handler stores the column in
' intAssetNo and the asset type in strAssetType. Each panel is filled from its own table (CGBuyer,
' CGExchangeRate, CGImprovement, CGDTAA or CGInvestment), filtered by intAssesseeNo, strAY and the
' asset number. Row 7 instead runs CapitalGainCalculation. A click only works once row 0 of that
' column holds an asset type.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports WordApp = Microsoft.Office.Interop.Word.Application
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Xml.Serialization

Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the class fields intAssesseeNo, strAY and strResStatus and writes intAssetNo,
    ''' strAssetType, StrSql and sometimes intSaleIndex, so later code sees which asset was last
    ''' opened.
    ''' </summary>
    Private Sub sprCapitalGain_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ButtonClicked
        Dim dt As New DataTable
        intAssetNo = e.Column

        ' Row 0 holds the asset type. Without it the handler reports the column, moves the cursor
        ' to that cell and loads nothing.
        If sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text = "" Then
            ShowErrorMessage("Please select Type of Asset in Column No. " & intAssetNo.ToString)
            sprCapitalGain_Sheet1.SetActiveCell(0, intAssetNo)
            Exit Sub
        End If

        strAssetType = sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text

        ' Row 2 opens the buyer panel.
        If e.Row = 2 Then
            grbCGBuyer.Text = "Buyer's details of " & strAssetType
            grbCGBuyer.Size = New Point(923, 144)
            grbCGBuyer.Location = New Point(50, 100)
            grbCGBuyer.Visible = True
            grbCGBuyer.BringToFront()
            ' Setting RowCount to 0 and then to 2 drops the previous asset's buyers and leaves two
            ' empty rows.
            sprBuyer_Sheet1.RowCount = 0
            sprBuyer_Sheet1.RowCount = 2

            StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & intAssetNo.ToString
            dt = GetTable(StrSql)

            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Adds a row whenever the next data row would take the last one, so one blank
                    ' row always stays free at the bottom. With 3 buyers: RowCount is 2; at i=1 it
                    ' becomes 3 and at i=2 it becomes 4, so the data fills rows 0 to 2 and row 3
                    ' is blank.
                    If i >= sprBuyer_Sheet1.RowCount - 1 Then sprBuyer_Sheet1.RowCount += 1
                    sprBuyer_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("BuyName").ToString
                    sprBuyer_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("BuyPAN").ToString
                    sprBuyer_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("BuyAadhar").ToString
                    sprBuyer_Sheet1.Cells(i, 3).Text = Val(dt.Rows(i).Item("BuyPer").ToString)
                    sprBuyer_Sheet1.Cells(i, 4).Text = Val(dt.Rows(i).Item("BuyAmount").ToString)
                    sprBuyer_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("BuyAddress").ToString
                    sprBuyer_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("BuyPin").ToString
                Next
            Else
                ' With no saved buyers, the amount column is prefilled from row 6 of the asset's
                ' column, and Val turns an empty cell into 0.
                sprBuyer_Sheet1.Cells(0, 4).Text = Val(sprCapitalGain_Sheet1.Cells(6, intAssetNo).Value)
            End If

            dt.Dispose()
        ElseIf e.Row = 3 Then

            grbNonResident.Visible = True
            grbNonResident.Size = New Point(801, 239)
            grbNonResident.Location = New Point(81, 130)
            ' Clears columns 1 to 5 of every row before reloading, so values from the previous
            ' asset do not remain.
            sprExchangeRate_Sheet1.ClearRange(0, 1, sprExchangeRate_Sheet1.RowCount, 5, True)
            StrSql = "select * from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and AssetNo=" & intAssetNo.ToString & " "
            dt.Clear()
            dt = GetTable(StrSql)
            Dim j As Integer
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Each saved record's Particulars value picks its fixed sheet row, from
                ' SaleConsideration in row 0 to CapitalGain in row 4, whatever order the records
                ' come back in.
                Select Case dt.Rows(i).Item("Particulars").ToString
                    Case "SaleConsideration"
                        j = 0
                    Case "Acquisition"
                        j = 1
                    Case "Expenditure"
                        j = 2
                    Case "Balance"
                        j = 3
                    Case "CapitalGain"
                        j = 4
                End Select
                ' The CapitalGain row stores a flag, not an amount: any nonzero AmountRs shows as
                ' True, and "0" or an empty value shows as False.
                If j = 4 Then
                    sprExchangeRate_Sheet1.Cells(j, 1).Value = IIf(Val(dt.Rows(i).Item("AmountRs").ToString) = 0, False, True)
                Else
                    sprExchangeRate_Sheet1.Cells(j, 1).Value = dt.Rows(i).Item("AmountRs").ToString
                End If

                sprExchangeRate_Sheet1.Cells(j, 2).Value = dt.Rows(i).Item("CGDate").ToString
                sprExchangeRate_Sheet1.Cells(j, 3).Value = dt.Rows(i).Item("CurrencyRs").ToString
                sprExchangeRate_Sheet1.Cells(j, 4).Value = dt.Rows(i).Item("BuyingRate").ToString
                sprExchangeRate_Sheet1.Cells(j, 5).Value = dt.Rows(i).Item("SellingRate").ToString
                sprExchangeRate_Sheet1.Cells(j, 6).Value = dt.Rows(i).Item("AverageExchangeRate").ToString
                sprExchangeRate_Sheet1.Cells(j, 7).Value = dt.Rows(i).Item("ForeignAmt").ToString
            Next
            ' Row 23 holds the gain type, and the CapitalGain row's label follows it; any value
            ' other than "LTCG" is labelled STCG.
            If sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text = "LTCG" Then
                sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
            Else
                sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
            End If
            dt.Dispose()

        ElseIf e.Row = 7 Then
            CapitalGainCalculation(e.Row, e.Column)
        ElseIf e.Row = 16 Then  ' click on Improvement

            ' When row 8 holds a sale date other than the literal 30/12/1899, the sale year's cost
            ' index is looked up through FYOfDate and SearchCostIndex and stored in intSaleIndex.
            ' Otherwise intSaleIndex keeps its previous value.
            If IsDate(sprCapitalGain_Sheet1.Cells(8, intAssetNo).Text) And sprCapitalGain_Sheet1.Cells(8, intAssetNo).Text <> "30/12/1899" Then
                Dim dtSale As Date
                ' The cell text is converted, reformatted as dd/MM/yyyy and parsed again with
                ' DateValue, which yields a Date with no time part.
                dtSale = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(8, intAssetNo).Text), "dd/MM/yyyy"))
                intSaleIndex = SearchCostIndex(FYOfDate(dtSale))
            End If
            txtTotalImprovement.Text = 0

            grbImprovement.Location = New Point(110, 350)
            grbImprovement.Size = New Point(427, 214)
            grbImprovement.Visible = True
            grbImprovement.BringToFront()
            ' Inserts 10 rows at the top and then clears only the rows that hold data, so the grid
            ' keeps spare blank rows for new entries.
            sprImprovement_Sheet1.Rows.Add(0, 10)
            sprImprovement_Sheet1.ClearRange(0, 0, sprImprovement_Sheet1.NonEmptyRowCount, sprImprovement_Sheet1.ColumnCount, True)
            StrSql = "select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & intAssetNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(StrSql)

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Grows the sheet by one row whenever the saved records outnumber its rows.
                If i >= sprImprovement_Sheet1.RowCount Then sprImprovement_Sheet1.RowCount += 1
                sprImprovement_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ImprovementFY").ToString
                sprImprovement_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("ImprovementCost").ToString
                sprImprovement_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ImprovementCostIndex").ToString
                sprImprovement_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("CostRate").ToString
                ' The running total adds column 2, the value loaded from ImprovementCostIndex, not
                ' the raw cost in column 1.
                txtTotalImprovement.Text = Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value)
            Next

            grbImprovement.Focus()
            sprImprovement.Focus()
            sprImprovement_Sheet1.SetActiveCell(0, 0)
            dt.Dispose()
        ElseIf e.Row = 25 Then   ' click on DTAA
            ' The status check only shows a message. The DTAA panel still opens and loads for any
            ' status.
            If strResStatus <> "Non-Resident" Then
                ShowMessage("Applicable for Non-Resident only.")
            End If
            ' Column 0 gets a dropdown built from the country list held by ClsError.
            Dim [CType] As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            Dim ce As New ClsError
            [CType].Items = ce.arrCountryList
            sprDTAA_Sheet1.Columns(0).CellType = [CType]

            grbDTAA.Location = New Point(110, 410)
            grbDTAA.Size = New Point(1127, 158)
            grbDTAA.Visible = True
            grbDTAA.BringToFront()
            sprDTAA_Sheet1.ClearRange(0, 0, sprDTAA_Sheet1.NonEmptyRowCount, sprDTAA_Sheet1.ColumnCount, True)
            dt = New DataTable
            StrSql = "select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & intAssetNo.ToString & " "
            dt = GetTable(StrSql)

            If dt.Rows.Count() > 0 Then
                ' Rows.Add(1, n) inserts the missing rows after row 0 so that every saved record
                ' has a row. For example, with 3 rows and 5 records, 2 rows are added.
                If sprDTAA_Sheet1.RowCount < dt.Rows.Count Then sprDTAA_Sheet1.Rows.Add(1, dt.Rows.Count - sprDTAA_Sheet1.Rows.Count)
                For i As Integer = 0 To dt.Rows.Count - 1
                    sprDTAA_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("CountryName").ToString
                    sprDTAA_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("CountryCode").ToString
                    sprDTAA_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("DTAAArticle").ToString
                    sprDTAA_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("TRCObtained").ToString
                    ' Amount and rate columns pass through Val, so empty or non-numeric values
                    ' load as 0, while text fields are copied as they are.
                    sprDTAA_Sheet1.Cells(i, 4).Value = Val(dt.Rows(i).Item("DTAAAmount").ToString)
                    sprDTAA_Sheet1.Cells(i, 5).Value = Val(dt.Rows(i).Item("RateAsPerTreaty").ToString)
                    sprDTAA_Sheet1.Cells(i, 6).Value = dt.Rows(i).Item("SecITAct").ToString
                    sprDTAA_Sheet1.Cells(i, 7).Value = Val(dt.Rows(i).Item("RateAsPerITAct").ToString)
                    sprDTAA_Sheet1.Cells(i, 8).Value = Val(dt.Rows(i).Item("ApplicableRate").ToString)
                Next
            End If
            dt.Dispose()

        Else
            If sprCapitalGain_Sheet1.NonEmptyColumnCount > 2 Then
                chkMultipalExemption.Visible = False
            Else
                chkMultipalExemption.Visible = False
            End If

            ' The dropdown list of investment types is built from the asset's gain type in row 23,
            ' trimmed.
            InvestItemList(Trim(sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text))
            txtTotalCGExempt.Text = 0
            grbInvestment.Location = New Point(110, 350)
            grbInvestment.Size = New Point(892, 260)
            grbInvestment.Visible = True
            grbInvestment.BringToFront()

            sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.NonEmptyRowCount, sprInvestment_Sheet1.ColumnCount, True)
            StrSql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & intAssetNo.ToString & ""
            dt = GetTable(StrSql)

            If dt.Rows.Count > 0 Then
                ' Same growth rule as the DTAA grid: rows are inserted after row 0 until the sheet
                ' can hold every saved investment.
                If sprInvestment_Sheet1.RowCount < dt.Rows.Count Then sprInvestment_Sheet1.Rows.Add(1, dt.Rows.Count - sprInvestment_Sheet1.Rows.Count)
                For i As Integer = 0 To dt.Rows.Count - 1
                    sprInvestment_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("GainInvestedIn").ToString
                    sprInvestment_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("Section").ToString
                    sprInvestment_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("InvestmentDate").ToString
                    sprInvestment_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("InvestmentPeriod").ToString
                    sprInvestment_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("InvestmentAmount").ToString
                    sprInvestment_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("ExemptAmount").ToString
                    ' txtTotalCGExempt becomes the sum of column 5, the exempt amounts, with empty
                    ' cells counting as 0.
                    txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(i, 5).Value)
                Next
            End If
            sprInvestment_Sheet1.SetActiveCell(0, sprInvestment_Sheet1.NonEmptyRowCount)
            sprInvestment.Focus()
            dt.Dispose()
        End If

    End Sub


End Class
