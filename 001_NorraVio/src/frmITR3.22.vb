' Fills spreadsheet schedules on the frmITR3 form from database tables, using the form's shared
' fields for the SQL text, the working table, the assessee number and the year strings. One
' routine copies description and amount pairs for one profit and loss header into a sheet that is
' passed in, adding rows as records arrive. The other reads carried-forward tax credit rows, one
' per credit year, into the AMTC schedule, and spreads each year's set-off over the older years'
' rows, oldest first. It then loads deduction and surcharge figures and runs the AMT schedule's
' change handler so that handler works from the new values.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS


Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row cursor shared with FillsprPL1Details. After a call that finds records it holds the
    ''' number of rows written; when the query returns nothing it keeps its earlier value.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Replaces the passed sheet's contents with the amounts stored under one header for the
    ''' current assessee and financial year. Only businesses listed for that assessee and year in
    ''' FinPLIndOrHUF are included. The sheet is cleared first, so a header with no records leaves
    ''' it empty.
    ''' </summary>
    Private Sub FillsprPL1Details(ByVal strPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView)
        'Filling Profit and Loss Section
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)

        ' The numeric assessee number is concatenated directly, while the text values pass through
        ' MySqlHelper.EscapeString before being quoted.
        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & MySqlHelper.EscapeString(strFY.ToString) & "' AND Header='" & MySqlHelper.EscapeString(strPLDetails.ToString) & "' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & MySqlHelper.EscapeString(strFY.ToString) & "')"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            i = 0
            For intM = 0 To dt1.Rows.Count - 1
                ' Adds a row whenever the cursor reaches the last row, so one blank row always
                ' stays below the data. For a 5-row sheet, the fifth record (i = 4) grows it to 6
                ' rows.
                If i >= sprSpreadSheet.Rows.Count - 1 Then
                    sprSpreadSheet.Rows.Count += 1
                End If
                sprSpreadSheet.Cells(i, 0).Text = dt1.Rows(intM).Item("Discription").ToString
                ' Val turns empty or non-numeric text into 0, so a bad amount shows as 0 instead
                ' of raising an error.
                sprSpreadSheet.Cells(i, 1).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                i += 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Loads the carried-forward credit by credit year into the AMTC sheet, then loads the
    ''' deduction cells and deemed surcharge from AOPCoTrustGenInfo, and finally runs the AMT
    ''' sheet's change handler.
    ''' </summary>
    Private Sub FillAMTCFromComputation16()
        Dim dtData As New DataTable

        Dim intI As Int32
        Dim intJ As Int32
        Dim setOff As Int64
        Dim credit As Int64
        Dim setOffBal As Int64

        ' Requires dtTaxDetails to hold at least one row. The credit block is skipped when
        ' TaxCredit is zero or not numeric, but the deduction section below still runs.
        If Val(Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)) > 0 Then
            ' Ordering by CreditAY puts older credit years' rows into the sheet before later years
            ' spread their set-off over them.
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "' Order by CreditAY"
            dtData = Connect.GetTable(strsql)
            If dtData.Select("CreditAY='2018-19'").Length > 0 Then
                sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dtData.Select("CreditAY='2018-19'")(0).Item("TaxBookProfit")), 0, dtData.Select("CreditAY='2018-19'")(0).Item("TaxBookProfit")))
                sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dtData.Select("CreditAY='2018-19'")(0).Item("TaxTaxableIncome")), 0, dtData.Select("CreditAY='2018-19'")(0).Item("TaxTaxableIncome")))
                ' With book profit 500 and taxable income 800, (2,5) becomes 300 and (10,1)
                ' becomes 0. With profit 800 and income 500, (2,5) becomes 0 and (10,1) becomes
                ' 300. The loop below writes (10,1) again when a 2016-17 row exists, and that
                ' value replaces this one.
                If Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC16_Sheet1.Cells(10, 1).Value = 0
                Else
                    sprSchAMTC16_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
                End If
            End If

            ' Each credit year has a fixed sheet row, from 7 for 2013-14 to 12 for 2018-19. Column
            ' 1 takes that year's credit, and later years add their set-off to the older rows.
            For intI = 0 To dtData.Rows.Count - 1
                Select Case dtData.Rows(intI).Item("CreditAY").ToString
                    Case "2013-14"
                        sprSchAMTC16_Sheet1.Cells(7, 1).Value = Val(dtData.Rows(intI).Item("AmountCredit").ToString)
                        sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(dtData.Rows(intI).Item("Setoff").ToString)
                    Case "2014-15"
                        sprSchAMTC16_Sheet1.Cells(8, 1).Value = Val(dtData.Rows(intI).Item("AmountCredit").ToString)
                        setOff = CLng(Val(dtData.Rows(intI).Item("Setoff").ToString))
                        ' Column 3 is only read in this method, so the remaining credit comes from
                        ' whatever the sheet holds. With just row 7 older, the amount added is the
                        ' smaller of that credit and the set-off.
                        If Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value) > 0 Then
                            credit = CLng(Val(sprSchAMTC16_Sheet1.Cells(7, 3).Value))
                            If credit > setOff Then
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + setOff
                            Else
                                sprSchAMTC16_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(7, 2).Value) + credit
                            End If
                        End If
                    Case "2015-16"
                        sprSchAMTC16_Sheet1.Cells(9, 1).Value = Val(dtData.Rows(intI).Item("AmountCredit").ToString)
                        setOff = CLng(Val(dtData.Rows(intI).Item("Setoff").ToString))
                        ' Set-off is used up oldest row first. With set-off 100, row 7 remaining
                        ' 60 and row 8 remaining 70, row 7 gains 60 and row 8 gains 40, leaving 0.
                        ' Rows whose remaining credit is zero or less are skipped. Once the
                        ' set-off reaches zero, later rows gain 0.
                        For intJ = 7 To 8
                            If Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                credit = CLng(Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value))
                                If credit > setOff Then
                                    sprSchAMTC16_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 2).Value) + setOff
                                    setOff = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 2).Value) + credit
                                    setOff = setOff - credit
                                End If
                            End If
                        Next
                    Case "2016-17"
                        sprSchAMTC16_Sheet1.Cells(10, 1).Value = Val(dtData.Rows(intI).Item("AmountCredit").ToString)
                        setOff = CLng(Val(dtData.Rows(intI).Item("Setoff").ToString))
                        For intJ = 7 To 9
                            If Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                credit = CLng(Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value))
                                If credit > setOff Then
                                    sprSchAMTC16_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 2).Value) + setOff
                                    setOff = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 2).Value) + credit
                                    setOff = setOff - credit
                                End If
                            End If
                        Next
                    Case "2017-18"
                        sprSchAMTC16_Sheet1.Cells(11, 1).Value = Val(dtData.Rows(intI).Item("AmountCredit").ToString)
                        setOff = CLng(Val(dtData.Rows(intI).Item("Setoff").ToString))
                        For intJ = 7 To 10
                            If Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                credit = CLng(Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value))
                                If credit > setOff Then
                                    sprSchAMTC16_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 2).Value) + setOff
                                    setOff = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(intJ, 2).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 2).Value) + credit
                                    setOff = setOff - credit
                                End If
                            End If
                        Next
                    ' 2018-19 uses its own balance variable and adds into column 4 instead of
                    ' column 2, across rows 7 to 11.
                    Case "2018-19"
                        sprSchAMTC16_Sheet1.Cells(12, 1).Value = Val(dtData.Rows(intI).Item("AmountCredit").ToString)
                        setOffBal = CLng(Val(dtData.Rows(intI).Item("Setoff").ToString))
                        For intJ = 7 To 11
                            If Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value) > 0 Then
                                credit = CLng(Val(sprSchAMTC16_Sheet1.Cells(intJ, 3).Value))
                                If credit > setOffBal Then
                                    sprSchAMTC16_Sheet1.Cells(intJ, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 4).Value) + setOffBal
                                    setOffBal = 0
                                Else
                                    sprSchAMTC16_Sheet1.Cells(intJ, 4).Value = Val(sprSchAMTC16_Sheet1.Cells(intJ, 4).Value) + credit
                                    setOffBal = setOffBal - credit
                                End If
                            End If
                        Next
                End Select
            Next
        End If

        ' Runs whether or not any tax credit exists. When several rows match, the last row's
        ' values stay in the cells and the text box.
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprSCHAMT_Sheet1.Cells(2, 3).Value = Val(dt1.Rows(intM).Item("DeductionChapVI").ToString)
                sprSCHAMT_Sheet1.Cells(3, 3).Value = Val(dt1.Rows(intM).Item("Deduction10A").ToString)
                sprSCHAMT_Sheet1.Cells(4, 3).Value = Val(dt1.Rows(intM).Item("Deduction35AD").ToString)
                txtDeemedSurcharge.Text = Val(dt1.Rows(intM).Item("CoSurcharge").ToString)
            Next
        End If

        ' The handler is called directly with no sender or event arguments, only after every cell
        ' above has been written.
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

End Class
