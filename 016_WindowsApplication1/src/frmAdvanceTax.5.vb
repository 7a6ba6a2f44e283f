' Adds two pop-up panels to the advance tax form: a report grid of every assessee's stored advance
' tax calculation for the current assessment year, and an arrears-of-salary grid for the open
' assessee. The report button reruns a joined query each time the report opens and shows only a
' fixed set of columns. The arrears button loads stored rows when the panel opens and saves the
' grid when it closes. Edits in the arrears grid go to sprArrears_Change, which builds the year
' rows, works out tax for the edited row and refreshes three total boxes. SaveArrears replaces the
' stored rows by deleting them and then inserting the grid's rows again.
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim SprArrDtl As DataTable
        Dim colno As Integer
        Dim i As Integer
        Dim Caption As String

        If grpPaidAdvanceTaxDetails.Visible Then
            grpPaidAdvanceTaxDetails.Visible = False
        Else
            grpPaidAdvanceTaxDetails.Location = New Point(3, 39)
            grpPaidAdvanceTaxDetails.Size = New Point(849, Panel1.Width)
            grpPaidAdvanceTaxDetails.Visible = True
            strSQL = "Select A.AssesseeName as Name ,A.PAN,A.status as Status,A.Assessee_Group as Groups,B.* " & _
            "from AssesseeInfo A Inner Join AdvanceTaxCalcDetails B on A.AssesseeNo=B.AssesseeNo where B.AY='" & strAY.ToString() & "'"

            SprArrDtl = GetTable(strSql)
            ' Spread column indexes follow DataTable column indexes, so columns outside the list
            ' below are still created but hidden, which keeps the two sets of positions aligned.
            For colno = 0 To SprArrDtl.Columns.Count - 1
                Caption = SprArrDtl.Columns(colno).Caption

                Select Case Caption
                    Case "Name", "Status", "Groups", "SalaryIncome", "HPIncome", "BusinessIncome", "BusinessProfession", "SpeculationBusiness", "CGIncome", "OtherSourceIncome", "CasualIncome", "RaceHorseIncome", "ClubingIncome", "Dedcution", "AgriIncome", "TaxableIncome", "BriteRex", "Rebate", "TaxAfterRebate", "SC", "Cess", "TDS", "TaxAfterTDS", "AdvTax15Jun", "AdvTax15Sep", "AdvTax15Dec", "AdvTax15Mar"
                        ' Because colno goes up by one on each pass, adding a single column
                        ' whenever needed keeps the sheet at least colno+1 columns wide.
                        If colno > (sprPaidDetails_Sheet1.ColumnCount - 1) Then sprPaidDetails_Sheet1.ColumnCount += 1
                        sprPaidDetails_Sheet1.Columns(colno).Visible = True
                        Dim CellType As New FarPoint.Win.Spread.CellType.TextCellType
                        CellType.Multiline = True
                        CellType.WordWrap = True
                        sprPaidDetails_Sheet1.Columns(colno).CellType = CellType
                        Select Case SprArrDtl.Columns(colno).Caption
                            Case "Status", "Groups"
                                sprPaidDetails_Sheet1.Columns(colno).AllowAutoFilter = True
                                sprPaidDetails_Sheet1.Columns(colno).AllowAutoSort = True
                                sprPaidDetails_Sheet1.Columns(colno).Width = 80
                            Case "Name"
                                sprPaidDetails_Sheet1.Columns(colno).AllowAutoSort = True
                                sprPaidDetails_Sheet1.Columns(colno).Width = 200
                            Case "AssesseeNo"

                            Case Else
                                sprPaidDetails_Sheet1.Columns(colno).Width = 80
                        End Select
                        sprPaidDetails_Sheet1.ColumnHeader.Columns(colno).Label = SprArrDtl.Columns(colno).Caption
                        For i = 0 To SprArrDtl.Rows.Count - 1
                            If i > (sprPaidDetails_Sheet1.RowCount - 1) Then sprPaidDetails_Sheet1.RowCount += 1
                            ' A DataColumn's Caption defaults to its ColumnName, so looking a cell
                            ' up by caption reads the same column.
                            sprPaidDetails_Sheet1.Cells(i, colno).Text = SprArrDtl.Rows(i).Item(SprArrDtl.Columns(colno).Caption).ToString()
                            ' Height is worked out again after each column is filled, so once the
                            ' last visible column is written each row fits its tallest wrapped
                            ' cell.
                            sprPaidDetails_Sheet1.Rows(i).Height = sprPaidDetails_Sheet1.Rows(i).GetPreferredHeight()
                        Next

                    Case Else
                        If colno > (sprPaidDetails_Sheet1.ColumnCount - 1) Then sprPaidDetails_Sheet1.ColumnCount += 1
                        sprPaidDetails_Sheet1.Columns(colno).Visible = False

                End Select
            Next
        End If

    End Sub

    Private Sub btnCloseReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseReport.Click
        grpPaidAdvanceTaxDetails.Visible = False
    End Sub

    Private Sub sprPaidDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPaidDetails.MouseDown
        ' Stores the grid that was last clicked in the shared activeSpread field, for code
        ' elsewhere that works on the active grid.
        activeSpread = sprPaidDetails
    End Sub
