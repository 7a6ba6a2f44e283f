' Part of clsSaveData that turns an advance-tax payment date into an installment number, turns
' deduction section codes into display labels, and saves three profit-and-loss grids into the
' FinAmountDetails table. InstallmentNo reads strFY and strAY, and SaveToPL reads intAssesseeNo
' and strFY, so these must be set before the calls. SaveToPL replaces the assessee's rows for the
' year. It deletes them, reads the now-empty table for its columns, adds one row per grid line,
' then writes the table back through UpdateDataSet using the same query text.
Imports System.Data
Imports System.Data.OleDb
Imports NorraVio.Connect
Imports NorraVio.TPITRMod1
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class clsSaveData


    ''' <summary>
    ''' Compares the date with cut-off dates in order and returns the first band it falls into. For
    ''' example, 20 August of the strFY year is past 15/06 but not past 15/09, so it gives 2. Any
    ''' date before 15 June gives 1, even one before the year starts.
    ''' </summary>
    Private Function InstallmentNo(strAdDate As Date) As Integer
        ' Stays 0 when the date is after 31 March of the strAY year, because no branch matches.
        Dim sh1 As Short = 0
        ' The cut-off strings are written day first, so DateValue must parse them in a
        ' day-before-month culture. The year comes from the first four characters of strFY.
        If strAdDate <= DateValue("15/06/" & Microsoft.VisualBasic.Left(strFY, 4)) Then
            sh1 = 1
        ElseIf strAdDate <= DateValue("15/09/" & Microsoft.VisualBasic.Left(strFY, 4)) Then
            sh1 = 2
        ElseIf strAdDate <= DateValue("15/12/" & Microsoft.VisualBasic.Left(strFY, 4)) Then
            sh1 = 3
        ElseIf strAdDate <= DateValue("15/03/" & Microsoft.VisualBasic.Left(strAY, 4)) Then
            sh1 = 4
        ElseIf strAdDate <= DateValue("31/03/" & Microsoft.VisualBasic.Left(strAY, 4)) Then
            sh1 = 5
        End If
        InstallmentNo = sh1
    End Function
    ''' <summary>
    ''' Returns the label for a deduction section code. Any code not listed here returns an empty
    ''' string.
    ''' </summary>
    Private Function DeductionText(ByVal strDedSec As String) As String
        Dim strDedText As String = ""
        Select Case strDedSec

            ' The key "80C" gives a label headed 80CCE, so callers must pass the key rather than
            ' the label's prefix.
            Case "80C"
                strDedText = "80CCE - Investments and Deposits"
            Case "80CCDEmployeeOrSE"
                strDedText = "Employees Contribution to New Pension Scheme u/s 80CCD(1)"
            Case "80CCC"
                strDedText = "Contribution to Pension Funds u/s 80CCC"
            Case "80CCDEmployer"
                strDedText = "80CCD(2) - Employer Contribution to New Pension Scheme"
            Case "80CCD1B"
                strDedText = "80CCD1B - Contribution to NPS by Individual"
            Case "80CCG"
                strDedText = "80CCG - Investment made under any equity saving scheme"
            Case "80D"
                strDedText = "80D - Mediclaim Insurance Premium"
            Case "80DD"
                strDedText = "80DD - Maintenance & Treatment of Handicapped Dependent"
            Case "80DDB"
                strDedText = "80DDB - Medical Treatment of Specified Disease"
            Case "80E"
                strDedText = "80E - Interest on Loan taken for Higher Education"
            Case "80EE"
                strDedText = "80EE - Deduction in respect of interest on loan taken for residential properties"
            Case "80G"
                strDedText = "80G - Donations to Certain Funds, Charitable Institutions"
            Case "80GG"
                strDedText = "80GG - Rent Paid for Residential Accomodtion"
            Case "80GGA"
                strDedText = "80GGA - Donations for Scientific Research or Rural Development"
            Case "80GGB"
                strDedText = "80GGB - Deduction in respect of contributions given to political parties by companies."
            Case "80GGC"
                strDedText = "80GGC - Deduction in respect of contributions given to political parties by any Person."
            Case "80IA"
                strDedText = "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"
            Case "80IAB"
                strDedText = "80IAB- Deduction in respect of profit and gains by an undertaking or enterprise engaged in development of Special  Economic Zone"
            Case "80IB"
                strDedText = "80IB - Profits from industrial undertakings other than Infrastructure development"
            Case "80IBA"
                strDedText = "80IBA -Deductions in respect of profits and gains from Housing projects"
            Case "80IC"
                strDedText = "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States"
            Case "80ID"
                strDedText = "80ID- Deduction in respect of profit and gains from business of hotels/convention centres in NCR area"
            Case "80JJA"
                strDedText = "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste"
            Case "80JJAA"
                strDedText = "80JJAA - Deduction for additional wages"
            Case "80L"
                strDedText = "80L - Interest on Investments & Deposites"
            Case "80P"
                strDedText = "80P - Deduction in Respect of Income of Co-Operative Society"
            Case "80PA"
                strDedText = "80PA - Deduction in respect of certain income of producer companies"
            Case "80QQB"
                strDedText = "80QQB - Royalty income of aurthors of books other than text books"
            Case "80RRB"
                strDedText = "80RRB - Royalty on patents"
            Case "80TTA"
                strDedText = "80TTA - Interest on deposites in Saving account."
            Case "80TTB"
                strDedText = "80TTB - Interest on deposites in case of senior citizen"
            Case "80U"
                strDedText = "80U - Permanent Physical Disability"


        End Select
        Return strDedText
    End Function

  
    ''' <summary>
    ''' Saves the three grids as PL rows for the current assessee and year under strBussName. The
    ''' Header value depends on strITR.
    ''' </summary>
    Public Sub SaveToPL(ByRef SprOperating As SheetView, ByRef SprOthIncome As SheetView, ByRef SprExpenses As SheetView, strITR As String, strBussName As String)
        Dim DtCurrData As DataTable
        Dim drNewRow As DataRow
        Dim i As Integer

        ' Deleting first makes the save replace the year's rows instead of adding to them. Single
        ' quotes in strFY are doubled to keep the SQL literal intact.
        strsql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString() & "' and FY='" & Replace(strFY, "'", "''") & "'"
        RunSql(strsql)
        ' Run after the delete, this query returns no rows but gives a table with the right
        ' columns. strsql is kept because UpdateDataSet needs the same query later.
        strsql = "select * from FinAmountDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & Replace(strFY, "'", "''") & "'"
        DtCurrData = GetTable(strsql)

        ' Column 0 holds the description and column 1 the amount. A grid with no non-empty rows
        ' adds nothing.
        For i = 0 To SprOperating.NonEmptyRowCount - 1
            drNewRow = DtCurrData.NewRow
            drNewRow("AssesseeNo") = intAssesseeNo.ToString()
            drNewRow("FY") = strFY
            ' strITR is compared as a number, so "3", "5" or "6" chooses the header. Any other
            ' number leaves Header unset in the new row.
            If strITR = 3 Then
                drNewRow("Header") = "Other operating revenues-PL Account"
            ElseIf strITR = 5 Then
                drNewRow("Header") = "Other Operating revenues 1-PL"
            ElseIf strITR = 6 Then
                drNewRow("Header") = "Other operating revenues-PL Account"
            End If
            drNewRow("Discription") = SprOperating.Cells(i, 0).Text
            ' Val turns an empty cell into 0 and keeps only a leading number, so "12abc" is saved
            ' as 12.
            drNewRow("Amount") = Val(SprOperating.Cells(i, 1).Value)
            drNewRow("AccountType") = "PL"
            drNewRow("BusinessName") = strBussName
            DtCurrData.Rows.Add(drNewRow)
        Next
        ' Other income follows the same pattern as operating revenue, with its own headers.
        For i = 0 To SprOthIncome.NonEmptyRowCount - 1
            drNewRow = DtCurrData.NewRow
            drNewRow("AssesseeNo") = intAssesseeNo.ToString()
            drNewRow("FY") = strFY
            If strITR = 3 Then
                drNewRow("Header") = "Any other income-PL Account"
            ElseIf strITR = 5 Then
                drNewRow("Header") = "Any other income 1-PL"
            ElseIf strITR = 6 Then
                drNewRow("Header") = "Any other income-PL Account"
            End If
            drNewRow("Discription") = SprOthIncome.Cells(i, 0).Text
            drNewRow("Amount") = Val(SprOthIncome.Cells(i, 1).Value)
            drNewRow("AccountType") = "PL"
            drNewRow("BusinessName") = strBussName
            DtCurrData.Rows.Add(drNewRow)
        Next
        ' Expenses use the same pattern again.
        For i = 0 To SprExpenses.NonEmptyRowCount - 1
            drNewRow = DtCurrData.NewRow
            drNewRow("AssesseeNo") = intAssesseeNo.ToString()
            drNewRow("FY") = strFY
            If strITR = 3 Then
                drNewRow("Header") = "Other Expences-PL Account"
            ElseIf strITR = 5 Then
                drNewRow("Header") = "Other Expences 1-PL"
            ElseIf strITR = 6 Then
                drNewRow("Header") = "Other Expences-PL Account"
            End If

            drNewRow("Discription") = SprExpenses.Cells(i, 0).Text
            drNewRow("Amount") = Val(SprExpenses.Cells(i, 1).Value)
            drNewRow("AccountType") = "PL"
            drNewRow("BusinessName") = strBussName
            DtCurrData.Rows.Add(drNewRow)
        Next

        ' All added rows are written back in one call, built from the select query kept in strsql.
        ' The success message shows only if that call returns without an exception.
        UpdateDataSet(strsql, DtCurrData)
        MsgBox("Data Updated Successfully.")
        DtCurrData.Dispose()
    End Sub

End Class
