' These event handlers drive a capital-gain entry form built on FarPoint Spread grids. The main
' sheet holds one column per asset; other sheets hold investments claimed as exemption,
' improvement costs and the set-off figures. Editing a grid recomputes its derived cells and
' rebuilds running totals in text boxes. Pop-up group boxes load or replace database rows for the
' current assessee (intAssesseeNo), year (strAY) and asset (intAssetNo). Toolbar buttons call
' SaveData, which saves the capital gain and then the set-off figures, and move to another form
' based on the income-head check boxes.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Imports BriteRex.API21
Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    Private Sub sprCapitalGain_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprCapitalGain.Change
        '-------------------------------------------------------
        'Purpose        : Calculation of CapitalGain
        '---------------------------------------------------------

        If blnImportExcel Then Exit Sub

        ' The calculation runs first, then the improvement-details step for the changed column.
        ' While blnImportExcel is set, the handler exits above and neither step runs.
        CapitalGainCalculation(e.Row, e.Column)
        EnableImprovementDetails(e.Column)

    End Sub

    ''' <summary>
    ''' Checking the box shows column 7 and locks columns 4 and 5 with a lavender fill so they
    ''' cannot be typed into. Unchecking hides column 6 and unlocks both columns with a white fill.
    ''' </summary>
    Private Sub chkMultipalExemption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultipalExemption.CheckedChanged
        If chkMultipalExemption.Checked = True Then
            sprInvestment_Sheet1.Columns(7).Visible = True
            sprInvestment_Sheet1.Columns(4).Locked = True
            sprInvestment_Sheet1.Columns(5).Locked = True
            sprInvestment_Sheet1.Columns(4).BackColor = Color.FromArgb(236, 229, 255)
            sprInvestment_Sheet1.Columns(5).BackColor = Color.FromArgb(236, 229, 255)
        Else
            sprInvestment_Sheet1.Columns(6).Visible = False
            sprInvestment_Sheet1.Columns(4).Locked = False
            sprInvestment_Sheet1.Columns(5).Locked = False
            sprInvestment_Sheet1.Columns(4).BackColor = Color.White
            sprInvestment_Sheet1.Columns(5).BackColor = Color.White
        End If
    End Sub

    Private Sub sprInvestment_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        ' Advancing forward past the last cell adds one row at the bottom, so entry can continue
        ' without a separate add-row action.
        If e.AdvanceNext Then sprInvestment_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Opens the investment-details box for the active investment row, fills its asset combo from
    ''' the main sheet's columns, then loads the saved exemption rows for that row and totals them.
    ''' </summary>
    Private Sub sprInvestment_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ButtonClicked
        grbInvestmentDetails.Visible = True
        grbInvestmentDetails.Location = New Point(234, 451)
        grbInvestmentDetails.Size = New Point(500, 194)
        grbInvestmentDetails.BringToFront()
        Dim ctAssetNo As New ComboBoxCellType
        ' The upper bound NonEmptyColumnCount - 2 gives one slot per asset column after column 0.
        ' With 4 non-empty columns, slots 0..2 get "1", "2", "3"; a column whose row 0 is blank
        ' leaves its slot Nothing.
        Dim strAssetNo(sprCapitalGain_Sheet1.NonEmptyColumnCount - 2) As String
        Dim i As Integer
        Dim dtTable As DataTable
        ' The row number is stored 1-based and used as Srno in the query below, so active row 0
        ' reads Srno 1.
        intExemptionSrNo = sprInvestment_Sheet1.ActiveRowIndex + 1
        ctAssetNo.AutoSearch = AutoSearch.SingleCharacter
        ctAssetNo.Editable = False
        ctAssetNo.MaxDrop = 15
        For i = 1 To sprCapitalGain_Sheet1.NonEmptyColumnCount - 1
            If sprCapitalGain_Sheet1.Cells(0, i).Text <> "" Then
                strAssetNo(i - 1) = i.ToString()
            End If
        Next i
        ctAssetNo.Items = strAssetNo
        sprInvestmentDetails_Sheet1.Columns(0).CellType = ctAssetNo

        ' The totals restart at 0 on each opening, so reopening the box does not add to the old
        ' sums.
        txtTotalInvestment.Text = 0
        txtTotalExemption.Text = 0
        dtTable = New DataTable
        strSql = "select * from CGExemption where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Srno=" & intExemptionSrNo.ToString & ""
        dtTable = Connect.GetTable(strSql)
        For i = 0 To dtTable.Rows.Count - 1
            ' A row is inserted when i reaches the current last row, so one empty row always stays
            ' below the loaded data. Starting with 1 row, i=0 inserts a row, giving 2; at i=1 the
            ' test is 1<=1, so another is added.
            If sprInvestmentDetails_Sheet1.RowCount - 1 <= i Then sprInvestmentDetails_Sheet1.Rows.Add(i, 1)


            ' DBNull columns become empty strings, so the cells show blank instead of failing on a
            ' null value.
            sprInvestmentDetails_Sheet1.Cells(i, 0).Value = IIf(IsDBNull(dtTable.Rows(i).Item("AssetNo")), "", dtTable.Rows(i).Item("AssetNo"))
            sprInvestmentDetails_Sheet1.Cells(i, 1).Value = IIf(IsDBNull(dtTable.Rows(i).Item("CapitalGain")), "", dtTable.Rows(i).Item("CapitalGain"))
            sprInvestmentDetails_Sheet1.Cells(i, 2).Value = IIf(IsDBNull(dtTable.Rows(i).Item("Investment")), "", dtTable.Rows(i).Item("Investment"))
            sprInvestmentDetails_Sheet1.Cells(i, 3).Value = IIf(IsDBNull(dtTable.Rows(i).Item("Exemption")), "", dtTable.Rows(i).Item("Exemption"))

            ' Val turns an empty cell into 0, so rows with null amounts add nothing to the totals.
            txtTotalInvestment.Text = Val(txtTotalInvestment.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 2).Value)
            txtTotalExemption.Text = Val(txtTotalExemption.Text) + Val(sprInvestmentDetails_Sheet1.Cells(i, 3).Value)
        Next i

    End Sub
    ''' <summary>
    ''' Replaces the saved improvement rows for the current asset with the grid's rows. It then
    ''' writes the total to the main sheet and recalculates.
    ''' </summary>
    Private Sub btnImprovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovement.Click
        '--------------------------------------------------------------------------------------
        'Purpose        : Save Improvement Details
        'Created Date   : 25 Mar 2008
        '--------------------------------------------------------------------------------------
        Dim dsImprovementDetails As New DataSet
        Dim dtImprovementDetails As New DataTable
        Dim drow As DataRow
        Dim intRow As Integer
        Dim btn As New ButtonCellType
        grbInvestmentDetails.Visible = False

        '***********Improvement Details Savings Start***********
        strSql = "Delete from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & intAssetNo.ToString & " and AY='" & strAY & "'"
        ' The delete must come first; otherwise saving the same asset twice would leave duplicate
        ' rows.
        Connect.RunSql(strSql)


        ' Because it runs after the delete, this select returns an empty table that keeps the
        ' column layout new rows are built on. UpdateDataSet later uses the same statement.
        strSql = "Select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & intAssetNo.ToString & " and AY='" & strAY & "'"
        dsImprovementDetails = Connect.FillDataSet(strSql)
        dtImprovementDetails = dsImprovementDetails.Tables(0)

        ' Every row from 0 to NonEmptyRowCount - 1 is written; blank cost cells are stored as 0
        ' through Val.
        For intRow = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1

            drow = dtImprovementDetails.NewRow
            drow.Item("AssesseeNo") = intAssesseeNo.ToString
            drow.Item("AY") = strAY
            drow.Item("AssetNo") = intAssetNo.ToString
            drow.Item("ImprovementFY") = sprImprovement_Sheet1.Cells(intRow, 0).Text
            drow.Item("ImprovementCost") = Val(sprImprovement_Sheet1.Cells(intRow, 1).Value)
            drow.Item("ImprovementCostIndex") = Val(sprImprovement_Sheet1.Cells(intRow, 2).Value)
            drow.Item("CostRate") = sprImprovement_Sheet1.Cells(intRow, 3).Text
            dtImprovementDetails.Rows.Add(drow)
        Next intRow

        Connect.UpdateDataSet(strSql, dtImprovementDetails)
        '***********Improvement Details Savings Ended***********

        grbImprovement.Visible = False
        If Val(txtTotalImprovement.Text) > 0 Then
            ' The asset number doubles as the main sheet's column index, so asset n's improvement
            ' total goes to row 16 of column n.
            sprCapitalGain_Sheet1.Cells(16, intAssetNo).Value = Val(txtTotalImprovement.Text)
            btn.Text = Val(txtTotalImprovement.Text)
            sprCapitalGain_Sheet1.Cells(16, intAssetNo).CellType = btn
        Else
            ' With a zero or blank total, the button shows its caption again and row 16's value is
            ' left as it was.
            btn.Text = "Improvement Details"
            sprCapitalGain_Sheet1.Cells(16, intAssetNo).CellType = btn
        End If

        ' The recalculation starts at row 14 of the same asset column, so values that depend on
        ' the new improvement figure are refreshed.
        CapitalGainCalculation(14, intAssetNo)
    End Sub

    Private Sub sprInvestmentDetails_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestmentDetails.Advance
        '--------------------------------------------------------------------------------------
        'Purpose        : Advance Event
        'Created Date   : 25 Mar 2008
        '--------------------------------------------------------------------------------------
        If e.AdvanceNext Then
            ' Adds one row at the current end whenever the user advances past the last cell.
            sprInvestmentDetails_Sheet1.Rows.Add(sprInvestmentDetails_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprInvestmentDetails_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestmentDetails.ComboCloseUp
        '--------------------------------------------------------------------------------------
        'Purpose        : ComboBox Closeup Event
        'Created Date   : 25 Mar 2008
        '--------------------------------------------------------------------------------------
        sprInvestmentDetails_Sheet1.Cells(e.Row, 1).Value = Val(sprCapitalGain_Sheet1.Cells(19, sprInvestmentDetails_Sheet1.Cells(e.Row, 0).Value).Value)
        ' The asset number chosen in column 0 picks the main-sheet column, and that column's row
        ' 19 is copied into column 1. The two Tab keystrokes move focus past column 1 to column 2
        ' for the investment amount.
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")

    End Sub
    ''' <summary>
    ''' Saves the capital gain first, then writes the five set-off figures to TaxDetails. It then
    ''' reloads dtTaxDetails, updates the "CG" income head, ticks chkCG and clears the form's change
    ''' tracking.
    ''' </summary>
    Private Sub SaveData()
        Dim StrTaxDetails As String

        SaveCapitalGain()

        '****************************CapitalGain SetOff Details Start****************************
        dtTaxDetails.Clear()
        StrTaxDetails = ""
        ' Each field follows the same rule. If column 7 of set-off rows 1 to 5 is positive, that
        ' value is stored; otherwise the negated row 7 value of columns 2 to 6 is stored. For
        ' example, Cells(1,7)=0 and Cells(7,2)=15000 give STCG111A=-15000.
        If Val(sprCGSetOff_Sheet1.Cells(1, 7).Value) > 0 Then
            StrTaxDetails = "set STCG111A=" & (Val(sprCGSetOff_Sheet1.Cells(1, 7).Value)).ToString & ""
        Else
            StrTaxDetails = "set STCG111A=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 2).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(2, 7).Value) > 0 Then
            StrTaxDetails = StrTaxDetails & ", STCG30=" & (Val(sprCGSetOff_Sheet1.Cells(2, 7).Value)).ToString & ""
        Else
            StrTaxDetails = StrTaxDetails & ", STCG30=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 3).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(3, 7).Value) > 0 Then
            StrTaxDetails = StrTaxDetails & ", STCGOther=" & (Val(sprCGSetOff_Sheet1.Cells(3, 7).Value)).ToString & ""
        Else
            StrTaxDetails = StrTaxDetails & ", STCGOther=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 4).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(4, 7).Value) > 0 Then
            StrTaxDetails = StrTaxDetails & ", LTCG10=" & (Val(sprCGSetOff_Sheet1.Cells(4, 7).Value)).ToString & ""
        Else
            StrTaxDetails = StrTaxDetails & ", LTCG10=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 5).Value)).ToString & ""
        End If
        If Val(sprCGSetOff_Sheet1.Cells(5, 7).Value) > 0 Then
            StrTaxDetails = StrTaxDetails & ", LTCG20=" & (Val(sprCGSetOff_Sheet1.Cells(5, 7).Value)).ToString & ""
        Else
            StrTaxDetails = StrTaxDetails & ", LTCG20=" & (-Val(sprCGSetOff_Sheet1.Cells(7, 6).Value)).ToString & ""
        End If
        ' All five assignments go into a single UPDATE for this assessee and year.
        strSql = "Update TaxDetails " & StrTaxDetails & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Connect.RunSql(strSql)

        ' dtTaxDetails was cleared before the update and is refilled here with strQsql, so it
        ' reflects the values just written.
        dtTaxDetails = Connect.GetTable(strQsql)
        Connect.UpdateIncHeads("CG")

        frmIncomeHead.chkCG.Checked = True
        ResetChanges(FormChangedComponent1)

    End Sub
    Private Sub TsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' The form always saves before navigating. blnNext is set even when blnCntrl stops the
        ' form switch below.
        SaveData()
        blnNext = True
        If blnCntrl Then Exit Sub

        ' Other sources comes next if chkOS is ticked; otherwise deductions. The assessee index
        ' and this form are both hidden.
        If frmIncomeHead.chkOS.Checked Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        Else
            frmDeduction.Show()
            frmDeduction.BringToFront()
        End If

        frmAssesseeIndex.Visible = False
        Me.Visible = False
    End Sub

    Private Sub TsbBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        ' Back goes to the first ticked head in the order business, house property, salary, or
        ' else to the income-head form. Nothing is saved on this path.
        If frmIncomeHead.chkBP.Checked Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkHP.Checked Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        blnBack = True
        Me.Visible = False
    End Sub

    Private Sub TsbHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        ' Home shows the assessee index without saving this form.
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' A single handler serves the hover event of every listed button; the sender tells
    ''' MouseHoverEvent which button to recolour.
    ''' </summary>
    Private Sub btnDeemedCapital_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestment.MouseHover, btnInvestmentOk.MouseHover, btnImprovement.MouseHover, btnDeemedCapital.MouseHover, btnDeemedOK.MouseHover, btnBusiness.MouseHover, btnCG.MouseHover, btnCGOthers.MouseHover, btnDTAAOk.MouseHover, btnDeduction.MouseHover, btnHP.MouseHover, btnOS.MouseHover, btnSalary.MouseHover, btnTaxDetails.MouseHover
        '-------------------------------------------------------------------------------------------------
        'Purpose        : Applying Color for Flat Button
        'Created Date   : 25 Mar 2008
        '-------------------------------------------------------------------------------------------------
        MouseHoverEvent(sender)
    End Sub

    ''' <summary>
    ''' Mirror of the hover handler: MouseLeaveEvent receives the sender to undo that button's
    ''' colouring.
    ''' </summary>
    Private Sub btnDeemedCapital_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestment.MouseLeave, btnInvestmentOk.MouseLeave, btnImprovement.MouseLeave, btnDeemedCapital.MouseLeave, btnDeemedOK.MouseLeave, btnBusiness.MouseLeave, btnCG.MouseLeave, btnCGOthers.MouseLeave, btnDTAAOk.MouseLeave, btnDeduction.MouseLeave, btnHP.MouseLeave, btnOS.MouseLeave, btnSalary.MouseLeave, btnTaxDetails.MouseLeave
        '-------------------------------------------------------------------------------------------------
        'Purpose        :Removing Color for Flat Button
        'Created Date   : 25 Mar 2008
        '-------------------------------------------------------------------------------------------------
        MouseLeaveEvent(sender)
    End Sub

    Private Sub sprImprovement_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImprovement.Advance
        '--------------------------------------------------------------------------------------
        'Purpose        : Advance Event
        'Created Date   : 25 Mar 2008
        '--------------------------------------------------------------------------------------
        If e.AdvanceNext Then
            ' Adds one row at the end when advancing past the last cell.
            sprImprovement_Sheet1.Rows.Add(sprImprovement_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprImprovement_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprImprovement.Change
        '--------------------------------------------------------------------------------------
        'Purpose        : Value Change Event
        'Created Date   : 25 Mar 2008
        '--------------------------------------------------------------------------------------
        If e.Column = 2 Then Exit Sub
        ' Column 2 holds the computed value, so edits there exit early. For an LTCG asset with a
        ' year in column 0, the cost is indexed: cost / SearchCostIndex(year) × intSaleIndex. For
        ' example, cost 100000, year index 500 and sale index 1000 give 200000, and column 3 shows
        ' "1000 / 500".
        If Trim(sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text) = "LTCG" And sprImprovement_Sheet1.Cells(e.Row, 0).Value <> Nothing Then
            sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value) / SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text) * intSaleIndex
            sprImprovement_Sheet1.Cells(e.Row, 3).Value = intSaleIndex.ToString & " / " & SearchCostIndex(sprImprovement_Sheet1.Cells(e.Row, 0).Text).ToString
        Else
            ' When the asset is not marked LTCG or no year is set, the plain cost is copied
            ' unindexed.
            sprImprovement_Sheet1.Cells(e.Row, 2).Value = Val(sprImprovement_Sheet1.Cells(e.Row, 1).Value)
        End If

        ' The total is rebuilt from every row on each change and rounded at each step, so deleted
        ' or edited rows never leave a stale sum.
        txtTotalImprovement.Text = 0
        For intRow As Int16 = 0 To sprImprovement_Sheet1.NonEmptyRowCount - 1
            txtTotalImprovement.Text = Math.Round(Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(intRow, 2).Value))
        Next intRow
    End Sub

    Private Sub sprInvestment_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprInvestment.Change
        Dim dbInvest, dbCG, dbSaleSaleValue, dbCost, dbExempt, dbIndex As Double
        Dim strChangeType As String
        Dim intRow As Int16
        ' Column 5 holds this handler's result, so a change there skips recalculation and only
        ' re-totals. Changes to columns 0 or 1 first run CheckAllowableExemption for the row.
        If e.Column <> 5 Then
            If e.Column = 0 Or e.Column = 1 Then
                CheckAllowableExemption(1, e.Row)
            End If
            dbCG = Val(sprCapitalGain_Sheet1.Cells(19, intAssetNo).Value)

            ' When the sale-value cell (row 6) is a button cell, row 18 is added to the row 19
            ' gain.
            If TypeOf (sprCapitalGain_Sheet1.Cells(6, intAssetNo).CellType) Is ButtonCellType Then
                dbCG = Val(sprCapitalGain_Sheet1.Cells(19, intAssetNo).Value) + Val(sprCapitalGain_Sheet1.Cells(18, intAssetNo).Value)
            End If
            dbSaleSaleValue = Val(sprCapitalGain_Sheet1.Cells(6, intAssetNo).Value)
            dbCost = Val(sprCapitalGain_Sheet1.Cells(14, intAssetNo).Value)
            dbIndex = Val(sprCapitalGain_Sheet1.Cells(18, intAssetNo).Value)
            dbExempt = Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value)
            strChangeType = sprInvestment_Sheet1.Cells(e.Row, 1).Text
            Select Case strChangeType
                Case "54F"
                    If dbIndex = 0 Then dbIndex = 1
                    ' Under 54F the gain is scaled by the amount in column 4 over (sale − cost) ×
                    ' index. An index of 0 is replaced by 1. For example, gain 300000, sale
                    ' 1000000, cost 400000, index 1 and column 4 500000 give 250000. The result is
                    ' then capped at the column 4 amount.
                    dbInvest = Math.Round(dbCG / ((dbSaleSaleValue - dbCost) * dbIndex) * Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value))
                    If dbInvest >= Val(sprInvestment_Sheet1.Cells(e.Row, 4).Value) Then dbInvest = sprInvestment_Sheet1.Cells(e.Row, 4).Value
                    dbInvest = IIf(dbExempt < dbInvest, dbExempt, dbInvest)
                Case "54EC"
                    ' Under 54EC the result is the smaller of gain and investment, capped at
                    ' 5000000.
                    dbInvest = IIf(dbCG < dbExempt, dbCG, dbExempt)
                    If dbInvest > 5000000 Then dbInvest = 5000000
                Case Else
                    ' Any other code takes the smaller of the investment and the gain.
                    dbInvest = IIf(dbExempt < dbCG, dbExempt, dbCG)
            End Select
            ' Negative results are stored as 0, and the value is rounded to a whole number.
            sprInvestment_Sheet1.Cells(e.Row, 5).Value = Math.Round(IIf(dbInvest < 0, 0, dbInvest))
        End If
        ' The exemption total is summed again from column 5 of all rows, including after a column
        ' 5 edit.
        txtTotalCGExempt.Text = 0
        For intRow = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(intRow, 5).Value)
        Next intRow
    End Sub

    Private Sub sprInvestment_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        If e.Column = 0 Then
            ' A description such as "Agricultural Land-54B" is split at the hyphen: "54B" goes to
            ' column 1 and "Agricultural Land" stays in column 0, then two Tabs skip past the
            ' code.
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(1)
                sprInvestment_Sheet1.Cells(e.Row, 0).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Else
                ' Items with no hyphen, such as "Capital Gain Account Scheme", carry no code. Tab
                ' moves to column 1 and F4 opens its drop-down so a code can be picked by hand.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{F4}")
            End If
        ElseIf e.Column = 1 Then
            CheckAllowableExemption(1, e.Row)
        End If

    End Sub

    ''' <summary>
    ''' Loads the investment description and code drop-downs: the shorter lists for "STCG", the
    ''' fuller lists for any other value. Column 0 stays editable so free text can be typed; column
    ''' 1 takes codes from its list.
    ''' </summary>
    Private Sub InvestItemList(ByVal strItem As String)
        Dim types(), strChangeTypeCode() As String
        Dim ctChangeType, ctChangeTypeCode As New ComboBoxCellType
        Select Case strItem
            Case "STCG"
                types = New String() {"Agricultural Land-54B", "Capital Gain Account Scheme", "Capital Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB", "Industrial Undertaking from urban area-54G", "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                strChangeTypeCode = New String() {"54B", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "115F", "54EE"}
            Case Else
                types = New String() {"Agricultural Land-54B", "Bonds of National Highways Authority of India-54EC", "Bonds of Rural Electrification Corporation Ltd-54EC", "Bonds of Power Finance Corporation-54EC", "Bonds of Indian Railways Finance Corporation-54EC", "Capital Gain Account Scheme", "Capital Asset Held Under Trust-11(1A)", "Eligible Issue of Equity Share Capital-54ED", "Equity Shares of an Eligible Company-54GB", "Industrial Undertaking from urban area-54G", "Industrial Undertaking from urban area to SEZ-54GA", "Industrial Undertaking-54D", "Residential Property-54F", "Residential Property-54", "Specified Asset for NRI-115F", "Units of Specified Fund (to Finance Start Ups)-54EE"}
                strChangeTypeCode = New String() {"54B", "54EC", "11(1A)", "54ED", "54GB", "54G", "54GA", "54D", "54F", "54", "115F", "54EE"}
        End Select
        ctChangeType.Items = types
        ctChangeType.AutoSearch = AutoSearch.SingleCharacter
        ctChangeType.Editable = True
        ctChangeType.MaxDrop = 20
        ctChangeType.ListWidth = 0
        sprInvestment_Sheet1.Columns(0).CellType = ctChangeType

        ctChangeTypeCode.Items = strChangeTypeCode
        ctChangeTypeCode.AutoSearch = AutoSearch.SingleCharacter
        ctChangeTypeCode.MaxDrop = 20
        ctChangeTypeCode.ListWidth = 0
        sprInvestment_Sheet1.Columns(1).CellType = ctChangeTypeCode
    End Sub


End Class
