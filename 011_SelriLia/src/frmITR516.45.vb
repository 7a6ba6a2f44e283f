' Fills two FarPoint Spread schedules on this form from stored computation data. When the first
' dtTaxDetails row shows a positive TaxCredit, the credit rows for the assessee and assessment
' year are read. The 2016-17 book profit and taxable income go into sprSchAMTC, and each year's
' AmountCredit and Setoff are spread across the rows of earlier years. Deductions from
' AOPCoTrustGenInfo are then written to sprSCHAMT, and that sheet's change handler is called. Both
' queries and all the grid writes use form-level fields such as intAssesseeNo, strAY, strsql,
' Connect and dtTaxDetails, which must be set before the call.
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads from the database and writes only to grid cells, relying on a fixed sheet layout in
    ''' which credit years 2012-13 to 2016-17 map to rows 7 to 11 of sprSchAMTC.
    ''' </summary>
    Private Sub FillAMTCITR5FromComputation()
        ' Any runtime error jumps to Err_Renamed, where it is logged under this method's label and
        ' reported, and the method exits without making the remaining writes.
        On Error GoTo Err_Renamed
        Dim dtable1 As New DataTable
        Dim intI As Integer, intJ As Integer, lngLaptop As Long, lngSetoff As Long, lngTobeSetOff As Long
        Dim strCreditAY As String

        ' TaxCredit is parsed with Val, so a missing or non-numeric value counts as 0 and the
        ' whole credit schedule is left as it was.
        If Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxCredit").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString))) > 0 Then

            ' Rows are sorted by CreditAY, and these year strings sort in calendar order, so each
            ' year's row is filled before later years spread their set-off against it. Quotes in
            ' strAY are doubled for the SQL literal.
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' Order by CreditAY"
            dtable1 = Connect.GetTable(strsql)
            ' Only a 2016-17 row supplies the book-profit and taxable-income figures for column 5.
            If dtable1.Select("CreditAY='2016-17'").Length > 0 Then
                sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dtable1.Select("CreditAY='2016-17'")(0).Item("TaxBookProfit")), 0, dtable1.Select("CreditAY='2016-17'")(0).Item("TaxBookProfit")))
                sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dtable1.Select("CreditAY='2016-17'")(0).Item("TaxTaxableIncome")), 0, dtable1.Select("CreditAY='2016-17'")(0).Item("TaxTaxableIncome")))
                ' The positive gap goes to one place only. For example, book profit 800 and
                ' taxable income 1000 put 200 in row 2 column 5 and 0 in row 11 column 1; with the
                ' figures swapped, row 2 gets 0 and row 11 gets 200.
                If Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC_Sheet1.Cells(11, 1).Value = 0
                Else
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC_Sheet1.Cells(11, 1).Value = Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(1, 5).Value)
                End If
            End If
            lngTobeSetOff = 0
            For intI = 0 To dtable1.Rows.Count - 1
                strCreditAY = dtable1.Rows(intI).Item("CreditAY").ToString
                Select Case strCreditAY
                    ' 2012-13 is the earliest year, so its Setoff goes straight into column 2 with
                    ' no earlier row to spread it over.
                    Case "2012-13"
                        sprSchAMTC_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("AmountCredit")), 0, dtable1.Rows(intI).Item("AmountCredit")))
                        sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("Setoff")), 0, dtable1.Rows(intI).Item("Setoff")))
                    Case "2013-14"
                        sprSchAMTC_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("AmountCredit")), 0, dtable1.Rows(intI).Item("AmountCredit")))
                        lngSetoff = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("Setoff")), 0, dtable1.Rows(intI).Item("Setoff")))
                        ' Row 7 is the only row before 2013-14, so its column 2 grows by the
                        ' smaller of this Setoff and row 7's column 3 value.
                        If Val(sprSchAMTC_Sheet1.Cells(7, 3).Value) > 0 Then
                            lngLaptop = Val(sprSchAMTC_Sheet1.Cells(7, 3).Value)
                            If lngLaptop > lngSetoff Then
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + lngSetoff
                            Else
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + lngLaptop
                            End If
                        End If
                    Case "2014-15"
                        sprSchAMTC_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("AmountCredit")), 0, dtable1.Rows(intI).Item("AmountCredit")))
                        lngSetoff = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("Setoff")), 0, dtable1.Rows(intI).Item("Setoff")))
                        ' Set-off is used oldest row first. Each earlier row with a positive
                        ' column 3 value takes up to that value into column 2, and the rest
                        ' carries on to the next row. For example, set-off 500 with column 3
                        ' values 300 and 400 adds 300 to row 7 and 200 to row 8. When the two are
                        ' equal, either branch gives the same result.
                        For intJ = 7 To 8
                            If Val(sprSchAMTC_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                lngLaptop = Val(sprSchAMTC_Sheet1.Cells(intJ, 3).Value)
                                If lngLaptop > lngSetoff Then
                                    sprSchAMTC_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intJ, 2).Value) + lngSetoff
                                    lngSetoff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intJ, 2).Value) + lngLaptop
                                    lngSetoff = lngSetoff - lngLaptop
                                End If
                            End If

                        Next
                    Case "2015-16"
                        sprSchAMTC_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("AmountCredit")), 0, dtable1.Rows(intI).Item("AmountCredit")))
                        lngSetoff = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("Setoff")), 0, dtable1.Rows(intI).Item("Setoff")))
                        For intJ = 7 To 9
                            If Val(sprSchAMTC_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                lngLaptop = Val(sprSchAMTC_Sheet1.Cells(intJ, 3).Value)
                                If lngLaptop > lngSetoff Then
                                    sprSchAMTC_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intJ, 2).Value) + lngSetoff
                                    lngSetoff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intJ, 2).Value) + lngLaptop
                                    lngSetoff = lngSetoff - lngLaptop
                                End If
                            End If
                        Next
                    Case "2016-17"
                        sprSchAMTC_Sheet1.Cells(11, 1).Value = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("AmountCredit")), 0, dtable1.Rows(intI).Item("AmountCredit")))
                        lngSetoff = Val(IIf(IsDBNull(dtable1.Rows(intI).Item("Setoff")), 0, dtable1.Rows(intI).Item("Setoff")))
                        ' The same oldest-first spread runs over rows 7 to 10, but the amounts are
                        ' added to column 4 instead of column 2.
                        For intJ = 7 To 10
                            If Val(sprSchAMTC_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                lngLaptop = Val(sprSchAMTC_Sheet1.Cells(intJ, 3).Value)
                                If lngLaptop > lngSetoff Then
                                    sprSchAMTC_Sheet1.Cells(intJ, 4).Value = Val(sprSchAMTC_Sheet1.Cells(intJ, 4).Value) + lngSetoff
                                    lngSetoff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intJ, 4).Value = Val(sprSchAMTC_Sheet1.Cells(intJ, 4).Value) + lngLaptop
                                    lngSetoff = lngSetoff - lngLaptop
                                End If
                            End If
                        Next
                End Select
            Next
        End If

        ' This runs whether or not the credit branch above ran.
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Every matching row overwrites the same three cells, so only the last row's values
            ' remain; a null field shows as 0.
            For intM = 0 To dt1.Rows.Count - 1
                sprSCHAMT_Sheet1.Cells(2, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("DeductionChapVI")), 0, dt1.Rows(intM).Item("DeductionChapVI").ToString)
                sprSCHAMT_Sheet1.Cells(3, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction10A")), 0, dt1.Rows(intM).Item("Deduction10A").ToString)
                sprSCHAMT_Sheet1.Cells(4, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction35AD")), 0, dt1.Rows(intM).Item("Deduction35AD").ToString)

            Next
        End If
        ' The handler is called directly, with Nothing for both arguments, once the deduction
        ' cells hold their new values.
        sprSCHAMT_Change(Nothing, Nothing)
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ClsError.LogError("frmITR5 - FillAMTCITR5FromComputation")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub
End Class
