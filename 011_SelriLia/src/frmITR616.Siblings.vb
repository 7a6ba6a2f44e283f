Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR616 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR616

    ' From frmITR517 (frmITR517.3.vb).
    Dim BusinessID As Int32

    ' From frmITR6 (frmITR6.51.vb).
    ''' <summary>
    ''' Totals the assessee's exempt income for strAY from OthIncome, CGOther and capitalGain, shows
    ''' it in four text boxes, then lists the firms the assessee draws a profit share from.
    ''' </summary>
    Private Function CalExemptIncome() As Double
        Dim Total As Double
        Dim dblDividendnottaxable, dblDividend As Double
        Dim dblInterest, dblInterestExempt As Double
        Dim dblOthIncome As Double
        Dim strIncSource, strOthInfo As String
        Dim dblLTCGExempt, dblOtherExempt As Double

        dblDividend = 0
        dblDividendnottaxable = 0
        dblInterest = 0
        dblInterestExempt = 0
        dblOthIncome = 0

        ' Only rows with MinorNo '0' are read here.
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo" _
               & " from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " _
               & " and AY='" & strAY.ToString & "' and MinorNo='0'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)

        strIncSource = ""
        strOthInfo = ""
        dblLTCGExempt = 0
        dblOtherExempt = 0

        ' intM and dt1 are form fields, so every query and loop here reuses them.
        For intM = 0 To dt1.Rows.Count - 1
            strIncSource = IIf(IsDBNull(dt1.Rows(intM)("strOthIncomeSource").ToString), "", dt1.Rows(intM)("strOthIncomeSource").ToString)
            strIncSource = UCase(strIncSource)
            ' Sources are matched after upper-casing, so the stored text's case does not matter,
            ' but the wording must match exactly.
            Select Case strIncSource
                Case "DIVIDEND"
                    ' Val reads only the leading number of the text, so an empty amount adds 0.
                    dblDividend += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "PPF INTEREST"
                    dblInterestExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "SUM RECEIVED UNDER A LIFE INSURANCE POLICY"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    dblOtherExempt += IIf(IsDBNull(dt1.Rows(intM)("OthIncome").ToString), 0, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case Else
                    ' An unlisted source counts only when its other-info text contains "EXEMPT".
                    ' It goes to exempt interest if the source name also contains "INTEREST", for
                    ' example "Bank Interest" with "Exempt u/s 10". Otherwise it goes to other
                    ' exempt income.
                    strOthInfo = IIf(IsDBNull(dt1.Rows(intM)("OthIncOthInfo").ToString), "", dt1.Rows(intM)("OthIncOthInfo").ToString)
                    If UCase(strOthInfo).Contains("EXEMPT") And UCase(strIncSource).Contains("INTEREST") Then
                        dblInterestExempt += Val(dt1.Rows(intM)("OthIncome").ToString)

                    ElseIf UCase(strOthInfo).Contains("EXEMPT") Then
                        dblOtherExempt += Val(dt1.Rows(intM)("OthIncome").ToString)
                    End If
            End Select
        Next

        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture From CGOther " _
               & "Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)

        ' Only the first CGOther row for the assessee and year is used.
        If dt1.Rows.Count > 0 Then
            dblLTCGExempt += IIf(IsDBNull(dt1.Rows(0)("LTCG10")), 0, Val(dt1.Rows(0)("LTCG10")))
            dblOtherExempt += IIf(IsDBNull(dt1.Rows(0)("ExemptAgriculture")), 0, Val(dt1.Rows(0)("ExemptAgriculture")))
            ' These cells must be set before CalculateTotalCG so the recalculated totals include
            ' them.
            sprSTCG_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947111A").ToString), 0, Val(dt1.Rows(0)("us947111A").ToString))
            sprSTCG_Sheet1.Cells(49, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947Not111A").ToString), 0, Val(dt1.Rows(0)("us947Not111A").ToString))
        End If

        CalculateTotalCG()
        Dim strWhere As String

        strWhere = ""
        'Modified on 26/07/2014 Only LTCG From List Shares And Securities or Units Exempt
        strWhere = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units')" _
             & " and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain" _
               & " where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strWhere

        ' SUM over no matching rows gives NULL, which is taken as 0.
        dblLTCGExempt += IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))

        txtInterestExmptIncome.Text = dblInterestExempt
        txtDividendExmptIncome.Text = dblDividend
        txtLTCGExmptIncome.Text = dblLTCGExempt
        txtOtherExemptIncome.Text = dblOtherExempt
        Dim dblProfitShareTmp As Double

        dblProfitShareTmp = 0
        strsql = "SELECT FirmPAN,ProfitShare FROM BussIncomeFromFirm" _
               & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"

        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim k As Int16 = 0


        If dt1.Rows.Count > 0 Then


            For intM = 0 To dt1.Rows.Count - 1


                ' The sheet grows one row at a time so a blank row stays below the last filled
                ' one. For example, with 3 rows, writing k = 2 first raises RowCount to 4.
                If k >= (sprAOPShare_Sheet1.RowCount - 1) Then
                    sprAOPShare_Sheet1.RowCount += 1
                End If

                sprAOPShare_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(dt1.Rows(intM)("FirmPAN")), "", dt1.Rows(intM)("FirmPAN").ToString)
                sprAOPShare_Sheet1.Cells(k, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("ProfitShare")), 0, Val(dt1.Rows(intM)("ProfitShare")))

                k += 1
            Next
        End If

        ' Runs the sheet's change logic once after the grid is filled, with Nothing for sender and
        ' event args.
        sprAOPShare_Change(Nothing, Nothing)
    End Function

    ' From frmITR6 (frmITR6.50.vb).
    ''' <summary>
    ''' Loads the tax figures for intAssesseeNo and strAY into the special-rate schedule and the tax
    ''' summary fields. dtTaxDetails must already be loaded before this runs.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim intRowCnt As Int16 = 0

        '----Loading LTCG taxable @ 10 % as per section 112----

        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim dblLTCG10ProVisoListed As Double, dblLTCG20Securities As Double
        If dt1.Rows.Count > 0 Then
            ' The LTCG amounts are picked by row position, not by content. The first row feeds the
            ' 10% proviso line, the second feeds the 20% line, and any later rows are ignored.
            intRowCnt = 1
            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM)("LTCG").ToString) > 0 Then
                    If intRowCnt = 1 Then
                        dblLTCG10ProVisoListed = Val(dt1.Rows(intM)("LTCG").ToString)
                    Else
                        If intRowCnt = 2 Then
                            dblLTCG20Securities = Val(dt1.Rows(intM)("LTCG").ToString)
                        End If
                    End If
                End If
                ' The counter moves on even for rows whose LTCG is zero. A zero first row
                ' therefore still leaves the second row mapped to the 20% line.
                intRowCnt = intRowCnt + 1
            Next
        End If

        '-----End LTCG----
        '-----Loading STCG-----
        strsql = "select Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='STCG Taxable@15%'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim dblSTCGIncome As Double, dblSTCGTax As Double
        If dt1.Rows.Count > 0 Then
            ' Only the first matching row is read, and its income counts only when its stored tax
            ' is above zero.
            If Val(dt1.Rows(0)("Tax").ToString) > 0 Then
                dblSTCGIncome = Val(dt1.Rows(0)("Income").ToString)
                dblSTCGTax = Val(dt1.Rows(0)("Tax").ToString)
            End If
        End If
        ' Reused as the sheet row index, so the schedule always starts at row 0.
        intRowCnt = 0

        '-----End STCG----

        '----Loading Long Term Capital Gain Income @10 %(Listed Shares)----
        If dblLTCG10ProVisoListed > 0 Then
            ' The sheet is grown before writing, so at least one row stays below the last filled
            ' row.
            If intRowCnt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            End If

            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Text = dblLTCG10ProVisoListed
            ' The tax is computed here rather than read from the database, e.g. 500000 * 0.1 =
            ' 50000.
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Text = (dblLTCG10ProVisoListed * 0.1)

            intRowCnt = intRowCnt + 1
        End If
        '----Loading long term capital gain income @ 20%----
        If dblLTCG20Securities > 0 Then
            If intRowCnt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            End If
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Text = dblLTCG20Securities
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Text = (dblLTCG20Securities * 0.2)
            intRowCnt = intRowCnt + 1
        End If
        '----Loading STCG @ 15%-----
        If dblSTCGTax > 0 Then
            If intRowCnt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            End If
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Text = dblSTCGIncome
            ' This uses income * 0.15 (e.g. 200000 gives 30000), not the stored Tax value, which
            ' only decides whether the row is shown.
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Text = (dblSTCGIncome * 0.15)
            intRowCnt = intRowCnt + 1
        End If
        ' Cleared so that Val("") starts each running sum at 0.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        ' The totals are read back from every non-empty sheet row, so they reflect whatever the
        ' sheet currently holds.
        For intRowCnt = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Value)
        Next
        '---End Special Income Chargeable (Schedule SI)-----
        If dtTaxDetails.Rows.Count > 0 Then
            Dim dblTaxOnTotalIncome As Double, dblRegularTax As Double
            ' A DBNull field becomes an empty string here, which Val reads as 0.
            dblTaxOnTotalIncome = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString))
            dblRegularTax = IIf(IsDBNull(dtTaxDetails.Rows(0)("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0)("RegularTax").ToString))
            ' Agricultural tax goes into the rebate only on this branch. Otherwise txtRebate keeps
            ' its earlier text.
            If dblTaxOnTotalIncome <= dblRegularTax Then
                txtNormalRateTax.Text = dblRegularTax
                txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString))
            Else
                txtNormalRateTax.Text = dblTaxOnTotalIncome
            End If
            ' With no rebate, the normal-rate tax is replaced by the 'Regular Income' tax. Both
            ' branches run the same query.
            If Val(txtRebate.Text) = 0 Then
                If blnIsMySql = False Then
                    Dim dblNormalTaxNew As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblNormalTaxNew = Val(Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = dblNormalTaxNew
                Else
                    Dim dblNormalTaxNew As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblNormalTaxNew = Val(Getsqlvalue(strsql, Nothing)).ToString
                    txtNormalRateTax.Text = dblNormalTaxNew
                End If
            End If
            txtTaxPaid115JD.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxCredit").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxCredit").ToString))
            ' Above this gross total income the surcharge is filled in. At or below it,
            ' txtSurcharge is left unchanged.
            If Val(txtGrossTotalIncome.Text) > 10000100 Then
                txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0)("SurCharge").ToString))
            End If
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("SAPaid").ToString))
            ' Tax paid before SA is added to SA paid, e.g. 20000 + 5000 = 25000.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            txtGrossAgri.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString))
            txtTotalDedcuctionAllowable.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString), 0, Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString))
            ' Relief rows are read only when the stored relief is positive. Sections other than
            ' 89, 90 and 91 are ignored, and a repeated section keeps its last row's amount.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM)("Section").ToString = "89" Then
                            txtRelief89.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString)
                        Else
                            If dt1.Rows(intM)("Section").ToString = "90" Then
                                txtRelief90.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString)
                            Else
                                If dt1.Rows(intM)("Section").ToString = "91" Then
                                    txtRelief91.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString)
                                End If
                            End If
                        End If
                    Next
                End If
            End If

        End If

    End Sub

    ' From frmITR6 (frmITR6.77.vb).
    ''' <summary>
    ''' The Word file is named after the PAN, so a PAN is required before anything is written.
    ''' </summary>
    Private Sub WordPrint()
        ' On any error the handler logs it and resumes at L0, so the cursor is always reset.
        On Error GoTo L1
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub

        End If
        Me.Cursor = Cursors.WaitCursor
        Dim strTemplate As Object
        Dim strITROutput As Object
        strTemplate = Application.StartupPath + "\Report\ITR6-15"
        strITROutput = Application.StartupPath + "\ITRWord\" + txtPAN.Text + ".docx"
        ' File.Copy without overwrite throws if the target exists, so an earlier output for the
        ' same PAN is deleted first.
        If System.IO.File.Exists(strITROutput) Then
            System.IO.File.Delete(strITROutput)
        End If
        System.IO.File.Copy(strTemplate, strITROutput)
        Dim wordApp As Word.Application
        wordApp = New Word.Application
        ITRDoc = wordApp.Documents.Open(strITROutput)
        ITRDoc.Activate()
        Dim fndReplace As Word.Find
        fndReplace = wordApp.ActiveWindow.Selection.Find
        ' These Find settings on the active selection are set before any PopulateWord call runs.
        ' Wrap continue lets a search go past the end of the document and restart from the top.
        With fndReplace
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindContinue

        End With
        PopulateWordPI()
        PopulateWordBS()
        PopulateWordPL()
        PopulateWordOI()
        PopulateWordQDTrading()
        PopulateWordQDRawMaterial()
        PopulateWordQDByProduct()
        PopulateWordTI()
        PopulateWordBankSchedule()
        PopulateWordTDS()
        PopulateWordSchHP()
        PopulateWordBP()
        PopulateWordDPM()
        PopulateWordDEP()
        PopulateWordCG()
        PopulateWordOS()
        PopulateWordLossese()
        PopulateWord80GA()
        PopulateWord80GB()
        PopulateWord80GC()
        PopulateWord80GD()
        PopulateWord80IA()
        PopulateWordVIA()
        PopulateWordSI()

        PopulateWordEI()

        PopulateWordMAT()
        PopulateWordSchDDT()
        PopulateWordSchBBS()
        PopulateWordFSI()

        PopulateWordTR()
        PopulateWordFA()
        ' The document is saved before Word is shown. Word is left open for the user and is not
        ' quit here.
        ITRDoc.Save()
        wordApp.Selection.GoTo(What:=Word.WdGoToItem.wdGoToPage, Which:=Word.WdGoToDirection.wdGoToFirst, Name:="1")
        wordApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        wordApp.Activate()