#Region "Arrears of Salary"
    Private Sub btnArrears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArrears.Click
        ' Hiding saves and showing loads, so the stored table is brought up to date from the grid
        ' every time the panel closes; the button text shows which way the next click goes.
        If grbArrears.Visible = True Then
            grbArrears.Visible = False
            SaveArrears()
            btnArrears.Text = ">>"
        Else
            grbArrears.Visible = True
            grbArrears.Location = New Point(12, 235)
            grbArrears.Size = New Point(946, 327)
            LoadArrears()
            btnArrears.Text = "<<"
        End If

    End Sub

    Private Sub sprArrears_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprArrears.Advance
        ' When the user advances past the end of the sheet, one row is appended at the end and the
        ' alternating row colours are applied again so the new row follows the pattern.
        If e.AdvanceNext Then sprArrears_Sheet1.Rows.Add(sprArrears_Sheet1.RowCount, 1)
        SetSpreadAlternatingRowColor(sprArrears_Sheet1)
    End Sub

    Private Sub sprArrears_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprArrears.Change
        On Error GoTo Err_Handler

        Dim i, j, rwCnt As Integer
        Dim tmpAY, resStatus As String
        Dim selalldtl() As DataRow
        Dim dtslab As New DataTable
        rwCnt = 0
        ' Editing either year column with at least four characters in the first cell rebuilds the
        ' list of years. Example: first cell "2015-16" and strAY "2020-21" give i=2015 and j=2020,
        ' and the loop runs while i<=2018, writing "2015-16"/"2016-17" through "2018-19"/"2019-20"
        ' in four rows.
        If (e.Column = 0 Or e.Column = 1) And Len(sprArrears_Sheet1.Cells(0, 0).Value) >= 4 Then
            i = Strings.Left(sprArrears_Sheet1.Cells(0, 0).Value, 4)
            j = Strings.Left(strAY, 4)
            ' Only data in the first two columns is cleared, so leftover years from a longer
            ' earlier list are removed before the refill.
            sprArrears_Sheet1.ClearRange(0, 0, sprArrears_Sheet1.NonEmptyRowCount, 2, True)
            Do While Not i > (j - 2)
                ' Str puts a leading space before positive numbers; Right keeps only the digits,
                ' so 2016 gives "16".
                sprArrears_Sheet1.Cells(rwCnt, 0).Text = Strings.Right(Str(i), 4) & "-" & Strings.Right(Str(i + 1), 2)
                sprArrears_Sheet1.Cells(rwCnt, 1).Text = Strings.Right(Str(i + 1), 4) & "-" & Strings.Right(Str(i + 2), 2)
                rwCnt = rwCnt + 1
                ' A row is added once the filled rows reach RowCount-1, which leaves a spare row
                ' under the list.
                If Not rwCnt < sprArrears_Sheet1.RowCount - 1 Then
                    sprArrears_Sheet1.Rows.Add(rwCnt, 1)
                End If
                i = i + 1
            Loop
            SetSpreadAlternatingRowColor(sprArrears_Sheet1)
        End If

        If e.Column = 4 Then
            MsgBox("Column (e): (Amount of Arrears Contributed/Deductible u/s 80C) not available while e-filing Form 10E.")
        End If
        ' Changing income, arrears, contribution, rebate or relief works out column 8 again from
        ' total income (column 5) and column 9 from taxable income (column 2) for the edited row.
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 6 Or e.Column = 7 Then

            tmpAY = sprArrears_Sheet1.Cells(e.Row, 1).Text
            ' "YYYY-YY" strings sort by year, so rows for 1994-95 or earlier, and blank rows, get
            ' no calculation.
            If tmpAY <= "1994-95" Then Exit Sub

            ' The slab and rate row is picked by the form's current assessment year, strAY, and
            ' the first match feeds both tax calculations below.
            selalldtl = dtTaxSlabAndRate.Select("AY='" & strAY & "'")

            ' The check uses the start year of the row's assessment year and the birth date on the
            ' assessee index form; its flags map to "V", "S" or "O".
            CheckSeniorCitizen(Strings.Left(sprArrears_Sheet1.Cells(e.Row, 1).Value, 4), frmAssesseeIndex.txtDOB.Text)
            If blnVerySeniorCitizen = True Then
                resStatus = "V"
            ElseIf blnSeniorCitizen = True Then
                resStatus = "S"
            Else
                resStatus = "O"

            End If

            Dim TmpPt, Tmprebate, TmpRelief, TmpPT_Arrear As Double
            TmpPt = 0
            Tmprebate = CDbl(Val((sprArrears_Sheet1.Cells(e.Row, 6).Value)))
            TmpRelief = CDbl(Val((sprArrears_Sheet1.Cells(e.Row, 7).Value)))


            ' Rebate tiers cap the rebate at the computed tax. Example: AY "2019-20" with column 2
            ' at 480000 and tax 11500 gives a rebate of 11500, so the tax after rebate is 0.
            TmpPT_Arrear = CalcIndividualTax(tmpAY, strResStatus, Val(sprArrears_Sheet1.Cells(e.Row, 5).Value), selalldtl(0), resStatus, strGender)

            If tmpAY >= "2019-20" And (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000) Then
                Tmprebate = IIf(TmpPT_Arrear >= 12500, 12500, TmpPT_Arrear)
            ElseIf tmpAY >= "2018-19" And (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 350000) Then
                Tmprebate = IIf(TmpPT_Arrear >= 2500, 2500, TmpPT_Arrear)
            ElseIf tmpAY >= "2017-18" And (Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000) Then
                Tmprebate = IIf(TmpPT_Arrear >= 5000, 5000, TmpPT_Arrear)
                sprArrears_Sheet1.Cells(e.Row, 6).Value = Tmprebate
            ElseIf tmpAY >= "2014-15" And Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000 Then
                Tmprebate = IIf(TmpPT_Arrear >= 2000, 2000, TmpPT_Arrear)
                sprArrears_Sheet1.Cells(e.Row, 6).Value = Tmprebate
            ElseIf tmpAY > "2006-07" Then
                sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                Tmprebate = 0
            End If

            TmpPT_Arrear = IIf(Val(TmpPT_Arrear - Tmprebate) < 0, 0, TmpPT_Arrear - Tmprebate)
            TmpPT_Arrear = TmpPT_Arrear + CalcSC(TmpPT_Arrear, (Val(sprArrears_Sheet1.Cells(e.Row, 5).Value)), selalldtl(0))

            ' From 2008-09 the cess uses dblCessRate, from 2005-06 to 2007-08 a flat 2% applies
            ' (10000 becomes 10200), and earlier years have no cess.
            Select Case tmpAY
                Case Is >= "2008-09"
                    TmpPT_Arrear = TmpPT_Arrear + TmpPT_Arrear * dblCessRate
                Case Is >= "2005-06"
                    TmpPT_Arrear = TmpPT_Arrear + TmpPT_Arrear * 0.02
            End Select

            ' The amount is rounded before relief is taken off and is floored at zero. Example:
            ' 10200.4 rounds to 10200, and with relief 3000 the result is 7200.
            sprArrears_Sheet1.Cells(e.Row, 8).Value = IIf(Val(Math.Round(TmpPT_Arrear) - TmpRelief) < 0, 0, Math.Round(TmpPT_Arrear) - TmpRelief)
            TmpPt = CalcIndividualTax(tmpAY, strResStatus, Val(sprArrears_Sheet1.Cells(e.Row, 2).Value), selalldtl(0), resStatus, strGender)

            ' Every tier here tests column 2; when none matches, Tmprebate keeps the value left
            ' from the first pass.
            If tmpAY >= "2019-20" And (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000) Then
                Tmprebate = IIf(TmpPt >= 12500, 12500, TmpPt)
            ElseIf tmpAY >= "2018-19" And (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 350000) Then
                Tmprebate = IIf(TmpPt >= 2500, 2500, TmpPt)
            ElseIf tmpAY >= "2017-18" And (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000) Then
                Tmprebate = IIf(TmpPt >= 5000, 5000, TmpPt)
            ElseIf tmpAY >= "2014-15" And (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000) Then
                Tmprebate = IIf(TmpPt >= 2000, 2000, TmpPt)
            End If

            TmpPt = IIf(Val(TmpPt - Tmprebate) < 0, 0, TmpPt - Tmprebate)
            TmpPt = TmpPt + CalcSC(TmpPt, (Val(sprArrears_Sheet1.Cells(e.Row, 2).Value)), selalldtl(0))

            Select Case tmpAY
                Case Is >= "2008-09"
                    TmpPt = TmpPt + TmpPt * dblCessRate
                Case Is >= "2005-06"
                    TmpPt = TmpPt + TmpPt * 0.02
            End Select
            sprArrears_Sheet1.Cells(e.Row, 9).Value = IIf(Val(Math.Round(TmpPt) - TmpRelief) < 0, 0, Math.Round(TmpPt) - TmpRelief)
        End If

        ' Totals are rebuilt from scratch after any change, over column 3, column 4 and the
        ' rounded column 10; column 10 is only read here.
        txtTotArrears.Text = 0
        txtTotalArr80C.Text = 0
        txtArrearsDiff.Text = 0
        For i = 0 To sprArrears_Sheet1.NonEmptyRowCount - 1
            txtTotArrears.Text = Val(txtTotArrears.Text) + Val(sprArrears_Sheet1.Cells(i, 3).Value)
            txtTotalArr80C.Text = Val(txtTotalArr80C.Text) + Val(sprArrears_Sheet1.Cells(i, 4).Value)
            txtArrearsDiff.Text = Val(txtArrearsDiff.Text) + Math.Round(Val(sprArrears_Sheet1.Cells(i, 10).Value))
        Next
