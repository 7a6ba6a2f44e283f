' Fills tables of a Word report, built with Syncfusion DocIO, with one assessee's figures for one
' assessment year, read from SQL Server or MySQL as blnIsMySql selects. Each routine builds its
' query with intAssesseeNo in the text and loads it through GetTableForAY, which binds strAY to
' @AY. It then finds its target table in section 0 at the position its name holds in
' STTableCollection. The list order must track the document's table order, which is why routines
' that drop an empty table also drop its name. STI_MAT_AMT instead reads one summary row and lays
' out a MAT or AMT computation through AddRowWithData.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Math

Partial Public Class clsSTIncWord

    Private Shared Function GetTableForAY(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        If blnIsMySql = False Then
            Using cmd As New SqlCommand(sql, cnTPIT)
                cmd.Parameters.AddWithValue("@AY", strAY)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Else
            Using cmd As New MySqlCommand(sql, cnTPITMysql)
                cmd.Parameters.AddWithValue("@AY", strAY)
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End If
        Return dt
    End Function

#Region "Cover Page"


#End Region

#Region "Capital Gain"
    ''' <summary>
    ''' Writes brought-forward set-off rows into the SetOffBroughtForwardLosses table, one table row
    ''' per record, with the income source in bold. When there are no records the template table is
    ''' left as it is, unlike the routines that remove their table.
    ''' </summary>
    Private Shared Sub BFLADetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dtBF As DataTable
        Dim rowindex As Integer
        Dim j As Short
        Dim oParagraph As IWParagraph

        ' Only AY is bound as a parameter; the assessee number is an integer and is placed in the
        ' text directly.
        StrSql = "SELECT * FROM BfLossesSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY"
        dtBF = GetTableForAY(StrSql)

        ' A separate bold format is built here instead of using the passed characterformat, so
        ' only the first column turns bold.
        Dim format As New WCharacterFormat(document)
        format.Bold = True
        'table section
        If dtBF.Rows.Count > 0 Then
            j = 0
            ' The index is the name's position in STTableCollection, so the name must be present
            ' and the list must be in the same order as the tables of section 0; a missing name
            ' gives -1 and the lookup fails.
            Dim table As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("SetOffBroughtForwardLosses"))
            ' One row is added before the loop and one more per record except the last, so n
            ' records add exactly n rows. Data goes to row rowindex + 2, so rows 0 and 1 must
            ' already exist: with 3 records, three rows are added and rows 2, 3 and 4 are filled.
            table.AddRow(True, True)
            For rowindex = 0 To dtBF.Rows.Count - 1
                j = rowindex + 2
                If rowindex < dtBF.Rows.Count - 1 Then
                    table.AddRow(True, True)
                End If
                oParagraph = CType(table.Rows(CInt(j)).Cells(0), WTableCell).AddParagraph()
                oParagraph.AppendText(dtBF.Rows(rowindex)("SourceOfIncome").ToString()).ApplyCharacterFormat(format)
                oParagraph = CType(table.Rows(CInt(j)).Cells(1), WTableCell).AddParagraph()
                ' Values are written as their database text, with no number formatting applied.
                oParagraph.AppendText(dtBF.Rows(rowindex)("IncomeAfterSetOff").ToString())
                oParagraph = CType(table.Rows(CInt(j)).Cells(2), WTableCell).AddParagraph()
                oParagraph.AppendText(dtBF.Rows(rowindex)("BFLoss").ToString())
                oParagraph = CType(table.Rows(CInt(j)).Cells(3), WTableCell).AddParagraph()
                oParagraph.AppendText(dtBF.Rows(rowindex)("BFDepriciation").ToString())

                oParagraph = CType(table.Rows(CInt(j)).Cells(4), WTableCell).AddParagraph()
                oParagraph.AppendText(dtBF.Rows(rowindex)("BFAllowance").ToString())

                oParagraph = CType(table.Rows(CInt(j)).Cells(5), WTableCell).AddParagraph()
                oParagraph.AppendText(dtBF.Rows(rowindex)("CurrYearIncome").ToString())
            Next
        End If
        dtBF.Dispose()

    End Sub

#End Region

#Region "Other Sources"

#End Region

#Region "Profit and Gain from Business"
    ''' <summary>
    ''' Lays out a MAT computation when the assessee status ends with Company, and an AMT
    ''' computation otherwise, in the AMTMATDetails table. The tax amounts are read already computed
    ''' from AOPCoTrustGenInfo; the routine only adds up the book-profit adjustments and the final
    ''' totals. Any runtime error after On Error passes to LogError and ReportErrors, and the
    ''' routine then exits with the table as far as it got.
    ''' </summary>
    Private Shared Sub STI_MAT_AMT(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim PositiveAmtAdj As Double
        Dim NegativeAmtAdj As Double
        Dim NetProfit As Double
        Dim CoBookProfit As Double
        Dim CoMAT As Double
        Dim j As Integer
        Dim dt As DataTable
        Dim oParagraph As IWParagraph
        ' The table is looked up before On Error is set, so a missing table name raises to the
        ' caller instead of reaching L1.
        Dim tb As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("AMTMATDetails"))

        ' The table's borders are turned off for the whole computation layout.
        tb.TableFormat.Borders.BorderType = Syncfusion.DocIO.DLS.BorderStyle.None

        Dim CoMATdeduction As Double
        Dim CoAMTDeduction As Double
        Dim CoSurcharge As Double
        Dim COEduCess As Double

        On Error GoTo L1

        Dim drAmtAdju As DataRow
        dt = New DataTable
        StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit,Deduction10A,DeductionChapVI,CoSurcharge,coEdu FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY"

        ' Both branches read only the first row found; if the query returns none, every amount
        ' stays 0 and the layout is still written with zeros. Val turns each column's text into a
        ' number, giving 0 for a null column or for text that does not start with a number.
        If blnIsMySql = False Then
            Dim dtrAmtAdju As SqlDataReader
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", strAY)
            dtrAmtAdju = cmd.ExecuteReader

            If dtrAmtAdju.HasRows Then
                dtrAmtAdju.Read()
                CoBookProfit = Val(dtrAmtAdju("CoBookProfit").ToString)
                CoMAT = Val(dtrAmtAdju("CoMat").ToString)
                NetProfit = Val(dtrAmtAdju("CoNetProfit").ToString)
                CoAMTDeduction = Val(dtrAmtAdju("DeductionChapVI").ToString)
                CoMATdeduction = Val(dtrAmtAdju("Deduction10A").ToString)
                CoSurcharge = Val(dtrAmtAdju("CoSurcharge").ToString)
                COEduCess = Val(dtrAmtAdju("coEdu").ToString)

            End If
            dtrAmtAdju.Close()
        Else
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim dtrAmtAdju As MySqlDataReader
            dtrAmtAdju = cmd.ExecuteReader

            If dtrAmtAdju.HasRows Then
                dtrAmtAdju.Read()
                CoBookProfit = Val(dtrAmtAdju("CoBookProfit").ToString)
                CoMAT = Val(dtrAmtAdju("CoMat").ToString)
                NetProfit = Val(dtrAmtAdju("CoNetProfit").ToString)
                CoAMTDeduction = Val(dtrAmtAdju("DeductionChapVI").ToString)
                CoMATdeduction = Val(dtrAmtAdju("Deduction10A").ToString)
                CoSurcharge = Val(dtrAmtAdju("CoSurcharge").ToString)
                COEduCess = Val(dtrAmtAdju("coEdu").ToString)

            End If
            dtrAmtAdju.Close()
        End If

        ' A status text ending in Company picks the MAT layout; any other status gets the AMT
        ' layout.
        If strAssesseeStatus.EndsWith("Company") Then
            AddRowWithData(tb, "MAT Calculation Details", "", "", "", , , , , , , , , , , , , True)

            AddRowWithData(tb, "Net Income", "", "", NetProfit, True)
            StrSql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY"

            dt = GetTableForAY(StrSql)
            ' These sums add each cell's text into a Double through implicit conversion rather
            ' than Val, so a null or non-numeric amount raises an error that ends at L1.
            For j = 0 To dt.Rows.Count - 1  'this is to total the rows
                PositiveAmtAdj += dt.Rows(j)("PositiveAmt").ToString
                NegativeAmtAdj += dt.Rows(j)("NegativeAmt").ToString
            Next j

            ' The Add block is printed only when the positive total is above zero; records whose
            ' own amount is zero are then skipped.
            If Val(PositiveAmtAdj) > 0 Then
                AddRowWithData(tb, "Add:", "", "", "", , , , , , , , , True)
                For j = 0 To dt.Rows.Count - 1
                    If Val(dt.Rows(j)("PositiveAmt").ToString) <> 0 Then
                        ' The total is written beside the entry of the last record in dt, together
                        ' with that record's own amount. For amounts 100, 0 and 50, two lines
                        ' print and the 50 line also carries 150.
                        If j = dt.Rows.Count - 1 Then
                            AddRowWithData(tb, dt.Rows(j)("PositiveAdjustment").ToString, , Val(dt.Rows(j)("PositiveAmt").ToString), PositiveAmtAdj, , True)
                        Else
                            AddRowWithData(tb, dt.Rows(j)("PositiveAdjustment").ToString, , Val(dt.Rows(j)("PositiveAmt").ToString))
                        End If
                    End If
                Next
            End If

            If Val(NegativeAmtAdj) > 0 Then
                AddRowWithData(tb, "Less:", "", "", "", , , , , , , , , True)
                For j = 0 To dt.Rows.Count - 1
                    If Val(dt.Rows(j)("NegativeAmt").ToString) <> 0 Then
                        ' Mirrors the Add block: for Less amounts 0, 20 and 30, lines for 20 and
                        ' 30 print and the 30 line also carries 50.
                        If j = dt.Rows.Count - 1 Then
                            AddRowWithData(tb, dt.Rows(j)("NegativeAdjustment").ToString, , Val(dt.Rows(j)("NegativeAmt").ToString), NegativeAmtAdj, , True)
                        Else
                            AddRowWithData(tb, dt.Rows(j)("NegativeAdjustment").ToString, , Val(dt.Rows(j)("NegativeAmt").ToString))
                        End If
                    End If
                Next
            End If
            drAmtAdju = dtReport.NewRow

            AddRowWithData(tb, "Book Profit", , , CoBookProfit, True)

            ' A negative stored MAT figure is shown as 0; IIf returns Object, which is converted
            ' back to Double here.
            CoMAT = IIf(CoMAT < 0, 0, CoMAT)

            AddRowWithData(tb, "• Computation of Minimum Alternative Tax u/s 115JB", "", "", "", , , , , , , , , True)
            ' strAY is compared as text, which follows year order for values written alike, so
            ' 2021-22 gets the 15% label and 2019-20 the 18.5% one. Only the wording changes; the
            ' amount is the stored CoMAT either way.
            If strAY >= "2020-21" Then
                AddRowWithData(tb, "15% of Book Profit", , , CoMAT)
            Else
                AddRowWithData(tb, "18.5% of Book Profit", , , CoMAT)
            End If
            AddRowWithData(tb, "Add: Surcharge ", , , CoSurcharge)
            ' Same text comparison: from 2019-20 the cess line is labelled as 4% Health and
            ' Education Cess, earlier years as 3% Education Cess; the amount is the stored coEdu
            ' value in both cases.
            If strAY >= "2019-20" Then
                AddRowWithData(tb, "Add: Health and Education Cess @4% ", , , COEduCess)
            Else
                AddRowWithData(tb, "Add: Education Cess @3% ", , , COEduCess)
            End If
            ' The MAT total is the three stored amounts added after the clamp above, for example
            ' 150000 + 18000 + 6720 = 174720.
            AddRowWithData(tb, "Minimum Alternative Tax (MAT)", , , (CoMAT + CoSurcharge + COEduCess).ToString, , , , , , , , , , , , True)

            ' When the tax detail form flags MAT credit as not allowable, a label row ending with
            ' its str115BA value is added with no amount.
            If frmTaxDetail.bnlMATCreditNotAllowable Then
                AddRowWithData(tb, "Minimum Alternative Tax (MAT) in case of u/s" & frmTaxDetail.str115BA)
            End If

        Else

            AddRowWithData(tb, "AMT Calculation Details", "", "", "", , , , , , , , , , , , , True)


            AddRowWithData(tb, "Net Income", "", "", NetProfit, True)
            AddRowWithData(tb, "Add:", "", "", "", , , , , , , , , True)

            ' With both deductions present, each is listed in an inner column and a combined line
            ' follows; with only one, it goes straight to the amount column. For Chapter VI-A 5000
            ' and 10A 2000 the lines read 5000, 2000, then 7000; for 5000 and 0 a single line
            ' shows 5000.
            If CoAMTDeduction > 0 Then
                If CoMATdeduction > 0 Then
                    AddRowWithData(tb, "Deduction Claimed under any section included in Chapter VI-A", CoAMTDeduction)
                Else
                    AddRowWithData(tb, "Deduction Claimed under any section included in Chapter VI-A", , , CoAMTDeduction, , , True)
                End If
            End If

            If CoMATdeduction > 0 Then
                If CoAMTDeduction > 0 Then
                    AddRowWithData(tb, "    Deduction Claimed u/s 10AA", CoMATdeduction)
                Else
                    AddRowWithData(tb, "    Deduction Claimed u/s 10AA", , , CoMATdeduction, , , True)
                End If
            End If
            ' The combined line appears only when both deductions are non-zero; And evaluates both
            ' sides here.
            If CoAMTDeduction <> 0 And CoMATdeduction <> 0 Then
                AddRowWithData(tb, "", , , CoAMTDeduction + CoMATdeduction, , , True)
            End If

            ' The adjusted total income line shows the stored CoBookProfit value, not a sum
            ' computed from the lines above.
            AddRowWithData(tb, "Adjusted Total Income u/s 115JC(1)", , , CoBookProfit, , , True)


            CoMAT = IIf(CoMAT < 0, 0, CoMAT)

            AddRowWithData(tb, "• Computation of Alternative Minimum Tax u/s 115JC", , , CoMAT)
            AddRowWithData(tb, "Add: Surcharge ", , , CoSurcharge, , , Line)
            ' Like the MAT total, the AMT is the three stored amounts added together, cess
            ' included.
            AddRowWithData(tb, "Alternative Minimum Tax (AMT)", , , CoMAT + CoSurcharge + COEduCess, , , , , , , , , , , , True)

        End If
' Normal exit point; the handler below also resumes here, so a failed run ends without adding
' further rows.
L0:
        Exit Sub
L1:
        ' Resume L0 clears the error state before leaving, so the caller carries on as if the
        ' routine had finished.
        Dim ErrStr As String = "clsSTIncWord - STBookProfit()"
        LogError(ErrStr)
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Fills SalaryInterestToPartners with one row per firm record, numbered from 1, across ten
    ''' columns. When there are no such records the table is taken out of the document and its name
    ''' out of STTableCollection, so later IndexOf lookups still reach the right tables.
    ''' </summary>
    Private Shared Sub BusinessIncomeFromFIRM(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dtPartnerInte As DataTable
        Dim rowindex As Integer
        Dim j As Short
        Dim oParagraph As IWParagraph


        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE BussIncomeFromFirm.AssesseeNo = " & intAssesseeNo.ToString & " AND BussIncomeFromFirm.AY = @AY"
        dtPartnerInte = GetTableForAY(StrSql)

        'table section
        If dtPartnerInte.Rows.Count > 0 Then
            j = 0
            Dim table As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("SalaryInterestToPartners"))
            ' Same row scheme as BFLADetails: n records add n rows, filled from row 2 onward.
            table.AddRow(True, True)
            For rowindex = 0 To dtPartnerInte.Rows.Count - 1
                j = rowindex + 2
                If rowindex < dtPartnerInte.Rows.Count - 1 Then
                    table.AddRow(True, True)
                End If
                oParagraph = CType(table.Rows(CInt(j)).Cells(0), WTableCell).AddParagraph()
                ' The serial number is the zero-based record index plus one, so it follows the
                ' order the query returns rows in.
                oParagraph.AppendText(CType(CStr(Val(rowindex + 1).ToString), String))    'srno

                oParagraph = CType(table.Rows(CInt(j)).Cells(1), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("FirmName").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(2), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("FirmPAN").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(3), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("ProfitPercent").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(4), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("ProfitShare").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(5), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("TotalSalaryInterest").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(6), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("SalaryActual").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(7), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("SalaryAllowable").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(8), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("InterestActual").ToString), String))

                oParagraph = CType(table.Rows(CInt(j)).Cells(9), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtPartnerInte.Rows(rowindex)("CapitalBalanceOn31stMarch").ToString), String))


            Next
        Else
            ' Removing the table shifts every later table in section 0 down one place, and
            ' removing the name shifts the later names the same way, keeping the two in step.
            ' Removing only one of them would make later lookups reach the wrong table.
            Dim table2 As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("SalaryInterestToPartners"))
            document.Sections(0).Body.ChildEntities.Remove(table2)
            STTableCollection.Remove("SalaryInterestToPartners")
        End If
        dtPartnerInte.Dispose()
    End Sub
#End Region

#Region "Salary"
    ''' <summary>
    ''' Fills CompensationWorking with compensation records that have a TaxableAY, eleven columns
    ''' each, all in the caller's characterformat. Records with a null TaxableAY are filtered out by
    ''' the query, so if none remain the table and its name are removed, as in
    ''' BusinessIncomeFromFIRM.
    ''' </summary>
    Private Shared Sub CompensationDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dtCompensation As DataTable
        Dim rowindex As Integer
        Dim j As Short
        Dim oParagraph As IWParagraph
        'table section
        StrSql = "SELECT * FROM SalCompensation WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND TaxableAY IS Not Null"
        dtCompensation = GetTableForAY(StrSql)
        If dtCompensation.Rows.Count > 0 Then
            j = 0
            Dim table1 As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("CompensationWorking"))
            table1.AddRow(True, True)
            For rowindex = 0 To dtCompensation.Rows.Count - 1
                j = rowindex + 2
                If rowindex < dtCompensation.Rows.Count - 1 Then
                    table1.AddRow(True, True)
                End If
                oParagraph = CType(table1.Rows(CInt(j)).Cells(0), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("TaxableAY").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(1), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("TaxableIncome").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(2), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("TaxableCompensation").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(3), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("NetIncome").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(4), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("IncomeTaxPayable").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(5), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("Rebate").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(6), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("TaxAfterRebate").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(7), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("Surcharge").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(8), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("EduCess").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(9), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("TaxPayable").ToString), String)).ApplyCharacterFormat(characterformat)

                oParagraph = CType(table1.Rows(CInt(j)).Cells(10), WTableCell).AddParagraph()
                oParagraph.AppendText(CType(CStr(dtCompensation.Rows(rowindex)("AverageTaxRate").ToString), String)).ApplyCharacterFormat(characterformat)

            Next
        Else
            Dim table2 As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("CompensationWorking"))
            document.Sections(0).Body.ChildEntities.Remove(table2)
            STTableCollection.Remove("CompensationWorking")
        End If
        dtCompensation.Dispose()
    End Sub

#End Region

#Region "Set off loses"

    ''' <summary>
    ''' Writes current-year set-off rows into SetOffCurrentLosses, with the income source bold and
    ''' centred and the five amount columns right-aligned. An empty result leaves the template table
    ''' in place.
    ''' </summary>
    Private Shared Sub CYLADetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dtCy As DataTable
        Dim rowindex As Integer
        Dim j As Short
        Dim oTextRange As IWTextRange

        StrSql = "SELECT * FROM CurrSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY"

        Dim format As New WCharacterFormat(document)
        format.Bold = True
        'table section
        j = 0
        dtCy = GetTableForAY(StrSql)
        If dtCy.Rows.Count > 0 Then
            Dim table1 As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("SetOffCurrentLosses"))
            table1.AddRow(True, True)
            For rowindex = 0 To dtCy.Rows.Count - 1
                j = rowindex + 2
                If rowindex < dtCy.Rows.Count - 1 Then
                    table1.AddRow(True, True)
                End If
                ' AppendText returns the text range, and casting it to IParagraphItem reaches the
                ' paragraph that owns it, so alignment is set on each cell's own paragraph.
                oTextRange = CType(table1.Rows(CInt(j)).Cells(0), WTableCell).AddParagraph.AppendText(CType(CStr(dtCy.Rows(rowindex)("SourceOfIncome").ToString), String))
                oTextRange.ApplyCharacterFormat(format)
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center

                oTextRange = CType(table1.Rows(CInt(j)).Cells(1), WTableCell).AddParagraph.AppendText(CType(CStr(dtCy.Rows(rowindex)("IncomeOfCurIncome").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = CType(table1.Rows(CInt(j)).Cells(2), WTableCell).AddParagraph.AppendText(CType(CStr(dtCy.Rows(rowindex)("HPLossSetOff").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = CType(table1.Rows(CInt(j)).Cells(3), WTableCell).AddParagraph.AppendText(CType(CStr(dtCy.Rows(rowindex)("BussLoss").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = CType(table1.Rows(CInt(j)).Cells(4), WTableCell).AddParagraph.AppendText(CType(CStr(dtCy.Rows(rowindex)("OSLOss").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = CType(table1.Rows(CInt(j)).Cells(5), WTableCell).AddParagraph.AppendText(CType(CStr(dtCy.Rows(rowindex)("CurrYearIncome").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

            Next
        End If
        dtCy.Dispose()
    End Sub

#End Region

#Region "Tax Details"

    ''' <summary>
    ''' Writes the Interest234B rows with a serial number, month and year as plain text and the four
    ''' amount columns right-aligned. The same row scheme applies, and an empty result leaves the
    ''' table untouched.
    ''' </summary>
    Private Shared Sub InterestUS234BDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim dtInte As DataTable
        Dim rowindex As Integer
        Dim j As Short
        Dim oTextRange As IWTextRange
        StrSql = "SELECT * FROM Interest234B WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY"
        dtInte = GetTableForAY(StrSql)

        'table section
        If dtInte.Rows.Count > 0 Then
            j = 0
            Dim table As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("Interest234B"))
            table.AddRow(True, True)
            ' The query has no ORDER BY, so rows appear in whatever order the database returns
            ' them, and the serial numbers follow that order.
            For rowindex = 0 To dtInte.Rows.Count - 1
                j = rowindex + 2
                If rowindex < dtInte.Rows.Count - 1 Then
                    table.AddRow(True, True)
                End If
                table.Rows(CInt(j)).Cells(0).AddParagraph().AppendText(CType(CStr(Val(rowindex + 1).ToString), String))    'srno

                table.Rows(CInt(j)).Cells(1).AddParagraph().AppendText(CType(CStr(dtInte.Rows(rowindex)("Month").ToString), String))

                table.Rows(CInt(j)).Cells(2).AddParagraph().AppendText(CType(CStr(dtInte.Rows(rowindex)("Year").ToString), String))

                oTextRange = table.Rows(CInt(j)).Cells(3).AddParagraph().AppendText(CType(CStr(dtInte.Rows(rowindex)("BalTaxPayable").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = table.Rows(CInt(j)).Cells(4).AddParagraph().AppendText(CType(CStr(dtInte.Rows(rowindex)("Interest234B").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = table.Rows(CInt(j)).Cells(5).AddParagraph().AppendText(CType(CStr(dtInte.Rows(rowindex)("Interest").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                oTextRange = table.Rows(CInt(j)).Cells(6).AddParagraph().AppendText(CType(CStr(dtInte.Rows(rowindex)("BalInterest").ToString), String))
                CType(oTextRange, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

            Next
        End If
        dtInte.Dispose()
    End Sub

#End Region

End Class
