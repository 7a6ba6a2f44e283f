' Builds the adjustment and partner-income portions of a business income computation report for
' the current assessee and assessment year. Two output targets are used: rows appended to the
' passed DataTable dtReport (section 3, with Col1/Col2 amounts and Und1/Und2 underline markers)
' and rows written straight to clsSTIncome through AddRow. The add/less routines read
' NetProfitLoss and write dblAddAmt, dblLessAmt and BookProfit, so NetProfitLoss must already hold
' the net figure before they run. Within each routine the Add pass runs before the Less pass
' because the Less running totals subtract from NetProfitLoss plus the finished dblAddAmt.
Imports System.Resources
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports ElvaTec
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the adjustment headings from BussAddLess and their itemised details from
    ''' BussAdjDetails for one business serial number. It lays out the Add items, then the Less
    ''' items, each followed by a running total line, and leaves BookProfit as NetProfitLoss + adds
    ''' - lesses. For example, NetProfitLoss 100000 with adds 5000 and 3000 and lesses 2000 and 1000
    ''' gives 108000 after the adds and BookProfit 105000.
    ''' </summary>
    Private Sub ReportAddAddLessRows(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim dr As DataRow
        Dim dtIncome As DataTable
        Dim dtBusiness As DataTable
        ' Both totals are reset here because they are fields; without the reset, figures from an
        ' earlier business would carry into this one.
        dblAddAmt = 0
        dblLessAmt = 0
        StrSql = "SELECT SectionName,SrNo,Description,amount FROM BussAdjDetails WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND BussSrNo = " & BussSrNo.ToString & ""
        dtBusiness = GetTable(StrSql)
        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND BussSrNo = " & BussSrNo.ToString & ""
        dtIncome = GetTable(StrSql)
        ' The Add and Less headings are split in memory from one query rather than filtered in
        ' SQL.
        Dim rowAddIncome() As DataRow = dtIncome.Select("AddLessType = 'Add'", "")
        Dim RowCountAdd As Int16 = 0
        For Each rowBusiness In rowAddIncome
            ' A lone Add item is written to clsSTIncome as one underlined line plus the new
            ' running total, and dtReport gets nothing for it.
            If rowAddIncome.Length = 1 Then
                clsSTIncome.AddRow("   Add : " + rowBusiness("AddLessDesc"), "", rowBusiness("AddLessAmt"), "", "", clsSTIncome.Line, "", "")
                clsSTIncome.AddRow("", "", NetProfitLoss + Val(rowBusiness("AddLessAmt").ToString), "", "", "", "", "")
                dblAddAmt = dblAddAmt + Val(rowBusiness("AddLessAmt").ToString)
            Else
                ' This heading row is held until it is known whether detail rows exist; it is
                ' added at once when a section matches, or later as the amount line when none
                ' does.
                dr = dtReport.NewRow
                dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                dr("AY") = BriteRexMain.strAY.ToString
                dr("Sec") = 3
                dr("Description") = "   Add : " & rowBusiness("AddLessDesc").ToString
                Dim rowData As DataRow() = Nothing
                ' The heading text is matched case-insensitively against the fixed descriptions to
                ' pick the SectionName whose detail rows belong under it. Any other description
                ' leaves rowData as Nothing, so the heading itself carries the amount.
                Select Case UCase(rowBusiness("AddLessDesc").ToString)
                    Case "EXPENSES DEBITED TO P&L A/C CONSIDERED UNDER OTHER HEADS OF INCOME"
                        rowData = dtBusiness.Select("SectionName='Expence Other Heads Income'", "")
                    Case "AMOUNT DEBITED TO P & L A/C TO THE EXTENT DISALLOWABLE U/S 36"
                        rowData = dtBusiness.Select("SectionName='36'", "")
                    Case "AMOUNT DEBITED TO P & L A/C TO THE EXTENT DISALLOWABLE U/S 37"
                        rowData = dtBusiness.Select("SectionName='37'", "")
                    Case "AMOUNT DEBITED TO P & L A/C TO THE EXTENT DISALLOWABLE U/S 40"
                        rowData = dtBusiness.Select("SectionName='40'", "")
                    Case "AMOUNT DEBITED TO P & L A/C TO THE EXTENT DISALLOWABLE U/S 40A"
                        rowData = dtBusiness.Select("SectionName='40A'", "")
                    Case "AMOUNT DEBITED TO P & L A/C DISALLOWABLE U/S 43B"
                        rowData = dtBusiness.Select("SectionName='43B disallowable'", "")
                    Case "DEEMED INCOME U/S 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                        rowData = dtBusiness.Select("SectionName='33'", "")
                    Case "DEEMED INCOME UNDER SECTION 43CA"
                        rowData = dtBusiness.Select("SectionName='43CA'", "")
                    Case "ANY OTHER ITEM OR ITEMS OF ADDITION U/S 28 TO 44DA"
                        rowData = dtBusiness.Select("SectionName='28 to 44DA'", "")
                End Select
                Dim rowIndex As Short = 0
                If rowData IsNot Nothing Then
                    dtReport.Rows.Add(dr)
                    For Each row In rowData
                        ' Zero-amount detail rows are skipped and do not advance rowIndex.
                        If Val(row("Amount").ToString) <> 0 Then
                            dr = dtReport.NewRow
                            dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                            dr("AY") = BriteRexMain.strAY.ToString
                            dr("Sec") = 3
                            dr("Description") = "           " & GetBusinessITem(row("Description").ToString)
                            dr("Col1") = Val(row("Amount").ToString)
                            ' Und1 is set only when rowIndex equals the last position of rowData
                            ' and is above zero, so a heading with a single detail row gets no
                            ' underline here.
                            If rowIndex = rowData.Length - 1 And rowIndex > 0 Then
                                dr("Und1") = clsSTIncome.Line
                            End If
                            dtReport.Rows.Add(dr)
                            rowIndex += 1
                        End If
                    Next
                End If
                ' The running add total includes every heading's amount, whether or not it had
                ' matched details.
                dblAddAmt = dblAddAmt + Val(rowBusiness("AddLessAmt").ToString)
                ' On the last Add heading the group total goes into Col2 and both columns are
                ' underlined, followed by the running total line.
                If RowCountAdd = rowAddIncome.Length - 1 Then
                    If rowData IsNot Nothing Then
                        ' Several detail rows get a separate subtotal row holding the heading
                        ' amount. With one or no detail rows, the last row already in dtReport is
                        ' reused to carry the group total and underlines.
                        If rowData.Length > 1 Then
                            dr = dtReport.NewRow
                            dr("Sec") = 3
                            dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                            dr("AY") = BriteRexMain.strAY.ToString
                            dr("Col1") = rowBusiness("AddLessAmt").ToString
                            dr("Col2") = dblAddAmt
                            dr("Und1") = clsSTIncome.Line
                            dr("Und2") = clsSTIncome.Line
                            dtReport.Rows.Add(dr)
                        Else
                            ' With zero detail rows the last row is the heading added above; with
                            ' one, it is that single detail row.
                            dr = dtReport.Rows(dtReport.Rows.Count - 1)
                            dr("Col2") = dblAddAmt
                            dr("Und1") = clsSTIncome.Line
                            dr("Und2") = clsSTIncome.Line
                        End If
                    Else
                        ''''''''''''''''''''''''''''' Bug -2141 '''''''''''''''''''''''''''''''''''''
                        dr("Col1") = rowBusiness("AddLessAmt").ToString
                        dr("Col2") = dblAddAmt
                        dr("Und1") = clsSTIncome.Line
                        dr("Und2") = clsSTIncome.Line
                        dtReport.Rows.Add(dr)
                        ''''''''''''''''''''''''''''' Bug -2141 '''''''''''''''''''''''''''''''''''''
                    End If
                    dr = dtReport.NewRow
                    dr("Sec") = 3
                    dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                    dr("AY") = BriteRexMain.strAY.ToString
                    ' Running total after additions, e.g. 100000 + 8000 = 108000.
                    dr("Col2") = NetProfitLoss + dblAddAmt
                    dtReport.Rows.Add(dr)
                Else
                    ' Headings before the last only need their own amount. This is a subtotal row
                    ' under multiple details, or the held heading when no section matched; with
                    ' exactly one detail row nothing extra is written.
                    If rowData IsNot Nothing Then
                        If rowData.Length > 1 Then
                            dr = dtReport.NewRow
                            dr("Sec") = 3
                            dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                            dr("AY") = BriteRexMain.strAY.ToString
                            dr("Col1") = rowBusiness("AddLessAmt").ToString
                            dtReport.Rows.Add(dr)
                        End If
                    Else
                        dr("Col1") = rowBusiness("AddLessAmt").ToString
                        dtReport.Rows.Add(dr)
                    End If
                End If
                RowCountAdd += 1
            End If
        Next
        rowAddIncome = Nothing
        rowAddIncome = dtIncome.Select("AddLessType = 'Less'", "")
        RowCountAdd = 0
        For Each rowBusiness In rowAddIncome
            If rowAddIncome.Length = 1 Then
                ' A lone Less item is shown negated in clsSTIncome, and its total line subtracts
                ' it from NetProfitLoss plus the adds.
                clsSTIncome.AddRow("   Less : " + rowBusiness("AddLessDesc"), "", -Val(rowBusiness("AddLessAmt").ToString), "", "", clsSTIncome.Line, "", "")
                clsSTIncome.AddRow("", "", NetProfitLoss + dblAddAmt - Val(rowBusiness("AddLessAmt").ToString), "", "", "", "", "")
                dblLessAmt = dblLessAmt + Val(rowBusiness("AddLessAmt").ToString)
            Else
                dr = dtReport.NewRow
                dr("Sec") = 3
                dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                dr("AY") = BriteRexMain.strAY.ToString
                ' Only the first Less line carries the "Less :" prefix; later ones are indented to
                ' line up under it.
                If RowCountAdd = 0 Then
                    dr("Description") = "   Less : " & rowBusiness("AddLessDesc").ToString
                Else
                    dr("Description") = "             " & rowBusiness("AddLessDesc").ToString
                End If
                dr("Col1") = rowBusiness("AddLessAmt")
                dblLessAmt = dblLessAmt + Val(rowBusiness("AddLessAmt").ToString)
                ' The last Less line also carries the Less total in Col2 with underlines and is
                ' added at once. dr is then replaced by the final total row, which the shared Add
                ' below appends.
                If RowCountAdd = rowAddIncome.Length - 1 Then
                    dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                    dr("AY") = BriteRexMain.strAY.ToString
                    dr("Description") = "             " & rowBusiness("AddLessDesc").ToString
                    dr("Col2") = dblLessAmt
                    dr("Und1") = clsSTIncome.Line
                    dr("Und2") = clsSTIncome.Line
                    dtReport.Rows.Add(dr)

                    dr = dtReport.NewRow
                    dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                    dr("AY") = BriteRexMain.strAY.ToString
                    dr("Sec") = 3
                    dr("Col2") = NetProfitLoss + dblAddAmt - dblLessAmt
                End If
                RowCountAdd += 1
                dtReport.Rows.Add(dr)
            End If
        Next
        ' Set on every path, including when there are no adjustments, in which case BookProfit
        ' equals NetProfitLoss.
        BookProfit = NetProfitLoss + dblAddAmt - dblLessAmt
    End Sub

    ''' <summary>
    ''' Lays out the Add and Less headings from BussAddLess without itemised details. Each type is
    ''' queried separately, and the same one-item-to-clsSTIncome, many-items-to-dtReport split
    ''' applies.
    ''' </summary>
    Private Sub ReportAddAddLessRows_Old(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim dr As DataRow
        Dim dtIncome As DataTable
        dblAddAmt = 0
        dblLessAmt = 0
        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND AddLessType = 'Add' AND BussSrNo = " & BussSrNo.ToString & ""
        dtIncome = GetTable(StrSql)
        If dtIncome.Rows.Count > 0 Then
            If dtIncome.Rows.Count = 1 Then
                clsSTIncome.AddRow("   Add : " + dtIncome.Rows(0)("AddLessDesc"), "", dtIncome.Rows(0)("AddLessAmt"), "", "", clsSTIncome.Line, "", "")
                ' A null amount counts as 0 in both the running total line and dblAddAmt.
                clsSTIncome.AddRow("", "", NetProfitLoss + IIf(IsDBNull(dtIncome.Rows(0)("AddLessAmt")), 0, Val(dtIncome.Rows(0)("AddLessAmt").ToString)), "", "", "", "", "")
                dblAddAmt = dblAddAmt + IIf(IsDBNull(dtIncome.Rows(0)("AddLessAmt")), 0, Val(dtIncome.Rows(0)("AddLessAmt").ToString))
            Else
                For i As Integer = 0 To dtIncome.Rows.Count - 1
                    dr = dtReport.NewRow
                    dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                    dr("AY") = BriteRexMain.strAY.ToString
                    dr("Sec") = 3
                    ' The first row gets the "Add :" prefix and later rows are indented. The last
                    ' row is overwritten with the indented form, carries the add total in Col2,
                    ' and is followed by the running total row.
                    If i = 0 Then
                        dr("Description") = "   Add : " + dtIncome.Rows(i)("AddLessDesc")
                    Else
                        dr("Description") = "             " + dtIncome.Rows(i)("AddLessDesc")
                    End If
                    dr("Col1") = dtIncome.Rows(i)("AddLessAmt")
                    dblAddAmt = dblAddAmt + Val(dtIncome.Rows(i)("AddLessAmt").ToString)
                    If i = dtIncome.Rows.Count - 1 Then
                        dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                        dr("AY") = BriteRexMain.strAY.ToString
                        dr("Description") = "             " + dtIncome.Rows(i)("AddLessDesc")
                        dr("Col2") = dblAddAmt
                        dr("Und1") = clsSTIncome.Line
                        dr("Und2") = clsSTIncome.Line
                        dtReport.Rows.Add(dr)

                        dr = dtReport.NewRow
                        dr("Sec") = 3
                        dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                        dr("AY") = BriteRexMain.strAY.ToString
                        dr("Col2") = NetProfitLoss + dblAddAmt
                    End If
                    ' Appends either a middle item row or, after the last item, the running total
                    ' row built just above.
                    dtReport.Rows.Add(dr)
                Next
            End If
        End If
        ' Clearing is not needed for the next query, since dtIncome is reassigned from GetTable.
        dtIncome.Clear()

        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND AddLessType = 'Less' AND BussSrNo = " & BussSrNo.ToString & ""
        dtIncome = GetTable(StrSql)
        ' Reset here as well as at the start, so only Less amounts accumulate.
        dblLessAmt = 0
        If dtIncome.Rows.Count > 0 Then
            If dtIncome.Rows.Count = 1 Then
                clsSTIncome.AddRow("   Less : " + dtIncome.Rows(0)("AddLessDesc"), "", -Val(dtIncome.Rows(0)("AddLessAmt").ToString), "", "", clsSTIncome.Line, "", "")
                clsSTIncome.AddRow("", "", NetProfitLoss + dblAddAmt - Val(dtIncome.Rows(0)("AddLessAmt").ToString), "", "", "", "", "")
                dblLessAmt = dblLessAmt + Val(dtIncome.Rows(0)("AddLessAmt").ToString)
            Else
                For i As Integer = 0 To dtIncome.Rows.Count - 1
                    dr = dtReport.NewRow
                    dr("Sec") = 3
                    dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                    dr("AY") = BriteRexMain.strAY.ToString
                    If i = 0 Then
                        dr("Description") = "   Less : " + dtIncome.Rows(i)("AddLessDesc")
                    Else
                        dr("Description") = "             " + dtIncome.Rows(i)("AddLessDesc")
                    End If
                    dr("Col1") = dtIncome.Rows(i)("AddLessAmt")
                    dblLessAmt = dblLessAmt + Val(dtIncome.Rows(i)("AddLessAmt").ToString)
                    If i = dtIncome.Rows.Count - 1 Then
                        dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                        dr("AY") = BriteRexMain.strAY.ToString
                        dr("Description") = "             " & dtIncome.Rows(i)("AddLessDesc").ToString
                        dr("Col2") = dblLessAmt
                        dr("Und1") = clsSTIncome.Line
                        dr("Und2") = clsSTIncome.Line
                        dtReport.Rows.Add(dr)

                        dr = dtReport.NewRow
                        dr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
                        dr("AY") = BriteRexMain.strAY.ToString
                        dr("Sec") = 3
                        dr("Col2") = NetProfitLoss + dblAddAmt - dblLessAmt
                    End If
                    ' Same pattern as the Add loop: this appends each middle item, or the final
                    ' NetProfitLoss + adds - lesses row after the last item.
                    dtReport.Rows.Add(dr)
                Next
            End If
        End If
        BookProfit = NetProfitLoss + dblAddAmt - dblLessAmt
    End Sub

    ''' <summary>
    ''' Writes one block to clsSTIncome for each partner-firm row of the given business serial,
    ''' showing allowable interest and remuneration, the total taxable amount, actual receipts, the
    ''' exempt profit share and the capital balance. Zero amounts are left out.
    ''' </summary>
    Private Sub ReportAddIncomeFromFirmRows(ByRef dtReport As DataTable, ByVal BussSrNo As String)
        Dim dt As DataTable
        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "' AND BussSrNo = " & BussSrNo.ToString & ""
        dt = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For I As Integer = 0 To dt.Rows.Count - 1
                clsSTIncome.AddRow(ChrW(&H2022) & " Income as a partner in " & dt.Rows(I)("FirmName").ToString, "", "", "", "", "", "", "")
                If Val(dt.Rows(I)("InterestAllowable").ToString) <> 0 Then
                    ' Interest takes the underline only when no remuneration follows; otherwise
                    ' the remuneration line below carries it. SalaryAllowable is compared here
                    ' without Val.
                    If dt.Rows(I)("SalaryAllowable") = 0 Then
                        clsSTIncome.AddRow("       Interest allowable u/s 40(b)(iv)", "", dt.Rows(I)("InterestAllowable").ToString, "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("       Interest allowable u/s 40(b)(iv)", "", dt.Rows(I)("InterestAllowable").ToString, "", "", "", "", "")
                    End If
                End If
                If Val(dt.Rows(I)("SalaryAllowable").ToString) <> 0 Then
                    clsSTIncome.AddRow("       Remuneration allowable u/s 40(b)(v)", "", dt.Rows(I)("SalaryAllowable").ToString, "", "", clsSTIncome.Line, "", "")
                End If
                If Val(dt.Rows(I)("TotalSalaryInterest").ToString) <> 0 Then
                    ' BussSrNo is a 1-based serial, so row BussSrNo - 1 of the business grid is
                    ' read; its column 1 text decides between the LLP and firm wording.
                    If sprBusiness_Sheet1.Cells(CInt(CDbl(BussSrNo) - 1), 1).Text = "Income from LLP" Then
                        clsSTIncome.AddRow("       Income from the LLP", "", dt.Rows(I)("TotalSalaryInterest").ToString, "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("       Income from the firm", "", dt.Rows(I)("TotalSalaryInterest").ToString, "", "", clsSTIncome.Line, "", "")
                    End If
                End If
                If Val(dt.Rows(I)("InterestActual").ToString) <> 0 Then
                    clsSTIncome.AddRow("       (Actual Interest received Rs." & dt.Rows(I)("InterestActual").ToString & ")", "", "", "", "", "", "", "")
                End If
                If Val(dt.Rows(I)("SalaryActual").ToString) <> 0 Then
                    clsSTIncome.AddRow("       (Actual Remuneration received Rs." & dt.Rows(I)("SalaryActual").ToString & ")", "", "", "", "", "", "", "")
                End If
                If Val(dt.Rows(I)("ProfitShare").ToString) <> 0 Then
                    ' For one specific license user id the profit share is shown as an amount less
                    ' an equal exemption, leaving 0 in the income column. Other users get a single
                    ' note line naming the exemption.
                    If LicenseUserId = "sales@vendor.example" Then
                        If Val(dt.Rows(I)("ProfitPercent").ToString) <> 0 Then
                            clsSTIncome.AddRow("       Profit Share (" & dt.Rows(I)("ProfitPercent").ToString & "%) from firm Rs.", dt.Rows(I)("ProfitShare").ToString, "", "", "", "", "", "")
                            clsSTIncome.AddRow("       Less exempt u/s 10(2A) Rs.", dt.Rows(I)("ProfitShare").ToString, 0, "", clsSTIncome.Line, clsSTIncome.Line, "", "")
                        Else
                            clsSTIncome.AddRow("       **Profit Share from firm Rs." & dt.Rows(I)("ProfitShare").ToString & " exempt u/s 10(2A)", "", "", "", "", "", "", "")
                        End If
                    Else
                        If Val(dt.Rows(I)("ProfitPercent").ToString) <> 0 Then
                            clsSTIncome.AddRow("       **Profit Share (" & dt.Rows(I)("ProfitPercent").ToString & "%) from firm Rs." & dt.Rows(I)("ProfitShare").ToString & " exempt u/s 10(2A)", "", "", "", "", "", "", "")
                        Else
                            clsSTIncome.AddRow("       **Profit Share from firm Rs." & dt.Rows(I)("ProfitShare").ToString & " exempt u/s 10(2A)", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
                ' The capital balance note is omitted for one specific license user id and shown
                ' for all others when it is non-zero.
                If LicenseUserId <> "client1@mail.example" Then
                    If Val(dt.Rows(I)("CapitalBalanceon31stMarch").ToString) <> 0 Then
                        clsSTIncome.AddRow("       (Capital Balance on 31st March Rs." & dt.Rows(I)("CapitalBalanceon31stMarch").ToString & ")", "", "", "", "", "", "", "")
                    End If
                End If
            Next
        End If
    End Sub

End Class
