' Saves the deduction part of an income-tax return for one assessee and assessment year into
' MySQL, reading the values straight from the return screen chosen by ITRName. It first deletes
' the existing Deduction and Investment80CCE rows for that assessee and year, then rebuilds them.
' For returns "1", "3" and "4" it walks a deduction grid and issues one parameterized insert per
' filled row. For return "2" it reads fixed text boxes, stages the Deduction rows in a DataTable
' and hands them to Connect.UpdateDataSet in one call. Every branch then clears and refills
' Deduction80D from three health-premium inputs, all through the shared connection cnTPITMysql and
' the shared SQL buffer TPITRMod1.strsql.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Writes the assessee number as its decimal string and TPITRMod1.strAY as the year in every
    ''' row it creates. An ITRName other than "1", "2", "3" or "4" matches no Case, so only the two
    ''' opening deletes run and the assessee ends up with no Deduction or Investment80CCE rows for
    ''' that year. The method opens cnTPITMysql when needed but never closes it, so the connection
    ''' stays open for the caller.
    ''' </summary>
    Private Sub SaveDeductionVIA(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' Running total of the 80C-family grid amounts in the "1", "3" and "4" branches; as a
        ' local Double it starts at 0 on every call, and only one branch runs per call, so amounts
        ' from different screens never mix.
        Dim dbl80CTot As Double
        ' Scratch holder for the description of whichever row is being written; each block assigns
        ' it before reading it, so a value never carries from one row to the next.
        Dim strDesc As String
        ' Clearing both tables before any insert makes the save a full rebuild, so calling the
        ' method twice for the same assessee and year leaves one set of rows, not two. Each single
        ' quote in the year text is doubled so the text stays inside its quoted literal, and the
        ' Long assessee number formats as plain digits.
        TPITRMod1.strsql = "Delete from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
        ' Runs through Connect rather than cnTPITMysql; the inserts below open cnTPITMysql
        ' themselves when it is not already open.
        Connect.RunSql(TPITRMod1.strsql)
        TPITRMod1.strsql = "Delete from Investment80CCE where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
        Connect.RunSql(TPITRMod1.strsql)
        ' The value chooses which screen's controls are read; "1", "3" and "4" share one
        ' grid-based layout, while "2" uses separate amount and allowable text boxes for each
        ' section.
        Select Case ITRName
            Case "1"
                ' Visits rows 0 through NonEmptyRowCount - 1; with an empty grid the range is 0 To
                ' -1 and the loop body never runs. As used below, column 0 holds the section code,
                ' column 1 the gross amount, column 2 the deductible amount and column 3 free
                ' text.
                For lnRow As Short = 0 To frmITR1.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Val returns 0 for a blank or non-numeric cell, so such rows write nothing to
                    ' any table. Val also stops at the first character it cannot read, so a cell
                    ' holding "1,50,000" reads as 1.
                    If Val(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 1).Value) = 0 Then Continue For
                    ' The section code in column 0 picks the path: the three 80C-family codes go
                    ' to Investment80CCE, and every other code goes straight to Deduction with its
                    ' own amounts.
                    Select Case frmITR1.sprDeduction_Sheet1.Cells(lnRow, 0).Text
                        ' Each of these three codes gets its own Investment80CCE row, but only the
                        ' "80C" row also writes a Deduction row, and that row carries the combined
                        ' total.
                        Case "80CCC", "80CCDEmployeeOrSE", "80C"
                            ' Named parameters are bound with AddWithValue, so the values below
                            ' take their database types from the .NET values passed in: a String
                            ' for the assessee number and a Double from Val for the amount.
                            TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            ' The shared connection is opened lazily here and by every later
                            ' insert, because RunSql or another caller may have left it closed.
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                            ' An "80C" row is stored under the fixed label "Life Insurance
                            ' Premia"; the other two codes take their label from DeductionText.
                            If frmITR1.sprDeduction_Sheet1.Cells(lnRow, 0).Text = "80C" Then
                                strDesc = "Life Insurance Premia"
                            Else
                                strDesc = DeductionText(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                            End If

                            cmd.Parameters.AddWithValue("InvestmentDesc", strDesc)
                            ' Stores the gross amount from column 1; these investment rows have no
                            ' separate deductible figure.
                            cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 1).Value))
                            cmd.ExecuteNonQuery()

                            ' The total grows before the check on the next line. When the "80C"
                            ' row is reached, the total holds that row plus any 80CCC or
                            ' 80CCDEmployeeOrSE rows above it in the grid; such rows further down
                            ' add to dbl80CTot only after the Deduction row has been written.
                            ' Example: 80CCC 30000 above 80C 140000 gives a gross of 170000.
                            dbl80CTot = dbl80CTot + Val(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 1).Value)
                            ' Only an "80C" code writes the combined Deduction row, so the grid
                            ' yields one such row for each "80C" row it contains.
                            If frmITR1.sprDeduction_Sheet1.Cells(lnRow, 0).Text = "80C" Then
                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                ' cmd is pointed at a fresh command so the four Investment80CCE
                                ' parameters do not carry over into this six-parameter insert.
                                cmd = New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                                ' Unlike the Investment80CCE label above, the Deduction row takes
                                ' its text from DeductionText even for "80C".
                                strDesc = DeductionText(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                                cmd.Parameters.AddWithValue("Deduction", strDesc)
                                ' strDeduction keeps only the text between the first and second
                                ' hyphen, spaces included: "80C - Investments" gives "
                                ' Investments". A description with no hyphen is stored unchanged
                                ' in both columns.
                                If strDesc.Contains("-") Then
                                    cmd.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                                Else
                                    cmd.Parameters.AddWithValue("strDeduction", strDesc)
                                End If
                                cmd.Parameters.AddWithValue("DedGrossAmt", dbl80CTot)
                                ' Caps the deductible amount at 150000 while the gross amount
                                ' keeps the full total: 170000 gives 150000, and 120000 passes
                                ' through unchanged. IIf evaluates both arms and returns an Object
                                ' that wraps the Double.
                                cmd.Parameters.AddWithValue("DeductibleAmt", IIf(dbl80CTot > 150000, 150000, dbl80CTot))
                                cmd.ExecuteNonQuery()
                            End If
                        ' Rows outside the 80C family copy both amounts from the grid as they
                        ' stand, with no cap applied here, and column 3's text goes into
                        ' DedOtherInfo.
                        Case Else
                            TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                            ' Both the Deduction and strDeduction columns come from the same
                            ' DeductionText result, split on the hyphen below.
                            strDesc = DeductionText(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                            cmd.Parameters.AddWithValue("Deduction", strDesc)
                            If strDesc.Contains("-") Then
                                cmd.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                            Else
                                cmd.Parameters.AddWithValue("strDeduction", strDesc)
                            End If
                            ' Gross and deductible come from separate cells, so a row can store a
                            ' deductible amount larger or smaller than its gross amount, exactly
                            ' as entered.
                            cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 1).Value))
                            cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1.sprDeduction_Sheet1.Cells(lnRow, 2).Value))
                            ' Uses the cell's Text rather than its Value, so the stored
                            ' information is whatever the grid displays.
                            cmd.Parameters.AddWithValue("DedOtherInfo", frmITR1.sprDeduction_Sheet1.Cells(lnRow, 3).Text)
                            cmd.ExecuteNonQuery()
                    End Select
                Next
                ' The 80D total comes from its own text box rather than the grid, and it is
                ' written only when positive. The same figure fills both DedGrossAmt and
                ' DeductibleAmt.
                If Val(frmITR1.txtTotal80DDeduction.Text) > 0 Then
                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmds As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmds.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmds.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    ' The section code is fixed here because no grid row supplies it.
                    strDesc = DeductionText("80D")
                    cmds.Parameters.AddWithValue("Deduction", strDesc)
                    If strDesc.Contains("-") Then
                        cmds.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                    Else
                        cmds.Parameters.AddWithValue("strDeduction", strDesc)
                    End If
                    cmds.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1.txtTotal80DDeduction.Text))
                    cmds.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1.txtTotal80DDeduction.Text))
                    cmds.ExecuteNonQuery()
                End If
                ' Deduction80D is cleared inside the branch, just before it is refilled, and it is
                ' cleared even when no premium box holds a positive amount; in that case the
                ' assessee keeps no 80D detail rows for the year.
                TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(TPITRMod1.strsql)
                ' Each of the three premium boxes is checked on its own, so zero to three
                ' Deduction80D rows are written. A box that Val reads as 0 or less writes nothing.
                If Val(frmITR1.txt80DHealth.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdHealth As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdHealth.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdHealth.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    ' All three detail rows share this Desc80D text; the PremiumDesc value taken
                    ' from the paired combo box is what tells them apart.
                    cmdHealth.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdHealth.Parameters.AddWithValue("PremiumDesc", frmITR1.cbo80DHealth.Text)
                    cmdHealth.Parameters.AddWithValue("PremiumAmt", Val(frmITR1.txt80DHealth.Text))
                    cmdHealth.ExecuteNonQuery()
                End If
                ' Same insert as the health-premium row, but reading the medical amount box and
                ' its own combo box.
                If Val(frmITR1.txt80DMedical.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdMedical As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdMedical.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdMedical.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdMedical.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdMedical.Parameters.AddWithValue("PremiumDesc", frmITR1.cbo80DMedical.Text)
                    cmdMedical.Parameters.AddWithValue("PremiumAmt", Val(frmITR1.txt80DMedical.Text))
                    cmdMedical.ExecuteNonQuery()
                End If
                ' The third premium row reads the preventive amount box and its combo box; each
                ' insert builds its own command, so parameters never carry over between rows.
                If Val(frmITR1.txt80DPreventive.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdPrev As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdPrev.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdPrev.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdPrev.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdPrev.Parameters.AddWithValue("PremiumDesc", frmITR1.cbo80DPreventive.Text)
                    cmdPrev.Parameters.AddWithValue("PremiumAmt", Val(frmITR1.txt80DPreventive.Text))
                    cmdPrev.ExecuteNonQuery()
                End If
            ' Repeats the "1" steps against frmITR4's controls. The Deduction, Investment80CCE and
            ' Deduction80D rows come out shaped the same way, so a change to one grid branch
            ' generally needs the same change in the others.
            Case "4"
                For lnRow As Short = 0 To frmITR4.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' As in the other grid branches, a zero or unreadable gross amount skips the
                    ' row entirely, even if its deductible cell holds a value.
                    If Val(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 1).Value) = 0 Then Continue For
                    Select Case frmITR4.sprDeduction_Sheet1.Cells(lnRow, 0).Text
                        Case "80CCC", "80CCDEmployeeOrSE", "80C"
                            TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                            ' The fixed label is chosen by the exact code text, so an "80C" cell
                            ' with extra spaces would take the DeductionText label instead.
                            If frmITR4.sprDeduction_Sheet1.Cells(lnRow, 0).Text = "80C" Then
                                strDesc = "Life Insurance Premia"
                            Else
                                strDesc = DeductionText(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                            End If

                            cmd.Parameters.AddWithValue("InvestmentDesc", strDesc)
                            cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 1).Value))
                            cmd.ExecuteNonQuery()

                            ' Only one branch runs per call, so the total still starts from 0 here
                            ' rather than from anything added under another ITRName.
                            dbl80CTot = dbl80CTot + Val(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 1).Value)
                            If frmITR4.sprDeduction_Sheet1.Cells(lnRow, 0).Text = "80C" Then
                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                cmd = New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                                strDesc = DeductionText(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                                cmd.Parameters.AddWithValue("Deduction", strDesc)
                                If strDesc.Contains("-") Then
                                    cmd.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                                Else
                                    cmd.Parameters.AddWithValue("strDeduction", strDesc)
                                End If
                                cmd.Parameters.AddWithValue("DedGrossAmt", dbl80CTot)
                                ' Same 150000 ceiling: grid rows of 80C 100000 and
                                ' 80CCDEmployeeOrSE 60000 above it would give a gross of 160000
                                ' and a deductible of 150000.
                                cmd.Parameters.AddWithValue("DeductibleAmt", IIf(dbl80CTot > 150000, 150000, dbl80CTot))
                                cmd.ExecuteNonQuery()
                            End If
                        Case Else
                            TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                            strDesc = DeductionText(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                            cmd.Parameters.AddWithValue("Deduction", strDesc)
                            If strDesc.Contains("-") Then
                                cmd.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                            Else
                                cmd.Parameters.AddWithValue("strDeduction", strDesc)
                            End If
                            ' Amounts pass through Val, so a blank deductible cell is stored as 0
                            ' while the gross amount still comes from column 1.
                            cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 1).Value))
                            cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4.sprDeduction_Sheet1.Cells(lnRow, 2).Value))
                            cmd.Parameters.AddWithValue("DedOtherInfo", frmITR4.sprDeduction_Sheet1.Cells(lnRow, 3).Text)
                            cmd.ExecuteNonQuery()
                    End Select
                Next
                ' Written after the grid loop, so the 80D Deduction row follows the grid rows in
                ' insertion order.
                If Val(frmITR4.txtTotal80DDeduction.Text) > 0 Then
                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmds As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmds.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmds.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    strDesc = DeductionText("80D")
                    cmds.Parameters.AddWithValue("Deduction", strDesc)
                    If strDesc.Contains("-") Then
                        cmds.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                    Else
                        cmds.Parameters.AddWithValue("strDeduction", strDesc)
                    End If
                    cmds.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4.txtTotal80DDeduction.Text))
                    cmds.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4.txtTotal80DDeduction.Text))
                    cmds.ExecuteNonQuery()
                End If
                ' Clearing here rather than at the top still comes before any Deduction80D insert
                ' in this branch, so the three inserts below always replace, never append to, the
                ' earlier rows.
                TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(TPITRMod1.strsql)
                ' Health-premium detail for frmITR4, built the same way as for frmITR1.
                If Val(frmITR4.txt80DHealth.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdHealth As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdHealth.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdHealth.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdHealth.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdHealth.Parameters.AddWithValue("PremiumDesc", frmITR4.cbo80DHealth.Text)
                    cmdHealth.Parameters.AddWithValue("PremiumAmt", Val(frmITR4.txt80DHealth.Text))
                    cmdHealth.ExecuteNonQuery()
                End If
                ' Medical detail row for frmITR4.
                If Val(frmITR4.txt80DMedical.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdMedical As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdMedical.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdMedical.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdMedical.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdMedical.Parameters.AddWithValue("PremiumDesc", frmITR4.cbo80DMedical.Text)
                    cmdMedical.Parameters.AddWithValue("PremiumAmt", Val(frmITR4.txt80DMedical.Text))
                    cmdMedical.ExecuteNonQuery()
                End If
                ' Preventive detail row for frmITR4.
                If Val(frmITR4.txt80DPreventive.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdPrev As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdPrev.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdPrev.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdPrev.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdPrev.Parameters.AddWithValue("PremiumDesc", frmITR4.cbo80DPreventive.Text)
                    cmdPrev.Parameters.AddWithValue("PremiumAmt", Val(frmITR4.txt80DPreventive.Text))
                    cmdPrev.ExecuteNonQuery()
                End If
            ' Same grid-driven save for frmITR3: Investment80CCE rows for the 80C family, a capped
            ' combined 80C Deduction row, other sections copied as entered, then the 80D total and
            ' its detail rows.
            Case "3"
                For lnRow As Short = 0 To frmITR3.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Rows whose gross cell Val reads as 0 are skipped before the section code is
                    ' even examined.
                    If Val(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 1).Value) = 0 Then Continue For
                    Select Case frmITR3.sprDeduction_Sheet1.Cells(lnRow, 0).Text
                        Case "80CCC", "80CCDEmployeeOrSE", "80C"
                            TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                            If frmITR3.sprDeduction_Sheet1.Cells(lnRow, 0).Text = "80C" Then
                                strDesc = "Life Insurance Premia"
                            Else
                                strDesc = DeductionText(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                            End If

                            cmd.Parameters.AddWithValue("InvestmentDesc", strDesc)
                            cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 1).Value))
                            cmd.ExecuteNonQuery()

                            ' Same accumulation as in the other grid branches, so the grid order
                            ' of the 80C-family rows decides what the combined row contains.
                            dbl80CTot = dbl80CTot + Val(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 1).Value)
                            If frmITR3.sprDeduction_Sheet1.Cells(lnRow, 0).Text = "80C" Then
                                TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                cmd = New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                                strDesc = DeductionText(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                                cmd.Parameters.AddWithValue("Deduction", strDesc)
                                If strDesc.Contains("-") Then
                                    cmd.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                                Else
                                    cmd.Parameters.AddWithValue("strDeduction", strDesc)
                                End If
                                cmd.Parameters.AddWithValue("DedGrossAmt", dbl80CTot)
                                ' Same 150000 ceiling as in the other grid branches.
                                cmd.Parameters.AddWithValue("DeductibleAmt", IIf(dbl80CTot > 150000, 150000, dbl80CTot))
                                cmd.ExecuteNonQuery()
                            End If
                        Case Else
                            TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                            strDesc = DeductionText(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 0).Text)
                            cmd.Parameters.AddWithValue("Deduction", strDesc)
                            If strDesc.Contains("-") Then
                                cmd.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                            Else
                                cmd.Parameters.AddWithValue("strDeduction", strDesc)
                            End If
                            cmd.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 1).Value))
                            ' No ceiling is applied to sections outside the 80C family, so the
                            ' stored deductible amount is whatever column 2 shows.
                            cmd.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3.sprDeduction_Sheet1.Cells(lnRow, 2).Value))
                            cmd.Parameters.AddWithValue("DedOtherInfo", frmITR3.sprDeduction_Sheet1.Cells(lnRow, 3).Text)
                            cmd.ExecuteNonQuery()
                    End Select
                Next
                ' The 80D figure comes from frmITR3's total box, independent of the three premium
                ' boxes handled below.
                If Val(frmITR3.txtTotal80DDeduction.Text) > 0 Then
                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmds As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmds.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmds.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    strDesc = DeductionText("80D")
                    cmds.Parameters.AddWithValue("Deduction", strDesc)
                    If strDesc.Contains("-") Then
                        cmds.Parameters.AddWithValue("strDeduction", strDesc.Split("-")(1))
                    Else
                        cmds.Parameters.AddWithValue("strDeduction", strDesc)
                    End If
                    cmds.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3.txtTotal80DDeduction.Text))
                    cmds.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3.txtTotal80DDeduction.Text))
                    cmds.ExecuteNonQuery()
                End If
                ' Cleared before the frmITR3 premium inserts.
                TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(TPITRMod1.strsql)
                ' Health-premium detail for frmITR3.
                If Val(frmITR3.txt80DHealth.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdHealth As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdHealth.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdHealth.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdHealth.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdHealth.Parameters.AddWithValue("PremiumDesc", frmITR3.cbo80DHealth.Text)
                    cmdHealth.Parameters.AddWithValue("PremiumAmt", Val(frmITR3.txt80DHealth.Text))
                    cmdHealth.ExecuteNonQuery()
                End If
                ' Medical detail for frmITR3.
                If Val(frmITR3.txt80DMedical.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdMedical As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdMedical.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdMedical.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdMedical.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdMedical.Parameters.AddWithValue("PremiumDesc", frmITR3.cbo80DMedical.Text)
                    cmdMedical.Parameters.AddWithValue("PremiumAmt", Val(frmITR3.txt80DMedical.Text))
                    cmdMedical.ExecuteNonQuery()
                End If
                ' Preventive detail for frmITR3.
                If Val(frmITR3.txt80DPreventive.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdPrev As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmdPrev.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdPrev.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmdPrev.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdPrev.Parameters.AddWithValue("PremiumDesc", frmITR3.cbo80DPreventive.Text)
                    cmdPrev.Parameters.AddWithValue("PremiumAmt", Val(frmITR3.txt80DPreventive.Text))
                    cmdPrev.ExecuteNonQuery()
                End If
            ' Return "2" has no grid: each section has its own amount and allowable boxes, and
            ' Deduction rows are staged in a DataTable instead of being inserted one by one.
            Case "2"
                ' Because the matching Deduction rows were deleted at the start of the method,
                ' this query mainly supplies a table with the Deduction column layout, which
                ' NewRow needs. Normally it returns no rows for this assessee and year.
                TPITRMod1.strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
                ' The column names assigned below must exist in the Deduction result, or the row
                ' assignments throw.
                Dim dtbDed As DataTable = Connect.GetTable(TPITRMod1.strsql)
                ' Reused for every section; each NewRow call gives a fresh detached row, and
                ' Rows.Add attaches it.
                Dim drRow As DataRow

                ' The combined 80C row is created only when the 80C amount itself is positive;
                ' 80CCC or 80CCD(1) amounts alone do not produce it, although they still get
                ' Investment80CCE rows further down.
                If Val(frmITR2.txt80CAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80C")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    ' The gross figure adds three boxes: 100000 for 80C, 30000 for 80CCC and 20000
                    ' for the employee 80CCD(1) amount give 150000.
                    drRow("DedGrossAmt") = Val(frmITR2.txt80CAmt.Text) + Val(frmITR2.txt80CCCAmt.Text) + Val(frmITR2.txt80CCD1EmployeeAmt.Text)
                    ' The deductible figure sums the three allowable boxes as entered, with no
                    ' ceiling applied here, unlike the grid branches.
                    drRow("DeductibleAmt") = Val(frmITR2.txt80CAllowable.Text) + Val(frmITR2.txt80CCCAllowable.Text) + Val(frmITR2.txt80CCD1EmployeeAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80CCD(1B) gets its own Deduction row rather than joining the combined 80C
                ' figure.
                If Val(frmITR2.txt80CCD1BAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80CCD1B")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80CCD1BAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80CCD1BAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' The employer 80CCD(2) amount is staged as a separate row under the
                ' "80CCDEmployer" code.
                If Val(frmITR2.txt80CCD2EmployerAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80CCDEmployer")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80CCD2EmployerAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80CCD2EmployerAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80CCG row, written only when its amount is positive; its allowable box supplies
                ' the deductible amount even if that box is 0.
                If Val(frmITR2.txt80CCGAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80CCG")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80CCGAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80CCGAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' One 80D row covers all three inputs and appears when any of them is positive; Or
                ' evaluates all three Val calls.
                If Val(frmITR2.txt80DHealthInsuranceAmt.Text) > 0 Or Val(frmITR2.txt80DMedicalExpenditureAmt.Text) > 0 Or Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80D")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    ' Example: a health premium of 25000, medical spending of 0 and a checkup of
                    ' 5000 give a gross of 30000.
                    drRow("DedGrossAmt") = Val(frmITR2.txt80DHealthInsuranceAmt.Text) + Val(frmITR2.txt80DMedicalExpenditureAmt.Text) + Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text)
                    ' The deductible figure comes from a single allowable box rather than a sum of
                    ' three.
                    drRow("DeductibleAmt") = Val(frmITR2.txt80DAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80DD row: gross and deductible come from the paired Amt and Allowable boxes, the
                ' same pattern every later section follows.
                If Val(frmITR2.txt80DDAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80DD")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80DDAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80DDAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80DDB row under the same pattern.
                If Val(frmITR2.txt80DDBAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80DDB")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80DDBAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80DDBAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80E row; the section code passed to DeductionText decides both description
                ' columns.
                If Val(frmITR2.txt80EAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80E")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80EAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80EAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80EE row.
                If Val(frmITR2.txt80EEAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80EE")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80EEAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80EEAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80G row; a single pair of boxes covers the section, so only one 80G row is ever
                ' staged.
                If Val(frmITR2.txt80GAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80G")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80GAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80GAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80GG row.
                If Val(frmITR2.txt80GGAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80GG")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80GGAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80GGAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80GGA row.
                If Val(frmITR2.txt80GGAAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80GGA")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80GGAAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80GGAAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80GGC row.
                If Val(frmITR2.txt80GGCAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80GGC")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80GGCAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80GGCAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80QQB row.
                If Val(frmITR2.txt80QQBAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80QQB")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80QQBAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80QQBAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80RRB row.
                If Val(frmITR2.txt80RRBAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80RRB")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80RRBAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80RRBAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80TTA row.
                If Val(frmITR2.txt80TTAAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80TTA")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80TTAAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80TTAAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If

                ' 80U row, the last section staged before the table is saved.
                If Val(frmITR2.txt80UAmt.Text) > 0 Then
                    drRow = dtbDed.NewRow
                    drRow("AssesseeNo") = lnAssNo.ToString
                    drRow("AY") = TPITRMod1.strAY
                    strDesc = DeductionText("80U")
                    drRow("Deduction") = strDesc
                    If strDesc.Contains("-") Then
                        drRow("strDeduction") = strDesc.Split("-")(1)
                    Else
                        drRow("strDeduction") = strDesc
                    End If
                    drRow("DedGrossAmt") = Val(frmITR2.txt80UAmt.Text)
                    drRow("DeductibleAmt") = Val(frmITR2.txt80UAllowable.Text)
                    dtbDed.Rows.Add(drRow)
                End If
                ' strsql still holds the select text set for this branch, because nothing between
                ' that assignment and this call reassigns it. Any new statement added in between
                ' must use its own variable, or UpdateDataSet would receive the wrong text. The
                ' table holds only added rows at this point.
                Connect.UpdateDataSet(TPITRMod1.strsql, dtbDed)


                ' Investment80CCE detail for return "2" is written after the Deduction rows are
                ' saved, using fixed labels in place of DeductionText.
                If Val(frmITR2.txt80CAmt.Text) > 0 Then
                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmd.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia")
                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2.txt80CAmt.Text))

                    cmd.ExecuteNonQuery()
                End If
                ' Written whenever the 80CCC amount is positive, whether or not an 80C amount was
                ' entered.
                If Val(frmITR2.txt80CCCAmt.Text) > 0 Then
                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmd.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC")
                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2.txt80CCCAmt.Text))

                    cmd.ExecuteNonQuery()
                End If
                ' Employee 80CCD(1) detail row, under the same independent check.
                If Val(frmITR2.txt80CCD1EmployeeAmt.Text) > 0 Then
                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmd.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)")
                    cmd.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2.txt80CCD1EmployeeAmt.Text))

                    cmd.ExecuteNonQuery()
                End If

                ' Cleared inside this branch as in the others, before the three premium inserts.
                TPITRMod1.strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & TPITRMod1.strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(TPITRMod1.strsql)

                ' The premium type comes from the combo box paired with the health-insurance
                ' amount.
                If Val(frmITR2.txt80DHealthInsuranceAmt.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR2.cbo80DHealthInsuranceType.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR2.txt80DHealthInsuranceAmt.Text))
                    cmd.ExecuteNonQuery()
                End If

                ' Medical-expenditure detail row, with the type from its own combo box.
                If Val(frmITR2.txt80DMedicalExpenditureAmt.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR2.cbo80DMedicalExpenditureType.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR2.txt80DMedicalExpenditureAmt.Text))
                    cmd.ExecuteNonQuery()
                End If
                ' Preventive-checkup detail row.
                If Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    TPITRMod1.strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand(TPITRMod1.strsql, cnTPITMysql)

                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY)
                    cmd.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmd.Parameters.AddWithValue("PremiumDesc", frmITR2.cbo80DPreventiveHealthCheckupType.Text)
                    cmd.Parameters.AddWithValue("PremiumAmt", Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text))
                    ' After this insert the method ends without closing cnTPITMysql, and it does
                    ' not dispose the commands it created.
                    cmd.ExecuteNonQuery()
                End If
        End Select

    End Sub
End Class
