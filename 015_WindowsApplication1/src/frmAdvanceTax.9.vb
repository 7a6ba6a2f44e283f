' Backs the advance-tax form's report panel and its salary-arrears grid. The report button fills a
' read-only spread from a database join for the current AY. The arrears button opens and closes a
' grid: opening calls LoadArrears, and closing calls SaveArrears to write the rows back. Editing
' the grid recomputes tax per row through CalcIndividualTax and CalcSC. Those results are kept in
' the same column order that SaveArrears maps to table fields.
Imports BriteRexCalculation
Imports FarPoint.Win
Imports System.Xml.Serialization

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the report panel. Opening it re-queries the data every time, so the grid shows the
    ''' current AssesseeInfo and AdvanceTaxCalcDetails rows for strAY.
    ''' </summary>
    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        Dim aintChoice As Int32

        If grpPaidAdvanceTaxDetails.Visible Then
            grpPaidAdvanceTaxDetails.Visible = False
        Else
            grpPaidAdvanceTaxDetails.Location = New System.Drawing.Point(3, 39)
            grpPaidAdvanceTaxDetails.Size = New System.Drawing.Point(849, Panel1.Width)
            grpPaidAdvanceTaxDetails.Visible = True

            StrSql = "Select A.AssesseeName as Name ,A.PAN,A.status as Status,A.Assessee_Group as Groups,B.* from AssesseeInfo A Inner Join AdvanceTaxCalcDetails B on A.AssesseeNo=B.AssesseeNo where B.AY='" + strAY.ToString + "'"
            Dim Dt As DataTable
            Dt = Connect.GetTable(StrSql)
            ' Each DataTable column goes to the spread column with the same index, so hidden
            ' columns still take a slot and the visible ones stay aligned with their data.
            For aintChoice = 0 To Dt.Columns.Count - 1
                Select Case Dt.Columns(aintChoice).Caption
                    ' Only these captions are shown, with word-wrapping text cells; every other
                    ' column from B.* is added but hidden.
                    Case "Name", "Status", "Groups", "SalaryIncome", "HPIncome", "BusinessIncome", "BusinessProfession", "SpeculationBusiness", "CGIncome", "OtherSourceIncome", "CasualIncome", "RaceHorseIncome", "ClubingIncome", "Dedcution", "AgriIncome", "TaxableIncome", "BriteRex", "Rebate", "TaxAfterRebate", "SC", "Cess", "TDS", "TaxAfterTDS", "AdvTax15Jun", "AdvTax15Sep", "AdvTax15Dec", "AdvTax15Mar"
                        ' The sheet grows one column at a time, so by this point index aintChoice
                        ' always exists.
                        If aintChoice > sprPaidDetails_Sheet1.ColumnCount - 1 Then
                            sprPaidDetails_Sheet1.ColumnCount += 1
                        End If
                        sprPaidDetails_Sheet1.Columns(aintChoice).Visible = True

                        Dim celtype1 As New FarPoint.Win.Spread.CellType.TextCellType
                        celtype1.Multiline = True
                        celtype1.WordWrap = True

                        sprPaidDetails_Sheet1.Columns(aintChoice).CellType = celtype1

                        Select Case Dt.Columns(aintChoice).Caption
                            Case "Status", "Groups"
                                sprPaidDetails_Sheet1.Columns(aintChoice).AllowAutoFilter = True
                                sprPaidDetails_Sheet1.Columns(aintChoice).AllowAutoSort = True
                                sprPaidDetails_Sheet1.Columns(aintChoice).Width = 80
                            Case "Name"
                                sprPaidDetails_Sheet1.Columns(aintChoice).AllowAutoSort = True
                                sprPaidDetails_Sheet1.Columns(aintChoice).Width = 200
                            Case "AssesseeNo"

                            Case Else
                                sprPaidDetails_Sheet1.Columns(aintChoice).Width = 80
                        End Select

                        sprPaidDetails_Sheet1.ColumnHeader.Columns(aintChoice).Label = Dt.Columns(aintChoice).Caption
                        ' Rows are added as needed, and each row height is refit after every cell
                        ' so that wrapped text stays visible.
                        For ctr = 0 To Dt.Rows.Count - 1
                            If ctr > sprPaidDetails_Sheet1.RowCount - 1 Then
                                sprPaidDetails_Sheet1.RowCount += 1
                            End If

                            sprPaidDetails_Sheet1.Cells(ctr, aintChoice).Text = Dt.Rows(ctr).Item(Dt.Columns(aintChoice).Caption).ToString
                            sprPaidDetails_Sheet1.Rows(ctr).Height = sprPaidDetails_Sheet1.Rows(ctr).GetPreferredHeight
                        Next
                    Case Else
                        If aintChoice > sprPaidDetails_Sheet1.ColumnCount - 1 Then
                            sprPaidDetails_Sheet1.ColumnCount += 1
                        End If

                        sprPaidDetails_Sheet1.Columns(aintChoice).Visible = False
                End Select
            Next
        End If
    End Sub

    Private Sub btnCloseReport_Click(sender As Object, e As EventArgs) Handles btnCloseReport.Click
        grpPaidAdvanceTaxDetails.Visible = False
    End Sub

    ''' <summary>
    ''' Records this spread in the shared activeSpread field whenever the user clicks in it.
    ''' </summary>
    Private Sub sprPaidDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPaidDetails.MouseDown
        activeSpread = sprPaidDetails
    End Sub

    ''' <summary>
    ''' Hiding the arrears group saves its contents first; showing it reloads them. The button text
    ''' shows which way the next click goes.
    ''' </summary>
    Private Sub btnArrears_Click(sender As Object, e As EventArgs) Handles btnArrears.Click
        If grbArrears.Visible Then
            grbArrears.Visible = False
            'Save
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

    ''' <summary>
    ''' When the user advances forward past a cell, a blank row is appended at the end, and the
    ''' banding is reapplied so the new row matches.
    ''' </summary>
    Private Sub sprArrears_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprArrears.Advance
        If e.AdvanceNext = True Then
            sprArrears_Sheet1.Rows.Add(sprArrears_Sheet1.RowCount, 1)
        End If
        SetSpreadAlternatingRowColor(sprArrears_Sheet1)
    End Sub

    ''' <summary>
    ''' Columns follow SaveArrears: 0 previous year, 1 assessment year, 2 taxable income, 3 arrears,
    ''' 4 contribution, 5 total income, 6 rebate, 7 relief, 8 and 9 computed tax, 10 total arrears.
    ''' </summary>
    Private Sub sprArrears_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprArrears.Change
        ' Any runtime error, including an empty dr from the slab lookup, is logged and reported,
        ' and the handler then exits.
        On Error GoTo err_Renamed

        Dim cnt As Int32
        Dim FinStr As Int32
        Dim FinEnd As Int32
        Dim ctr As Int32
        Dim AdvDiffAmt As Double
        Dim AdvTaxAmt As Double
        Dim AdvTax As Double
        Dim dr As DataRow()
        Dim dt As New DataTable
        Dim SrAge As String

        ctr = 0

        ' Editing column 0 or 1 rebuilds the year list, starting from the first four characters of
        ' cell (0,0) and ending at two years before strAY.
        If (e.Column = 0 Or e.Column = 1) And Len(sprArrears_Sheet1.Cells(0, 0).Value) >= 4 Then
            FinStr = Strings.Left(sprArrears_Sheet1.Cells(0, 0).Value, 4)
            FinEnd = Strings.Left(strAY, 4)
            sprArrears_Sheet1.ClearRange(0, 0, sprArrears_Sheet1.NonEmptyRowCount, 2, True)
            ' Example: cell "2015-16" and strAY "2020-21" give FinStr 2015 and FinEnd 2020, which
            ' produces four rows, from 2015-16/2016-17 through 2018-19/2019-20.
            Do While FinStr <= FinEnd - 2
                ' Str adds a leading space for positive numbers, so Right(...,4) takes the year
                ' and Right(...,2) its last two digits.
                sprArrears_Sheet1.Cells(ctr, 0).Text = Strings.Right(Str(FinStr), 4) + "-" + Strings.Right(Str(FinStr + 1), 2)
                sprArrears_Sheet1.Cells(ctr, 1).Text = Strings.Right(Str(FinStr + 1), 4) + "-" + Strings.Right(Str(FinStr + 2), 2)
                ctr = ctr + 1
                ' Adding a row here keeps at least one blank row below the last generated one.
                If ctr >= sprArrears_Sheet1.RowCount - 1 Then
                    sprArrears_Sheet1.Rows.Add(ctr, 1)
                End If
                FinStr = FinStr + 1
            Loop
            SetSpreadAlternatingRowColor(sprArrears_Sheet1)
        End If

        If e.Column = 4 Then
            MsgBox("Column (e): (Amount of Arrears Contributed/Deductible u/s 80C) not available while e-filing Form 10E.")
        End If

        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 6 Or e.Column = 7 Then
            Dim AY As String = sprArrears_Sheet1.Cells(e.Row, 1).Text
            ' The AY strings have a fixed "YYYY-YY" form, so text comparison orders them by year;
            ' rows for 1994-95 and earlier are not computed.
            If AY <= "1994-95" Then Exit Sub

            ' The rates row comes from strAY, the form's current year, not from the row's own AY;
            ' dr(0) needs at least one match.
            dr = dtTaxSlabAndRate.Select("AY='" + strAY + "'")

            ' The flags read right after this call choose SrAge: V, S or O.
            Call CheckSeniorCitizen(Strings.Left(sprArrears_Sheet1.Cells(e.Row, 1).Value, 4), frmAssesseeIndex.txtDOB.Text)


            If blnVerySeniorCitizen Then
                SrAge = "V"
            ElseIf blnSeniorCitizen Then
                SrAge = "S"
            Else
                SrAge = "O"
            End If

            AdvTax = 0
            AdvDiffAmt = 0
            AdvTaxAmt = 0

            AdvDiffAmt = Val(sprArrears_Sheet1.Cells(e.Row, 6).Value) 'Rebate
            AdvTaxAmt = Val(sprArrears_Sheet1.Cells(e.Row, 7).Value) 'Relief

            ' First pass: tax on total income in column 5, with its result going to column 8.
            AdvTax = CalcIndividualTax(AY, strResStatus, Val(sprArrears_Sheet1.Cells(e.Row, 5).Value), dr(0), SrAge, strGender)

            If AY >= "2019-20" And Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                ' The rebate is capped. Example: for AY 2019-20 with income up to 500000, a tax of
                ' 8000 gives a rebate of 8000 and a net tax of 0, while a tax of 15000 gives 12500
                ' and a net tax of 2500.
                AdvDiffAmt = IIf(AdvTax >= 12500, 12500, AdvTax)
            ElseIf AY >= "2018-19" And Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 350000 Then
                AdvDiffAmt = IIf(AdvTax >= 2500, 2500, AdvTax)
            ElseIf AY >= "2017-18" And Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000 Then
                AdvDiffAmt = IIf(AdvTax >= 5000, 5000, AdvTax)
                sprArrears_Sheet1.Cells(e.Row, 6).Value = AdvDiffAmt
            ElseIf AY >= "2014-15" And Val(sprArrears_Sheet1.Cells(e.Row, 5).Value) <= 500000 Then
                AdvDiffAmt = IIf(AdvTax >= 2000, 2000, AdvTax)
                sprArrears_Sheet1.Cells(e.Row, 6).Value = AdvDiffAmt
            ElseIf AY > "2006-07" Then
                sprArrears_Sheet1.Cells(e.Row, 6).Value = 0
                AdvDiffAmt = 0
            End If

            ' The rebate can't push tax below zero; the surcharge from CalcSC is then added on the
            ' net amount.
            AdvTax = IIf(Val(AdvTax - AdvDiffAmt) < 0, 0, AdvTax - AdvDiffAmt)
            AdvTax = AdvTax + CalcSC(AdvTax, Val(sprArrears_Sheet1.Cells(e.Row, 5).Value), dr(0))
            ' Cess uses dblCessRate from 2008-09 onward and a flat 2% from 2005-06 to 2007-08.
            ' Example: 1000 becomes 1020. Earlier years get no cess.
            Select Case AY
                Case Is >= "2008-09"
                    AdvTax = AdvTax + (AdvTax * dblCessRate)
                Case Is >= "2005-06"
                    AdvTax = AdvTax + (AdvTax * 0.02)
            End Select
            ' The tax is rounded and the relief in column 7 is taken off it, floored at zero.
            sprArrears_Sheet1.Cells(e.Row, 8).Value = IIf(Val(Math.Round(AdvTax) - AdvTaxAmt) < 0, 0, Math.Round(AdvTax) - AdvTaxAmt)

            ' Second pass: the same steps on taxable income in column 2, with the result going to
            ' column 9. Here the rebate is not written back to column 6.
            AdvTax = CalcIndividualTax(AY, strResStatus, Val(sprArrears_Sheet1.Cells(e.Row, 2).Value), dr(0), SrAge, strGender)

            If AY >= "2019-20" And Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                AdvDiffAmt = IIf(AdvTax >= 12500, 12500, AdvTax)
            ElseIf AY >= "2018-19" And Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 350000 Then
                AdvDiffAmt = IIf(AdvTax >= 2500, 2500, AdvTax)
            ElseIf AY >= "2017-18" And Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                AdvDiffAmt = IIf(AdvTax >= 5000, 5000, AdvTax)
            ElseIf AY >= "2014-15" And Val(sprArrears_Sheet1.Cells(e.Row, 2).Value) <= 500000 Then
                AdvDiffAmt = IIf(AdvTax >= 2000, 2000, AdvTax)
            End If
            AdvTax = IIf(Val(AdvTax - AdvDiffAmt) < 0, 0, AdvTax - AdvDiffAmt)
            AdvTax = AdvTax + CalcSC(AdvTax, Val(sprArrears_Sheet1.Cells(e.Row, 2).Value), dr(0))

            Select Case AY
                Case Is >= "2008-09"
                    AdvTax = AdvTax + (AdvTax * dblCessRate)
                Case Is >= "2005-06"
                    AdvTax = AdvTax + (AdvTax * 0.02)
            End Select
            sprArrears_Sheet1.Cells(e.Row, 9).Value = IIf(Val(Math.Round(AdvTax) - AdvTaxAmt) < 0, 0, Math.Round(AdvTax) - AdvTaxAmt)

        End If

        ' Totals are rebuilt from zero on every change, summing columns 3, 4 and rounded column 10
        ' over the non-empty rows.
        txtTotArrears.Text = 0
        txtTotalArr80C.Text = 0
        txtArrearsDiff.Text = 0

        For cnt = 0 To sprArrears_Sheet1.NonEmptyRowCount - 1
            txtTotArrears.Text = Val(txtTotArrears.Text) + Val(sprArrears_Sheet1.Cells(cnt, 3).Value)
            txtTotalArr80C.Text = Val(txtTotalArr80C.Text) + Val(sprArrears_Sheet1.Cells(cnt, 4).Value)
            txtArrearsDiff.Text = Val(txtArrearsDiff.Text) + Math.Round(Val(sprArrears_Sheet1.Cells(cnt, 10).Value))
        Next

exit_Renamed:
        Exit Sub
err_Renamed:
        ClsError.LogError("frmAdvanceTax - sprArrears_Change")
        ClsError.ReportErrors()
        Resume exit_Renamed
    End Sub

    ''' <summary>
    ''' Replaces every SalArrears row for this assessee and AY with the grid contents.
    ''' </summary>
    Private Sub SaveArrears()
        Dim cnt As Int16
        Dim dr As DataRow
        Dim dt As DataTable

        ' The delete must run before the select, so the select returns an empty table that still
        ' carries the column schema for the new rows.
        StrSql = "Delete from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        Call RunSql(StrSql)

        StrSql = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = Connect.GetTable(StrSql)

        For cnt = 0 To sprArrears_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank previous-year cell are skipped, so gaps in the grid are not
            ' stored.
            If sprArrears_Sheet1.Cells(cnt, 0).Text <> "" Then
                dr = dt.NewRow
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("AY") = strAY
                dr.Item("PreviousYear") = sprArrears_Sheet1.Cells(cnt, 0).Text
                dr.Item("AssmentYear") = sprArrears_Sheet1.Cells(cnt, 1).Text
                dr.Item("TaxableIncome") = Val(sprArrears_Sheet1.Cells(cnt, 2).Value)
                dr.Item("Arrears") = Val(sprArrears_Sheet1.Cells(cnt, 3).Value)
                dr.Item("ContributionAmount") = Val(sprArrears_Sheet1.Cells(cnt, 4).Value)
                dr.Item("TotalIncome") = Val(sprArrears_Sheet1.Cells(cnt, 5).Value)
                dr.Item("Rebate") = Val(sprArrears_Sheet1.Cells(cnt, 6).Value)
                dr.Item("Relief") = Val(sprArrears_Sheet1.Cells(cnt, 7).Value)
                dr.Item("TaxColEAftRebate") = Val(sprArrears_Sheet1.Cells(cnt, 8).Value)
                dr.Item("TaxColCAftRebate") = Val(sprArrears_Sheet1.Cells(cnt, 9).Value)
                dr.Item("TotalArrears") = Val(sprArrears_Sheet1.Cells(cnt, 10).Value)
                dt.Rows.Add(dr)
            End If
        Next
        ' The same select text is passed along, so UpdateDataSet works against the table it was
        ' read from.
        Call UpdateDataSet(StrSql, dt)
    End Sub

End Class
