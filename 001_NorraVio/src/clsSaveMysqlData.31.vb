' Helpers for saving return data: one maps a date to an installment number using fixed cut-off
' days in the financial and assessment years, one turns a deduction section code into a display
' label, and one writes three profit and loss grids to the FinAmountDetails table. The save
' routine reads the assessee number, financial year and SQL text held in TPITRMod1, so these must
' be set before it runs. It first deletes the stored rows for that assessee and year. It then
' loads the now empty table with a matching query to get its columns, fills it from the grids and
' sends it back through Connect.
Partial Public Class clsSaveMysqlData


    ''' <summary>
    ''' Returns the first window whose cut-off the date does not pass. For example, with strFY
    ''' starting "2023", a date of 10 August 2023 passes 15/06/2023 but not 15/09/2023, so the
    ''' result is 2. Any date before the first cut-off, even from an earlier year, gives 1.
    ''' </summary>
    Private Function InstallmentNo(ByVal strAdDate As Date) As Integer
        Dim IntTemp As Short = 0
        ' The cut-off strings are written day first and take their year from the first four
        ' characters of strFY.
        If strAdDate <= DateValue("15/06/" & Left(TPITRMod1.strFY, 4)) Then
            IntTemp = 1
        ElseIf strAdDate <= DateValue("15/09/" & Left(TPITRMod1.strFY, 4)) Then
            IntTemp = 2
        ElseIf strAdDate <= DateValue("15/12/" & Left(TPITRMod1.strFY, 4)) Then
            IntTemp = 3
        ElseIf strAdDate <= DateValue("15/03/" & Left(TPITRMod1.strAY, 4)) Then
            IntTemp = 4
        ElseIf strAdDate <= DateValue("31/03/" & Left(TPITRMod1.strAY, 4)) Then
            IntTemp = 5
        End If
        ' A date after 31 March of the strAY year matches no branch, so IntTemp keeps its initial
        ' 0.
        InstallmentNo = IntTemp

    End Function

    ''' <summary>
    ''' Maps a section code to its display label. Codes must match a Case exactly, for example
    ''' "80CCDEmployer" rather than "80CCD(2)".
    ''' </summary>
    Private Function DeductionText(ByVal strDedSec As String) As String
        Dim strTemp As String = ""
        Select Case strDedSec
            Case "80C"
                strTemp = "80CCE - Investments and Deposits"

            Case "80CCDEmployeeOrSE"
                strTemp = "Employees Contribution to New Pension Scheme u/s 80CCD(1)"

            Case "80CCC"
                strTemp = "Contribution to Pension Funds u/s 80CCC"
            Case "80CCDEmployer"
                strTemp = "80CCD(2) - Employer Contribution to New Pension Scheme"

            Case "80CCD1B"
                strTemp = "80CCD1B - Contribution to NPS by Individual"

            Case "80CCG"
                strTemp = "80CCG - Investment made under any equity saving scheme"

            Case "80D"
                strTemp = "80D - Mediclaim Insurance Premium"

            Case "80DD"
                strTemp = "80DD - Maintenance & Treatment of Handicapped Dependent"

            Case "80DDB"
                strTemp = "80DDB - Medical Treatment of Specified Disease"

            Case "80E"
                strTemp = "80E - Interest on Loan taken for Higher Education"

            Case "80EE"
                strTemp = "80EE - Deduction in respect of interest on loan taken for residential properties"

            Case "80G"
                strTemp = "80G - Donations to Certain Funds, Charitable Institutions"

            Case "80GG"
                strTemp = "80GG - Rent Paid for Residential Accomodtion"

            Case "80GGA"
                strTemp = "80GGA - Donations for Scientific Research or Rural Development"

            Case "80GGB"
                strTemp = "80GGB - Deduction in respect of contributions given to political parties by companies."

            Case "80GGC"
                strTemp = "80GGC - Deduction in respect of contributions given to political parties by any Person."

            Case "80IA"
                strTemp = "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"

            Case "80IAB"
                strTemp = "80IAB- Deduction in respect of profit and gains by an undertaking or enterprise engaged in development of Special  Economic Zone"

            Case "80IB"
                strTemp = "80IB - Profits from industrial undertakings other than Infrastructure development"

            Case "80IBA"
                strTemp = "80IBA -Deductions in respect of profits and gains from Housing projects"

            Case "80IC"
                strTemp = "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States"
            Case "80ID"
                strTemp = "80ID- Deduction in respect of profit and gains from business of hotels/convention centres in NCR area"

            Case "80JJA"
                strTemp = "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste"

            Case "80JJAA"
                strTemp = "80JJAA - Deduction for additional wages"

            Case "80L"
                strTemp = "80L - Interest on Investments & Deposites"

            Case "80P"
                strTemp = "80P - Deduction in Respect of Income of Co-Operative Society"

            Case "80PA"
                strTemp = "80PA - Deduction in respect of certain income of producer companies"

            Case "80QQB"
                strTemp = "80QQB - Royalty income of aurthors of books other than text books"

            Case "80RRB"
                strTemp = "80RRB - Royalty on patents"

            Case "80TTA"
                strTemp = "80TTA - Interest on deposites in Saving account."

            Case "80TTB"
                strTemp = "80TTB - Interest on deposites in case of senior citizen"

            Case "80U"
                strTemp = "80U - Permanent Physical Disability"
        End Select

        ' A code with no matching Case returns the empty string that strTemp started with.
        DeductionText = strTemp
    End Function

    Public Sub SaveToPL(ByRef SprOperating As FarPoint.Win.Spread.SheetView, ByRef SprOthIncome As FarPoint.Win.Spread.SheetView, ByRef SprExpenses As FarPoint.Win.Spread.SheetView, ByVal strITR As String, ByVal strBussName As String)
        Dim DRow As DataRow

        ' Every row for this assessee and year is removed, whatever its BusinessName, before the
        ' grid rows are written.
        TPITRMod1.strsql = "Delete  from FinAmountDetails where AssesseeNo='" & TPITRMod1.intAssesseeNo.ToString & "' and FY='" & TPITRMod1.strFY & "'"
        Connect.RunSql(TPITRMod1.strsql)
        ' After the delete this query returns no rows. It supplies the table's columns, and strsql
        ' must still hold it when UpdateDataSet runs below.
        TPITRMod1.strsql = "select * from FinAmountDetails where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and FY='" & TPITRMod1.strFY & "'"
        Dim DTab As DataTable = Connect.GetTable(TPITRMod1.strsql)

        ' Rows are read from index 0 up to NonEmptyRowCount minus one. Column 0 holds the
        ' description and column 1 the amount.
        For intRow As Integer = 0 To SprOperating.NonEmptyRowCount - 1
            DRow = DTab.NewRow
            DRow("AssesseeNo") = TPITRMod1.intAssesseeNo.ToString
            DRow("FY") = TPITRMod1.strFY
            ' strITR is compared with numbers here. For any value other than 3, 5 or 6, no Header
            ' is assigned.
            If strITR = 3 Then
                DRow("Header") = "Other operating revenues-PL Account"
            ElseIf strITR = 5 Then
                DRow("Header") = "Other Operating revenues 1-PL"
            ElseIf strITR = 6 Then
                DRow("Header") = "Other operating revenues-PL Account"
            End If
            DRow("Discription") = SprOperating.Cells(intRow, 0).Text
            ' Val reads the leading number in the cell value, so a blank or non-numeric amount is
            ' stored as 0.
            DRow("Amount") = Val(SprOperating.Cells(intRow, 1).Value)
            DRow("AccountType") = "PL"
            DRow("BusinessName") = strBussName
            DTab.Rows.Add(DRow)
        Next
        ' The other income grid is stored in the same way, using its own headers.
        For intRow As Integer = 0 To SprOthIncome.NonEmptyRowCount - 1
            DRow = DTab.NewRow
            DRow("AssesseeNo") = TPITRMod1.intAssesseeNo.ToString
            DRow("FY") = TPITRMod1.strFY
            If strITR = 3 Then
                DRow("Header") = "Any other income-PL Account"
            ElseIf strITR = 5 Then
                DRow("Header") = "Any other income 1-PL"
            ElseIf strITR = 6 Then
                DRow("Header") = "Any other income-PL Account"
            End If
            DRow("Discription") = SprOthIncome.Cells(intRow, 0).Text
            DRow("Amount") = Val(SprOthIncome.Cells(intRow, 1).Value)
            DRow("AccountType") = "PL"
            DRow("BusinessName") = strBussName
            DTab.Rows.Add(DRow)
        Next
        ' The expenses grid is stored the same way, also under AccountType "PL".
        For intRow As Integer = 0 To SprExpenses.NonEmptyRowCount - 1
            DRow = DTab.NewRow
            DRow("AssesseeNo") = TPITRMod1.intAssesseeNo.ToString
            DRow("FY") = TPITRMod1.strFY
            If strITR = 3 Then
                DRow("Header") = "Other Expences-PL Account"
            ElseIf strITR = 5 Then
                DRow("Header") = "Other Expences 1-PL"
            ElseIf strITR = 6 Then
                DRow("Header") = "Other Expences-PL Account"
            End If
            DRow("Discription") = SprExpenses.Cells(intRow, 0).Text
            DRow("Amount") = Val(SprExpenses.Cells(intRow, 1).Value)
            DRow("AccountType") = "PL"
            DRow("BusinessName") = strBussName
            DTab.Rows.Add(DRow)
        Next
        ' The select text in strsql is passed along with the filled table, so the added rows are
        ' written back as new records.
        Connect.UpdateDataSet(TPITRMod1.strsql, DTab)
        ' This message appears after UpdateDataSet returns. It does not depend on how many rows
        ' were written.
        MsgBox("Data Updated Successfully.")

        DTab.Dispose()

    End Sub
End Class
