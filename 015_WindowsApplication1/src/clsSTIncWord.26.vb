' Fills the self-assessment tax tables of a Word report using Syncfusion DocIO, with one method
' per table: 234C interest, partners, self-assessment payments, advance tax, TDS and TCS. Each
' method puts a query for the current intAssesseeNo and strAY into StrSql, reads the result
' through Connect.GetTable, and finds its table in section 0 from the position of its name in
' STTableCollection. It then writes one row per record, starting at row index 2. Four of the
' methods delete both the table and its name when the query is empty, so the list and the
' document's tables must stay in the same order. SATax instead builds a separate document.
Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord


#Region "For Self Assessment Tax"


    ''' <summary>
    ''' Fills the Interest234C table from AdvTax, one row per installment record. Column 0 shows the
    ''' installment number plus one. Columns 1 and 6 get a due-date label and a rate chosen by
    ''' InstallmentNo. Columns 2 and 4 turn stored fractions into percentages. Unlike four of the
    ''' other methods, this one keeps the table even when there are no records.
    ''' </summary>
    Private Shared Sub InterestUS234CDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dt As DataTable
        Dim TotalInt As Double = 0
        Dim Jcount As Short = 0
        Dim TextRange As IWTextRange
        ' StrSql is not a local, so every method here overwrites it. The assessee number is joined
        ' in as a bare number and the year as a quoted string.
        StrSql = "Select * FROM AdvTax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' IndexOf gives the table's position among the tables of section 0, so the name must
            ' still be in the list and earlier removals must have dropped their names too.
            Dim Interest234Cdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("Interest234C"))
            ' One row is added before the loop and one more for every record but the last, so n
            ' records add exactly n rows. With the template's first two rows in place, the new
            ' rows sit at indices 2 to n+1.
            Interest234Cdtl.AddRow(True, True)
            For i As Integer = 0 To dt.Rows.Count - 1
                If i < dt.Rows.Count - 1 Then
                    Interest234Cdtl.AddRow(True, True)
                End If
                ' Record i goes to row i + 2, the first row after the two that the template
                ' already has.
                Jcount = i + 2

                ' InstallmentNo counts from zero, so 0 is shown as 1. CDbl throws if the field is
                ' empty or not numeric.
                TextRange = Interest234Cdtl(Jcount, 0).AddParagraph.AppendText(Trim(Val(CDbl(dt.Rows(i)("InstallmentNo").ToString) + 1).ToString))
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                ' InstallmentNo 0, 1 and 2 get a 3 % rate, and 3 and 4 get 1 %. Any other value
                ' leaves columns 1 and 6 empty while the rest of the row is still filled.
                If Val(dt.Rows(i)("InstallmentNo").ToString) = 0 Then
                    TextRange = Interest234Cdtl(Jcount, 1).AddParagraph.AppendText("15th June")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                    TextRange = Interest234Cdtl(Jcount, 6).AddParagraph.AppendText("3 %")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ElseIf Val(dt.Rows(i)("InstallmentNo").ToString) = 1 Then
                    TextRange = Interest234Cdtl(Jcount, 1).AddParagraph.AppendText("15th Sept")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                    TextRange = Interest234Cdtl(Jcount, 6).AddParagraph.AppendText("3 %")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ElseIf Val(dt.Rows(i)("InstallmentNo").ToString) = 2 Then
                    TextRange = Interest234Cdtl(Jcount, 1).AddParagraph.AppendText("15th Dec")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                    TextRange = Interest234Cdtl(Jcount, 6).AddParagraph.AppendText("3 %")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ElseIf Val(dt.Rows(i)("InstallmentNo").ToString) = 3 Then
                    TextRange = Interest234Cdtl(Jcount, 1).AddParagraph.AppendText("15th Mar")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                    TextRange = Interest234Cdtl(Jcount, 6).AddParagraph.AppendText("1 %")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                ElseIf Val(dt.Rows(i)("InstallmentNo").ToString) = 4 Then
                    TextRange = Interest234Cdtl(Jcount, 1).AddParagraph.AppendText("31st Mar")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                    TextRange = Interest234Cdtl(Jcount, 6).AddParagraph.AppendText("1 %")
                    TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                End If
                ' TaxPayablePer is stored as a fraction, so 0.25 prints as 25.
                TextRange = Interest234Cdtl(Jcount, 2).AddParagraph.AppendText(Trim(Val(CDbl(dt.Rows(i)("TaxPayablePer").ToString) * 100).ToString))
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                TextRange.Text.Trim()

                TextRange = Interest234Cdtl(Jcount, 3).AddParagraph.AppendText(Trim(dt.Rows(i)("InstallmentPaid").ToString))
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                TextRange.Text.Trim()

                ' Same scaling as column 2: a TaxPaidPer of 0.5 prints as 50.
                TextRange = Interest234Cdtl(Jcount, 4).AddParagraph.AppendText(Trim(Val(CDbl(dt.Rows(i)("TaxPaidPer").ToString) * 100).ToString))
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                TextRange.Text.Trim()

                ' Shortfall and Interest are printed as stored, with no scaling.
                TextRange = Interest234Cdtl(Jcount, 5).AddParagraph.AppendText(Trim(dt.Rows(i)("Shortfall").ToString))
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                TextRange.Text.Trim()

                TextRange = Interest234Cdtl(Jcount, 7).AddParagraph.AppendText(Trim(dt.Rows(i)("Interest").ToString))
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
                TextRange.Text.Trim()
                TotalInt += Val(dt.Rows(i)("Interest").ToString)
            Next
        End If
        ' Runs on both paths, including when the query returned no rows.
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the FirmDetails table with one row per partner record from BussPartner. DISTINCT
    ''' covers all ten selected columns, so it only drops rows that match in every one of them. The
    ''' table stays in place even when there are no partners.
    ''' </summary>
    Private Shared Sub PartnerDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dt As DataTable
        Dim Jcount As Short
        StrSql = "SELECT distinct PartnerName,ProfitRatio,SalaryPaid,ProfitShare,SalRatio,PartnerSal,PartnerInt,CapitalBalance,PartnerPAN,CapitalIntRate FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Profit and salary ratios are stored as fractions and are scaled inside the DataTable
            ' before anything is printed, so a ProfitRatio of 0.25 is written as 25.
            For Each dr As DataRow In dt.Rows
                dr("ProfitRatio") = Val(dr("ProfitRatio").ToString) * 100
                dr("SalRatio") = Val(dr("SalRatio").ToString) * 100
            Next
            Jcount = 0
            Dim Firmdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("FirmDetails"))
            ' Uses the same row scheme as the 234C table: one row before the loop plus one for
            ' each record but the last, filled from index 2.
            Firmdtl.AddRow(True, True)
            For i As Integer = 0 To dt.Rows.Count - 1
                Jcount = i + 2
                If i < dt.Rows.Count - 1 Then
                    Firmdtl.AddRow(True, True)
                End If
                ' Column 0 is a 1-based serial number rather than a stored value. The column
                ' indices follow a fixed order that differs from the SELECT list, so the
                ' template's columns must match these indices.
                Firmdtl(Jcount, 0).AddParagraph.AppendText(Val(i + 1).ToString)
                Firmdtl(Jcount, 1).AddParagraph.AppendText(dt.Rows(i)("PartnerName").ToString)
                Firmdtl(Jcount, 2).AddParagraph.AppendText(dt.Rows(i)("PartnerPAN").ToString)
                Firmdtl(Jcount, 3).AddParagraph.AppendText(dt.Rows(i)("ProfitRatio").ToString)
                Firmdtl(Jcount, 4).AddParagraph.AppendText(dt.Rows(i)("ProfitShare").ToString)
                Firmdtl(Jcount, 5).AddParagraph.AppendText(dt.Rows(i)("SalRatio").ToString)
                Firmdtl(Jcount, 6).AddParagraph.AppendText(dt.Rows(i)("SalaryPaid").ToString)
                Firmdtl(Jcount, 7).AddParagraph.AppendText(dt.Rows(i)("PartnerSal").ToString)
                Firmdtl(Jcount, 8).AddParagraph.AppendText(dt.Rows(i)("PartnerInt").ToString)
                Firmdtl(Jcount, 9).AddParagraph.AppendText(dt.Rows(i)("CapitalBalance").ToString)
                Firmdtl(Jcount, 10).AddParagraph.AppendText(dt.Rows(i)("CapitalIntRate").ToString)
            Next
            dt.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Fills SADetails from three sources combined with UNION: self-assessment payments, tax paid
    ''' before self-assessment, and ITRUTaxDetails. The ITRUTaxDetails columns are renamed to match,
    ''' and its bank name is the fixed text 'BankName'. UNION drops rows that are identical in all
    ''' seven columns, even when they come from different sources.
    ''' </summary>
    Private Shared Sub SATaxDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dt As DataTable
        Dim Jcount As Short = 0
        Dim TextRange As IWTextRange
        StrSql = "SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM SATax  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' UNION SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'" &
        " UNION Select AssesseeNo,AY,'BankName' as BankName ,BSRCode,paymdate as DateOfPayment, Challanno as ChallanSrNo,Amt as Amount FROM ITRUTaxDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Dim SADtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("SADetails"))
            ' Rows are added exactly as in the other tables: n records give n new rows at indices
            ' 2 to n+1.
            SADtl.AddRow(True, True)

            For i As Integer = 0 To dt.Rows.Count - 1
                Jcount = i + 2
                If i < dt.Rows.Count - 1 Then
                    SADtl.AddRow(True, True)
                End If
                SADtl(Jcount, 0).AddParagraph.AppendText(Val(i + 1).ToString)

                ' Dates are printed in the default string form of the DataTable value, so the
                ' format follows the column's type.
                TextRange = SADtl(Jcount, 1).AddParagraph.AppendText(dt.Rows(i)("DateOfPayment").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = SADtl(Jcount, 2).AddParagraph.AppendText(dt.Rows(i)("Amount").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                TextRange = SADtl(Jcount, 3).AddParagraph.AppendText(dt.Rows(i)("BankName").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = SADtl(Jcount, 4).AddParagraph.AppendText(dt.Rows(i)("BSRCode").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = SADtl(Jcount, 5).AddParagraph.AppendText(dt.Rows(i)("ChallanSrNo").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center
            Next
        Else
            ' With no payments, the table is deleted from the body and its name is taken out of
            ' STTableCollection. Because the two change together, IndexOf still gives the correct
            ' position for every table that comes after it.
            Dim SADtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("SADetails"))
            document.Sections(0).Body.ChildEntities.Remove(SADtl)
            STTableCollection.Remove("SADetails")
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Fills AdvTaxDetails with one row per challan record. InstallmentNo is printed exactly as
    ''' stored, without the +1 shift that the 234C table applies. When there are no records, the
    ''' table and its name are removed just as in SATaxDetails.
    ''' </summary>
    Private Shared Sub AdvanceTaxDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dt As DataTable
        Dim Jcount As Short = 0
        Dim TextRange As IWTextRange
        StrSql = "SELECT * FROM AdvTaxDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Dim AdvTaxdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("AdvTaxDetails"))
            AdvTaxdtl.AddRow(True, True)
            For i As Integer = 0 To dt.Rows.Count - 1
                Jcount = i + 2
                If i < dt.Rows.Count - 1 Then
                    AdvTaxdtl.AddRow(True, True)
                End If
                ' Column 0 holds the stored installment number, not a serial count, so duplicate
                ' or missing installments show up as they are.
                AdvTaxdtl(Jcount, 0).AddParagraph.AppendText(dt.Rows(i)("InstallmentNo").ToString.ToString)

                TextRange = AdvTaxdtl(Jcount, 1).AddParagraph.AppendText(dt.Rows(i)("ChallanDate").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = AdvTaxdtl(Jcount, 2).AddParagraph.AppendText(dt.Rows(i)("ChallanAmount").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                TextRange = AdvTaxdtl(Jcount, 3).AddParagraph.AppendText(dt.Rows(i)("BankBranchName").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = AdvTaxdtl(Jcount, 4).AddParagraph.AppendText(dt.Rows(i)("BSRCode").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = AdvTaxdtl(Jcount, 5).AddParagraph.AppendText(dt.Rows(i)("ChallanNo").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

            Next
        Else
            ' Removing the table and the list entry together keeps later IndexOf lookups in step
            ' with the tables that remain in section 0.
            Dim AdvTaxdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("AdvTaxDetails"))
            document.Sections(0).Body.ChildEntities.Remove(AdvTaxdtl)
            STTableCollection.Remove("AdvTaxDetails")
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a new one-section document that holds a bold caption followed by the union rows,
    ''' inserted through InsertDataTableToWord. Unlike SATaxDetails, the query leaves out
    ''' ITRUTaxDetails. When the query returns nothing, the section is left empty.
    ''' </summary>
    Private Shared Sub SATax()
        Dim document As WordDocument = New WordDocument
        Dim Sec As IWSection = document.AddSection
        StrSql = "SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM SATax  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' UNION SELECT AssesseeNo,AY,BankName,BSRCode,DateOfPayment,ChallanSrNo,Amount FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Sec.AddParagraph.AppendText("Table 1: Employee Data").CharacterFormat.Bold = True
            InsertDataTableToWord(Sec, dt)
        End If
    End Sub

    ''' <summary>
    ''' Fills TDSDetails from the TDSDetails rows marked 'TDS', grouped by deductor name and TAN.
    ''' Several entries from one deductor collapse into a single row with summed amounts, so entries
    ''' of 1000 and 500 paid show as 1500. A deductor with the same name but a different TAN gets
    ''' its own row.
    ''' </summary>
    Private Shared Sub TDSDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dt As DataTable
        Dim Jcount As Short = 0
        Dim TextRange As IWTextRange
        ' The three amount columns are aliased back to their own names so the loop can read them
        ' by those names after the SUM.
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed FROM TDSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND TDSTCS = 'TDS' AND AY = '" & strAY & "' group by DeductorName,DeductorTAN"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Dim TDSdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("TDSDetails"))
            TDSdtl.AddRow(True, True)
            For i As Integer = 0 To dt.Rows.Count - 1
                Jcount = i + 2
                If i < dt.Rows.Count - 1 Then
                    TDSdtl.AddRow(True, True)
                End If
                ' Column 0 is a 1-based serial number over the grouped rows, not over the raw
                ' entries.
                TDSdtl(Jcount, 0).AddParagraph.AppendText(Val(i + 1).ToString)

                TextRange = TDSdtl(Jcount, 1).AddParagraph.AppendText(dt.Rows(i)("DeductorName").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = TDSdtl(Jcount, 2).AddParagraph.AppendText(dt.Rows(i)("DeductorTAN").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                ' Amounts are the SUM results, right-aligned and printed in their default string
                ' form.
                TextRange = TDSdtl(Jcount, 3).AddParagraph.AppendText(dt.Rows(i)("AmountPaid").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                TextRange = TDSdtl(Jcount, 4).AddParagraph.AppendText(dt.Rows(i)("TaxDeducted").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                TextRange = TDSdtl(Jcount, 5).AddParagraph.AppendText(dt.Rows(i)("AmountClaimed").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right


            Next
        Else
            ' With no TDS entries, the table and its name are dropped together, which moves every
            ' later table one position earlier.
            Dim TDSdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("TDSDetails"))
            document.Sections(0).Body.ChildEntities.Remove(TDSdtl)
            STTableCollection.Remove("TDSDetails")
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Works like TDSDetails but for rows marked 'TCS', filling the TCSDetails table. Both methods
    ''' read the same database table and differ only in the TDSTCS filter and the target table.
    ''' </summary>
    Private Shared Sub TCSDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dt As DataTable
        Dim Jcount As Short = 0
        Dim TextRange As IWTextRange
        ' The grouping and summing match TDSDetails, so several collections from one collector and
        ' TAN appear as one row.
        StrSql = "SELECT DeductorName,DeductorTAN, sum(AmountPaid) As AmountPaid, sum(TaxDeducted) as TaxDeducted, sum(AmountClaimed) as AmountClaimed FROM TDSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND TDSTCS = 'TCS' AND AY = '" & strAY & "' group by DeductorName,DeductorTAN"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            Dim TCSdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("TCSDetails"))
            TCSdtl.AddRow(True, True)
            For i As Integer = 0 To dt.Rows.Count - 1
                Jcount = i + 2
                If i < dt.Rows.Count - 1 Then
                    TCSdtl.AddRow(True, True)
                End If
                ' Serial numbers restart at 1 for this table.
                TCSdtl(Jcount, 0).AddParagraph.AppendText(Val(i + 1).ToString)

                TextRange = TCSdtl(Jcount, 1).AddParagraph.AppendText(dt.Rows(i)("DeductorName").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = TCSdtl(Jcount, 2).AddParagraph.AppendText(dt.Rows(i)("DeductorTAN").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Center

                TextRange = TCSdtl(Jcount, 3).AddParagraph.AppendText(dt.Rows(i)("AmountPaid").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                TextRange = TCSdtl(Jcount, 4).AddParagraph.AppendText(dt.Rows(i)("TaxDeducted").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right

                TextRange = TCSdtl(Jcount, 5).AddParagraph.AppendText(dt.Rows(i)("AmountClaimed").ToString)
                TextRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = HorizontalAlignment.Right
            Next
        Else
            ' Runs after TDSDetails' possible removal only if called later, so the positions
            ' IndexOf returns depend on which tables earlier calls have already deleted.
            Dim TCSdtl As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("TCSDetails"))
            document.Sections(0).Body.ChildEntities.Remove(TCSdtl)
            STTableCollection.Remove("TCSDetails")
        End If
        dt.Dispose()
    End Sub

#End Region

End Class
