' Computes and saves house-property income for one assessee and assessment year from a spreadsheet
' grid in which each column from 1 up to the chosen property count holds one property and fixed
' rows hold its fields. The compute handler adds each property's row 28 figure into a main total
' and, for later years, a new-regime total, then passes both totals to clsNewRegimeInc. The save
' routine deletes the stored rows for the assessee and year, then writes one HPStandard row per
' filled property column and one HPOtherDetail row. Both routines share strAY, intAssesseeNo and
' the property-count combo box.
Imports FarPoint.Win.Spread.Model

Partial Public Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both totals are reset first so that repeated clicks do not add onto earlier results.
    ''' </summary>
    Private Sub btnCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompute.Click
        txtHPIncome.Text = 0
        txtNewTaxRegime.Text = 0

        Dim decNeg As Double
        Dim shtNoOfProperty As Short
        Dim i As Short
        decNeg = 0

        ' Val reads only a leading number, so empty or non-numeric text gives 0 and the loop does
        ' not run; column 0 is never read as a property.
        shtNoOfProperty = CShort(Val(cboNoOfProperty.Text))
        For i = 1 To shtNoOfProperty
            ' A property with zero in row 8 that is not marked "Deemed to be let out" goes into
            ' the capped pool decNeg; every other property goes straight into the main total.
            If (Val(sprHP_Sheet1.Cells(8, i).Value) = 0) And (sprHP_Sheet1.Cells(12, i).Text <> "Deemed to be let out") Then
                decNeg = decNeg + Val(sprHP_Sheet1.Cells(28, i).Value)
                ' The clamp is applied after each addition: -150000 then -80000 gives -230000,
                ' which becomes -200000, and a later positive figure is added to the clamped
                ' value.
                If (decNeg < -200000) Then
                    decNeg = -200000
                End If
            Else
                txtHPIncome.Text = Val(txtHPIncome.Text) + Val(sprHP_Sheet1.Cells(28, i).Value)
            End If

            ' This is a string comparison done character by character, so "2022-23" passes and
            ' "2020-21" fails; it depends on strAY always having this format.
            If strAY >= "2021-22" Then
                ' A property counts toward the new-regime total if row 9 is not exactly 1, or if
                ' row 9 is 1 and the property is marked deemed let out; otherwise it is left out.
                If (Val(sprHP_Sheet1.Cells(9, i).Value) <> 1) Then
                    txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprHP_Sheet1.Cells(28, i).Value)
                ElseIf sprHP_Sheet1.Cells(12, i).Text = "Deemed to be let out" Then
                    txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprHP_Sheet1.Cells(28, i).Value)
                End If
            End If
        Next

        ' The unrealised rent, the arrears rent and the capped pool are each added once, after the
        ' loop, to both totals.
        txtHPIncome.Text = Val(txtHPIncome.Text) + Val(txtUnrealisedRent.Text) + Val(txtArrearsRent.Text) + decNeg
        txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(txtUnrealisedRent.Text) + Val(txtArrearsRent.Text) + decNeg

        If strAY >= "2021-22" Then
            Dim obj = New clsNewRegimeInc
            obj.MatchIncome(Val(txtHPIncome.Text), Val(txtNewTaxRegime.Text))

        End If
    End Sub

    Private Sub SaveHPStandard()
        ' Any error jumps to L1, which logs and reports it and then exits through L0; any deletes
        ' or writes that already ran are not rolled back.
        On Error GoTo L1
        Dim rowHPStandart As DataRow
        Dim dtHPStandard As DataTable
        Dim shtCol As Short
        Dim shtColTo As Short
        'delete records from hp standard
        StrSql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        ' Because this runs after the delete, the query returns an empty table that still has the
        ' table schema. That table is used by NewRow, and the same query is later passed to
        ' UpdateDataSet.
        StrSql = "Select * From HPStandard" & " Where AssesseeNo = " + intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtHPStandard = GetTable(StrSql)
        ' The last column index is the non-empty column count minus one. The loop starts at 1
        ' because column 0 is not a property.
        shtColTo = (sprHP_Sheet1.NonEmptyColumnCount) - 1

        For shtCol = 1 To shtColTo
            ' A column is saved only if row 0 or row 28 has text and its index is within the
            ' property count; for example, with a count of 2, column 3 is skipped.
            If (sprHP_Sheet1.Cells(0, shtCol).Text <> String.Empty Or sprHP_Sheet1.Cells(28, shtCol).Text <> "") And (shtCol <= Val(cboNoOfProperty.Text)) Then

                rowHPStandart = dtHPStandard.NewRow
                rowHPStandart("AssesseeNo") = intAssesseeNo.ToString
                rowHPStandart("AY") = strAY
                rowHPStandart("SrNo") = shtCol.ToString
                rowHPStandart("PropertyType") = sprHP_Sheet1.Cells(0, shtCol).Text
                rowHPStandart("Address") = sprHP_Sheet1.Cells(1, shtCol).Text
                rowHPStandart("City") = sprHP_Sheet1.Cells(2, shtCol).Text
                rowHPStandart("PIN") = sprHP_Sheet1.Cells(3, shtCol).Text
                rowHPStandart("State") = sprHP_Sheet1.Cells(4, shtCol).Text
                rowHPStandart("IsPropertyCoOwned") = sprHP_Sheet1.Cells(5, shtCol).Text
                rowHPStandart("YourPercentage") = sprHP_Sheet1.Cells(6, shtCol).Text
                rowHPStandart("PercentLetOut") = Val(sprHP_Sheet1.Cells(8, shtCol).Value)
                rowHPStandart("PercentSO") = Val(sprHP_Sheet1.Cells(9, shtCol).Value)
                rowHPStandart("PercentBuss") = Val(sprHP_Sheet1.Cells(10, shtCol).Value)
                rowHPStandart("AnnualLatableValue") = Val(sprHP_Sheet1.Cells(11, shtCol).Value)
                rowHPStandart("RentReceived") = Val(sprHP_Sheet1.Cells(12, shtCol).Value)
                rowHPStandart("UnRealizedRent") = Val(sprHP_Sheet1.Cells(13, shtCol).Value)
                rowHPStandart("MunicipalTax") = Val(sprHP_Sheet1.Cells(14, shtCol).Value)
                rowHPStandart("NetAnnualValue") = Val(sprHP_Sheet1.Cells(15, shtCol).Value)
                rowHPStandart("InHandHPInc") = Val(sprHP_Sheet1.Cells(16, shtCol).Value)
                rowHPStandart("AnnualValue24") = Val(sprHP_Sheet1.Cells(17, shtCol).Value)
                rowHPStandart("Interest") = Val(sprHP_Sheet1.Cells(20, shtCol).Value)
                ' Interest is read from the Value of row 20, but TotalDeduction is read from the
                ' Tag of the same cell.
                rowHPStandart("TotalDeduction") = sprHP_Sheet1.Cells(20, shtCol).Tag

                ' The row 21 Tag is used only for later years with the new-regime flag set;
                ' otherwise the row 20 Value is stored.
                If strAY >= "2021-22" And blnNewTaxRegime Then
                    rowHPStandart("CapitalBorrowedNewRegime") = Val(sprHP_Sheet1.Cells(21, shtCol).Tag)
                Else
                    rowHPStandart("CapitalBorrowedNewRegime") = Val(sprHP_Sheet1.Cells(20, shtCol).Value)
                End If

                rowHPStandart("CapBorrowedDuring") = sprHP_Sheet1.Cells(21, shtCol).Text
                rowHPStandart("PreConstInt") = Val(sprHP_Sheet1.Cells(22, shtCol).Value)
                rowHPStandart("CapitalBorrowed") = Val(sprHP_Sheet1.Cells(23, shtCol).Value)
                rowHPStandart("IntRate") = Val(sprHP_Sheet1.Cells(24, shtCol).Value)
                rowHPStandart("BorrowingDate") = sprHP_Sheet1.Cells(25, shtCol).Text
                rowHPStandart("RepayDate") = sprHP_Sheet1.Cells(26, shtCol).Text
                rowHPStandart("ArrearsRent") = Val(sprHP_Sheet1.Cells(27, shtCol).Value)
                rowHPStandart("HPInc") = Val(sprHP_Sheet1.Cells(28, shtCol).Value)
                rowHPStandart("Deduction80EEApplicable") = sprHP_Sheet1.Cells(29, shtCol).Text
                rowHPStandart("Deduction80EEAmount") = Val(sprHP_Sheet1.Cells(30, shtCol).Value)
                rowHPStandart("CountryName") = sprHP_Sheet1.Cells(32, shtCol).Text
                rowHPStandart("ZipCode") = sprHP_Sheet1.Cells(33, shtCol).Text
                rowHPStandart("PropertyOwner") = sprHP_Sheet1.Cells(34, shtCol).Text

                ' Only that exact text is stored; any other value is saved as an empty string.
                If sprHP_Sheet1.Cells(12, shtCol).Text = "Deemed to be let out" Then
                    rowHPStandart("DeemedTobeLetout") = sprHP_Sheet1.Cells(12, shtCol).Text
                Else
                    rowHPStandart("DeemedTobeLetout") = ""
                End If

                dtHPStandard.Rows.Add(rowHPStandart)
            End If
        Next
        UpdateDataSet(StrSql, dtHPStandard)

        ' The same delete-then-reload pattern builds the single summary row for HPOtherDetail.
        StrSql = "delete from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtHPStandard = New DataTable
        dtHPStandard = GetTable(StrSql)
        rowHPStandart = dtHPStandard.NewRow
        rowHPStandart("AssesseeNo") = intAssesseeNo.ToString
        rowHPStandart("AY") = strAY.ToString
        rowHPStandart("HPShareFromAOP") = CDbl(Val(txtHPShareFromAOP.Text))
        rowHPStandart("HPShareFromAOPDesc") = txtHPShareFromAOPDesc.Text
        rowHPStandart("UnrealisedRent") = CDbl(Val(txtUnrealisedRent.Text))
        rowHPStandart("ArrearsRent") = CDbl(Val(txtArrearsRent.Text))
        rowHPStandart("NoProperty") = CDbl(Val(cboNoOfProperty.Text))
        dtHPStandard.Rows.Add(rowHPStandart)
        UpdateDataSet(StrSql, dtHPStandard)
L0:
        Exit Sub
L1:
        ClsError.LogError("frmHouseProperty - SaveHPStandard()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
