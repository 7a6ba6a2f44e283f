' Rebuilds the saved tax-payment rows for one assessee and assessment year from the payment grid
' of an ITR form. Each method first deletes the existing AdvTaxDetails and
' TaxPaidbeforeSelfAssessment rows for the assessee number and the shared strAY field. It then
' reloads both tables through GetTable and walks the grid that ITRName selects. Every grid row
' whose third column holds a date becomes an AdvTaxDetails row when InstallmentNo of that date is
' above zero, and a TaxPaidbeforeSelfAssessment row otherwise. Both tables then go to
' UpdateDataSet with the select text that loaded them, and the two methods differ only in whether
' they read the _20 or the _19 forms.
Partial Public Class clsSaveData

    ''' <summary>
    ''' The saved payments are replaced, not merged: no old row is carried over, so anything removed
    ''' from the grid is gone once this runs. strAY must already hold the assessment year, because
    ''' it filters both deletes and both selects.
    ''' </summary>
    Private Sub SaveAdv_SATaxDetails2020(ITRName As String, lnAssNo As Long)

        ' The deletes run before the selects below so that the reload comes back with no rows for
        ' this assessee and year, and only the grid contents end up in the tables.
        strsql = "Delete From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(strsql)

        strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)

        ' The select text is kept in a variable because the same string is passed to UpdateDataSet
        ' at the end. The returned table supplies the column layout that NewRow copies.
        Dim strAdvSql As String = "Select * From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY & "'"
        Dim adv As System.Data.DataTable = GetTable(strAdvSql)

        ' The second table follows the same pattern, but its fields are DateOfPayment, ChallanSrNo
        ' and Amount where AdvTaxDetails uses ChallanDate, ChallanNo and ChallanAmount.
        Dim strsql1 As String = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Dim RadvTaxPaid As DataTable = GetTable(strsql1)

        ' ITRName is matched as a string. A value other than "1" to "4" adds no rows, but the
        ' deletes above have already run and both empty tables still reach UpdateDataSet.
        Select Case ITRName
            Case "1"

                ' The loop visits indices 0 through NonEmptyRowCount - 1, so a grid with no filled
                ' rows gives a bound of -1 and the body never runs. Cells are read by fixed
                ' position: column 1 is the BSR code, 2 the date, 3 the challan number and 4 the
                ' amount; column 0 is not read.
                For j As Int16 = 0 To frmITR1_20.sprTxPayment_Sheet1.NonEmptyRowCount - 1

                    ' A row whose date cell is not a date, such as a blank or half-typed row, is
                    ' skipped and saved to neither table.
                    If IsDate(frmITR1_20.sprTxPayment_Sheet1.Cells(j, 2).Text) Then
                        ' The date text alone decides the table. A result above zero from
                        ' InstallmentNo files the payment as an instalment row in AdvTaxDetails,
                        ' and zero or less files it in TaxPaidbeforeSelfAssessment.
                        If InstallmentNo(frmITR1_20.sprTxPayment_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            ' InstallmentNo is called again on the same text, so the stored number
                            ' is the same value that passed the test above.
                            adv1("InstallmentNo") = InstallmentNo(frmITR1_20.sprTxPayment_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR1_20.sprTxPayment_Sheet1.Cells(j, 1).Text
                            ' The date is stored as the cell's text rather than as a parsed Date,
                            ' so its conversion depends on the column's type in the loaded table.
                            adv1("ChallanDate") = frmITR1_20.sprTxPayment_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR1_20.sprTxPayment_Sheet1.Cells(j, 3).Text
                            ' Val reads the leading number and stops at the first character it
                            ' cannot use. For example, "2500" gives 2500, "2500.75 Rs" gives
                            ' 2500.75, and a blank or non-numeric cell gives 0 instead of raising
                            ' an error.
                            adv1("ChallanAmount") = Val(frmITR1_20.sprTxPayment_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR1_20.sprTxPayment_Sheet1.Cells(j, 1).Text
                            ' The same date cell that picked this branch is stored as
                            ' DateOfPayment.
                            ATP1("DateOfPayment") = frmITR1_20.sprTxPayment_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR1_20.sprTxPayment_Sheet1.Cells(j, 3).Text
                            ' The amount goes through Val here too, so an empty amount cell stores
                            ' 0.
                            ATP1("Amount") = Val(frmITR1_20.sprTxPayment_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
            ' ITR4 reads its own grid, sprTaxPayment_Sheet1, with the same column order and the
            ' same date and instalment split as ITR1.
            Case "4"
                For j As Int16 = 0 To frmITR4_20.sprTaxPayment_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 2).Text) Then
                        If InstallmentNo(frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 3).Text
                            adv1("ChallanAmount") = Val(frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR4_20.sprTaxPayment_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
            ' ITR2 reads a grid named sprAdvanceTax_Sheet1. Rows that fail the instalment test
            ' still go to TaxPaidbeforeSelfAssessment, exactly as in the other branches.
            Case "2"

                For j As Int16 = 0 To frmITR2_20.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text) Then
                        If InstallmentNo(frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            adv1("ChallanAmount") = Val(frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR2_20.sprAdvanceTax_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
            ' ITR3 repeats the ITR2 branch line for line, but against frmITR3_20.
            Case "3"

                For j As Int16 = 0 To frmITR3_20.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text) Then
                        If InstallmentNo(frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            adv1("ChallanAmount") = Val(frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR3_20.sprAdvanceTax_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
        End Select
        ' Each table is paired with the select text that loaded it; the AdvTaxDetails table goes
        ' first, then the TaxPaidbeforeSelfAssessment table.
        UpdateDataSet(strAdvSql, adv)
        UpdateDataSet(strsql1, RadvTaxPaid)
    End Sub
    ''' <summary>
    ''' Runs the same delete, reload, split and save sequence as SaveAdv_SATaxDetails2020, but reads
    ''' the grids of the _19 forms. A change to the column layout or the instalment rule has to be
    ''' repeated in both methods and in every ITR branch to keep them in step.
    ''' </summary>
    Private Sub SaveAdv_SATaxDetails2019(ITRName As String, lnAssNo As Long)
        ' The shared strsql field is overwritten here, and strAY must be set to the year being
        ' saved before the call.
        strsql = "Delete From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(strsql)

        strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)

        ' Because the matching delete has already run, this select yields an empty table with the
        ' AdvTaxDetails columns, ready for NewRow.
        Dim strAdvSql As String = "Select * From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY & "'"
        Dim adv As System.Data.DataTable = GetTable(strAdvSql)

        ' The same holds for TaxPaidbeforeSelfAssessment, which the second delete has just emptied
        ' for this assessee and year.
        Dim strsql1 As String = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Dim RadvTaxPaid As DataTable = GetTable(strsql1)

        ' An ITRName outside "1" to "4" leaves both tables empty, while the rows deleted above
        ' stay deleted.
        Select Case ITRName
            Case "1"

                ' The loop reads frmITR1_19's sprTxPayment_Sheet1 with the same column positions
                ' as in the 2020 method.
                For j As Int16 = 0 To frmITR1_19.sprTxPayment_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR1_19.sprTxPayment_Sheet1.Cells(j, 2).Text) Then
                        ' A result above zero from InstallmentNo sends the row to AdvTaxDetails;
                        ' zero or less sends it to the else branch.
                        If InstallmentNo(frmITR1_19.sprTxPayment_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR1_19.sprTxPayment_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR1_19.sprTxPayment_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR1_19.sprTxPayment_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR1_19.sprTxPayment_Sheet1.Cells(j, 3).Text
                            ' Val turns a non-numeric or blank amount into 0 rather than failing.
                            adv1("ChallanAmount") = Val(frmITR1_19.sprTxPayment_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR1_19.sprTxPayment_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR1_19.sprTxPayment_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR1_19.sprTxPayment_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR1_19.sprTxPayment_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
            ' ITR4 for this year reads frmITR4_19's sprTaxPayment_Sheet1.
            Case "4"
                For j As Int16 = 0 To frmITR4_19.sprTaxPayment_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 2).Text) Then
                        If InstallmentNo(frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 3).Text
                            adv1("ChallanAmount") = Val(frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR4_19.sprTaxPayment_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
            ' ITR2 and ITR3 for this year read sprAdvanceTax_Sheet1 on their own _19 forms, with
            ' the same split as the other branches.
            Case "2"

                For j As Int16 = 0 To frmITR2_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text) Then
                        If InstallmentNo(frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            adv1("ChallanAmount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
            ' The branch is identical to ITR2 apart from the form, frmITR3_19.
            Case "3"

                For j As Int16 = 0 To frmITR3_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1

                    If IsDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text) Then
                        If InstallmentNo(frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text) > 0 Then
                            Dim adv1 = adv.NewRow
                            adv1("AY") = strAY
                            adv1("AssesseeNo") = lnAssNo
                            adv1("InstallmentNo") = InstallmentNo(frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text)
                            adv1("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            adv1("ChallanDate") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            adv1("ChallanNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            adv1("ChallanAmount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 4).Text)
                            adv.Rows.Add(adv1)
                        Else
                            Dim ATP1 = RadvTaxPaid.NewRow
                            ATP1("AY") = strAY
                            ATP1("AssesseeNo") = lnAssNo
                            ATP1("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 1).Text
                            ATP1("DateOfPayment") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 2).Text
                            ATP1("ChallanSrNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 3).Text
                            ATP1("Amount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(j, 4).Text)

                            RadvTaxPaid.Rows.Add(ATP1)
                        End If
                    End If
                Next j
        End Select
        ' As in the 2020 method, both tables are handed to UpdateDataSet only after every grid row
        ' has been processed.
        UpdateDataSet(strAdvSql, adv)
        UpdateDataSet(strsql1, RadvTaxPaid)
    End Sub

End Class
