' Loads amounts from database tables into the form's spreadsheet grids. One routine copies
' description and amount pairs for a chosen header into any sheet. The other fills the credit
' schedule from stored credit rows and spreads each year's set-off over earlier years' rows. It
' then copies three deduction figures into a second sheet and runs that sheet's change handler.
' Both routines work through the form-level strsql and dt1, replacing whatever they held before.
Imports System
Imports System.Data
Imports System.Math
Imports System.Xml.XPath
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model


Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row cursor for FillsprPL1Details; FillAMTCFromComputation16 declares its own local i that
    ''' hides this one.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Doubles each backslash and single quote so the value can sit inside a quoted SQL literal,
    ''' e.g. a'b becomes a''b; Nothing gives an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal strValue As String) As String
        If strValue Is Nothing Then Return ""
        Return strValue.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Fills column 0 with descriptions and column 1 with amounts for every FinAmountDetails row
    ''' matching the assessee, year and given header.
    ''' </summary>
    Private Sub FillsprPL1Details(ByVal strPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView)
        ' The final True clears only data across the whole sheet, so earlier rows are blanked
        ' before refilling.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)

        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & SqlText(strFY.ToString) & "' AND Header='" & SqlText(strPLDetails.ToString) & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        ' With no matching rows the sheet stays cleared.
        If dt1.Rows.Count > 0 Then
            i = 0
            For intM = 0 To dt1.Rows.Count - 1

                ' Grows the sheet whenever the cursor reaches the last row, so one empty row
                ' always follows the data; a 3-row sheet given 3 records ends with 4 rows.
                If i >= sprSpreadSheet.Rows.Count - 1 Then
                    sprSpreadSheet.Rows.Count += 1
                End If

                sprSpreadSheet.Cells(i, 0).Text = dt1.Rows(intM)("Discription").ToString
                ' Val reads only a leading number, so a blank or non-numeric amount becomes 0.
                sprSpreadSheet.Cells(i, 1).Value = Val(dt1.Rows(intM)("Amount").ToString)
                i += 1

            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds the credit schedule from TaxCredit115JAACreditLapsed rows when the first tax-details
    ''' row shows a positive TaxCredit, then loads deductions.
    ''' </summary>
    Private Sub FillAMTCFromComputation16()

        Dim dt As New DataTable
        If Val(dtTaxDetails.Rows(0)("TaxCredit").ToString) > 0 Then
            ' Ordering by CreditAY makes each year's case run after those of earlier years, since
            ' the later cases read and add to the earlier years' rows.
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & SqlText(strAY) & "' Order by CreditAY"

            dt = GetTable(strsql)

            'BookProfit and TaxableIncome Amount
            If dt.Select("CreditAY='2017-18'").Length > 0 Then

                ' A DBNull field becomes 0 through the IIf before Val.
                sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dt.Select("CreditAY='2017-18'")(0)("TaxBookProfit")), 0, dt.Select("CreditAY='2017-18'")(0)("TaxBookProfit")))
                sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dt.Select("CreditAY='2017-18'")(0)("TaxTaxableIncome")), 0, dt.Select("CreditAY='2017-18'")(0)("TaxTaxableIncome")))

                ' Taxable 800 against book profit 500 puts 300 in (2,5) and 0 in (10,1); the
                ' reverse puts 0 in (2,5) and 300 in (10,1).
                If Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC16_Sheet1.Cells(10, 1).Value = 0
                Else
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
                End If

            End If

            ' Val returns a Double; storing it in these Longs rounds fractional set-offs to whole
            ' numbers.
            Dim i As Integer, j As Integer, tempsetoff As Long = 0, tempsetoff1 As Long
            For i = 0 To dt.Rows.Count - 1

                Select Case dt.Rows(i)("CreditAY").ToString
                    Case "2013-14"
                        sprSchAMTC16_Sheet1.Cells(7, 1).Value = Val(dt.Rows(i)("AmountCredit").ToString)
                        sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(dt.Rows(i)("Setoff").ToString)

                    Case "2014-15"
                        sprSchAMTC16_Sheet1.Cells(8, 1).Value = Val(dt.Rows(i)("AmountCredit").ToString)
                        tempsetoff = Val(dt.Rows(i)("Setoff").ToString)
                        ' Adds the smaller of this year's set-off and row 7's column 3 to row 7's
                        ' column 2; a zero or blank column 3 leaves row 7 untouched.
                        If Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value) > 0 Then
                            tempsetoff1 = Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value)
                            If tempsetoff1 > tempsetoff Then
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + tempsetoff
                            Else
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + tempsetoff1
                            End If
                        End If

                    Case "2015-16"
                        sprSchAMTC16_Sheet1.Cells(9, 1).Value = Val(dt.Rows(i)("AmountCredit").ToString)
                        tempsetoff = Val(dt.Rows(i)("Setoff").ToString)
                        ' Spreads the set-off down the rows in order: with 100 to spread and
                        ' column 3 holding 60 and 70, row 7 gets 60 and row 8 gets the remaining
                        ' 40.
                        For j = 7 To 8
                            If Val(sprSchAMTC16_Sheet1.Cells(j, 3).Value) > 0 Then
                                tempsetoff1 = Val(sprSchAMTC16_Sheet1.Cells(j, 3).Value)
                                If tempsetoff1 > tempsetoff Then
                                    sprSchAMTC16_Sheet1.Cells(j, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(j, 2).Value) + tempsetoff
                                    tempsetoff = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(j, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(j, 2).Value) + tempsetoff1
                                    tempsetoff = tempsetoff - tempsetoff1
                                End If
                            End If
                        Next
                    Case "2016-17"

                        ' Overwrites the value written to (10,1) above whenever a 2016-17 row
                        ' exists.
                        sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(dt.Rows(i)("AmountCredit").ToString)
                        tempsetoff = Val(dt.Rows(i)("Setoff").ToString)
                        For j = 7 To 9
                            If Val(sprSchAMTC16_Sheet1.Cells(j, 3).Value) > 0 Then
                                tempsetoff1 = Val(sprSchAMTC16_Sheet1.Cells(j, 3).Value)
                                If tempsetoff1 > tempsetoff Then
                                    sprSchAMTC16_Sheet1.Cells(j, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(j, 2).Value) + tempsetoff
                                    tempsetoff = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(j, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(j, 2).Value) + tempsetoff1
                                    tempsetoff = tempsetoff - tempsetoff1
                                End If
                            End If
                        Next

                    Case "2017-18"
                        sprSchAMTC16_Sheet1.Cells(11, 1).Value = Val(dt.Rows(i)("AmountCredit").ToString)
                        tempsetoff = Val(dt.Rows(i)("Setoff").ToString)
                        ' Same spreading over rows 7 to 10, but totals accumulate in column 4
                        ' instead of column 2.
                        For j = 7 To 10
                            If Val(sprSchAMTC16_Sheet1.Cells(j, 3).Value) > 0 Then
                                tempsetoff1 = Val(sprSchAMTC16_Sheet1.Cells(j, 3).Value)
                                If tempsetoff1 > tempsetoff Then
                                    sprSchAMTC16_Sheet1.Cells(j, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(j, 4).Value) + tempsetoff
                                    tempsetoff = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(j, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(j, 4).Value) + tempsetoff1
                                    tempsetoff = tempsetoff - tempsetoff1
                                End If
                            End If
                        Next
                End Select

            Next

        End If

        ' Runs even when there is no tax credit and replaces any 2017-18 credit written to (11,1);
        ' book profit 800 against taxable 500 gives 300.
        If Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) Then
            sprSchAMTC16_Sheet1.Cells(11, 1).Text = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
        Else
            sprSchAMTC16_Sheet1.Cells(11, 1).Text = 0
        End If


        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & SqlText(strAY) & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        If dt1.Rows.Count > 0 Then

            ' Each row overwrites the same cells, so with several rows the last one's deductions
            ' remain.
            For intM = 0 To dt1.Rows.Count - 1
                sprSCHAMT_Sheet1.Cells(2, 3).Value = Val(dt1.Rows(intM)("DeductionChapVI").ToString)
                sprSCHAMT_Sheet1.Cells(3, 3).Value = Val(dt1.Rows(intM)("Deduction10A").ToString)
                sprSCHAMT_Sheet1.Cells(4, 3).Value = Val(dt1.Rows(intM)("Deduction35AD").ToString)
            Next
        End If

        ' Called with Nothing for sender and arguments after the cells are filled, so the handler
        ' works from the new values.
        sprSCHAMT_Change(Nothing, Nothing)

    End Sub

End Class
