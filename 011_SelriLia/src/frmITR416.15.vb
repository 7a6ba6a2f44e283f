' Fills spreadsheet grids on the form from database tables fetched through Connect.GetTable,
' reading form-level values such as intAssesseeNo, strFY, strAY and dtTaxDetails. One routine
' copies description and amount pairs for a chosen header into whatever sheet it is given. The
' other fills the tax-credit schedule year by year, spreading each year's set-off across earlier
' years' carried-forward amounts. It then loads deduction figures into a second sheet and calls
' that sheet's change handler. Both build their SQL by concatenation, doubling single quotes in
' the text values.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results go into column 0 (description) and column 1 (amount) starting at row 0; rows beyond
    ''' the result count are left cleared rather than removed.
    ''' </summary>
    Private Sub FillsprPL1Details(ByVal strPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView)

        ' Clears every cell first so rows from an earlier header do not survive when the new
        ' result set is shorter.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)

        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & Replace(strFY.ToString(), "'", "''") & "' AND Header='" & Replace(strPLDetails.ToString(), "'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Grows the sheet one row at a time so a spare row always remains below the last
            ' filled one: with 3 rows, filling index 2 sees 2 < 2 as false and raises the count to
            ' 4.
            If Not (i < sprSpreadSheet.Rows.Count - 1) Then
                sprSpreadSheet.Rows.Count += 1
            End If
            sprSpreadSheet.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("Discription").ToString()), "", dt.Rows(i).Item("Discription").ToString())
            ' A null Amount becomes an empty string, so that cell holds text instead of a number.
            sprSpreadSheet.Cells(i, 1).Value = IIf(IsDBNull(dt.Rows(i).Item("Amount")), "", dt.Rows(i).Item("Amount"))

        Next
    End Sub
    Private Sub FillAMTCFromComputation16()
        ' Any runtime error jumps to Err_Handler, which logs and reports it and leaves the
        ' routine, so cells filled before the error keep their values.
        On Error GoTo Err_Handler
        Dim dt As New DataTable
        ' The credit schedule is filled only when the first row of dtTaxDetails shows a positive
        ' TaxCredit; the deduction part below runs either way.
        If Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxCredit").ToString()), 0, Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString()))) > 0 Then
            ' Ordering by CreditAY means earlier years' rows are written before later cases in the
            ' loop read those rows back as carried-forward amounts.
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY, "'", "''") & "'" + " Order by CreditAY"
            dt = Connect.GetTable(strsql)
            If dt.Select("CreditAY='2016-17'").Length > 0 Then
                sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dt.Select("CreditAY='2016-17'")(0).Item("TaxBookProfit")), 0, dt.Select("CreditAY='2016-17'")(0).Item("TaxBookProfit")))
                sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dt.Select("CreditAY='2016-17'")(0).Item("TaxTaxableIncome")), 0, dt.Select("CreditAY='2016-17'")(0).Item("TaxTaxableIncome")))
                ' Whichever of the two column-5 amounts is larger decides the split: 500 in row 0
                ' and 800 in row 1 give 300 in cell (2,5) and 0 in cell (10,1); swapped, they give
                ' 0 and 300.
                If Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC16_Sheet1.Cells(10, 1).Value = 0
                Else
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
                End If
            End If
            Dim lSetoff As Long = 0
            Dim AmountCarForward As Long
            Dim credit As Long
            For i As Integer = 0 To dt.Rows.Count - 1
                Select Case dt.Rows(i).Item("CreditAY").ToString()
                    Case "2013-14"
                        sprSchAMTC16_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountCredit")), 0, dt.Rows(i).Item("AmountCredit")))
                        sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("Setoff")), 0, dt.Rows(i).Item("Setoff")))
                    Case "2014-15"
                        sprSchAMTC16_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountCredit")), 0, dt.Rows(i).Item("AmountCredit")))
                        lSetoff = Val(IIf(IsDBNull(dt.Rows(i).Item("Setoff")), 0, dt.Rows(i).Item("Setoff")))
                        If Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value) > 0 Then
                            AmountCarForward = Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value)
                            ' The 2014-15 set-off is added to row 7, column 2 but capped at row
                            ' 7's carried-forward amount in column 3: carried 200 with set-off 300
                            ' adds 200.
                            If AmountCarForward > lSetoff Then
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + lSetoff
                            Else
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + AmountCarForward
                            End If
                        End If
                    Case "2015-16"
                        sprSchAMTC16_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountCredit")), 0, dt.Rows(i).Item("AmountCredit")))
                        credit = Val(IIf(IsDBNull(dt.Rows(i).Item("Setoff")), 0, dt.Rows(i).Item("Setoff")))
                        ' Spends the year's set-off across earlier rows oldest first, each capped
                        ' by its column-3 carry-forward and added to column 4: set-off 500 with
                        ' 300 and 400 carried adds 300, then 200, leaving credit at 0.
                        For idx = 7 To 8
                            If Val(sprSchAMTC16_Sheet1.Cells(idx, 3).Value) > 0 Then
                                AmountCarForward = Val(sprSchAMTC16_Sheet1.Cells(idx, 3).Value)
                                If AmountCarForward > credit Then
                                    sprSchAMTC16_Sheet1.Cells(idx, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(idx, 4).Value) + credit
                                    credit = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(idx, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(idx, 4).Value) + AmountCarForward
                                    credit = credit - AmountCarForward
                                End If
                            End If
                        Next
                    Case "2016-17"
                        ' Overwrites the cell (10,1) value set from column 5 above whenever a
                        ' 2016-17 row exists.
                        sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountCredit")), 0, dt.Rows(i).Item("AmountCredit")))
                        credit = Val(IIf(IsDBNull(dt.Rows(i).Item("Setoff")), 0, dt.Rows(i).Item("Setoff")))
                        For idx = 7 To 9
                            If Val(sprSchAMTC16_Sheet1.Cells(idx, 3).Value) > 0 Then
                                AmountCarForward = Val(sprSchAMTC16_Sheet1.Cells(idx, 3).Value)
                                If AmountCarForward > credit Then
                                    sprSchAMTC16_Sheet1.Cells(idx, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(idx, 4).Value) + credit
                                    credit = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(idx, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(idx, 4).Value) + AmountCarForward
                                    credit = credit - AmountCarForward
                                End If
                            End If
                        Next
                End Select
            Next
        End If
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        ' dt1 is not declared in this routine, so the fetched table outlives the call.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Each row overwrites the same three cells, so with several rows the last row's
            ' deductions are what remain; nulls become 0.
            For intM = 0 To dt1.Rows.Count - 1
                sprSCHAMT_Sheet1.Cells(2, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("DeductionChapVI")), 0, dt1.Rows(intM).Item("DeductionChapVI").ToString())
                sprSCHAMT_Sheet1.Cells(3, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction10A")), 0, dt1.Rows(intM).Item("Deduction10A").ToString())
                sprSCHAMT_Sheet1.Cells(4, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction35AD")), 0, dt1.Rows(intM).Item("Deduction35AD").ToString())
            Next
        End If

        ' Calls the sheet's change handler directly, with Nothing for both arguments, so its work
        ' runs on the freshly loaded values.
        sprSCHAMT_Change(Nothing, Nothing)
Exit_Handler:
        Exit Sub
Err_Handler:
        ClsError.LogError("frmITR416 - FillAMTCFromComputation16")
        ClsError.ReportErrors()
        ' Resume Exit_Handler clears the error state and returns through Exit Sub instead of
        ' retrying the failing line.
        Resume Exit_Handler
    End Sub
End Class
