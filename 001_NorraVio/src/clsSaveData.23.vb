' Rewrites the deduction records of one assessee and one strAY value, taking them from whichever
' entry form ITRName selects. The Deduction and Investment80CCE rows for that key are deleted
' first, and Deduction80D is deleted inside each handled branch, so saving again replaces rows
' instead of adding copies. Forms "1", "3" and "4" are read from a grid plus three 80D text boxes
' and written one parameterized command at a time on cnTPIT. Form "2" is read from one amount box
' and one allowable box per section, built into a DataTable and passed to Connect.UpdateDataSet.
' The class members strsql, strAY and cnTPIT carry the query text, year value and connection from
' step to step.
Imports System.Data.SqlClient

Partial Public Class clsSaveData


#Region "SaveITR1 Functions"

    ''' <summary>
    ''' The form number comes in as text and the assessee number as a Long. There is no Try block
    ''' and no transaction, so an exception from ExecuteNonQuery or the Connect helpers goes to the
    ''' caller after the earlier deletes and inserts have already run.
    ''' </summary>
    Private Sub SaveDeductionVIA(ITRName As String, lnAssNo As Long)

        ' Running total of the gross amounts from the 80CCC, 80CCDEmployeeOrSE and 80C grid rows.
        ' It starts at zero once per call and is read only when the 80C row is reached, so it
        ' holds only the group rows seen up to that point.
        Dim lnDedGrossAmt As Double = 0

        ' Both deletes run before the branch, so any ITRName value clears these two tables for the
        ' key, even a value with no case. Single quotes in strAY are doubled so the literal stays
        ' well formed; lnAssNo is a Long and renders as digits only.
        strsql = "Delete from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
        Connect.RunSql(strsql)

        ' Investment80CCE is emptied for the same key because every branch adds its investment
        ' lines again from scratch below.
        strsql = "Delete from Investment80CCE where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
        Connect.RunSql(strsql)

        Dim strDeduction As String

        ' Only "1", "4", "3" and "2" have branches. Any other value leaves Deduction and
        ' Investment80CCE empty for this key and does not touch Deduction80D.
        Select Case ITRName
            ' Form 1 branch. Grid rows go one at a time to Investment80CCE or Deduction, then the
            ' 80D total row and the Deduction80D detail rows follow.
            Case Is = "1"

                ' Walks rows 0 to NonEmptyRowCount - 1. Column 0 holds the section code, column 1
                ' the gross amount, column 2 the deductible amount and column 3 extra text. The
                ' bound is read once when the loop starts.
                For i As Short = 0 To frmITR1.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Val reads the leading number of the cell and gives 0 for blank or
                    ' non-numeric text, so those rows are skipped. Val("12,000") returns 12
                    ' because parsing stops at the comma.
                    If Val(frmITR1.sprDeduction_Sheet1.Cells(i, 1).Value) = 0 Then Continue For

                    ' The code cell's Text is compared as an exact, case-sensitive string, so a
                    ' code spelled any other way falls to Case Else.
                    Select Case frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text
                        ' These three codes form one combined group. Each is stored as its own
                        ' investment line, and its amount is added to lnDedGrossAmt for the single
                        ' Deduction row written at the 80C entry.
                        Case Is = "80CCC", "80CCDEmployeeOrSE", "80C"

                            ' Investment80CCE gets one row per grid row of the group, holding the
                            ' amount exactly as entered, without any cap.
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"

                            ' The shared connection is opened only when it is not already open and
                            ' is left open afterward, so later commands in this method reuse it.
                            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdInvestment As New SqlCommand(strsql, cnTPIT)
                            cmdInvestment.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdInvestment.Parameters.AddWithValue("AY", strAY)

                            ' The 80C code gets a fixed description instead of DeductionText's
                            ' result. This is the same text the form 2 branch stores for its 80C
                            ' investment line.
                            If frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                strDeduction = "Life Insurance Premia"
                            Else
                                ' The other two group codes take their description from
                                ' DeductionText.
                                strDeduction = DeductionText(frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text)
                            End If
                            cmdInvestment.Parameters.AddWithValue("InvestmentDesc", strDeduction)

                            ' Val is applied again here and in the total below. An unreadable cell
                            ' never reaches this point because of the skip at the top of the loop.
                            cmdInvestment.Parameters.AddWithValue("InvestmentAmt", Val(frmITR1.sprDeduction_Sheet1.Cells(i, 1).Value))
                            cmdInvestment.ExecuteNonQuery()

                            ' The total is added after the insert, so the grid's row order decides
                            ' what the Deduction row holds. With 80CCC 20000, then 80C 100000,
                            ' then 80CCDEmployeeOrSE 50000, the 80C row records 120000, because
                            ' the last row is added only after that row has been written.
                            lnDedGrossAmt = lnDedGrossAmt + Val(frmITR1.sprDeduction_Sheet1.Cells(i, 1).Value)

                            ' Only the 80C row writes the group's Deduction row. If the grid has
                            ' 80CCC or 80CCDEmployeeOrSE but no 80C, their amounts reach
                            ' Investment80CCE but no Deduction row is made for the group.
                            If frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"

                                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                                Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                                cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdDed.Parameters.AddWithValue("AY", strAY)
                                ' Unlike the fixed text used for the investment line, the
                                ' Deduction row takes its label from DeductionText for the code.
                                strDeduction = DeductionText(frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text)
                                cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                                ' When the label has a hyphen, strDeduction keeps only the piece
                                ' between the first and second hyphen: "A-B" stores "B", and
                                ' "A-B-C" also stores "B". The Contains check makes sure index 1
                                ' exists; without a hyphen, the full label is stored.
                                If strDeduction.Contains("-") Then
                                    cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                Else
                                    cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                                End If
                                ' Gross is the running group total, not the 80C cell alone.
                                cmdDed.Parameters.AddWithValue("DedGrossAmt", lnDedGrossAmt)

                                ' Deductible is the running total capped at 150000: 170000 is
                                ' stored as 150000, and 120000 as 120000. IIf returns Object, so
                                ' the parameter is typed from the boxed value: an Integer when
                                ' capped, a Double otherwise.
                                cmdDed.Parameters.AddWithValue("DeductibleAmt", IIf(lnDedGrossAmt > 150000, 150000, lnDedGrossAmt))
                                cmdDed.ExecuteNonQuery()
                            End If
                        ' Every other code gets its own Deduction row. Gross, deductible and other
                        ' info come straight from columns 1, 2 and 3, and this method applies no
                        ' cap to them.
                        Case Else
                            ' This insert includes DedOtherInfo, which the grouped and 80D inserts
                            ' leave out.
                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"

                            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                            cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdDed.Parameters.AddWithValue("AY", strAY)


                            ' The same hyphen split as in the 80C row sets the short strDeduction
                            ' value.
                            strDeduction = DeductionText(frmITR1.sprDeduction_Sheet1.Cells(i, 0).Text)
                            cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                            If strDeduction.Contains("-") Then
                                cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                            Else
                                cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                            End If


                            cmdDed.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1.sprDeduction_Sheet1.Cells(i, 1).Value))
                            ' The deductible cell is read separately from the gross cell. A row
                            ' with a gross amount but an empty deductible cell stores 0 as
                            ' deductible.
                            cmdDed.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1.sprDeduction_Sheet1.Cells(i, 2).Value))
                            ' Text rather than Value is used, so the cell's displayed string is
                            ' stored as other info.
                            cmdDed.Parameters.AddWithValue("DedOtherInfo", frmITR1.sprDeduction_Sheet1.Cells(i, 3).Text)
                            cmdDed.ExecuteNonQuery()
                    End Select

                Next

                ' The 80D total comes from a text box, not the grid, and its amount is stored as
                ' both gross and deductible. A zero or blank total writes no Deduction row for
                ' 80D.
                If Val(frmITR1.txtTotal80DDeduction.Text) > 0 Then
                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    ' The literal code "80D" is passed because no grid row supplies it.
                    strDeduction = DeductionText("80D")
                    cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                    If strDeduction.Contains("-") Then
                        cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                    Else
                        cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                    End If
                    cmdDed.Parameters.AddWithValue("DedGrossAmt", Val(frmITR1.txtTotal80DDeduction.Text))
                    cmdDed.Parameters.AddWithValue("DeductibleAmt", Val(frmITR1.txtTotal80DDeduction.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Deduction80D is cleared here, inside the branch, just before its detail rows are
                ' rebuilt, even when none of the three boxes below has an amount.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(strsql)

                ' Each of the three 80D boxes adds its own Deduction80D row only when its amount
                ' is above zero. All three use the same Desc80D text and differ only in
                ' PremiumDesc, taken from the matching combo box.
                If Val(frmITR1.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    ' The combo box's Text is stored as shown, so an empty selection stores an
                    ' empty PremiumDesc.
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR1.cbo80DHealth.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR1.txt80DHealth.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Second 80D detail row, paired with the cbo80DMedical combo box.
                If Val(frmITR1.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR1.cbo80DMedical.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR1.txt80DMedical.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Third 80D detail row, paired with the cbo80DPreventive combo box.
                If Val(frmITR1.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR1.cbo80DPreventive.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR1.txt80DPreventive.Text))
                    cmdDed.ExecuteNonQuery()
                End If


            ' Form 4 branch. It repeats the form 1 steps on frmITR4's controls: the same grid
            ' columns, the same 80CCC/80CCDEmployeeOrSE/80C grouping with the 150000 cap, the same
            ' 80D total row and the same three Deduction80D rows.
            Case Is = "4"

                ' lnDedGrossAmt is shared with no other branch in this call, so it still starts at
                ' zero here.
                For i As Short = 0 To frmITR4.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Rows whose column 1 reads as zero through Val are skipped, as in form 1.
                    If Val(frmITR4.sprDeduction_Sheet1.Cells(i, 1).Value) = 0 Then Continue For

                    Select Case frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text
                        ' Group codes go to Investment80CCE one per row and add to the running
                        ' total.
                        Case Is = "80CCC", "80CCDEmployeeOrSE", "80C"

                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"

                            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdInvestment As New SqlCommand(strsql, cnTPIT)
                            cmdInvestment.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdInvestment.Parameters.AddWithValue("AY", strAY)

                            ' Fixed description for 80C; the other two group codes use
                            ' DeductionText.
                            If frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                strDeduction = "Life Insurance Premia"
                            Else
                                strDeduction = DeductionText(frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text)
                            End If

                            cmdInvestment.Parameters.AddWithValue("InvestmentDesc", strDeduction)

                            cmdInvestment.Parameters.AddWithValue("InvestmentAmt", Val(frmITR4.sprDeduction_Sheet1.Cells(i, 1).Value))
                            cmdInvestment.ExecuteNonQuery()

                            ' Added after the investment insert, so only group rows above the 80C
                            ' row count toward its Deduction row.
                            lnDedGrossAmt = lnDedGrossAmt + Val(frmITR4.sprDeduction_Sheet1.Cells(i, 1).Value)

                            ' Only the 80C row writes the group's Deduction row, using the total
                            ' collected so far.
                            If frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"

                                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                                Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                                cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdDed.Parameters.AddWithValue("AY", strAY)
                                strDeduction = DeductionText(frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text)
                                cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                                ' The hyphen split keeps the second piece of the label, as in form
                                ' 1.
                                If strDeduction.Contains("-") Then
                                    cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                Else
                                    cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                                End If
                                cmdDed.Parameters.AddWithValue("DedGrossAmt", lnDedGrossAmt)

                                ' Cap at 150000: a total of 160000 is stored as 150000 deductible,
                                ' with 160000 kept as gross.
                                cmdDed.Parameters.AddWithValue("DeductibleAmt", IIf(lnDedGrossAmt > 150000, 150000, lnDedGrossAmt))
                                cmdDed.ExecuteNonQuery()
                            End If

                        ' Other codes are stored one row each with columns 1, 2 and 3 taken as
                        ' given.
                        Case Else
                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"

                            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                            cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdDed.Parameters.AddWithValue("AY", strAY)


                            strDeduction = DeductionText(frmITR4.sprDeduction_Sheet1.Cells(i, 0).Text)
                            cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                            If strDeduction.Contains("-") Then
                                cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                            Else
                                cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                            End If

                            cmdDed.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4.sprDeduction_Sheet1.Cells(i, 1).Value))
                            cmdDed.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4.sprDeduction_Sheet1.Cells(i, 2).Value))
                            cmdDed.Parameters.AddWithValue("DedOtherInfo", frmITR4.sprDeduction_Sheet1.Cells(i, 3).Text)
                            cmdDed.ExecuteNonQuery()
                    End Select


                Next

                ' The 80D total box writes one Deduction row with equal gross and deductible, only
                ' when above zero.
                If Val(frmITR4.txtTotal80DDeduction.Text) > 0 Then
                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    strDeduction = DeductionText("80D")
                    cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                    If strDeduction.Contains("-") Then
                        cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                    Else
                        cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                    End If

                    cmdDed.Parameters.AddWithValue("DedGrossAmt", Val(frmITR4.txtTotal80DDeduction.Text))
                    cmdDed.Parameters.AddWithValue("DeductibleAmt", Val(frmITR4.txtTotal80DDeduction.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Deduction80D is cleared for this key before the form 4 detail rows are added.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(strsql)

                ' One Deduction80D row per 80D box above zero, each labelled from its combo box.
                If Val(frmITR4.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR4.cbo80DHealth.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR4.txt80DHealth.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Second 80D detail row, paired with the cbo80DMedical combo box.
                If Val(frmITR4.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR4.cbo80DMedical.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR4.txt80DMedical.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Third 80D detail row, paired with the cbo80DPreventive combo box.
                If Val(frmITR4.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR4.cbo80DPreventive.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR4.txt80DPreventive.Text))
                    cmdDed.ExecuteNonQuery()
                End If

            ' Form 3 branch. It repeats the form 1 and form 4 steps on frmITR3's controls, with
            ' the same grouping, cap, 80D total row and Deduction80D rows.
            Case Is = "3"

                For i As Short = 0 To frmITR3.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    ' Rows with no readable amount in column 1 are skipped.
                    If Val(frmITR3.sprDeduction_Sheet1.Cells(i, 1).Value) = 0 Then Continue For

                    Select Case frmITR3.sprDeduction_Sheet1.Cells(i, 0).Text
                        ' The three grouped codes each add an Investment80CCE line and feed the
                        ' running total.
                        Case Is = "80CCC", "80CCDEmployeeOrSE", "80C"

                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"

                            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdInvestment As New SqlCommand(strsql, cnTPIT)
                            cmdInvestment.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdInvestment.Parameters.AddWithValue("AY", strAY)

                            ' 80C gets the fixed description; 80CCC and 80CCDEmployeeOrSE use
                            ' DeductionText.
                            If frmITR3.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                strDeduction = "Life Insurance Premia"
                            Else
                                strDeduction = DeductionText(frmITR3.sprDeduction_Sheet1.Cells(i, 0).Text)
                            End If

                            cmdInvestment.Parameters.AddWithValue("InvestmentDesc", strDeduction)

                            cmdInvestment.Parameters.AddWithValue("InvestmentAmt", Val(frmITR3.sprDeduction_Sheet1.Cells(i, 1).Value))
                            cmdInvestment.ExecuteNonQuery()

                            ' The running total grows by each group row in grid order.
                            lnDedGrossAmt = lnDedGrossAmt + Val(frmITR3.sprDeduction_Sheet1.Cells(i, 1).Value)

                            ' The Deduction row for the group is written only at the 80C row.
                            If frmITR3.sprDeduction_Sheet1.Cells(i, 0).Text = "80C" Then
                                strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"

                                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                                Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                                cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdDed.Parameters.AddWithValue("AY", strAY)
                                strDeduction = DeductionText(frmITR3.sprDeduction_Sheet1.Cells(i, 0).Text)
                                cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                                If strDeduction.Contains("-") Then
                                    cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                                Else
                                    cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                                End If

                                cmdDed.Parameters.AddWithValue("DedGrossAmt", lnDedGrossAmt)

                                ' The capped deductible works as in form 1: totals above 150000
                                ' are stored as 150000.
                                cmdDed.Parameters.AddWithValue("DeductibleAmt", IIf(lnDedGrossAmt > 150000, 150000, lnDedGrossAmt))
                                cmdDed.ExecuteNonQuery()
                            End If

                        ' Non-group codes each get a Deduction row with other info from column 3.
                        Case Else
                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"

                            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                            cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdDed.Parameters.AddWithValue("AY", strAY)

                            strDeduction = DeductionText(frmITR3.sprDeduction_Sheet1.Cells(i, 0).Text)
                            cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                            If strDeduction.Contains("-") Then
                                cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                            Else
                                cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                            End If

                            cmdDed.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3.sprDeduction_Sheet1.Cells(i, 1).Value))
                            cmdDed.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3.sprDeduction_Sheet1.Cells(i, 2).Value))
                            cmdDed.Parameters.AddWithValue("DedOtherInfo", frmITR3.sprDeduction_Sheet1.Cells(i, 3).Text)
                            cmdDed.ExecuteNonQuery()
                    End Select


                Next

                ' The 80D total box controls whether a Deduction row for 80D is written.
                If Val(frmITR3.txtTotal80DDeduction.Text) > 0 Then

                    strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    ' DeductionText receives the literal "80D", as in the other grid forms.
                    strDeduction = DeductionText("80D")
                    cmdDed.Parameters.AddWithValue("Deduction", strDeduction)
                    If strDeduction.Contains("-") Then
                        cmdDed.Parameters.AddWithValue("strDeduction", strDeduction.Split("-")(1))
                    Else
                        cmdDed.Parameters.AddWithValue("strDeduction", strDeduction)
                    End If


                    cmdDed.Parameters.AddWithValue("DedGrossAmt", Val(frmITR3.txtTotal80DDeduction.Text))
                    cmdDed.Parameters.AddWithValue("DeductibleAmt", Val(frmITR3.txtTotal80DDeduction.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Deduction80D is cleared for this key inside the form 3 branch.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(strsql)

                ' Health premium detail row, written only when its box is above zero.
                If Val(frmITR3.txt80DHealth.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR3.cbo80DHealth.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR3.txt80DHealth.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Medical detail row, written only when its box is above zero.
                If Val(frmITR3.txt80DMedical.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR3.cbo80DMedical.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR3.txt80DMedical.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Preventive detail row, written only when its box is above zero.
                If Val(frmITR3.txt80DPreventive.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR3.cbo80DPreventive.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR3.txt80DPreventive.Text))
                    cmdDed.ExecuteNonQuery()
                End If


            ' Form 2 branch. There is no grid here. Each section has an amount box and an
            ' allowable box, and the Deduction rows are built in a DataTable and saved together
            ' instead of one insert per row.
            Case Is = "2"



                ' The Deduction rows for this key were deleted above, so this select returns an
                ' empty table used only for its columns when NewRow is called. strsql must keep
                ' this text until UpdateDataSet runs.
                strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
                Dim tblITR2Ded = Connect.GetTable(strsql)

                ' r is reused for every section; each block assigns a fresh NewRow before filling
                ' it, so no values carry over from one section to the next.
                Dim r As DataRow


                ' The combined 80C row is added only when the 80C amount is above zero. A positive
                ' 80CCC or 80CCD(1) amount with a zero 80C amount still gets an Investment80CCE
                ' line below, but no Deduction row.
                If Val(frmITR2.txt80CAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY

                    ' DeductionText gets the "80C" code, and the hyphen split below sets the short
                    ' strDeduction value.
                    strDeduction = DeductionText("80C")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    ' Gross adds the 80C and 80CCC amount boxes to the 80CCD(1) employee allowable
                    ' box. For example, 100000 + 20000 + 10000 gives 130000.
                    r("DedGrossAmt") = Val(frmITR2.txt80CAmt.Text) + Val(frmITR2.txt80CCCAmt.Text) + Val(frmITR2.txt80CCD1EmployeeAllowable.Text)
                    ' Deductible is the sum of the three allowable boxes. This method applies no
                    ' cap, so the stored limit is whatever those boxes hold; 90000 + 20000 + 10000
                    ' stores 120000.
                    r("DeductibleAmt") = Val(frmITR2.txt80CAllowable.Text) + Val(frmITR2.txt80CCCAllowable.Text) + Val(frmITR2.txt80CCD1EmployeeAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' Each remaining section follows one pattern. Its code goes to DeductionText, the
                ' amount box becomes DedGrossAmt and the allowable box becomes DeductibleAmt, and
                ' a row is added only when the amount is above zero.
                If Val(frmITR2.txt80CCD1BAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80CCD1B")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80CCD1BAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80CCD1BAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' Employer contribution row, keyed by the "80CCDEmployer" code.
                If Val(frmITR2.txt80CCD2EmployerAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80CCDEmployer")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80CCD2EmployerAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80CCD2EmployerAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80CCG row, with gross and deductible taken from their own boxes.
                If Val(frmITR2.txt80CCGAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80CCG")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If
                    r("DedGrossAmt") = Val(frmITR2.txt80CCGAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80CCGAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' One 80D row covers all three 80D boxes. It is added if any of them is above
                ' zero, gross is their sum (25000 + 0 + 5000 = 30000), and deductible comes from
                ' the single txt80DAllowable box.
                If Val(frmITR2.txt80DHealthInsuranceAmt.Text) > 0 Or Val(frmITR2.txt80DMedicalExpenditureAmt.Text) > 0 Or Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80D")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If
                    r("DedGrossAmt") = Val(frmITR2.txt80DHealthInsuranceAmt.Text) + Val(frmITR2.txt80DMedicalExpenditureAmt.Text) + Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80DAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80DD row; it is skipped when the amount box is zero or blank.
                If Val(frmITR2.txt80DDAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80DD")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If
                    r("DedGrossAmt") = Val(frmITR2.txt80DDAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80DDAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80DDB row, following the same pattern.
                If Val(frmITR2.txt80DDBAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80DDB")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80DDBAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80DDBAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80E row, following the same pattern.
                If Val(frmITR2.txt80EAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80E")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80EAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80EAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80EE row, following the same pattern.
                If Val(frmITR2.txt80EEAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80EE")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80EEAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80EEAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80G row. Its deductible is read directly from txt80GAllowable with no
                ' computation here.
                If Val(frmITR2.txt80GAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80G")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80GAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80GAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80GG row, following the same pattern.
                If Val(frmITR2.txt80GGAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80GG")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80GGAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80GGAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80GGA row, following the same pattern.
                If Val(frmITR2.txt80GGAAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80GGA")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80GGAAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80GGAAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80GGC row, following the same pattern.
                If Val(frmITR2.txt80GGCAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80GGC")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80GGCAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80GGCAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80QQB row, following the same pattern.
                If Val(frmITR2.txt80QQBAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80QQB")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80QQBAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80QQBAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80RRB row, following the same pattern.
                If Val(frmITR2.txt80RRBAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80RRB")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80RRBAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80RRBAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80TTA row; its allowable box is stored as given.
                If Val(frmITR2.txt80TTAAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80TTA")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80TTAAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80TTAAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' 80U row, the last section added to the table before it is saved.
                If Val(frmITR2.txt80UAmt.Text) > 0 Then
                    r = tblITR2Ded.NewRow
                    r("AssesseeNo") = lnAssNo.ToString
                    r("AY") = strAY
                    strDeduction = DeductionText("80U")
                    r("Deduction") = strDeduction
                    If strDeduction.Contains("-") Then
                        r("strDeduction") = strDeduction.Split("-")(1)
                    Else
                        r("strDeduction") = strDeduction
                    End If

                    r("DedGrossAmt") = Val(frmITR2.txt80UAmt.Text)
                    r("DeductibleAmt") = Val(frmITR2.txt80UAllowable.Text)
                    tblITR2Ded.Rows.Add(r)
                End If

                ' All rows added above are handed to Connect.UpdateDataSet together with the
                ' select text the table came from. strsql is overwritten right after this, so the
                ' Investment80CCE and Deduction80D steps must stay below this call.
                Connect.UpdateDataSet(strsql, tblITR2Ded)


                ' Form 2 investment lines are written one per box with fixed descriptions, each
                ' only when its amount is above zero, independently of the Deduction rows saved
                ' above.
                If Val(frmITR2.txt80CAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdInvestment As New SqlCommand(strsql, cnTPIT)
                    cmdInvestment.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdInvestment.Parameters.AddWithValue("AY", strAY)
                    ' This is the same fixed 80C description that the grid forms use, so every
                    ' form stores it under the same text.
                    cmdInvestment.Parameters.AddWithValue("InvestmentDesc", "Life Insurance Premia")
                    cmdInvestment.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2.txt80CAmt.Text))
                    cmdInvestment.ExecuteNonQuery()
                End If

                ' The 80CCC line is written whenever its own amount is above zero, even if 80C is
                ' zero.
                If Val(frmITR2.txt80CCCAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdInvestment As New SqlCommand(strsql, cnTPIT)
                    cmdInvestment.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdInvestment.Parameters.AddWithValue("AY", strAY)
                    cmdInvestment.Parameters.AddWithValue("InvestmentDesc", "Contribution to Pension Funds u/s 80CCC")
                    cmdInvestment.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2.txt80CCCAmt.Text))
                    cmdInvestment.ExecuteNonQuery()
                End If

                ' Gated on and storing the employee amount box, while the combined Deduction row
                ' above used the employee allowable box.
                If Val(frmITR2.txt80CCD1EmployeeAmt.Text) > 0 Then
                    strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdInvestment As New SqlCommand(strsql, cnTPIT)
                    cmdInvestment.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdInvestment.Parameters.AddWithValue("AY", strAY)
                    cmdInvestment.Parameters.AddWithValue("InvestmentDesc", "Employees Contribution to New Pension Scheme u/s 80CCD(1)")
                    cmdInvestment.Parameters.AddWithValue("InvestmentAmt", Val(frmITR2.txt80CCD1EmployeeAmt.Text))
                    cmdInvestment.ExecuteNonQuery()
                End If


                ' Deduction80D is cleared for this key before the form 2 detail rows are added.
                strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString.Replace("'", "''") & "'"
                Connect.RunSql(strsql)

                ' Health insurance detail row, with PremiumDesc from cbo80DHealthInsuranceType.
                ' All three form 2 detail rows share the same Desc80D text.
                If Val(frmITR2.txt80DHealthInsuranceAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR2.cbo80DHealthInsuranceType.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR2.txt80DHealthInsuranceAmt.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Medical expenditure detail row, labelled from its own type combo box.
                If Val(frmITR2.txt80DMedicalExpenditureAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR2.cbo80DMedicalExpenditureType.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR2.txt80DMedicalExpenditureAmt.Text))
                    cmdDed.ExecuteNonQuery()
                End If

                ' Preventive checkup detail row, labelled from its own type combo box. It is
                ' written only when that box is above zero.
                If Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                    strsql = "Insert Into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt) values(@AssesseeNo,@AY,@Desc80D,@PremiumDesc,@PremiumAmt)"

                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdDed As New SqlCommand(strsql, cnTPIT)
                    cmdDed.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdDed.Parameters.AddWithValue("AY", strAY)
                    cmdDed.Parameters.AddWithValue("Desc80D", "Mediclaim Insurance Premium")
                    cmdDed.Parameters.AddWithValue("PremiumDesc", frmITR2.cbo80DPreventiveHealthCheckupType.Text)
                    cmdDed.Parameters.AddWithValue("PremiumAmt", Val(frmITR2.txt80DPreventiveHealthCheckupAmt.Text))
                    cmdDed.ExecuteNonQuery()
                End If


        End Select

    End Sub

#End Region

End Class
