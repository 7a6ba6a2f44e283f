' Runs the "other sources" income screen, where several grids (other income, accrued NSC interest,
' minor income, common expenses) share one activeSpread field that each MouseDown handler sets, so
' the Delete, Ctrl+X and print handlers act on whichever grid was clicked last. The
' immovable-asset panel's save writes a taxable total back into the other-income grid, replaces
' the assessee's OthIncomeImmovable rows for the assessment year, and then recomputes taxable
' income. NSC interest rates are chosen from the issue option buttons and the investment date. The
' section buttons call TsbNext_Click with blnCntrl set, open the chosen section form and hide this
' one.
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    Private Sub UpdateRemarkColumn()

    End Sub

    ''' <summary>
    ''' Clicking a grid makes it the target of the delete and print commands below, so a user must
    ''' click a grid before those commands act on it.
    ''' </summary>
    Private Sub sprOthIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOthIncome.MouseDown
        activeSpread = sprOthIncome
    End Sub

    Private Sub sprAINSC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAINSC.MouseDown
        activeSpread = sprAINSC
    End Sub

    Private Sub sprMinorIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    Private Sub sprAINSC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprAINSC.KeyDown
        ' Key code 46 is Keys.Delete. It deletes from the grid held in BriteRexMain.activeSpread,
        ' not necessarily the grid that raised the event.
        If e.KeyValue = 46 Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        End If

    End Sub

    Private Sub sprMinorIncome_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprMinorIncome.KeyDown
        If e.KeyValue = 46 Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        ElseIf e.KeyValue = 13 And sprMinorIncome_Sheet1.ActiveColumnIndex = 5 Then
            ' Builds the editor event arguments from the current row and column so the click
            ' handler sees the same cell a real button click would report.
            sprMinorIncome_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprMinorIncome), sprMinorIncome.EditingControl, sprMinorIncome_Sheet1.ActiveRowIndex, sprMinorIncome_Sheet1.ActiveColumnIndex))
        End If


    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim strPrintHeader As String

        ' Only the NSC grid gets a header with the assessment year, assessee name and a title
        ' line. For any other grid the header variable is still Nothing when passed to PrintSpr.
        If activeSpread.Name = "sprAINSC" Then
            strPrintHeader = "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1A.Y. " & strAY & "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1Name: " & strAssesseeName & "/n/n/n" & "/fz" & Chr(34) & "10" & Chr(34) & "/fb1Accrued Interest on NSC /n"
        End If
        PrintSpr(activeSpread, strPrintHeader, "TaxPro IT")

    End Sub

    ''' <summary>
    ''' Performs the same printing as ToolStripMenuItem3, so two menu entries give identical output.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim strPrintHeader As String

        If activeSpread.Name = "sprAINSC" Then
            strPrintHeader = "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1A.Y. " & strAY & "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1Name: " & strAssesseeName & "/n/n/n" & "/fz" & Chr(34) & "10" & Chr(34) & "/fb1Accrued Interest on NSC /n"
        End If
        PrintSpr(activeSpread, strPrintHeader, "TaxPro IT")
    End Sub

    Private Sub sprOthIncome_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles sprOthIncome.KeyPress
        ' Character 24 is the control code produced by Ctrl+X, used here as a delete-rows
        ' shortcut.
        If e.KeyChar = Convert.ToChar(24) Then
            DeleteRows(activeSpread)
            ' Recomputes taxable income straight after deletion, so totals never include the
            ' removed rows.
            CalcTaxableIncome()
        End If
    End Sub

    ''' <summary>
    ''' Collapses the immovable-asset panel, writes its taxable total into row intRowNo of the
    ''' other-income grid, rebuilds the stored rows for this assessee and year, then recomputes
    ''' taxable income. intRowNo must point at the row that opened the panel.
    ''' </summary>
    Private Sub btnSaveImmovable_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveImmovable.Click
        Dim intCount As Short
        Dim dtImmovable As DataTable
        Dim drImmovable As DataRow
        Dim dblTemp As Double
        grbImmovable.Visible = False
        ' Sums the five category amounts, including txtTotalImovable and txtAmtOthWCon. Val treats
        ' blank or non-numeric text as 0.
        dblTemp = Val(txtAmtMoney.Text) + Val(txtAmtImmWoutCon.Text) + Val(txtAmtOthWoutCon.Text) + Val(txtTotalImovable.Text) + Val(txtAmtOthWCon.Text)
        ' A total of 50000 or less counts as nothing. For example, 30000 + 15000 = 45000 becomes
        ' 0, while 30000 + 25000 = 55000 is written as 55000.
        If Val(dblTemp) <= 50000 Then
            dblTemp = 0
        End If
        ' The same amount goes into column 5 as text and column 2 as a value, so both the display
        ' and any calculation reading column 2 match.
        sprOthIncome_Sheet1.Cells(intRowNo, 5).Text = dblTemp
        sprOthIncome_Sheet1.Cells(intRowNo, 2).Value = dblTemp

        grbImmovable.Visible = False
        dtImmovable = New DataTable
        intCount = 0
        ' Deleting first makes each save a full replacement, so saving twice does not duplicate
        ' rows. Quotes in strAY are doubled so they stay inside the SQL literal.
        StrSql = "delete from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        Connect.RunSql(StrSql)
        ' Because it runs after the delete, this query returns an empty table that still carries
        ' the column layout. The new rows are built on it, and the same statement is later handed
        ' to UpdateDataSet.
        StrSql = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtImmovable = Connect.GetTable(StrSql)
        ' Each fixed category gets a row only when its amount is positive, so blank or zero
        ' entries leave nothing in the table.
        If Val(txtAmtMoney.Text) > 0 Then
            drImmovable = dtImmovable.NewRow
            drImmovable("AssesseeNo") = intAssesseeNo.ToString
            drImmovable("AY") = strAY.ToString
            drImmovable("AssetType") = "Money"
            drImmovable("Description") = txtDesMoney.Text
            drImmovable("Difference") = txtAmtMoney.Text
            dtImmovable.Rows.Add(drImmovable)
        End If
        If Val(txtAmtImmWoutCon.Text) > 0 Then
            drImmovable = dtImmovable.NewRow
            drImmovable("AssesseeNo") = intAssesseeNo.ToString
            drImmovable("AY") = strAY.ToString
            drImmovable("AssetType") = "ImmovableWithoutConsideration"
            drImmovable("Description") = txtDesImmWoutCon.Text
            drImmovable("Difference") = txtAmtImmWoutCon.Text
            dtImmovable.Rows.Add(drImmovable)
        End If
        If Val(txtAmtOthWoutCon.Text) > 0 Then
            drImmovable = dtImmovable.NewRow
            drImmovable("AssesseeNo") = intAssesseeNo.ToString
            drImmovable("AY") = strAY.ToString
            drImmovable("AssetType") = "OthWithoutConsideration"
            drImmovable("Description") = txtDesOthWoutCon.Text
            drImmovable("Difference") = txtAmtOthWoutCon.Text
            dtImmovable.Rows.Add(drImmovable)
        End If
        ' Unlike the other fixed categories, this one is included when its fair-value box is
        ' positive, and it also stores stamp duty and consideration.
        If Val(txtFairOthWCon.Text) > 0 Then
            drImmovable = dtImmovable.NewRow
            drImmovable("AssesseeNo") = intAssesseeNo.ToString
            drImmovable("AY") = strAY.ToString
            drImmovable("AssetType") = "OthInadequateConsideration"
            drImmovable("Description") = txtDesOthWCon.Text
            drImmovable("StampDutyPaid") = txtFairOthWCon.Text
            drImmovable("PurchaseConsideration") = txtConOthWCon.Text
            drImmovable("Difference") = txtAmtOthWCon.Text
            dtImmovable.Rows.Add(drImmovable)
        End If
        ' NonEmptyRowCount limits the loop to rows that hold data. An empty grid adds no rows.
        For intCount = 0 To sprImovableProperty_Sheet1.NonEmptyRowCount - 1
            drImmovable = dtImmovable.NewRow
            drImmovable("AssesseeNo") = intAssesseeNo.ToString
            drImmovable("AY") = strAY.ToString
            drImmovable("AssetType") = "ImmovalbleInadequate"
            drImmovable("Description") = sprImovableProperty_Sheet1.Cells(intCount, 0).Text
            ' Val turns empty or non-numeric cells into 0 instead of failing the save.
            drImmovable("StampDutyPaid") = Val(sprImovableProperty_Sheet1.Cells(intCount, 1).Value)
            drImmovable("PurchaseConsideration") = Val(sprImovableProperty_Sheet1.Cells(intCount, 2).Value)
            drImmovable("Difference") = Val(sprImovableProperty_Sheet1.Cells(intCount, 3).Value)
            dtImmovable.Rows.Add(drImmovable)
        Next
        ' The save happens before recalculation so CalcTaxableIncome sees the updated grid total.
        Connect.UpdateDataSet(StrSql, dtImmovable)
        CalcTaxableIncome()
    End Sub

    ''' <summary>
    ''' Sets the shared dblNSCIntRate for one row of the NSC grid. Column 0 holds the issue name and
    ''' column 1 the investment date. The option buttons decide whether the issue-IX bands, the
    ''' dated table in DisplayNSCInterestRate, or a per-row choice applies.
    ''' </summary>
    Private Sub CalcAINSCIntRate(ByVal Row As Long)
        If rdobothVIIandIXissue.Checked Then
            ' With both issues selected, rows marked "VIII Issue" use the dated table, but only
            ' when the date text parses. Otherwise dblNSCIntRate keeps its previous value.
            If sprAINSC_Sheet1.Cells(Row, 0).Text = "VIII Issue" Then
                If IsDate(sprAINSC_Sheet1.Cells(Row, 1).Text) Then
                    DisplayNSCInterestRate(CDate(sprAINSC_Sheet1.Cells(Row, 1).Text))
                End If
            Else
                ' This branch has no IsDate guard, so column 1 must hold a valid date or CDate
                ' throws. Bands are tested in order, and the first upper bound the date is below
                ' wins.
                Select Case CDate(sprAINSC_Sheet1.Cells(Row, 1).Text)

                    ' For example, 15/06/2012 is not before 01/04/2012 but is before 31/03/2013,
                    ' giving 9.10. Anything from 31/03/2014 on gives 8.99, the same as the two
                    ' bands before it.
                    Case Is < DateValue("01/04/2012")
                        dblNSCIntRate = "8.89"
                    Case Is < DateValue("31/03/2013")
                        dblNSCIntRate = "9.10"
                    Case Is < DateValue("31/03/2014")
                        dblNSCIntRate = "8.99"
                    Case Is < DateValue("31/03/2015")
                        dblNSCIntRate = "8.99"
                    Case Else

                        dblNSCIntRate = "8.99"
                End Select
            End If
        ElseIf rdoIXIssue.Checked Then
            ' Issue IX alone uses the same bands for every row, whatever column 0 says.
            Select Case CDate(sprAINSC_Sheet1.Cells(Row, 1).Text)
                Case Is < DateValue("01/04/2012")
                    dblNSCIntRate = "8.89"
                Case Is < DateValue("31/03/2013")
                    dblNSCIntRate = "9.10"
                Case Is < DateValue("31/03/2014")
                    dblNSCIntRate = "8.99"
                Case Is < DateValue("31/03/2015")
                    dblNSCIntRate = "8.99"
                Case Else
                    dblNSCIntRate = "8.99"
            End Select
        Else
            ' With neither issue option set, every row with a parseable date uses the dated table.
            If IsDate(sprAINSC_Sheet1.Cells(Row, 1).Text) Then
                DisplayNSCInterestRate(CDate(sprAINSC_Sheet1.Cells(Row, 1).Text))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Looks up the NSC rate for an investment date and stores it in dblNSCIntRate rather than
    ''' returning it.
    ''' </summary>
    Public Sub DisplayNSCInterestRate(investmentDate As Date)

        Dim IsDateBetween As Boolean = True
        ' This is a Select Case True pattern: the first Case whose range test evaluates to True is
        ' taken. Both ends of each range are inclusive.
        Select Case IsDateBetween
            ' The literals are day-first, so DateValue must parse them under a day-first system
            ' date format.
            Case investmentDate >= DateValue("01/04/2025") AndAlso
            investmentDate <= DateValue("31/03/2026")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/01/2025") AndAlso
                 investmentDate <= DateValue("31/03/2025")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/10/2024") AndAlso
                 investmentDate <= DateValue("31/12/2024")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/07/2024") AndAlso
                 investmentDate <= DateValue("30/09/2024")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/04/2024") AndAlso
                 investmentDate <= DateValue("30/06/2024")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/01/2024") AndAlso
                 investmentDate <= DateValue("31/03/2024")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/10/2023") AndAlso
                 investmentDate <= DateValue("31/12/2023")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/07/2023") AndAlso
                 investmentDate <= DateValue("30/09/2023")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/04/2023") AndAlso
                   investmentDate <= DateValue("30/06/2023")
                dblNSCIntRate = "7.7"
            Case investmentDate >= DateValue("01/01/2023") AndAlso
                  investmentDate <= DateValue("31/03/2023")
                dblNSCIntRate = "7.0"
            Case investmentDate >= DateValue("01/10/2022") AndAlso
                  investmentDate <= DateValue("31/12/2022")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/07/2022") AndAlso
                 investmentDate <= DateValue("30/09/2022")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/04/2022") AndAlso
                  investmentDate <= DateValue("30/06/2022")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/01/2022") AndAlso
                  investmentDate <= DateValue("31/03/2022")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/10/2021") AndAlso
                investmentDate <= DateValue("31/12/2021")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/07/2021") AndAlso
                investmentDate <= DateValue("30/09/2021")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/04/2021") AndAlso
                investmentDate <= DateValue("30/06/2021")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/01/2021") AndAlso
                investmentDate <= DateValue("31/03/2021")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/10/2020") AndAlso
                investmentDate <= DateValue("31/12/2020")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/07/2020") AndAlso
                 investmentDate <= DateValue("30/09/2020")
                dblNSCIntRate = "6.8"
            Case investmentDate >= DateValue("01/04/2020") AndAlso
                 investmentDate <= DateValue("30/06/2020")
                dblNSCIntRate = "6.8"
            ' Some bands span more than a quarter. For example, 15/02/2020 falls in 01/10/2019 to
            ' 31/03/2020 and gets 7.9.
            Case investmentDate >= DateValue("01/10/2019") AndAlso
                investmentDate <= DateValue("31/03/2020")
                dblNSCIntRate = "7.9"
            Case investmentDate >= DateValue("01/07/2019") AndAlso
                investmentDate <= DateValue("30/09/2019")
                dblNSCIntRate = "7.9"
            Case investmentDate >= DateValue("01/01/2019") AndAlso
                 investmentDate <= DateValue("30/06/2019")
                dblNSCIntRate = "8.0"
            Case investmentDate >= DateValue("01/10/2018") AndAlso
            investmentDate <= DateValue("31/12/2018")
                dblNSCIntRate = "8.0"
            Case investmentDate >= DateValue("01/01/2018") AndAlso
                 investmentDate <= DateValue("30/09/2018")
                dblNSCIntRate = "7.60"
            Case investmentDate >= DateValue("01/07/2017") AndAlso
                 investmentDate <= DateValue("31/12/2017")
                dblNSCIntRate = "7.8"
            Case investmentDate >= DateValue("01/04/2017") AndAlso
                 investmentDate <= DateValue("30/06/2017")
                dblNSCIntRate = "7.9"
            Case investmentDate >= DateValue("01/10/2016") AndAlso
                 investmentDate <= DateValue("31/03/2017")
                dblNSCIntRate = "8.0"
            Case investmentDate >= DateValue("01/04/2016") AndAlso
                investmentDate <= DateValue("30/09/2016")
                dblNSCIntRate = "8.1"
            Case investmentDate >= DateValue("01/04/2013") AndAlso
                 investmentDate <= DateValue("31/03/2016")
                dblNSCIntRate = "8.5"
            Case investmentDate >= DateValue("01/04/2012") AndAlso
                 investmentDate <= DateValue("31/03/2013")
                dblNSCIntRate = "8.6"
            Case investmentDate >= DateValue("01/12/2011") AndAlso
                 investmentDate <= DateValue("31/03/2012")
                dblNSCIntRate = "8.4"
            Case investmentDate >= DateValue("01/03/2003") AndAlso
                 investmentDate <= DateValue("30/11/2011")
                dblNSCIntRate = "8.0"
            Case investmentDate >= DateValue("01/03/2002") AndAlso
                 investmentDate <= DateValue("28/02/2003")
                dblNSCIntRate = "9.0"
            Case investmentDate >= DateValue("01/03/2001") AndAlso
                 investmentDate <= DateValue("28/02/2002")
                dblNSCIntRate = "9.5"
            Case investmentDate >= DateValue("15/01/2000") AndAlso
                 investmentDate <= DateValue("28/02/2001")
                dblNSCIntRate = "9.5"
            Case investmentDate >= DateValue("01/01/1999") AndAlso
                 investmentDate <= DateValue("14/01/2000")
                dblNSCIntRate = "11.5"
            Case investmentDate >= DateValue("08/05/1989") AndAlso
                 investmentDate <= DateValue("31/12/1998")
                dblNSCIntRate = "12"
            ' The ranges run without gaps from 08/05/1989 to 31/03/2026, so 0 results only for
            ' dates outside that span.
            Case Else
                dblNSCIntRate = 0
        End Select
    End Sub

    ''' <summary>
    ''' When forward navigation leaves the grid, a row is appended so entry can continue without
    ''' adding rows by hand.
    ''' </summary>
    Private Sub sprMinorIncome_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext Then
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOthIncomeCommonExpences_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOthIncomeCommonExpences.Advance
        If e.AdvanceNext Then
            sprOthIncomeCommonExpences_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOthIncomeCommonExpences_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOthIncomeCommonExpences.ComboCloseUp
        ' After a combo selection closes, a Tab keystroke moves to the next cell so keyboard entry
        ' flows on.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprOthIncomeCommonExpences_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOthIncomeCommonExpences.MouseDown
        activeSpread = sprOthIncomeCommonExpences
    End Sub

    ''' <summary>
    ''' Each section button sets blnCntrl, runs TsbNext_Click on this form first, and only then
    ''' shows the target form.
    ''' </summary>
    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click

        blnCntrl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        ' The form is hidden, not closed, so its controls and values remain for when the user
        ' returns.
        Me.Visible = False
    End Sub

    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click

        blnCntrl = True
        TsbNext_Click(sender, e)
        ' Assessment years compare as strings. This matches year order because the format starts
        ' with a four-digit year. For example, "2024-25" opens frmCapitalGain and "2020-21" opens
        ' frmCapitalGain19.
        If strAY >= "2026-27" Then
            frmCapitalGain26.Show()
            frmCapitalGain26.BringToFront()
        ElseIf strAY >= "2025-26" Then
            frmCapitalGain25.Show()
            frmCapitalGain25.BringToFront()

        ElseIf strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If

        Me.Visible = False
    End Sub

    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click


        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        ' Instead of opening its own form, it shows frmDeduction and then runs that form's
        ' TsbNext_Click.
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub
End Class
