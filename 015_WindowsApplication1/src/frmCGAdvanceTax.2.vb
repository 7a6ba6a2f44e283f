' Loads advance-tax installment amounts from the database into form-level totals, and exports or
' prints the capital-gain breakup spread. LoadDividend reads dividend rows, sorts them by date
' into five period totals, then caps those totals against the dividend income held on
' frmTaxDetail. LoadVDAIncome and LoadWinningLot add VDA and winnings amounts to their own period
' totals, keyed by installment number or period label. These two routines add to their totals
' without clearing them first. All three routines build their query in the shared StrSql field.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO

Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form


    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        On Error GoTo ErrHandler
        Dim SaveFile As New SaveFileDialog

        SaveFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"

        SaveFile.FilterIndex = 1
        SaveFile.RestoreDirectory = True
        ' The suggested file name joins the report title with the assessment year and the assessee
        ' name.
        SaveFile.FileName = "Int 234C Calculation Report" & "-AY" & strAY & "-" & strAssesseeName

        If SaveFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The sheet's content is written as HTML under whatever name and extension the user
            ' chose.
            sprCapitalGainBreakUp_Sheet1.SaveHtml(SaveFile.FileName)
            ShowMessage("File Exported Successfully.")
        End If

Ext:
        Exit Sub
' Errors are logged with the routine's name and reported, then control resumes at Ext so the sub
' exits normally.
ErrHandler:
        Call LogError("frmCGAdvanceTax - ExportToExcelToolStripMenuItem_Click")
        Call ReportErrors()
        Resume Ext
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' Prints whichever spread activeSpread points to, which the MouseDown handler below sets
        ' when the user clicks a spread.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    Private Sub sprCapitalGainBreakUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCapitalGainBreakUp.MouseDown
        activeSpread = Me.sprCapitalGainBreakUp
    End Sub

    Private Sub frmCGAdvanceTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub LoadDividend()

        ' The assessment year is escaped for backslashes and single quotes before it goes into the
        ' query, and rows come back ordered by RowNo.
        StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' order by RowNo"
        Dim dt As DataTable = GetTable(StrSql)
        ' The five period totals are reset so that each call starts from zero.
        dbl1605 = 0 : dbl1609 = 0 : dbl1612 = 0 : dbl1603 = 0 : dbl3103 = 0

        For i As Int16 = 0 To dt.Rows.Count - 1
            Dim dtDivdate As Date

            If IsDate(dt.Rows(i)("DividentDate").ToString) Then
                dtDivdate = DateValue(Format(Convert.ToDateTime(dt.Rows(i)("DividentDate").ToString), "dd/MM/yyyy"))
            End If

            ' The date is compared with date strings, and the first matching case wins. With
            ' strFinancialYear starting "2023", a dividend dated 10/09/2023 fails the 16/06/2023
            ' test and passes the 16/09/2023 test, so it goes to dbl1609. Dates after 31/03/2024
            ' match no case.
            Select Case dtDivdate
                Case Is < "16/06/" & VB.Left(strFinancialYear, 4)
                    dbl1605 = dbl1605 + Val(dt.Rows(i)("DividentInc").ToString)
                Case Is < "16/09/" & VB.Left(strFinancialYear, 4)

                    dbl1609 = dbl1609 + Val(dt.Rows(i)("DividentInc").ToString)
                Case Is < "16/12/" & VB.Left(strFinancialYear, 4)

                    dbl1612 = dbl1612 + Val(dt.Rows(i)("DividentInc").ToString)
                Case Is < "16/03/" & Val(VB.Left(strFinancialYear, 4) + 1).ToString

                    dbl1603 = dbl1603 + Val(dt.Rows(i)("DividentInc").ToString)
                Case Is <= "31/03/" & Val(VB.Left(strFinancialYear, 4) + 1).ToString
                    dbl3103 = dbl3103 + Val(dt.Rows(i)("DividentInc").ToString)
            End Select

        Next
        Dim intdiv As Double
        ' This is a string comparison, which orders correctly for years in the "YYYY-YY" form.
        If strAY >= "2021-22" Then
            intdiv = Val(frmTaxDetail.dblDiv2021)
        Else
            intdiv = Val(frmTaxDetail.dbl115BBDAIncome)
        End If
        ' The dividend amount is capped at the income figure on frmTaxDetail.
        If intdiv > Val(frmTaxDetail.txtIncome.Text) Then
            intdiv = Val(frmTaxDetail.txtIncome.Text)
        End If

        ' The capped amount is shared out from the latest period back to the earliest, and any
        ' period it does not reach is zeroed. With buckets 100/200/0/300/50 (1605 to 3103) and
        ' intdiv 400: 3103 keeps 50, 1603 keeps 300, 1612 stays 0, 1609 drops to 50, and 1605
        ' becomes 0. The kept amounts total 400.
        If Val(dbl3103) > 0 And intdiv > 0 Then
            If intdiv > dbl3103 Then
                intdiv = intdiv - dbl3103
            Else
                dbl3103 = intdiv
                intdiv = 0
            End If
        Else
            dbl3103 = 0
        End If

        If Val(dbl1603) > 0 And intdiv > 0 Then
            If intdiv > dbl1603 Then
                intdiv = intdiv - dbl1603
            Else
                dbl1603 = intdiv
                intdiv = 0
            End If
        Else
            dbl1603 = 0
        End If

        If Val(dbl1612) > 0 And intdiv > 0 Then
            If intdiv > dbl1612 Then
                intdiv = intdiv - dbl1612
            Else
                dbl1612 = intdiv
                intdiv = 0
            End If
        Else
            dbl1612 = 0
        End If

        If Val(dbl1609) > 0 And intdiv > 0 Then
            If intdiv > dbl1609 Then
                intdiv = intdiv - dbl1609
            Else
                dbl1609 = intdiv
                intdiv = 0
            End If
        Else
            dbl1609 = 0
        End If

        If Val(dbl1605) > 0 And intdiv > 0 Then
            If intdiv > dbl1605 Then
                intdiv = intdiv - dbl1605
            Else
                dbl1605 = intdiv
                intdiv = 0
            End If
        Else
            dbl1605 = 0
        End If
    End Sub

    Private Sub LoadVDAIncome()

        ' Unlike the other queries, this one sends AssesseeNo as a quoted string.
        StrSql = "select InstallmentNo, VDA from CGInstallmentBreakup where AssesseeNo='" _
                    & intAssesseeNo.ToString & "' and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' order by InstallmentNo"
        Dim dt As DataTable = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            ' Rows are read by position 0 through 4. InstallmentNo 1 to 4 fill the first four
            ' totals, and any other number goes to dblVDA3103.
            For i As Int16 = 0 To 4
                Select Case dt.Rows(i)("InstallmentNo").ToString
                    Case "1"
                        dblVDA1605 = dblVDA1605 + Val(dt.Rows(i)("VDA").ToString)
                    Case "2"
                        dblVDA1609 = dblVDA1609 + Val(dt.Rows(i)("VDA").ToString)
                    Case "3"
                        dblVDA1612 = dblVDA1612 + Val(dt.Rows(i)("VDA").ToString)
                    Case "4"
                        dblVDA1603 = dblVDA1603 + Val(dt.Rows(i)("VDA").ToString)
                    Case Else
                        dblVDA3103 = dblVDA3103 + Val(dt.Rows(i)("VDA").ToString)
                End Select
            Next
        End If

        dt.Dispose()
    End Sub

    Private Sub LoadWinningLot()

        ' Sums the taxable income for the three winnings sources, grouped by the period label
        ' stored in OthIncOthInfo.
        StrSql = "select sum(OthIncTaxable) as OthIncTaxable,OthIncOthInfo from OthIncome where AssesseeNo=" & intAssesseeNo.ToString & _
                      " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' and strOthIncomeSource in ('Winnings from Races including Horse Races', " & _
                      "'Winnings from Lotteries, Card Games, Gambling, etc.','Winnings from Online games taxable u/s 115BBJ') group by OthIncOthInfo "

        Dim dt As DataTable = GetTable(StrSql)
        For i As Int16 = 0 To dt.Rows.Count - 1
            ' Each period label's sum is added to its matching total, and a label that matches
            ' none of these cases goes to dblWin3103.
            Select Case dt.Rows(i)("OthIncOthInfo").ToString
                Case "From 16/6 to 15/9"
                    dblWin1605 = dblWin1605 + Val(dt.Rows(i)("OthIncTaxable").ToString)
                Case "From 16/9 to 15/12"
                    dblWin1609 = dblWin1609 + Val(dt.Rows(i)("OthIncTaxable").ToString)
                Case "From 16/12 to 15/3"
                    dblWin1612 = dblWin1612 + Val(dt.Rows(i)("OthIncTaxable").ToString)
                Case "From 16/3 to 31/3"
                    dblWin1603 = dblWin1603 + Val(dt.Rows(i)("OthIncTaxable").ToString)
                Case Else
                    dblWin3103 = dblWin3103 + Val(dt.Rows(i)("OthIncTaxable").ToString)
            End Select

        Next
        dt.Dispose()

    End Sub

End Class
