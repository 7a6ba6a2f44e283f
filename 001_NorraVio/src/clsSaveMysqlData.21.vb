' Rewrites an assessee's deduction records for one AY from whichever return form is open, and
' writes to three tables: Deduction, Investment80CCE and Deduction80D. The method first deletes
' the assessee's Deduction and Investment80CCE rows and then inserts fresh ones, so a repeated
' save replaces the data instead of adding to it. For ITR 1, 3 and 4 it walks the rows of the
' form's deduction grid, and for ITR 2 it reads a fixed set of text boxes into a DataTable that is
' written in one call. Every branch then replaces the Deduction80D detail rows with up to three
' premium entries. The connection cnTPITMysql and the strsql text are shared class state and are
' reused by every step.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' ITRName picks the source form as the text "1" to "4", and lnAssNo is the key written to
    ''' AssesseeNo in every table, as a string. The deletes run before any insert, so whatever the
    ''' form holds now fully replaces the earlier save for this assessee and AY.
    ''' </summary>
    Private Sub SaveDeductionVIA2019(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' Starts at zero on each call and only builds up within the grid loop of one branch. It
        ' sums the 80C-group investment amounts seen so far, so the Deduction row for 80C can
        ' carry the combined figure.
        Dim lnInvestmentTotal As Double
        ' Every branch below inserts Deduction rows without checking for existing ones. Without
        ' this delete, a second save of the same assessee and AY would leave duplicate deduction
        ' lines.
        strsql = "Delete from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        ' Investment80CCE is cleared here for the same reason. Its rows are re-inserted per
        ' investment line in the ITR 1, 3 and 4 grids and from three boxes in ITR 2.
        strsql = "Delete from Investment80CCE where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        ' Holds the label that is currently being written. It is reassigned before each use, so a
        ' value never carries over from one row to the next.
        Dim strDeductionInvestment As String
        ' Any ITRName other than "1" to "4" matches no case, so only the two deletes above take
        ' effect and Deduction80D is left as it was.
        Select Case ITRName
            Case "1"
                ' The loop covers grid rows 0 to NonEmptyRowCount - 1. When that count is 0 the
                ' range is 0 To -1 and the loop body never runs, so no grid-based rows are
                ' written.
                For lnRowIndex As Short = 0 To frmITR1_19.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Val gives 0 for blank or non-numeric text, so a row with an empty or zero
                    ' amount in column 1 is skipped entirely. Such a row is neither an investment
                    ' nor a deduction, and it adds nothing to the running total.
                    If Val(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value) = 0 Then Continue For
                    ' Column 0 holds the short deduction code. The code decides whether the row
                    ' belongs to the 80C investment group or is stored directly as a deduction
                    ' line.
                    Select Case frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text
                        ' These three codes each go to Investment80CCE as a separate investment
                        ' line. Only the "80C" row also produces a Deduction row, and that row
                        ' carries the combined total.
                        Case "80CCC", "80CCDEmployeeOrSE", "80C"
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) " &
                                            "values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            ' The shared connection is opened only when it is not already open, so
                            ' it stays open after the method returns.
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                            ' AssesseeNo is sent as text, which matches the quoted comparison used
                            ' in the delete statements above.
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", strAY)
                            ' The investment line for code "80C" always gets the fixed description
                            ' "Life Insurance Premia". The other two codes take their description
                            ' from DeductionText.
                            If frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text = "80C" Then
                                strDeductionInvestment = "Life Insurance Premia"
                            Else
                                strDeductionInvestment = DeductionText(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                            End If
                            cmd.Parameters.AddWithValue("InvestmentDesc", strDeductionInvestment)
                            ' Column 1 holds the gross amount. It is stored unchanged as the
                            ' investment amount, with no cap applied at this level.
                            cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value))
                            cmd.ExecuteNonQuery()
                            ' The total builds up in grid order. For example, if row 0 is 80CCC
                            ' with 50000 and row 1 is 80C with 120000, the total is 170000 when
                            ' the 80C row is reached.
                            lnInvestmentTotal = lnInvestmentTotal + Val(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value)
                            ' The combined Deduction row is written only when the "80C" row itself
                            ' is processed. Investment rows placed below it in the grid are
                            ' therefore not part of its gross figure, and if the 80C amount is
                            ' zero no combined row is written at all.
                            If frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text = "80C" Then
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " &
                                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                cmd = New MySqlCommand(strsql, cnTPITMysql)
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmd.Parameters.AddWithValue("AY", strAY)
                                ' The Deduction column takes the DeductionText label for "80C",
                                ' even though the investment line above used the fixed "Life
                                ' Insurance Premia" text.
                                strDeductionInvestment = DeductionText(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                                cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                                ' When the label has a hyphen, strDeduction keeps only the part
                                ' between the first and second hyphen. For example, "A-B-C" gives
                                ' "B" and "A-B" gives "B". A label without a hyphen is stored
                                ' whole.
                                If strDeductionInvestment.Contains("-") Then
                                    cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                                Else
                                    cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                                End If
                                ' The gross amount is the running total rather than the 80C cell
                                ' alone. That includes the 80CCC and 80CCDEmployeeOrSE amounts
                                ' that came earlier in the grid.
                                cmd.Parameters.AddWithValue("DedGrossAmt", lnInvestmentTotal)
                                ' The deductible amount is capped at 150000. Using the example
                                ' above, a total of 170000 is stored as gross 170000 and
                                ' deductible 150000, while a total of 90000 is stored unchanged in
                                ' both columns.
                                cmd.Parameters.AddWithValue("DeductibleAmt", IIf(lnInvestmentTotal > 150000, 150000, lnInvestmentTotal))
                                cmd.ExecuteNonQuery()
                            End If
                        ' Any other non-zero code is stored directly as one Deduction line. The
                        ' grid supplies both the gross amount and the deductible amount, so
                        ' nothing is calculated here.
                        Case Else
                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) " &
                                            "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", strAY)
                            strDeductionInvestment = DeductionText(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                            cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                            If strDeductionInvestment.Contains("-") Then
                                cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                            Else
                                cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                            End If
                            ' Column 1 is the gross amount and column 2 is the deductible amount.
                            ' Column 2 is written as the grid holds it, without any cap applied in
                            ' this method.
                            cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value))
                            cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 2).Value))
                            ' Column 3 is free text stored in DedOtherInfo. This is the only
                            ' Deduction insert that fills that column.
                            cmd.Parameters.AddWithValue("DedOtherInfo", frmITR1_19.sprDeduction_Sheet1.Cells(lnRowIndex, 3).Text)
                            cmd.ExecuteNonQuery()
                    End Select
                Next
                ' The 80D figure comes from the form's total box rather than from the grid. One
                ' summary Deduction row is added only when that total is above zero.
                If Val(frmITR1_19.txtTotal80DDeduction.Text) > 0 Then
                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " &
                                            "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' The fixed code "80D" is passed to DeductionText, because this row has no
                    ' grid cell to supply a code.
                    strDeductionInvestment = DeductionText("80D")
                    cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                    If strDeductionInvestment.Contains("-") Then
                        cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                    Else
                        cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                    End If
                    ' Gross and deductible are both set to the same total, so this row records no
                    ' difference between the amount claimed and the amount allowed.
                    cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1_19.txtTotal80DDeduction.Text))
                    cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1_19.txtTotal80DDeduction.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' Deduction80D is cleared inside each branch rather than at the top. Its detail
                ' rows are rebuilt from the three premium boxes below, whether or not the 80D
                ' summary row was written.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                ' Each of the three premium boxes adds its own detail row only when its amount is
                ' above zero. With all three boxes empty, Deduction80D ends up with no rows for
                ' this assessee and AY.
                If Val(frmITR1_19.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' All three detail rows use the same Desc80D text. The entries are told apart
                    ' by PremiumDesc, which is taken from the matching combo box.
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR1_19.cbo80DHealth.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR1_19.txt80DHealth.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the medical-expenditure entry. It is paired with cbo80DMedical for its
                ' description and follows the same above-zero rule.
                If Val(frmITR1_19.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR1_19.cbo80DMedical.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR1_19.txt80DMedical.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the preventive entry, using txt80DPreventive for the amount and
                ' cbo80DPreventive for the description, under the same above-zero rule.
                If Val(frmITR1_19.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR1_19.cbo80DPreventive.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR1_19.txt80DPreventive.Text))
                    cmd.ExecuteNonQuery()
                End If
            ' The ITR 4 branch repeats the ITR 1 logic step for step, reading the same control
            ' names from frmITR4_19 instead.
            Case "4"
                ' The loop walks the ITR 4 deduction grid with the same column layout: code in
                ' column 0, gross in column 1, deductible in column 2 and other information in
                ' column 3.
                For lnRowIndex As Short = 0 To frmITR4_19.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Rows whose column 1 amount is zero or blank are skipped before the code is
                    ' looked at.
                    If Val(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value) = 0 Then Continue For
                    Select Case frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text
                        ' 80CCC, 80CCDEmployeeOrSE and 80C rows become investment lines, and they
                        ' feed lnInvestmentTotal.
                        Case "80CCC", "80CCDEmployeeOrSE", "80C"
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) " &
                                                    "values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", strAY)
                            If frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text = "80C" Then
                                ' The 80C investment line uses the fixed "Life Insurance Premia"
                                ' description, just as in the ITR 1 branch.
                                strDeductionInvestment = "Life Insurance Premia"
                            Else
                                strDeductionInvestment = DeductionText(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                            End If
                            cmd.Parameters.AddWithValue("InvestmentDesc", strDeductionInvestment)
                            cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value))
                            cmd.ExecuteNonQuery()
                            ' The amount is added after its investment row is inserted, so the
                            ' total already includes this row when the 80C check below runs.
                            lnInvestmentTotal = lnInvestmentTotal + Val(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value)
                            ' As in ITR 1, the capped Deduction row appears only on the 80C row,
                            ' and it covers 80C plus whichever of the other two codes came before
                            ' it in the grid.
                            If frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text = "80C" Then
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " &
                                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                ' The cmd variable is pointed at a new command for the Deduction
                                ' insert. The investment insert has already run, so it is not
                                ' affected.
                                cmd = New MySqlCommand(strsql, cnTPITMysql)
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmd.Parameters.AddWithValue("AY", strAY)
                                strDeductionInvestment = DeductionText(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                                cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                                If strDeductionInvestment.Contains("-") Then
                                    cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                                Else
                                    cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                                End If
                                cmd.Parameters.AddWithValue("DedGrossAmt", lnInvestmentTotal)
                                ' For example, investment rows of 100000 and 75000 reaching the
                                ' 80C row give a gross of 175000 and a deductible of 150000.
                                cmd.Parameters.AddWithValue("DeductibleAmt", IIf(lnInvestmentTotal > 150000, 150000, lnInvestmentTotal))
                                cmd.ExecuteNonQuery()
                            End If
                        ' Every remaining code becomes its own Deduction row, using the grid's
                        ' deductible figure as it stands.
                        Case Else
                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) " &
                                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", strAY)
                            strDeductionInvestment = DeductionText(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                            cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                            If strDeductionInvestment.Contains("-") Then
                                cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                            Else
                                cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                            End If
                            cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value))
                            ' Column 2 supplies the deductible amount here, while the 80C group
                            ' above derives its own deductible from the running total.
                            cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 2).Value))
                            cmd.Parameters.AddWithValue("DedOtherInfo", frmITR4_19.sprDeduction_Sheet1.Cells(lnRowIndex, 3).Text)
                            cmd.ExecuteNonQuery()
                    End Select
                Next
                ' The 80D summary for ITR 4 comes from frmITR4_19.txtTotal80DDeduction and is
                ' skipped when that total is zero or blank.
                If Val(frmITR4_19.txtTotal80DDeduction.Text) > 0 Then
                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " &
                                            "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    strDeductionInvestment = DeductionText("80D")
                    cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                    If strDeductionInvestment.Contains("-") Then
                        cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                    Else
                        cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                    End If
                    cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4_19.txtTotal80DDeduction.Text))
                    cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4_19.txtTotal80DDeduction.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' Detail rows for ITR 4 are replaced the same way: delete everything for this
                ' assessee and AY, then insert up to three entries.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                ' This is the health-insurance detail, described by cbo80DHealth.
                If Val(frmITR4_19.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR4_19.cbo80DHealth.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR4_19.txt80DHealth.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the medical detail, described by cbo80DMedical.
                If Val(frmITR4_19.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR4_19.cbo80DMedical.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR4_19.txt80DMedical.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the preventive detail, described by cbo80DPreventive.
                If Val(frmITR4_19.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR4_19.cbo80DPreventive.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR4_19.txt80DPreventive.Text))
                    cmd.ExecuteNonQuery()
                End If
            ' The ITR 3 branch follows the ITR 1 and ITR 4 pattern, reading frmITR3_19.
            Case "3"
                ' The loop bound comes from the ITR 3 grid, so a grid with no non-empty rows adds
                ' no Deduction or Investment80CCE rows.
                For lnRowIndex As Short = 0 To frmITR3_19.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' A zero or non-numeric amount in column 1 makes the row count for nothing,
                    ' whatever its code.
                    If Val(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value) = 0 Then Continue For
                    Select Case frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text
                        Case "80CCC", "80CCDEmployeeOrSE", "80C"
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) " &
                                                "values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", strAY)
                            ' The "80C" code gets the fixed investment description. 80CCC and
                            ' 80CCDEmployeeOrSE use their DeductionText labels.
                            If frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text = "80C" Then
                                strDeductionInvestment = "Life Insurance Premia"
                            Else
                                strDeductionInvestment = DeductionText(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                            End If
                            cmd.Parameters.AddWithValue("InvestmentDesc", strDeductionInvestment)
                            cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value))
                            cmd.ExecuteNonQuery()
                            ' The running total feeds only the 80C Deduction row below. It does
                            ' not affect any Deduction row written for other codes.
                            lnInvestmentTotal = lnInvestmentTotal + Val(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value)
                            If frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text = "80C" Then
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " &
                                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                ' A fresh command is built on the same open connection for the
                                ' combined 80C Deduction row.
                                cmd = New MySqlCommand(strsql, cnTPITMysql)
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmd.Parameters.AddWithValue("AY", strAY)
                                ' The Deduction label comes from DeductionText for "80C", which
                                ' may differ from the fixed description stored on the investment
                                ' line.
                                strDeductionInvestment = DeductionText(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                                cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                                If strDeductionInvestment.Contains("-") Then
                                    cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                                Else
                                    cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                                End If
                                cmd.Parameters.AddWithValue("DedGrossAmt", lnInvestmentTotal)
                                ' The cap keeps the stored deductible between 0 and 150000,
                                ' provided no negative amounts were entered. A total of exactly
                                ' 150000 is kept as is.
                                cmd.Parameters.AddWithValue("DeductibleAmt", IIf(lnInvestmentTotal > 150000, 150000, lnInvestmentTotal))
                                cmd.ExecuteNonQuery()
                            End If
                        ' Non-investment codes are stored as single Deduction rows with gross,
                        ' deductible and other information taken straight from the grid.
                        Case Else
                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) " &
                                                "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", strAY)
                            strDeductionInvestment = DeductionText(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 0).Text)
                            cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                            If strDeductionInvestment.Contains("-") Then
                                cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                            Else
                                cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                            End If
                            cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 1).Value))
                            ' The deductible amount is read from column 2 of the ITR 3 grid
                            ' without adjustment.
                            cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 2).Value))
                            cmd.Parameters.AddWithValue("DedOtherInfo", frmITR3_19.sprDeduction_Sheet1.Cells(lnRowIndex, 3).Text)
                            cmd.ExecuteNonQuery()
                    End Select
                Next
                ' An ITR 3 80D summary row is written only when frmITR3_19.txtTotal80DDeduction is
                ' above zero.
                If Val(frmITR3_19.txtTotal80DDeduction.Text) > 0 Then
                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) " &
                                            "values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    strDeductionInvestment = DeductionText("80D")
                    cmd.Parameters.AddWithValue("Deduction", strDeductionInvestment)
                    If strDeductionInvestment.Contains("-") Then
                        cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment.Split("-")(1))
                    Else
                        cmd.Parameters.AddWithValue("strDeduction", strDeductionInvestment)
                    End If
                    cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3_19.txtTotal80DDeduction.Text))
                    cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3_19.txtTotal80DDeduction.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' Deduction80D is rebuilt for ITR 3, even when no 80D summary row was written.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                ' This is the health-insurance premium detail for ITR 3.
                If Val(frmITR3_19.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR3_19.cbo80DHealth.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR3_19.txt80DHealth.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the medical-expenditure detail for ITR 3.
                If Val(frmITR3_19.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR3_19.cbo80DMedical.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR3_19.txt80DMedical.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the preventive check-up detail for ITR 3.
                If Val(frmITR3_19.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR3_19.cbo80DPreventive.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR3_19.txt80DPreventive.Text))
                    cmd.ExecuteNonQuery()
                End If
            ' ITR 2 has no grid. Each deduction has its own amount box and allowable box, and
            ' Deduction rows are collected in a DataTable instead of being inserted one at a time.
            Case "2"
                ' The Deduction rows for this assessee and AY were deleted above, so this select
                ' returns the table's columns but none of the assessee's rows. strsql must still
                ' hold this select text when UpdateDataSet runs, and nothing in between reassigns
                ' it.
                strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                ' dt serves as the schema template, and new rows are added to it in memory.
                Dim dt = GetTable(strsql)
                Dim dr As DataRow
                ' The combined 80C row is created only when the 80C amount box is above zero.
                ' Non-zero 80CCC or 80CCD(1) amounts alone do not create it.
                If Val(frmITR2_19.txt80CAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    ' The same hyphen split as in the grid branches fills strDeduction for every
                    ' ITR 2 row.
                    strDeductionInvestment = DeductionText("80C")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    ' Gross adds the 80C and 80CCC amounts to the 80CCD(1) allowable box. For
                    ' example, 100000 + 30000 + 40000 gives a stored gross of 170000.
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CAmt.Text) + Val(frmITR2_19.txt80CCCAmt.Text) + Val(frmITR2_19.txt80CCD1EmployeeAllowable.Text)
                    ' Deductible adds the three allowable boxes as entered. No cap is applied
                    ' here, unlike the grid branches.
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CAllowable.Text) + Val(frmITR2_19.txt80CCCAllowable.Text) + Val(frmITR2_19.txt80CCD1EmployeeAllowable.Text)
                    ' The row exists only in dt until UpdateDataSet is called. Nothing reaches the
                    ' database at this point.
                    dt.Rows.Add(dr)
                End If
                ' 80CCD1B gets its own row, with gross and deductible taken from its amount and
                ' allowable boxes.
                If Val(frmITR2_19.txt80CCD1BAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80CCD1B")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CCD1BAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CCD1BAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' The employer contribution is keyed "80CCDEmployer" for DeductionText and uses
                ' the 80CCD2 boxes.
                If Val(frmITR2_19.txt80CCD2EmployerAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80CCDEmployer")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CCD2EmployerAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CCD2EmployerAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' The 80CCG row follows the same amount-over-zero rule as the other single
                ' deductions.
                If Val(frmITR2_19.txt80CCGAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80CCG")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80CCGAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80CCGAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' One 80D row is added when any of the three 80D amounts is above zero. For
                ' example, health 25000 with the other two blank still creates it.
                If Val(frmITR2_19.txt80DHealthInsuranceAmt.Text) > 0 Or Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text) > 0 Or Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80D")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    ' Gross is the sum of the three 80D amounts. For example, 25000 + 0 + 5000
                    ' gives 30000.
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80DHealthInsuranceAmt.Text) + Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text) + Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text)
                    ' The deductible comes from the single txt80DAllowable box, not from the three
                    ' separate amounts.
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80DAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' From here on, each section code has one amount box and one allowable box. A row
                ' is added only when the amount is above zero, and the allowable figure is stored
                ' unchanged.
                If Val(frmITR2_19.txt80DDAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80DD")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80DDAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80DDAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80DDB row, built from txt80DDBAmt and txt80DDBAllowable.
                If Val(frmITR2_19.txt80DDBAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80DDB")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80DDBAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80DDBAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80E row, built from txt80EAmt and txt80EAllowable.
                If Val(frmITR2_19.txt80EAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80E")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80EAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80EAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' 80EE is keyed separately from 80E and has its own row.
                If Val(frmITR2_19.txt80EEAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80EE")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80EEAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80EEAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80G row. The gross and allowable figures both come straight from the
                ' form.
                If Val(frmITR2_19.txt80GAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80G")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80GG row, built from txt80GGAmt and txt80GGAllowable.
                If Val(frmITR2_19.txt80GGAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80GG")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GGAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GGAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80GGA row, built from txt80GGAAmt and txt80GGAAllowable.
                If Val(frmITR2_19.txt80GGAAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80GGA")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GGAAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GGAAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80GGC row, built from txt80GGCAmt and txt80GGCAllowable.
                If Val(frmITR2_19.txt80GGCAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80GGC")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80GGCAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80GGCAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80QQB row, built from txt80QQBAmt and txt80QQBAllowable.
                If Val(frmITR2_19.txt80QQBAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80QQB")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80QQBAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80QQBAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80RRB row, built from txt80RRBAmt and txt80RRBAllowable.
                If Val(frmITR2_19.txt80RRBAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80RRB")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80RRBAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80RRBAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the 80TTA row, built from txt80TTAAmt and txt80TTAAllowable.
                If Val(frmITR2_19.txt80TTAAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80TTA")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80TTAAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80TTAAllowable.Text)
                    dt.Rows.Add(dr)
                End If
                ' This is the last Deduction row for ITR 2. After it, dt holds one added row for
                ' each positive amount box.
                If Val(frmITR2_19.txt80UAmt.Text) > 0 Then
                    dr = dt.NewRow
                    dr("AssesseeNo") = lnAssNo.ToString
                    dr("AY") = strAY
                    strDeductionInvestment = DeductionText("80U")
                    dr("Deduction") = strDeductionInvestment
                    If strDeductionInvestment.Contains("-") Then
                        dr("strDeduction") = strDeductionInvestment.Split("-")(1)
                    Else
                        dr("strDeduction") = strDeductionInvestment
                    End If
                    dr("DedGrossAmt") = Val(frmITR2_19.txt80UAmt.Text)
                    dr("DeductibleAmt") = Val(frmITR2_19.txt80UAllowable.Text)
                    dt.Rows.Add(dr)
                End If

                ' The rows added to dt are written through UpdateDataSet together with the
                ' original select text. If every amount box is zero, dt has no added rows and no
                ' Deduction rows are written for ITR 2.
                UpdateDataSet(strsql, dt)

                ' The investment lines are inserted after the Deduction rows, each one only when
                ' its own amount box is above zero.
                If Val(frmITR2_19.txt80CAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) " &
                                            "values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia")
                    ' The stored investment amount is the 80C amount box on its own, while the
                    ' Deduction row above combined it with the other two.
                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2_19.txt80CAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
                If Val(frmITR2_19.txt80CCCAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) " &
                                            "values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' The 80CCC line is written whenever its amount is positive, even when no
                    ' combined 80C Deduction row was added.
                    cmd.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC")
                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2_19.txt80CCCAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This line depends on the 80CCD(1) amount box, while the combined Deduction gross
                ' above used the matching allowable box.
                If Val(frmITR2_19.txt80CCD1EmployeeAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) " &
                                           "values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)")
                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2_19.txt80CCD1EmployeeAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' Deduction80D is cleared for ITR 2 and then rebuilt from the same three amounts
                ' that decided the 80D summary row.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                RunSql(strsql)
                ' This is the health-insurance detail, with its description taken from
                ' cbo80DHealthInsuranceType.
                If Val(frmITR2_19.txt80DHealthInsuranceAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR2_19.cbo80DHealthInsuranceType.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR2_19.txt80DHealthInsuranceAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the medical-expenditure detail, described by
                ' cbo80DMedicalExpenditureType.
                If Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR2_19.cbo80DMedicalExpenditureType.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR2_19.txt80DMedicalExpenditureAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' This is the preventive check-up detail, described by
                ' cbo80DPreventiveHealthCheckupType. It is the last write the method makes.
                If Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR2_19.cbo80DPreventiveHealthCheckupType.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR2_19.txt80DPreventiveHealthCheckupAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
        End Select
    End Sub
End Class
