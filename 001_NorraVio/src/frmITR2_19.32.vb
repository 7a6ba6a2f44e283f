' Loads the saved deduction records for the current assessee and assessment year into this form's
' amount and allowable text boxes, then trims the allowable figures to a stored total.
' FillDeductionDetails reads the Deduction table once and dispatches each row on its section code.
' The 80CCE row runs a second query that splits investment lines into 80C, 80CCC and 80CCD(1)
' amounts under one shared 150000 ceiling, and the 80D row reads premium detail rows.
' intAssesseeNo and strAY select the records, strsql and dt1 are reused as working variables, and
' dtTaxDetails must be loaded before the final capping pass.
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Private Sub FillDeductionDetails()
        ' Any runtime error jumps to label 11, which logs it and resumes at label 12 to leave the
        ' method, so fields already filled before the error keep their values.
        On Error GoTo 11
        Dim k As Short = 0
        ' These accumulators start at 0 and take Val results (Doubles) rounded to whole numbers on
        ' each addition.
        Dim Investments80C As Long, cnt80CCD1 As Long, cnt80CCC As Long
        Dim i As Short
        Dim DeductionCode As String

        Dim InvestmentDesc As String = ""


        ' Resetting to 0 before the loop means the 80QQB and 80RRB additions below start fresh on
        ' each call instead of adding to an earlier total.
        txtAMTAdj.Text = CStr(0)

        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtDeduction As DataTable = Connect.GetTable(strsql)


        ' On an empty table the loop runs from 0 to -1 and does nothing. The CShort conversion
        ' limits the row count to 32767; a larger count raises an error and sends control to the
        ' handler.
        For i = 0 To CShort(dtDeduction.Rows.Count - 1)
            ' Only the text before the first hyphen, trimmed, is used as the section code, so a
            ' value such as "80G - text" dispatches as "80G". A value with no hyphen is used
            ' whole.
            DeductionCode = dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim
            Select Case DeductionCode
                Case "80CCE" ''' 80C is classified under totat chapter VI-A deduction Amounts
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)

                    ' With no 80CCE investment rows the three totals stay 0, and the 80C fields
                    ' below still show 0.
                    If dt1.Rows.Count > 0 Then

                        For intM = 0 To CShort(dt1.Rows.Count - 1)

                            InvestmentDesc = dt1.Rows(intM).Item("InvestmentDesc").ToString()

                            ' Rows are classified by substring: any description containing
                            ' "80CCD(1)" goes to the 80CCD(1) total, otherwise any containing
                            ' "80CCC" goes to 80CCC, and all remaining rows count as 80C.
                            If InvestmentDesc.Contains("80CCD(1)") Then
                                cnt80CCD1 = cnt80CCD1 + Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)

                            Else
                                If InvestmentDesc.Contains("80CCC") Then
                                    cnt80CCC = cnt80CCC + Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)
                                Else
                                    Investments80C = Investments80C + Val(dt1.Rows(intM).Item("InvestmentAmt").ToString)
                                End If

                            End If
                        Next
                    End If

                    Me.txt80CAmt.Text = CStr(Investments80C)
                    ' The allowable 80C figure is capped at 150000; for example, investments of
                    ' 180000 show 180000 as the amount and 150000 as allowable.
                    Me.txt80CAllowable.Text = CStr(IIf(Investments80C > 150000, 150000, Investments80C))

                    If (cnt80CCD1) > 0 Then

                        txt80CCD1EmployeeAmt.Text = CStr(cnt80CCD1)

                        ' 80CCD(1) shares the 150000 ceiling with 80C, so only the room left after
                        ' 80C is allowed: with 80C at 120000 and 80CCD(1) at 50000 the allowable
                        ' becomes 30000, and with 80C at or above 150000 it becomes 0.
                        If Investments80C >= 150000 Then
                            cnt80CCD1 = 0
                        Else
                            If cnt80CCD1 > (150000 - Investments80C) Then
                                cnt80CCD1 = (150000 - Investments80C)
                            Else
                                cnt80CCD1 = cnt80CCD1
                            End If

                        End If
                        Me.txt80CCD1EmployeeAllowable.Text = CStr(If(Investments80C >= 150000, 0, cnt80CCD1))

                    End If
                    If (cnt80CCC) > 0 Then

                        Me.txt80CCCAmt.Text = CStr(cnt80CCC)

                        ' 80CCC is limited by the same room left under the 150000 ceiling after
                        ' 80C, computed the same way as for 80CCD(1).
                        If Investments80C >= 150000 Then
                            cnt80CCC = 0
                        Else
                            If cnt80CCC > (150000 - Investments80C) Then
                                cnt80CCC = (150000 - Investments80C)
                            Else
                                cnt80CCC = cnt80CCC
                            End If

                        End If
                        Me.txt80CCCAllowable.Text = CStr(If(cnt80CCC >= 150000, 0, cnt80CCC))

                    End If
                Case "80CCD1B"
                    Me.txt80CCD1BAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80CCD1BAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80CCD(2)"
                    Me.txt80CCD2EmployerAmt.Text = CStr(Val(dtDeduction.Rows(i).Item("DedGrossAmt").ToString))
                    Me.txt80CCD2EmployerAllowable.Text = CStr(Val(dtDeduction.Rows(i).Item("DeductibleAmt").ToString))
                ' A Deduction row coded 80CCC writes straight into the same 80CCC boxes as the
                ' 80CCE branch, so whichever of the two rows comes later in the table decides what
                ' is shown.
                Case "80CCC"
                    Me.txt80CCCAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80CCCAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80CCG"
                    Me.txt80CCGAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80CCGAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80D"

                    ' Unlike the other queries, this one wraps AssesseeNo in quotes.
                    strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & strAY.ToString & "'"

                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)

                    For intM = 0 To CShort(dt1.Rows.Count - 1)

                        ' Descriptions must match exactly; any other text is ignored. If several
                        ' rows share a description, the last one read stays in the boxes.
                        Select Case dt1.Rows(intM).Item("Desc80D").ToString()

                            Case "Mediclaim Insurance Premium"
                                Me.cbo80DHealthInsuranceType.Text = dt1.Rows(intM).Item("PremiumDesc").ToString()
                                Me.txt80DHealthInsuranceAmt.Text = CStr(Val(dt1.Rows(intM).Item("PremiumAmt").ToString()))

                            Case "Medical Expenditure"
                                Me.cbo80DMedicalExpenditureType.Text = dt1.Rows(intM).Item("PremiumDesc").ToString()
                                Me.txt80DMedicalExpenditureAmt.Text = CStr(Val(dt1.Rows(intM).Item("PremiumAmt").ToString()))

                            Case "Preventive Health CheckUp"
                                Me.cbo80DPreventiveHealthCheckupType.Text = dt1.Rows(intM).Item("PremiumDesc").ToString()
                                Me.txt80DPreventiveHealthCheckupAmt.Text = CStr(Val(dt1.Rows(intM).Item("PremiumAmt").ToString()))

                        End Select

                    Next

                    ' The 80D allowable comes from the Deduction row itself, not from a sum of the
                    ' premium rows above.
                    Me.txt80DAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString

                Case "80DD"
                    Me.txt80DDAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80DDAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString

                    ' DedOtherInfo is compared as the text "True"; any other value, including an
                    ' empty one, selects index 1.
                    If dtDeduction.Rows(i).Item("DedOtherInfo").ToString = "True" Then
                        cbo80DDType.SelectedIndex = 2
                    Else
                        cbo80DDType.SelectedIndex = 1

                    End If
                Case "80DDB"
                    Me.txt80DDBAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80DDBAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                    Me.cbo80DDBType.Text = dtDeduction.Rows(i).Item("DedOtherInfo").ToString
                Case "80E"
                    Me.txt80EAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80EAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80EE"
                    Me.txt80EEAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80EEAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80G"
                    Me.txt80GAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80GAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80GG"
                    Me.txt80GGAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80GGAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80GGA"
                    Me.txt80GGAAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80GGAAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80GGC"
                    Me.txt80GGCAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80GGCAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80QQB"

                    Me.txt80QQBAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80QQBAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                    ' txtAMTAdj is a running total of the 80QQB and 80RRB allowable amounts, built
                    ' by re-reading the box just filled.
                    txtAMTAdj.Text = CStr(Val(txtAMTAdj.Text) + Val(Me.txt80QQBAllowable.Text))
                Case "80RRB"
                    Me.txt80RRBAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80RRBAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                    txtAMTAdj.Text = CStr(Val(txtAMTAdj.Text) + Val(Me.txt80RRBAllowable.Text))
                Case "80TTA"
                    Me.txt80TTAAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80TTAAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80TTB"
                    Me.txt80TTBAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80TTBAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                Case "80U"
                    Me.txt80UAmt.Text = dtDeduction.Rows(i).Item("DedGrossAmt").ToString
                    Me.txt80UAllowable.Text = dtDeduction.Rows(i).Item("DeductibleAmt").ToString
                    If dtDeduction.Rows(i).Item("DedOtherInfo").ToString = "True" Then
                        cbo80UType.SelectedIndex = 2
                    Else
                        cbo80UType.SelectedIndex = 1

                    End If

            End Select

        Next
        ' dtDeduction is not used after this point, so it is disposed once the loop ends.
        dtDeduction.Dispose()

        Dim ded6a As Double
        ' The capping pass runs only when the on-screen total allowable exceeds DeductibleAmtTotal
        ' in the first row of dtTaxDetails (k is 0). Otherwise every allowable figure stays as
        ' loaded.
        If Val(txtTotalDeductionAllowable.Text) > Val(dtTaxDetails.Rows(k).Item("DeductibleAmtTotal").ToString) Then

            ' ded6a starts as the stored total and is used up field by field in a fixed order,
            ' starting with 80C and ending with 80U. Changing the order changes which deductions
            ' get reduced.
            ded6a = Val(dtTaxDetails.Rows(k).Item("DeductibleAmtTotal").ToString)

            ' For each field, if its allowable amount covers what is left, the field is set to the
            ' remainder and the remainder becomes 0. Otherwise the field's amount is subtracted
            ' and the field is kept. For example, with a total of 180000 and 80C at 150000, 30000
            ' remains. A later 80CCD(1) allowable of 50000 is cut to 30000, and every field after
            ' it becomes "0", because any value at or above 0 covers a remainder of 0.
            If (Val(txt80CAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80CAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ' Empty boxes count as 0 through Val, so they leave the remainder unchanged here,
                ' or become "0" once the remainder has reached 0.
                ded6a = ded6a - Val(txt80CAllowable.Text)
            End If

            If (Val(txt80CCCAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80CCCAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80CCCAllowable.Text)
            End If

            If (Val(txt80CCD1EmployeeAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80CCD1EmployeeAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80CCD1EmployeeAllowable.Text)
            End If

            If (Val(txt80CCD1BAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80CCD1BAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80CCD1BAllowable.Text)
            End If

            If (Val(txt80CCD2EmployerAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80CCD2EmployerAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80CCD2EmployerAllowable.Text)
            End If

            If (Val(txt80CCGAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80CCGAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80CCGAllowable.Text)
            End If

            If (Val(txt80DAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80DAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80DAllowable.Text)
            End If

            If (Val(txt80DDAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80DDAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80DDAllowable.Text)
            End If

            If (Val(txt80DDBAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80DDBAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80DDBAllowable.Text)
            End If

            If (Val(txt80EAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80EAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80EAllowable.Text)
            End If

            If (Val(txt80EEAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80EEAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80EEAllowable.Text)
            End If

            If (Val(txt80GAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80GAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80GAllowable.Text)
            End If

            If (Val(txt80GGAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80GGAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80GGAllowable.Text)
            End If

            If (Val(txt80GGAAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80GGAAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80GGAAllowable.Text)
            End If

            If (Val(txt80GGCAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80GGCAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80GGCAllowable.Text)
            End If

            If (Val(txt80QQBAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80QQBAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80QQBAllowable.Text)
            End If

            If (Val(txt80RRBAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80RRBAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80RRBAllowable.Text)
            End If

            If (Val(txt80TTAAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80TTAAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80TTAAllowable.Text)
            End If

            If (Val(txt80TTBAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80TTBAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80TTBAllowable.Text)
            End If

            If (Val(txt80UAllowable.Text)) >= (ded6a) And (ded6a) >= 0 Then
                txt80UAllowable.Text = CStr(ded6a)
                ded6a = 0
            Else
                ded6a = ded6a - Val(txt80UAllowable.Text)
            End If

        End If
12:
        Exit Sub
11:
        ' This label is used for the error log entry.
        Dim st As String = "frmITR2 - FillDeduction()"
        ClsError.LogError(st)
        ClsError.ReportErrors()
        ' Resume clears the error state and continues at label 12, which exits the method.
        Resume 12

    End Sub

End Class
