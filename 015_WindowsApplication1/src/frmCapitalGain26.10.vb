' Builds a per-period breakup of capital gains for the current assessee from the rows of the
' capital gain grid. Each source row is sorted into a row of the breakup grid by its date, and
' into a column by its short- or long-term tag, its type and its flag. The rate applied is written
' back onto the source row. Deemed gains from form-level fields are then added and the main
' columns are rounded. Threshold amounts are added last, read from a database table or from two
' text boxes depending on the assessment year. The method reads shared form state:
' strAssesseeStatus, strResStatus, strAY, intAssesseeNo, the dblDeemed fields, StrSql and Connect.
Imports System.Data.OleDb
Imports BriteRex.API21
Imports BriteRex.API21._252
Imports BriteRex.API21._80GVerificationAyushDetails
Imports BriteRex.API21._80GVerificationNameFilterDetails
Imports RestSharp
Imports Newtonsoft.Json
Imports WindowsApplication1.API


Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every write below adds to the value already in the target cell, so the clearing at the top
    ''' is what makes repeated calls give the same totals. Breakup rows 1 to 5 are periods and
    ''' columns 1 to 12 are buckets. The source grid is only written in column 27, which receives
    ''' the rate. The resulting totals depend on the order of steps: accumulate, add deemed amounts,
    ''' round, then add thresholds.
    ''' </summary>
    Private Sub CalculateCapitalGainBreakUp()
        Dim intInstallmentNo As Integer
        Dim blnIsCGProperty As Boolean = False
        Dim blnIsAssesseeIndividual As Boolean = False
        Dim dblTotalTaxPaid As Double

        ' This flag is read only in the long-term property branches, together with a resident
        ' status and the property type.
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
            blnIsAssesseeIndividual = True
        End If

        ' Resets the running total that the long-term 112A branch adds to further down.
        txt112A.Text = 0
        ' ClearRange(1, 1, 5, 8, True) clears data only, in rows 1 to 5 and columns 1 to 8, the
        ' columns that every accumulation into columns 4 to 8 starts from.
        sprCapitalGainBreakUp_Sheet1.ClearRange(1, 1, 5, 8, True)
        ' Columns 10 to 12 lie outside the cleared range and are blanked as text here; columns 11
        ' and 12 are added to below, so this blank is their starting value.
        For i As Integer = 1 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(i, 10).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(i, 11).Text = ""
            sprCapitalGainBreakUp_Sheet1.Cells(i, 12).Text = ""
        Next i
        Dim strCGType As String
        ' Visits rows up to the last non-empty one; a row whose type in column 0 is empty sets no
        ' bucket.
        For i As Integer = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            strCGType = sprCapitalGain_Sheet1.Cells(i, 0).Text
            ' The property flag feeds only the resident individual branch for long-term gains,
            ' which takes its amount from column 32.
            If strCGType = "Agricultural Land" Or strCGType = "Plot" Or strCGType = "Land" Or strCGType = "Building" Or strCGType = "Residential Property" Or strCGType = "Shop" Then
                blnIsCGProperty = True
            Else
                blnIsCGProperty = False
            End If

            ' The period is chosen from column 9: "Convert to Stock in Trade" always goes to row
            ' 5, the literal text "28/06/2010" goes to row 2, and any other valid date is mapped
            ' by GetInstallmentNoOfDate.
            If sprCapitalGain_Sheet1.Cells(i, 9).Text <> String.Empty Then
                If strCGType = "Convert to Stock in Trade" Then
                    intInstallmentNo = 5
                ElseIf sprCapitalGain_Sheet1.Cells(i, 9).Text = "28/06/2010" Then  'For Previous year
                    intInstallmentNo = 2
                Else
                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                        intInstallmentNo = GetInstallmentNoOfDate(CDate(sprCapitalGain_Sheet1.Cells(i, 9).Text))
                    End If
                End If
            End If
            ' The tax paid in column 28 is subtracted from every bucket addition except the
            ' Virtual Digital Asset column 6.
            dblTotalTaxPaid = Val(sprCapitalGain_Sheet1.Cells(i, 28).Value)

            ' Only a period above zero is used as a breakup row. Column 27 is blanked first, so a
            ' row whose branch sets no rate shows none.
            If intInstallmentNo > 0 Then
                sprCapitalGain_Sheet1.Cells(i, 27).Text = ""

                ' The tag in column 26 is trimmed and compared to "STCG" exactly; any other text,
                ' including empty, takes the long-term branch.
                Select Case Trim(sprCapitalGain_Sheet1.Cells(i, 26).Text)
                    Case "STCG"
                        If strCGType <> "" Then
                            ' A row whose flag in column 2 is -1 and whose type is not a property
                            ' type is caught here before any type test below. This includes the
                            ' 111A, 30% and Virtual Digital Asset types, and all such rows go to
                            ' column 7 when their date is valid.
                            If Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) = -1 And strCGType <> "Agricultural Land" And strCGType <> "Land" And strCGType <> "Plot" And strCGType <> "Residential Property" And strCGType <> "Building" And strCGType <> "Shop" Then
                                If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                    ' Example: with period 2, column 25 = 80000 and tax paid 8000,
                                    ' cell (2, 7) grows by 72000 and the row shows rate 20.
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 25).Value) - dblTotalTaxPaid
                                    sprCapitalGain_Sheet1.Cells(i, 27).Text = 20
                                End If
                            ElseIf strCGType = "STCG111A @ 20% (Specify)" Or strCGType = "Pass Through Income in the nature of STCG @ 20%" Then
                                If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 25).Value) - dblTotalTaxPaid
                                    sprCapitalGain_Sheet1.Cells(i, 27).Text = 20
                                End If
                            ElseIf strCGType = "Pass Through Income in the nature of STCG @ 30%" Or strCGType = "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)" Then
                                ' The 30% types go to column 5 with no date check, so any period
                                ' chosen above is used.
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 5).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 25).Value) - dblTotalTaxPaid
                                sprCapitalGain_Sheet1.Cells(i, 27).Text = 30
                            ElseIf strCGType = "Virtual Digital Asset" Or strCGType = "Virtual Digital Asset (Business/Profession)" Then
                                ' Virtual Digital Asset gains go to column 6 at full value, with
                                ' no tax paid subtracted.
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 25).Value)
                                sprCapitalGain_Sheet1.Cells(i, 27).Text = 30
                            Else
                                ' A debt-oriented fund flagged -1 joins the 20% column 7. Every
                                ' other short-term row lands in column 4 with no rate shown.
                                If strCGType = "Units of Debts Oriented Mutual Fund" And Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) = -1 Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 7).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 25).Value) - dblTotalTaxPaid
                                        sprCapitalGain_Sheet1.Cells(i, 27).Text = 20
                                    End If
                                Else
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 4).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 25).Value) - dblTotalTaxPaid
                                    sprCapitalGain_Sheet1.Cells(i, 27).Text = ""
                                End If
                            End If
                        End If
                    Case Else
                        If strCGType <> "" Then
                            ' Long-term amounts come from column 24. These 12.5% types go to both
                            ' column 8 and column 11 without a date check.
                            If strCGType = "LTCG @ 12.5% (Specify)" Or strCGType = "Pass Through Income in the nature of LTCG @ 12.5%" Then
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                            ElseIf strCGType = "Asset under proviso to section 112(1)(Without Indexation)" Or strCGType = "Zero Coupon Bonds" Or strCGType = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strCGType = "Bonus Issue on Listed Shares" Then
                                If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                    sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                                End If
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) = -1 And strCGType <> "Units of Debts Oriented Mutual Fund" And strCGType <> "Agricultural Land" And strCGType <> "Land" And strCGType <> "Plot" And strCGType <> "Residential Property" And strCGType <> "Building" And strCGType <> "Shop" _
                                Or strCGType = "Pass Through Income in the nature of LTCG 112A" Then
                                ' In the condition above, And binds tighter than Or. It reads as
                                ' (flag -1 and type outside the debt fund and property list) or
                                ' the 112A pass-through type. Because it is tested before the
                                ' Virtual Digital Asset case, a flagged asset of that type is
                                ' handled here.
                                If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                    sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                    sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                                End If
                                ' txt112A is added to even when the date is not valid, and this
                                ' branch adds to column 8 only, not column 11.
                                txt112A.Text = Val(txt112A.Text) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid

                            ElseIf strCGType = "Virtual Digital Asset" Or strCGType = "Virtual Digital Asset (Business/Profession)" Then
                                ' Reached only for rows not flagged -1, because flagged rows of
                                ' this type matched the branch above.
                                sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 6).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value)
                                sprCapitalGain_Sheet1.Cells(i, 27).Text = 30
                            ElseIf Val(sprCapitalGain_Sheet1.Cells(i, 2).Value) <> -1 Then
                                If (strResStatus = "Resident" Or strResStatus = "R-NOR") And blnIsCGProperty And blnIsAssesseeIndividual Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) And IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) Then
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) - dblTotalTaxPaid
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) - dblTotalTaxPaid
                                        ' Column 12 receives the column 32 amount only when that
                                        ' amount is positive and column 31 is zero. Example: 50000
                                        ' and 0 adds 50000 minus tax paid; 50000 and 1 adds
                                        ' nothing.
                                        If Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 31).Value) = 0 Then
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) - dblTotalTaxPaid
                                        End If
                                        sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                                    End If
                                Else
                                    ' All other unflagged rows use the column 24 amount and need
                                    ' only the column 9 date.
                                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                        sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                                    End If
                                End If
                            Else    'For Resident Property
                                ' Left here are flagged rows whose type is the debt fund or a
                                ' property type. They are handled exactly as the unflagged branch
                                ' above.
                                If (strResStatus = "Resident" Or strResStatus = "R-NOR") And blnIsCGProperty And blnIsAssesseeIndividual Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) And IsDate(sprCapitalGain_Sheet1.Cells(i, 13).Text) Then
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) - dblTotalTaxPaid
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) - dblTotalTaxPaid
                                        If Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 31).Value) = 0 Then
                                            sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 12).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 32).Value) - dblTotalTaxPaid
                                        End If
                                        sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                                    End If
                                Else
                                    If IsDate(sprCapitalGain_Sheet1.Cells(i, 9).Text) Then
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 8).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                        sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(intInstallmentNo, 11).Value) + Val(sprCapitalGain_Sheet1.Cells(i, 24).Value) - dblTotalTaxPaid
                                        sprCapitalGain_Sheet1.Cells(i, 27).Text = 12.5
                                    End If
                                End If
                            End If
                        End If
                End Select
            End If
        Next i

        ' Deemed amounts all go to row 4, the row that the threshold step fills from UptoMar.
        If Not dblDeemedSTCG = 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + dblDeemedSTCG
        End If
        If Not dblDeemedLTCGYes = 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value) + dblDeemedLTCGYes
        End If
        If Not dblDeemedLTCGNo = 0 Then
            sprCapitalGainBreakUp_Sheet1.Cells(4, 8).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 8).Value) + dblDeemedLTCGNo
            sprCapitalGainBreakUp_Sheet1.Cells(4, 11).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 11).Value) + dblDeemedLTCGNo
        End If
        ' Only columns 1 to 8 are rounded; columns 11 and 12 keep their fractions. Math.Round
        ' defaults to rounding halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
        For i As Integer = 1 To 5
            sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value)
            sprCapitalGainBreakUp_Sheet1.Cells(i, 8).Value = Math.Round(sprCapitalGainBreakUp_Sheet1.Cells(i, 8).Value)
        Next i
        ' Uses the same half-to-even rounding as the grid cells.
        txt112A.Text = Math.Round(Val(txt112A.Text))

        'threshold LTCG breakup
        If Not strAY < "2021-22" Then
            ' strAY is compared as text, so "2020-21" is below "2021-22" while "2021-22" and
            ' "2022-23" take this database branch.
            Dim dtCgNotApp As DataTable
            ' Backslashes and single quotes in strAY are doubled before the value is placed inside
            ' quotes in the SQL text.
            StrSql = "select * from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "'"
            dtCgNotApp = Connect.GetTable(StrSql)
            ' Rows 1 to 5 take the UptoJune, UptoSep, UptoDec, UptoMar and UptoApr amounts in that
            ' order. Each sum is rounded as it is stored, since the rounding loop has already run.
            For i As Integer = 0 To dtCgNotApp.Rows.Count - 1

                Select Case dtCgNotApp.Rows(i).Item("CGDesc").ToString
                    ' Applicable amounts go to column 3.
                    Case "111AApp"
                        sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value) + Val(dtCgNotApp.Rows(i).Item("UptoJune").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value) + Val(dtCgNotApp.Rows(i).Item("UptoSep").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value) + Val(dtCgNotApp.Rows(i).Item("UptoDec").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(dtCgNotApp.Rows(i).Item("UptoMar").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value) + Val(dtCgNotApp.Rows(i).Item("UptoApr").ToString))
                    ' Non-applicable amounts go to column 4, on top of the short-term totals
                    ' already there. Other CGDesc values are ignored.
                    Case "111ANotApp"
                        sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value) + Val(dtCgNotApp.Rows(i).Item("UptoJune").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value) + Val(dtCgNotApp.Rows(i).Item("UptoSep").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value) + Val(dtCgNotApp.Rows(i).Item("UptoDec").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(dtCgNotApp.Rows(i).Item("UptoMar").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value) + Val(dtCgNotApp.Rows(i).Item("UptoApr").ToString))
                End Select

            Next
            ' The table is only read here, so it is disposed once all its rows have been added.
            dtCgNotApp.Dispose()
        Else
            ' For earlier years both amounts come from text boxes and are added to row 4 only:
            ' txt947111A to column 3 and txt947Not111A to column 4.
            sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value) + Val(txt947111A.Text))
            sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value = Math.Round(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value) + Val(txt947Not111A.Text))
        End If

    End Sub
End Class
