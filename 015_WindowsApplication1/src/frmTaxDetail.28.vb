' Handles several actions on the tax detail form: it fills the challan form from the payable tax
' and the 234F fee, totals 44AD/44ADA business income from the database, copies the previous
' year's 115JAA credit figures into a grid, and emails the computation PDF. The other handlers tie
' grid behaviour together. Combo close-ups split a picked colon-separated item and tab onward.
' Mouse-downs record activeSpread so the shared delete menu item acts on the last clicked grid.
' Enter on an advance-tax button cell is routed to the ButtonClicked handler. Module-level values
' such as strAY, strAssesseeStatus, intAssesseeNo, dtOption and dtAssessee are read throughout.
Imports System.IO
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the challan form from this form's figures. It splits the payable amount into tax and
    ''' 234F fee, then divides the tax by a divisor chosen by assessment year, assessee status and
    ''' whether a surcharge exists. Surcharge is then taken from the rounded tax.
    ''' </summary>
    Private Sub picSATax2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSATax2.Click
        'Call the challan form
        frmChallan280.Show()
        ' The challan form is shown before its boxes are written, so the user sees the values land
        ' on the default instance.
        frmChallan280.BringToFront()
        'Populate details in challan form
        Dim blnDoNotRoundChallanSACA As Boolean = False
        ' The option counts as set only when a DoNotRoundChallan row exists and its KeyValue
        ' equals the text "True"; a missing row leaves the flag False.
        If dtOption.Select("KeyName = 'DoNotRoundChallan'").Length > 0 Then
            If dtOption.Select("KeyName = 'DoNotRoundChallan'")(0).Item("KeyValue") = "True" Then
                ' When this flag is True, the tax goes through RoundNumberToNearest10 before the
                ' challan figure is computed, whatever the option name suggests.
                blnDoNotRoundChallanSACA = True
            End If
        End If

        Dim dblTax280 As Double
        Dim dblFee234F As Double
        ' The 234F fee is taken out first and capped at the payable amount. Example: payable 12000
        ' and fee 5000 give tax 7000 and fee 5000. Payable 3000 and fee 5000 give tax 0 and fee
        ' 3000.
        If Val(txtTaxOrRefund.Text) >= Val(txt234F.Text) Then
            dblTax280 = Val(txtTaxOrRefund.Text) - Val(txt234F.Text)
            dblFee234F = Val(txt234F.Text)
        Else
            If Val(txt234F.Text) > 0 Then
                dblFee234F = Val(txtTaxOrRefund.Text)
            Else
                dblFee234F = 0
            End If
            dblTax280 = 0
        End If
        ' The year test is a plain string comparison, which orders years correctly only while
        ' every value keeps the same "yyyy-yy" form.
        If strAY >= "2019-20" Then
            Select Case strAssesseeStatus
                Case "Individual", "HUF"
                    If Val(txtSC.Text) > 0 Then
                        If blnDoNotRoundChallanSACA Then
                            ' In the Individual/HUF branches the rounding is applied to the tax
                            ' before dividing, while the other statuses round the divided result.
                            ' Example without the flag: 11440 / 114.4 * 100 gives 10000.
                            frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(dblTax280) / 114.4) * 100)
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 114.4) * 100)
                        End If
                        ' Surcharge is read back from the tax box just written, so it uses the
                        ' rounded figure. With tax 10000 the surcharge becomes 1000.
                        frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                        frmChallan280.txtInterest.Text = ""
                    Else
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(dblTax280) / 104) * 100)
                            'ReRound the tax figure
                        Else
                            ' Example: a tax of 10400 gives 10400 / 104 * 100 = 10000, and the
                            ' surcharge box is cleared.
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 104) * 100)
                        End If
                        frmChallan280.txtSurcharge.Text = ""
                        frmChallan280.txtInterest.Text = ""
                    End If
                Case "Foreign Company"
                    If Val(txtSC.Text) > 0 Then
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 105.575) * 100))
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 105.575) * 100)
                        End If

                        ' For a foreign company with a surcharge, the multiplier is 0.025 instead
                        ' of 0.1. A tax of 10000 gives a surcharge of 250.
                        frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.025)
                        frmChallan280.txtInterest.Text = ""
                    Else
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(dblTax280) / 104) * 100)
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 104) * 100)
                        End If

                        ' Only the Foreign Company branches without a surcharge copy interest from
                        ' txtIntOnTax. They also leave the surcharge box as it was.
                        frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                    End If
                Case Else

                    If Val(txtSC.Text) > 0 Then
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 114.4) * 100))
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 114.4) * 100)
                        End If

                        frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                        frmChallan280.txtInterest.Text = ""
                    Else
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 104) * 100))
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 104) * 100)
                        End If

                        frmChallan280.txtSurcharge.Text = ""
                        frmChallan280.txtInterest.Text = ""
                    End If
            End Select
        Else

            ' Years before 2019-20 use divisors 113.3 and 103 where later years use 114.4 and 104.
            ' The foreign company surcharge divisor 105.575 is the same in both year ranges.
            Select Case strAssesseeStatus
                Case "Individual", "HUF"
                    If Val(txtSC.Text) > 0 Then
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(dblTax280) / 113.3) * 100)
                            'ReRound the tax figure

                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 113.3) * 100)
                        End If


                        frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                        frmChallan280.txtInterest.Text = ""
                    Else
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(dblTax280) / 103) * 100)
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 103) * 100)
                        End If

                        frmChallan280.txtSurcharge.Text = ""
                        frmChallan280.txtInterest.Text = ""
                    End If
                Case "Foreign Company"
                    If Val(txtSC.Text) > 0 Then
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 105.575) * 100))
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 105.575) * 100)
                        End If

                        frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.025)
                        frmChallan280.txtInterest.Text = ""
                    Else
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 103) * 100))
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 103) * 100)
                        End If


                        frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                    End If
                Case Else

                    If Val(txtSC.Text) > 0 Then
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 113.3) * 100))

                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 113.3) * 100)

                        End If

                        frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                        frmChallan280.txtInterest.Text = ""
                    Else
                        If blnDoNotRoundChallanSACA Then
                            frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10((dblTax280 / 103) * 100))
                            'ReRound the tax figure
                        Else
                            frmChallan280.txtTax.Text = Math.Round((dblTax280 / 103) * 100)
                        End If

                        frmChallan280.txtSurcharge.Text = ""
                        frmChallan280.txtInterest.Text = ""
                    End If
            End Select
        End If

        ' The fee worked out at the start goes into the penalty box whichever branch ran above.
        frmChallan280.txtPenalty.Text = dblFee234F


    End Sub
    ''' <summary>
    ''' Returns the 44AD/44ADA income, rounded and capped at dblBussIncomeAftSetoff. The unrounded
    ''' capped value is stored in dbl44ADIncomeForInterest as a side effect, so calling this
    ''' function refreshes that field.
    ''' </summary>
    Private Function CalTax44ADIncome() As Double
        Dim dbl44ADIncome As Double
        If blnIsMySql = False Then

            OpenConnection()
            ' Joins each book-account row to its business row through SrNo = BussSrNo for this
            ' assessee and year, keeping only businesses marked 44AD or 44ADA. IsNull treats
            ' missing deemed-profit parts as 0.
            StrSql = "select a.TotaLTurnover,( IsNull(a.DeemedProfit,0)+ isnull(a.Account6per,0)) as DeemedProfit ,b.NetProfitLoss  from BookAccountDetails a,BusinessProfessionDetails b where a.AssesseeNo=@AssesseeNo and a.AY=@AY and b.AssesseeNo=@AssesseeNo and b.AY=@AY and (b.Business='44AD Details' or b.Business='44ADA Details') and b.SrNo=a.BussSrNo"
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            ' The same named parameter appears twice in the query, and one AddWithValue binds both
            ' uses.
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim sdr As SqlClient.SqlDataReader = cmd.ExecuteReader


            If sdr.HasRows Then
                While sdr.Read
                    ' Each business adds whichever is larger, deemed profit or net profit.
                    ' Example: deemed 80000 and net 60000 add 80000. On a tie the equal net figure
                    ' is added.
                    If Val(sdr("DeemedProfit").ToString) > Val(sdr("NetProfitLoss").ToString) Then
                        dbl44ADIncome += Val(sdr("DeemedProfit").ToString)
                    Else
                        dbl44ADIncome += Val(sdr("NetProfitLoss").ToString)
                    End If

                End While
            End If
            sdr.Close()
        Else

            OpenConnection()
            ' This query adds the two columns without null handling, so a NULL in either makes the
            ' sum NULL. Val then reads its empty text as 0.
            StrSql = "select a.TotaLTurnover,( a.DeemedProfit+ a.Account6per) as DeemedProfit ,b.NetProfitLoss  from BookAccountDetails a,BusinessProfessionDetails b where a.AssesseeNo=@AssesseeNo and a.AY=@AY and b.AssesseeNo=@AssesseeNo and b.AY=@AY and (b.Business='44AD Details' or b.Business='44ADA Details') and b.SrNo=a.BussSrNo"
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim sdr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader


            If sdr.HasRows Then
                While sdr.Read
                    If Val(sdr("DeemedProfit").ToString) > Val(sdr("NetProfitLoss").ToString) Then
                        dbl44ADIncome += Val(sdr("DeemedProfit").ToString)
                    Else
                        dbl44ADIncome += Val(sdr("NetProfitLoss").ToString)
                    End If

                End While
            End If
            sdr.Close()
        End If
        ' Caps the total at the business income left after set-off. Example: a total of 80000
        ' against dblBussIncomeAftSetoff 50000 returns 50000.
        If dblBussIncomeAftSetoff < dbl44ADIncome Then
            CalTax44ADIncome = dblBussIncomeAftSetoff
        Else
            CalTax44ADIncome = dbl44ADIncome
        End If
        dbl44ADIncomeForInterest = CalTax44ADIncome
        ' Rounding is applied last, after the unrounded value has been kept for the interest
        ' calculation.
        CalTax44ADIncome = Math.Round(CalTax44ADIncome)
    End Function
    Private Sub btnCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG1.Click
        frmCapitalGainWorkSheet.Show()
        frmCapitalGainWorkSheet.BringToFront()

    End Sub

    ''' <summary>
    ''' Copies the previous year's 115JAA credit rows into the current grid by matching each row's
    ''' CreditAY to a column label. Nothing happens for AY 2015-16.
    ''' </summary>
    Private Sub btnCopy115JAA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy115JAA.Click
        Dim dtTaxCreditLapsed As New DataTable
        Dim AutoCalculated As String
        Dim strAutoCalc As String = ""
        Dim dtPrevTaxCreditLapsed As New DataTable
        If strAY = "2015-16" Then

        Else

            ' RowId>1 skips the first stored row of the previous year, and ordering by RowId fixes
            ' the order in which rows are applied.
            StrSql = "Select * from TaxCredit115JAACreditLapsed where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "' and RowId>1 order by RowId"
            dtPrevTaxCreditLapsed.Clear()
            dtPrevTaxCreditLapsed = GetTable(StrSql)
            If dtPrevTaxCreditLapsed.Rows.Count > 0 Then
                For i As Int16 = 0 To dtPrevTaxCreditLapsed.Rows.Count - 1
                    ' The column search starts at 1, so column 0 is never matched. If two rows
                    ' share a CreditAY, the later row overwrites the same column.
                    For j As Integer = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
                        If sprTaxCredit115JAA_Sheet1.Columns.Item(j).Label = dtPrevTaxCreditLapsed.Rows(i)("CreditAY").ToString Then
                            sprTaxCredit115JAA_Sheet1.Cells(7, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("TaxCreditLapsed").ToString)
                            ' A null flag is read as "False". The text is converted to Boolean
                            ' when assigned to Checked, so it has to read True or False. The last
                            ' matching row decides the checkbox.
                            AutoCalculated = IIf(IsDBNull(dtPrevTaxCreditLapsed.Rows(i)("AutoCalculated")), "False", dtPrevTaxCreditLapsed.Rows(i)("AutoCalculated").ToString)
                            If AutoCalculated <> "" Then
                                chk115JAAAutoCalc.Checked = AutoCalculated
                            End If


                            ' Grid rows 0 to 9 of the matched column take the stored figures in a
                            ' fixed order, with row 7 already filled with the lapsed credit above.
                            sprTaxCredit115JAA_Sheet1.Cells(0, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("BookProfit").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(1, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("TaxableIncome").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(2, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("TaxBookProfit").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(3, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("TaxTaxableIncome").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(4, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("AmountCredit").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(5, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("CumulativeCredit").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(6, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("Setoff").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(8, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("CreditCarried").ToString)
                            sprTaxCredit115JAA_Sheet1.Cells(9, j).Value = Val(dtPrevTaxCreditLapsed.Rows(i)("TaxPayable").ToString)

                        End If
                    Next
                Next
            End If
        End If
    End Sub
    Private Sub sprRebate_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRebate.ComboCloseUp
        ' Sending Tab after a combo choice closes the editor and moves to the next cell without a
        ' manual keypress.
        SendKeys.Send("{Tab}")
    End Sub


    Private Sub sprTaxPaidBeforeSA_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTaxPaidBeforeSA.ComboCloseUp
        ' A picked item of the form "a:b:c" is split. Part c goes to column 1 and part a stays in
        ' column 0. Column 1 is written first because column 0, the source text, is overwritten
        ' next. The text needs at least three colon-separated parts.
        If sprTaxPaidBeforeSA_Sheet1.Cells(e.Row, 0).Text.Contains(":") Then
            sprTaxPaidBeforeSA_Sheet1.Cells(e.Row, 1).Text = sprTaxPaidBeforeSA_Sheet1.Cells(e.Row, 0).Text.Split(":")(2)
            sprTaxPaidBeforeSA_Sheet1.Cells(e.Row, 0).Text = sprTaxPaidBeforeSA_Sheet1.Cells(e.Row, 0).Text.Split(":")(0)
        End If
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprReliefDetails_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReliefDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprSATax_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSATax.ComboCloseUp
        If sprSATax_Sheet1.Cells(e.Row, 0).Text.Contains(":") Then
            sprSATax_Sheet1.Cells(e.Row, 1).Text = sprSATax_Sheet1.Cells(e.Row, 0).Text.Split(":")(2)
            sprSATax_Sheet1.Cells(e.Row, 0).Text = sprSATax_Sheet1.Cells(e.Row, 0).Text.Split(":")(0)
        End If
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Deletes rows from whichever grid last received a mouse-down, as recorded in
        ' activeSpread.
        DeleteRows(activeSpread)
    End Sub

    Private Sub sprSATax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSATax.MouseDown
        ' Records this grid so the shared delete menu item acts on it.
        activeSpread = sprSATax
    End Sub

    Private Sub sprAdvanceTax_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAdvanceTax.EditChange
        ' Editing row 4, column 5 fills column 6 with 1% of the value, rounded. Example: 12345
        ' gives 123.
        If e.Row = 4 And e.Column = 5 Then
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = Math.Round(Val(sprAdvanceTax_Sheet1.Cells(4, 5).Value) * 0.01)
        End If
    End Sub

    Private Sub sprAdvanceTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAdvanceTax.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' Enter on a row whose column 2 is a button cell calls the ButtonClicked handler with
            ' event arguments built from the active row and column, so the keyboard does what a
            ' button click does.
            If TypeOf sprAdvanceTax_Sheet1.Cells(sprAdvanceTax_Sheet1.ActiveRowIndex, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                sprAdvanceTax_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), sprAdvanceTax.EditingControl, sprAdvanceTax_Sheet1.ActiveRowIndex, sprAdvanceTax_Sheet1.ActiveColumnIndex))
            End If
        End If
    End Sub

    Private Sub chk234F_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk234F.CheckedChanged
        ' Marks the tax details as changed, enables the user 234F box only while the box is
        ' checked, and then recomputes the total interest so the fee choice takes effect.
        blnTaxDetailsItemChanged = True
        If chk234F.Checked = True Then
            txt234FUser.Enabled = True
        Else
            txt234FUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    Private Sub lnk234F_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk234F.LinkClicked
        ' Opens the act section in the default browser through the shell.
        System.Diagnostics.Process.Start("https://www.incometaxindia.gov.in/pages/acts/income-tax-act.aspx?key=234F")
    End Sub

    Private Sub picEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmail.Click
        Try
            ' Both flags are set and the data saved before STIncome runs, and the PDF path is
            ' checked for existence only after that.
            clsSTIncome.blnExport = True
            clsSTIncome.blnemail = True
            SaveData()
            clsSTIncome.STIncome()
            StrSql = "Select Description,col1,col2,col3,col4,col5,col6,col7 from Master where Description='eMailID' or Description='eMailSubject'"
            Dim dt As DataTable = GetTable(StrSql)
            Dim dr() As DataRow = dt.Select("Description='eMailID'", "")
            ' The attachment name is the assessee's PAN, a hyphen and the first four characters of
            ' strAY. With AY "2019-20" the file is named <PAN>-2019.pdf under ITRWord.
            Dim strFath As String = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf"
            ' Direct sending needs exactly one eMailID setup row and an existing file. Otherwise
            ' the manual send-mail form opens with the attachment path filled in.
            If dr.Length = 1 And File.Exists(strFath) Then
                Dim eMailID = dtAssessee.Rows(0).Item("eFileMail").ToString
                If Trim(dtAssessee.Rows(0).Item("eMail2").ToString) <> "" Then
                    ' The second address is joined with a semicolon only when it holds something
                    ' other than spaces.
                    eMailID = eMailID & ";" & dtAssessee.Rows(0).Item("eMail2").ToString
                End If
                Dim drSub() As DataRow = dt.Select("Description='eMailSubject' and col1='Computation of Income'", "")
                Dim msg As String
                If drSub.Length = 1 Then
                    ' The body is HTML. The greeting comes first, then Col2 of the subject
                    ' template, then Col3 to Col7 joined by line breaks. A fixed sentence is used
                    ' when no single template row matches.
                    msg = "Dear " & strAssesseeName & ",<br/><br/>" & drSub(0).Item("Col2").ToString
                    msg = msg & "<br/><br/>" & drSub(0).Item("Col3").ToString & "<br/>" & drSub(0).Item("Col4").ToString & "<br/>" & drSub(0).Item("Col5").ToString & "<br/>" & drSub(0).Item("Col6").ToString & "<br/>" & drSub(0).Item("Col7").ToString
                Else
                    msg = "Dear " & strAssesseeName & ",<br/><br/>Find the attachment of Computation of Income."
                End If
                Dim obj As clsEmail = New clsEmail()
                ' Col1 of the eMailID row is passed twice, followed by Col2, the recipients, a
                ' subject built from the assessment year, and the body.
                Dim bool As Boolean = obj.eMailDocument(strFath, dr(0).Item("Col1").ToString, dr(0).Item("Col1").ToString, dr(0).Item("Col2").ToString, eMailID, "Computation of Income for AY- " & strAY.ToString, msg, "")
            Else
                frmSendMail.Show()
                frmSendMail.BringToFront()
                frmSendMail.txtSMTPAttachment.Text = strFath
            End If
        Catch ex As Exception
            ' Any failure in saving, generating or sending is shown as the full exception text in
            ' a message box.
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the section page in the default browser.
        System.Diagnostics.Process.Start("https://www.incometaxindia.gov.in/pages/acts/income-tax-act.aspx?key=89")
    End Sub

    Private Sub lnkAgri_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAgri.LinkClicked
        frmAgri.Show()
        frmAgri.BringToFront()
    End Sub

    Private Sub sprReliefDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprReliefDetails.MouseDown
        ' Makes the relief grid the target of the shared delete menu item.
        activeSpread = sprReliefDetails
    End Sub

    Private Sub lblSec139_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSec139.LinkClicked
        ' Opens the press release PDF in the default browser.
        System.Diagnostics.Process.Start("https://products.peldedor.com/temp/Press-ReleaseIntCal234A24June.pdf")
    End Sub
End Class
