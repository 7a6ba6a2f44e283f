' Gathers an assessee's exempt income for one assessment year from several tables and splits it
' between the exempt-details grid and three summary text boxes. Other-income rows are sorted by
' category: dividend and interest amounts go into running totals, and the rest become grid rows
' holding their source and amount. CGOther figures and a sum of zero-rate long-term gains on
' listed assets feed the long-term total, and two CGOther columns are written into the short-term
' gain sheet. Non-residents also get a non-taxable salary row. The field i is the grid row cursor
' for every step, so each step appends below the rows written before it.
Imports System.Data.SqlClient
Imports NorraVio.Connect
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math
Imports MySql.Data.MySqlClient
Imports NorraVio.TPITRMod1

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Function FillExemptIncome() As Double
        Dim Amt = 0.0
        ' Running totals for dividends, interest and long-term gains; they are written to their
        ' text boxes at the end and never become grid rows.
        Dim DivId = 0.0
        Dim IntExempt = 0.0
        Dim LTCG = 0.0
        Dim strSource As String = ""
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where " &
       "AssesseeNo=@AssesseeNo " &
      " and AY=@AY"
        ' blnIsMySql picks SQL Server or MySQL; the two branches run the same logic against
        ' different connection and reader types.
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' Starting the cursor at the count of non-empty rows makes new rows append below
            ' whatever the grid already holds.
            i = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
            Do While dr.Read()
                ' Adds a spare row whenever the cursor has reached the filled rows, so a later
                ' write at row i has a row to land in.
                If i >= sprOtherExemptDetails_Sheet1.NonEmptyRowCount Then
                    sprOtherExemptDetails_Sheet1.RowCount += 1
                End If
                ' Sources listed in DicExemptItemList are routed by the category the dictionary
                ' maps them to; other sources fall through to the text checks below.
                If DicExemptItemList.ContainsKey(dr("strOthIncomeSource").ToString()) Then
                    Select Case DicExemptItemList(dr("strOthIncomeSource").ToString()).ToString
                        Case "115BBDA"
                            ' Amounts up to 1000001 are added as read; larger ones add 1000000, so
                            ' 1500000 adds 1000000 and 800000 adds 800000.
                            DivId += If(Val(dr("OthIncome").ToString) <= 1000001, Val(dr("OthIncome").ToString), 1000000)
                        Case "Int", "10(12)"
                            IntExempt += Val(dr("OthIncome").ToString)
                        Case Else
                            sprOtherExemptDetails_Sheet1.RowCount += 1
                            ' Recomputes the cursor from the filled rows: with 3 filled rows it
                            ' becomes 2, then 3, which is the next empty row; on an empty sheet it
                            ' becomes -1 and is clamped to 0.
                            i = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                            If i < 0 Then
                                i = 0
                            Else
                                i += 1
                            End If
                            sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dr("strOthIncomeSource").ToString
                            sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("OthIncome").ToString)
                            i += 1
                    End Select
                Else
                    strSource = dr("OthIncOthInfo").ToString()
                    ' Both checks compare upper-cased text, so "exempt" or "Interest" in any case
                    ' match; an exempt interest row joins the interest total and gets no grid row.
                    If UCase(strSource).Contains("EXEMPT") And UCase(dr("strOthIncomeSource").ToString()).Contains("INTEREST") Then
                        IntExempt += Val(dr("OthIncome").ToString)
                    Else
                        If UCase(strSource).Contains("EXEMPT") Then
                            ' Writes at the current cursor with no row added here; it relies on
                            ' the spare row added at the top of the loop.
                            sprOtherExemptDetails_Sheet1.Cells(i, 1).Value = Val(dr("OthIncome").ToString)
                            sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dr("strOthIncomeSource").ToString
                            i += 1
                        End If
                    End If
                End If
            Loop
            dr.Close()
        Else
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            i = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
            Do While dr.Read()
                If i >= sprOtherExemptDetails_Sheet1.NonEmptyRowCount Then
                    sprOtherExemptDetails_Sheet1.RowCount += 1
                End If
                If DicExemptItemList.ContainsKey(dr("strOthIncomeSource").ToString()) Then
                    Select Case DicExemptItemList(dr("strOthIncomeSource").ToString()).ToString
                        Case "115BBDA"
                            DivId += If(Val(dr("OthIncome").ToString) <= 1000001, Val(dr("OthIncome").ToString), 1000000)
                        Case "Int", "10(12)"
                            IntExempt += Val(dr("OthIncome").ToString)
                        Case Else
                            sprOtherExemptDetails_Sheet1.RowCount += 1
                            i = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                            If i < 0 Then
                                i = 0
                            Else
                                i += 1
                            End If
                            sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dr("strOthIncomeSource").ToString
                            sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("OthIncome").ToString)
                            i += 1
                    End Select
                Else
                    strSource = dr("OthIncOthInfo").ToString()
                    If UCase(strSource).Contains("EXEMPT") And UCase(dr("strOthIncomeSource").ToString()).Contains("INTEREST") Then
                        IntExempt += Val(dr("OthIncome").ToString)
                    Else
                        If UCase(strSource).Contains("EXEMPT") Then
                            sprOtherExemptDetails_Sheet1.Cells(i, 1).Value = Val(dr("OthIncome").ToString)
                            sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dr("strOthIncomeSource").ToString
                            i += 1
                        End If
                    End If
                End If
            Loop
            dr.Close()
        End If
        ' Calls the grid's change handler directly with no sender or arguments, after the
        ' other-income rows are in place.
        sprOtherExemptDetails_Change(Nothing, Nothing)
        strsql = "Select LTCG10," &
            "ExemptAgriculture," &
            "us947Not111A," &
            "us947111A," &
            "LandAcquired," &
            "BuyBackShare From CGOther Where  AssesseeNo = @AssesseeNo and AY = @AY"
        ' No open check is needed here, because the first query in the same branch already opened
        ' this connection.
        If blnIsMySql = False Then
            Dim cmd As New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' Only the first CGOther row is read; if there is none, no rows are reserved and the
            ' short-term sheet cells are left unchanged.
            If dr.HasRows Then
                dr.Read()
                LTCG += Val(dr("LTCG10").ToString)
                ' Four rows are reserved ahead of the optional rows below, and a row is written
                ' only when its amount is above zero.
                sprOtherExemptDetails_Sheet1.RowCount += 4
                If Val(dr("ExemptAgriculture").ToString) > 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Agricultural Income"
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("ExemptAgriculture").ToString)
                    i += 1
                End If
                If Val(dr("BuyBackShare").ToString) > 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Buy Back Share"
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("BuyBackShare").ToString)
                    i += 1
                End If
                If Val(dr("LandAcquired").ToString) > 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Land Acquired"
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("LandAcquired").ToString)
                    i += 1
                End If
                ' These two columns go to fixed cells in the short-term gain sheet: row 21 and row
                ' 54, both in column 4.
                sprSTCG_Sheet1.Cells(21, 4).Value = Val(dr("us947111A").ToString)
                sprSTCG_Sheet1.Cells(54, 4).Value = Val(dr("us947Not111A").ToString)
            End If
            dr.Close()
        Else
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            If dr.HasRows Then
                dr.Read()
                LTCG += Val(dr("LTCG10").ToString)
                sprOtherExemptDetails_Sheet1.RowCount += 4
                If Val(dr("ExemptAgriculture").ToString) > 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Agricultural Income"
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("ExemptAgriculture").ToString)
                    i += 1
                End If
                If Val(dr("BuyBackShare").ToString) > 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Buy Back Share"
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("BuyBackShare").ToString)
                    i += 1
                End If
                If Val(dr("LandAcquired").ToString) > 0 Then
                    sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Land Acquired"
                    sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = Val(dr("LandAcquired").ToString)
                    i += 1
                End If
                sprSTCG_Sheet1.Cells(21, 4).Value = Val(dr("us947111A").ToString)
                sprSTCG_Sheet1.Cells(54, 4).Value = Val(dr("us947Not111A").ToString)
            End If
            dr.Close()
        End If
        ' Runs after the short-term cells above are set, so it works with those values in place.
        CalculateTotalCG()
        Dim strCondition1 As String = ""
        ' Only long-term gains on listed shares, securities and fund units that carry a zero tax
        ' rate count toward the exempt long-term total.
        strCondition1 = "(AssetType='Listed Securities/Units' or " &
                                "AssetType='Listed Shares and Securities' or " &
                                "AssetType='Units of UTI or Equity Oriented Mutual Fund' or " &
                                "AssetType='Units of Debts Oriented Mutual Fund' or " &
                                "AssetType='Listed Securities/Units') and " &
                                "CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where " &
                "AssesseeNo='" & intAssesseeNo.ToString & "' " &
                "and AY='" & strAY & "' and " & strCondition1 & ""
        ' Getsqlvalue returns the single summed value; Val turns it into a number that is added to
        ' the CGOther long-term figure.
        LTCG += Val(Getsqlvalue(strsql, Nothing).ToString)
        ' Non-taxable salary is read only for the Non-Resident and R-NOR residential statuses.
        If cboResStatus.Text = "Non-Resident" Or cboResStatus.Text = "R-NOR" Then
            strsql = "Select NonTaxableAmt,NonTaxableDesc From NonTaxableSalary where AssesseeNo = @AssesseeNo And AY =@AY"
            If blnIsMySql = False Then
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.HasRows() Then
                    dr.Read()
                    ' One row is added for the salary entry, and it is filled only when the amount
                    ' is non-zero; the amount is copied as stored, not passed through Val.
                    sprOtherExemptDetails_Sheet1.RowCount += 1

                    If Val(dr("NonTaxableAmt").ToString) <> 0 Then
                        sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dr("NonTaxableDesc").ToString
                        sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = dr("NonTaxableAmt").ToString
                        i += 1
                    End If
                End If
                dr.Close()
            Else
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                Dim dr As MySqlDataReader = cmd.ExecuteReader
                If dr.HasRows() Then
                    dr.Read()
                    sprOtherExemptDetails_Sheet1.RowCount += 1

                    If Val(dr("NonTaxableAmt").ToString) <> 0 Then
                        sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dr("NonTaxableDesc").ToString
                        sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = dr("NonTaxableAmt").ToString
                        i += 1
                    End If
                End If
                dr.Close()
            End If
        End If
        txtInterestExmptIncome.Text = IntExempt
        txtDividendExmptIncome.Text = DivId
        ' A negative long-term total shows as 0, so -5000 displays 0 while 12000 displays 12000.
        txtLTCGExmptIncome.Text = IIf(LTCG < 0, 0, LTCG)
        ' Called again so the handler also runs after the CGOther and salary rows added since the
        ' first call.
        sprOtherExemptDetails_Change(Nothing, Nothing)
        Return Amt
    End Function
End Class