' Both the success path and the error path end here.
L0:
        Me.Cursor = Cursors.Default

        Exit Sub
L1:
        ClsError.LogError("frmITR2A - PicPreview_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ' From frmITR517 (frmITR517.15.Designer.vb).
    Friend WithEvents chk92E As System.Windows.Forms.CheckBox

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

    ' From frmITR517 (frmITR517.15.Designer.vb).
    Friend WithEvents msk92E As System.Windows.Forms.MaskedTextBox

    ' From frmITR517 (frmITR517.15.Designer.vb).
    Friend WithEvents sprBPSec_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR6 (frmITR6.36.vb).
    ''' <summary>
    ''' The three totals are cleared and rebuilt from every row on each cell change, so edits and
    ''' deletions never leave stale sums.
    ''' </summary>
    Private Sub sprOSOther_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim sr As Integer
        txtWinningFromLotteries.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOtherGrossIncome.Text = ""
        For sr = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            ' The label in column 0 must match exactly. "115BB" rows go to lotteries, "Others"
            ' rows count only in the gross total, and any other label goes to the XIIA total.
            ' Every row adds to the gross total. For example, 115BB 10000, Others 5000 and a third
            ' row of 2000 give 10000, 2000 and 17000.
            Select Case sprOSOther_Sheet1.Cells(sr, 0).Text
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(sr, 1).Value)
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(sr, 1).Value)
            End Select

            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(sr, 1).Value)
        Next
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    Private Sub sprPTI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        ' Both totals restart from zero on every change, so edited or cleared cells are not
        ' counted twice. Column 4 sums into income and column 5 into TDS.
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        Dim rowno As Int16 = 0
        For rowno = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(rowno, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(rowno, 5).Value)

        Next
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    Private Sub sprSchICDS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        ' The total is rebuilt from zero on every change. Val stops at the first character it
        ' cannot read, so "1,000" counts as 1 and text cells count as 0. The Int16 counter
        ' overflows past 32767 rows.
        txtSchICDSTotal.Text = 0
        Dim rowno As Int16
        For rowno = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(rowno, 1).Value)

        Next

    End Sub

    ' From frmITR517 (frmITR517.15.Designer.vb).
    Friend WithEvents txtZipCode As TextBox

    ' From frmITR6 (frmITR6.77.vb).
    Dim ITRDoc As Word.Document

    ' From frmITR6 (frmITR6.34.vb).
    Public Sub sprAOPShare_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAOPShare.Change
        ' Resetting before the loop keeps the sum from adding onto the previous total.
        txtShareProfitFirm.Text = 0
        ' Sums column 1 over the rows up to NonEmptyRowCount. Val turns blank or non-numeric cells
        ' into 0. With no rows filled, the box keeps the 0 set above.
        For r = 0 To sprAOPShare_Sheet1.NonEmptyRowCount - 1 Step 1
            txtShareProfitFirm.Text = Val(txtShareProfitFirm.Text) + Val(sprAOPShare_Sheet1.Cells(r, 1).Value)
        Next
    End Sub

    ' From frmITR6 (frmITR6.11.Designer.vb).
    Friend WithEvents sprAOPShare_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR6 (frmITR6.11.Designer.vb).
    Friend WithEvents sprAOPShare As FarPoint.Win.Spread.FpSpread

    ' From frmITR6 (frmITR6.9.designer.vb).
    Friend WithEvents txtShareProfitFirm As System.Windows.Forms.TextBox

    ' From frmITR517 (frmITR517.59.vb).
    ''' <summary>
    ''' Triples the grid's height and brings it in front of neighbouring controls so more rows are
    ''' visible while editing. For example, 120 becomes 360. This must pair with MinimisedSprad: two
    ''' enlargements without a shrink in between leave the grid at nine times its height.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()
    End Sub

    ' From frmITR517 (frmITR517.59.vb).
    ''' <summary>
    ''' Divides the height by 3, which undoes MaximiseSpread only if the height has not changed in
    ''' the meantime. For example, 360 becomes 120. The result is converted back to an Integer
    ''' height with banker's rounding. The control is not sent back, so it keeps its front z-order.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

    ' From frmITR517 (frmITR517.57.vb).
    Private blnLoadFormITR As Boolean

    ' From frmITR517 (frmITR517.34.vb).
    Private strAssessmentYear As String

    ' From frmITR517 (frmITR517.15.Designer.vb).
    Friend WithEvents txtTotSurcharge As System.Windows.Forms.TextBox

End Class