Exit_Handler:
        Exit Sub
' Errors are logged with the handler's name and reported, then the method exits; cells already
' written stay as they are.
Err_Handler:
        Dim strMessage As String

        strMessage = "frmAdvanceTax - sprArrears_Change"
        ClsError.LogError(strMessage)

        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Deleting first and then selecting gives an empty table with the SalArrears schema, so the
    ''' grid rows replace the stored ones instead of adding duplicates. UpdateDataSet gets the same
    ''' select text to write the new rows.
    ''' </summary>
    Private Sub SaveArrears()
        Dim dtrow As DataRow
        strSQL = "Delete from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        RunSql(strSQL)
        strSQL = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtarr As DataTable
        dtarr = GetTable(strSQL)

        For i As Short = 0 To sprArrears_Sheet1.NonEmptyRowCount - 1
            ' NonEmptyRowCount counts up to the last row with data, so blank rows in between can
            ' appear and are skipped.
            If sprArrears_Sheet1.Cells(i, 0).Text = "" Then Continue For
            dtrow = dtarr.NewRow
            dtrow.Item("AssesseeNo") = intAssesseeNo.ToString
            dtrow.Item("AY") = strAY

            dtrow.Item("PreviousYear") = sprArrears_Sheet1.Cells(i, 0).Text
            dtrow.Item("AssmentYear") = sprArrears_Sheet1.Cells(i, 1).Text
            dtrow.Item("TaxableIncome") = Val(sprArrears_Sheet1.Cells(i, 2).Value)
            dtrow.Item("Arrears") = Val(sprArrears_Sheet1.Cells(i, 3).Value)
            dtrow.Item("ContributionAmount") = Val(sprArrears_Sheet1.Cells(i, 4).Value)
            dtrow.Item("TotalIncome") = Val(sprArrears_Sheet1.Cells(i, 5).Value)
            dtrow.Item("Rebate") = Val(sprArrears_Sheet1.Cells(i, 6).Value)
            dtrow.Item("Relief") = Val(sprArrears_Sheet1.Cells(i, 7).Value)
            dtrow.Item("TaxColEAftRebate") = Val(sprArrears_Sheet1.Cells(i, 8).Value)
            dtrow.Item("TaxColCAftRebate") = Val(sprArrears_Sheet1.Cells(i, 9).Value)
            dtrow.Item("TotalArrears") = Val(sprArrears_Sheet1.Cells(i, 10).Value)
            dtarr.Rows.Add(dtrow)
        Next
        UpdateDataSet(strSQL, dtarr)

    End Sub
#End Region

End Class
