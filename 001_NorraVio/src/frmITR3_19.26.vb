' Fills two schedule grids and a surcharge text box on the form from stored computation data for
' the current assessee and AY. The credit grid is filled only when the first row of dtTaxDetails
' shows a positive TaxCredit. In that case credit-year rows are read in CreditAY order, and each
' year's Setoff is spread over the positive column 3 amounts of earlier grid rows. The deduction
' grid and surcharge are always loaded afterwards, and then the grid's change handler is called.
' The method relies on form-level state (strsql, dt1, intAssesseeNo, strAY, dtTaxDetails) and on
' GetTable to run the SQL text.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Sub FillAMTCFromComputation()
        Dim dtAMTC As New DataTable
        Dim i, J As Integer
        Dim intWORAmount, lngRemBal, lngTmpAmt As Long
        ' Reads Rows(0) directly, so dtTaxDetails must already hold at least one row when this
        ' runs. A zero or non-numeric TaxCredit skips the whole credit section.
        If Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString) > 0 Then
            ' The assessee number is numeric and goes in unquoted, while strAY has its single
            ' quotes doubled to fit inside the SQL literal. Ordering by CreditAY makes older
            ' credit years reach the loop below first.
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' Order by CreditAY"
            dtAMTC = GetTable(strsql)
            ' Only the "2019-20" row fills the top cells. A DBNull value becomes 0. For example,
            ' book profit 500 and taxable income 800 give (2,5)=300 and (13,1)=0, while 800 and
            ' 500 give (2,5)=0 and (13,1)=300.
            If dtAMTC.Select("CreditAY='2019-20'").Length > 0 Then
                sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dtAMTC.Select("CreditAY='2019-20'")(0).Item("TaxBookProfit")), 0, dtAMTC.Select("CreditAY='2019-20'")(0).Item("TaxBookProfit")))
                sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dtAMTC.Select("CreditAY='2019-20'")(0).Item("TaxTaxableIncome")), 0, dtAMTC.Select("CreditAY='2019-20'")(0).Item("TaxTaxableIncome")))
                If Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC16_Sheet1.Cells(13, 1).Value = 0
                Else
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC16_Sheet1.Cells(13, 1).Value = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
                End If
            End If

            ' Holds the part of a year's Setoff that is not yet allocated while the inner loops
            ' walk the older rows.
            lngRemBal = 0
            For J = 0 To dtAMTC.Rows.Count - 1
                Select Case dtAMTC.Rows(J).Item("CreditAY").ToString
                    Case "2013-14"
                        sprSchAMTC16_Sheet1.Cells(7, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                    Case "2014-15"
                        sprSchAMTC16_Sheet1.Cells(8, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        lngRemBal = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                        ' Only grid row 7 is older than this year, so at most min(row 7 column 3,
                        ' Setoff) is added to row 7 column 2. lngRemBal is not reduced here.
                        If Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value) > 0 Then
                            intWORAmount = Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value)
                            If intWORAmount > lngRemBal Then
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + lngRemBal
                            Else
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + intWORAmount
                            End If
                        End If

                    Case "2015-16"
                        sprSchAMTC16_Sheet1.Cells(9, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        lngRemBal = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                        ' Each older row with a positive column 3 takes as much of the remaining
                        ' Setoff as that amount allows. For example, Setoff 100 with row 7 at 60
                        ' and row 8 at 70 adds 60 to row 7 column 2, leaving 40, then adds 40 to
                        ' row 8. After the balance reaches 0, any further positive rows get +0.
                        For i = 7 To 8
                            If Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value) > 0 Then
                                intWORAmount = Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value)
                                If intWORAmount > lngRemBal Then
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + lngRemBal
                                    lngRemBal = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + intWORAmount
                                    lngRemBal = lngRemBal - intWORAmount
                                End If
                            End If
                        Next
                    Case "2016-17"
                        sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        lngRemBal = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                        ' Same allocation as the year before, now reaching back over rows 7 to 9.
                        For i = 7 To 9
                            If Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value) > 0 Then
                                intWORAmount = Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value)
                                If intWORAmount > lngRemBal Then
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + lngRemBal
                                    lngRemBal = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + intWORAmount
                                    lngRemBal = lngRemBal - intWORAmount
                                End If
                            End If
                        Next
                    Case "2017-18"
                        sprSchAMTC16_Sheet1.Cells(11, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        lngRemBal = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                        ' Same allocation over rows 7 to 10.
                        For i = 7 To 10
                            If Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value) > 0 Then
                                intWORAmount = Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value)
                                If intWORAmount > lngRemBal Then
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + lngRemBal
                                    lngRemBal = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + intWORAmount
                                    lngRemBal = lngRemBal - intWORAmount
                                End If
                            End If
                        Next
                    Case "2018-19"
                        sprSchAMTC16_Sheet1.Cells(12, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        lngRemBal = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                        ' Same allocation over rows 7 to 11.
                        For i = 7 To 11
                            If Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value) > 0 Then
                                intWORAmount = Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value)
                                If intWORAmount > lngRemBal Then
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + lngRemBal
                                    lngRemBal = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(i, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 2).Value) + intWORAmount
                                    lngRemBal = lngRemBal - intWORAmount
                                End If
                            End If
                        Next
                    Case "2019-20"
                        sprSchAMTC16_Sheet1.Cells(12, 1).Value = Val(dtAMTC.Rows(J).Item("AmountCredit").ToString)
                        ' This year keeps its own balance in lngTmpAmt. It adds to column 4
                        ' instead of column 2, so the column 2 totals from earlier years stay
                        ' unchanged. Row 12 is included in the range.
                        lngTmpAmt = Val(dtAMTC.Rows(J).Item("Setoff").ToString)
                        For i = 7 To 12
                            If Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value) > 0 Then
                                intWORAmount = Val(sprSchAMTC16_Sheet1.Cells(i, 3).Value)
                                If intWORAmount > lngTmpAmt Then
                                    sprSchAMTC16_Sheet1.Cells(i, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 4).Value) + lngTmpAmt
                                    lngTmpAmt = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(i, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(i, 4).Value) + intWORAmount
                                    lngTmpAmt = lngTmpAmt - intWORAmount
                                End If
                            End If
                        Next

                End Select
            Next

        End If
        ' Runs whether or not TaxCredit was positive. If several rows match, the values from the
        ' last row overwrite the earlier ones. If no row matches, the grid cells and the text box
        ' keep their current contents.
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        For intM = 0 To dt1.Rows.Count - 1
            sprSCHAMT_Sheet1.Cells(2, 3).Value = Val(dt1.Rows(intM).Item("DeductionChapVI").ToString)
            sprSCHAMT_Sheet1.Cells(3, 3).Value = Val(dt1.Rows(intM).Item("Deduction10A").ToString)
            sprSCHAMT_Sheet1.Cells(4, 3).Value = Val(dt1.Rows(intM).Item("Deduction35AD").ToString)
            ' Val returns a number, and assigning it to Text turns it back into a string. Blank or
            ' non-numeric data therefore shows as "0".
            txtDeemedSurcharge.Text = Val(dt1.Rows(intM).Item("CoSurcharge").ToString)
        Next
        ' The handler is called directly with no sender and no event args, so whatever it
        ' recalculates runs on the values just loaded. It must accept Nothing for both arguments.
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

End Class
