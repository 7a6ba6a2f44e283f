' Rebuilds the installment-wise capital gain break-up grid from the capital gain entry grid. Each
' entry row is given an installment row from 1 to 5 based on its date column. Its short-term
' amount (column 25) or long-term amount (column 24), less column 28, is then added to a rate
' column of the break-up sheet, and the applied rate is written back to column 27. After the row
' loop, deemed gains are added, the grid is rounded, and year-dependent amounts from the CG111A97A
' table or two text boxes are added, in that order. txt112A accumulates the 112A part of the
' long-term 10% total alongside.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Drawing.SystemIcons
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Break-up columns are 1 and 2 for long-term at 10 and 20, 3, 4 and 5 for short-term at 15,
    ''' unspecified rate and 30, and 6 for virtual digital assets. Rows are installment numbers.
    ''' </summary>
    Private Sub CalculateCapitalGainBreakUp()


        Dim intRow As Integer
        Dim strCGAsset As String
        Dim lngInstallmentNo As Integer
        Dim dblBrkUp As Double

        txt112A.Text = 0
        ' ClearRange(row 1, column 1, 5 rows, 6 columns, data only) empties installment rows 1 to
        ' 5 and columns 1 to 6 so that each run sums from zero. Row 0, column 0 and cell
        ' formatting are left as they are.
        sprCapitalGainBreakUp_Sheet1.ClearRange(1, 1, 5, 6, True)
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            strCGAsset = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
            ' Conversions to stock in trade always go to installment 5 whatever their date. The
            ' exact text "28/06/2010" is matched before date parsing and mapped to 2. Any other
            ' parseable date goes through GetInstallmentNoOfDate. An empty or unparseable date
            ' assigns nothing here.
            If sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> String.Empty Then
                If strCGAsset = "Convert to Stock in Trade" Then
                    lngInstallmentNo = 5
                ElseIf sprCapitalGain_Sheet1.Cells(intRow, 9).Text = "28/06/2010" Then
                    lngInstallmentNo = 2
                ElseIf IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                    lngInstallmentNo = GetInstallmentNoOfDate(CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text))
                End If
            End If
            ' Column 28 is subtracted from every amount added below except the virtual digital
            ' asset column. Val turns an empty cell into 0.
            dblBrkUp = Val(sprCapitalGain_Sheet1.Cells(intRow, 28).Value)
            ' Only rows with a positive installment number reach the break-up sheet. The rate cell
            ' is cleared first, so a row with empty asset text ends with a blank rate.
            If lngInstallmentNo > 0 Then

                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = ""

                ' A trimmed column 26 value of exactly "STCG" selects the short-term amount in
                ' column 25. Any other value, including empty, is treated as long-term and uses
                ' column 24.
                Select Case Trim(sprCapitalGain_Sheet1.Cells(intRow, 26).Text)
                    Case "STCG"
                        If strCGAsset <> "" Then
                            ' This test runs first, so any short-term row whose column 2 is -1
                            ' lands in column 3 at 15 whatever its asset name. Example:
                            ' installment 2 with column 25 at 1000 and column 28 at 200 adds 800
                            ' to row 2, column 3 and writes 15 to column 27.
                            If strCGAsset = "STCG111A @ 15% (Specify)" Or strCGAsset = "STCG111A@15 (Specify)" Or strCGAsset = "STCG111A@15 Manually" _
                                Or strCGAsset = "Pass Through Income in the nature of STCG @ 15%" Or Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 15
                            ElseIf strCGAsset = "Pass Through Income in the nature of STCG @ 30%" Or strCGAsset = "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)" Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 5).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 30
                            ElseIf strCGAsset = "Virtual Digital Asset" Or strCGAsset = "Virtual Digital Asset (Business/Profession)" Then
                                ' Virtual digital assets add the full amount with no column 28
                                ' deduction.
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 6).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 6).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value)
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 30
                            ElseIf strCGAsset = "Units of Debts Oriented Mutual Fund" And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 3).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 15
                            Else
                                ' Short-term assets not matched above go to column 4, and their
                                ' rate cell is left blank.
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 4).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 25).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = ""
                            End If
                        End If

                    Case Else

                        If strCGAsset <> "" Then
                            ' These named 10% assets go to column 1 but are not added to txt112A.
                            If strCGAsset = "LTCG @ 10% (Specify)" Or strCGAsset = "LTCG@10 Manually" Or strCGAsset = "LTCG@10 (Specify)" Or strCGAsset = "Asset under proviso to section 112(1)(Without Indexation)" _
                            Or strCGAsset = "Zero Coupon Bonds" Or strCGAsset = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" _
                                                    Or strCGAsset = "Pass Through Income in the nature of LTCG @ 10%" Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 1).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 10
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And strCGAsset <> "Units of Debts Oriented Mutual Fund" Or strCGAsset = "Pass Through Income in the nature of LTCG 112A" Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 1).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 10
                                txt112A.Text = Val(txt112A.Text) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblBrkUp
                            ElseIf strCGAsset = "Virtual Digital Asset" Or strCGAsset = "Virtual Digital Asset (Business/Profession)" Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 6).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 6).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value)
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 30
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) <> -1 Then
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 20
                            Else
                                sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(lngInstallmentNo, 2).Value) + Val(sprCapitalGain_Sheet1.Cells(intRow, 24).Value) - dblBrkUp
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 20
                            End If

                        End If
                End Select

            End If
        Next

        ' Deemed gains go only to installment row 4: short-term to column 4 and long-term to
        ' column 2. They are added after the row loop and before rounding.
        If dblDeemedSTCG <> 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dblDeemedSTCG
        End If
        If dblDeemedLTCG <> 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value) + dblDeemedLTCG
        End If

        ' Math.Round with no mode rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ' Column 6 is not rounded here.
        For intRow = 0 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 1).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 1).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 2).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 2).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 3).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 3).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 4).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 4).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(intRow, 5).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(intRow, 5).Value)
        Next
        ' Only the 112A total is rounded here; the amounts it was built from were already rounded
        ' inside column 1 by the loop above.
        txt112A.Text = Math.Round(Val(txt112A.Text))


        ' This is a string comparison, which orders year labels correctly only when they share one
        ' format. For example, "2022-23" >= "2021-22" because the fourth character 2 is greater
        ' than 1.
        If BriteRexMain.strAY >= "2021-22" Then
            ' Apostrophes in the year are doubled for the SQL literal, and the assessee number is
            ' appended as a number.
            BriteRexMain.StrSql = "select * from CG111A97A where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY.Replace("'", "''") & "'"
            Dim dtCG97A As DataTable = Connect.GetTable(BriteRexMain.StrSql)

            For intRow = 0 To dtCG97A.Rows.Count - 1
                ' Each row's five period amounts, UptoJune through UptoApr, go to installment rows
                ' 1 to 5 in order: "111AApp" into column 3 and "111ANotApp" into column 4. Any
                ' other CGDesc is ignored. Each sum is rounded on its own because the rounding
                ' loop has already run.
                Select Case dtCG97A.Rows(intRow)("CGDesc").ToString
                    Case "111AApp"
                        sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value) + Val(dtCG97A.Rows(intRow)("UptoJune").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value) + Val(dtCG97A.Rows(intRow)("UptoSep").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value) + Val(dtCG97A.Rows(intRow)("UptoDec").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(dtCG97A.Rows(intRow)("UptoMar").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value) + Val(dtCG97A.Rows(intRow)("UptoApr").ToString))
                    Case "111ANotApp"
                        sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value) + Val(dtCG97A.Rows(intRow)("UptoJune").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value) + Val(dtCG97A.Rows(intRow)("UptoSep").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value) + Val(dtCG97A.Rows(intRow)("UptoDec").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(dtCG97A.Rows(intRow)("UptoMar").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value) + Val(dtCG97A.Rows(intRow)("UptoApr").ToString))
                End Select
            Next
            ' The table is disposed once all its rows have been read.
            dtCG97A.Dispose()
        Else
            ' For years before 2021-22, the two text box totals are added only to installment row
            ' 4, in columns 3 and 4, and each sum is rounded.
            sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(txt947111A.Text))
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(txt947Not111A.Text))
        End If


    End Sub

End Class
