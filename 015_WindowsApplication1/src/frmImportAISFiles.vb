' Compares the income figures already entered in the software for the current assessee and
' assessment year with totals taken from an imported AIS report, and can copy the AIS data into
' the income heads. On load, FillSoftwareDetails fills the txtTP boxes from the software's own
' tables and then calls FillFromAISReport, which totals the AISReport rows into the txtAIS boxes.
' CheckIncHead then ticks each head checkbox whose AIS total is nonzero, and the checkboxes'
' shared handler enables the fill button. Importing a JSON file rewrites AISReport through
' clsAISImport and reruns the AIS fill and the checkbox pass. Every query is keyed on the
' module-wide intAssesseeNo and strAY and built in the shared StrSql string. A second path drives
' a browser through the income-tax portal to download the AIS PDF into the Download folder, where
' fswAISPDF_Created decrypts it into the shared folder with TPPDFNew.exe.
Imports System.IO
Imports WindowsApplication1.BriteRexMain

''' <summary>
''' The form keeps its state in its controls: the txtTP and txtAIS textboxes hold the two sets of
''' totals, the checkboxes hold the heads chosen for filling, and btnSaveAIS's caption records
''' whether the PDF has already been saved.
''' </summary>
Public Class frmImportAISFiles
    ''' <summary>
    ''' Counter behind the Timer1 progress display; it starts at 0 when the form is created, and
    ''' nothing in this form resets it.
    ''' </summary>
    Dim i As Integer

    ''' <summary>
    ''' Sets the caption from the assessment year, assessee name, status and senior-citizen label,
    ''' then fills both columns of figures. FillSoftwareDetails has to run before CheckIncHead
    ''' because it ends by calling FillFromAISReport, and CheckIncHead decides every checkbox from
    ''' the txtAIS boxes that call fills.
    ''' </summary>
    Private Sub frmImportFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "GalreRen IT - Import AIS Report - A.Y. " & BriteRexMain.strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & BriteRexMain.labSeniorCitizen
        BriteRexMain.TextBackColorSubForm(Me)

        FillSoftwareDetails()
        CheckIncHead()

        frmAssesseeIndex.CheckAckANDIntimations()
    End Sub
    Private Sub CheckAISImportDate()
        Dim datAIS As String = ReadWorkDoneTriggered("AISReport Downloaded", BriteRexMain.intAssesseeNo, BriteRexMain.strAY)
        If IsDate(datAIS) Then lblAISDate.Text = "AIS Details Upto:: " & Format(CDate(datAIS), "dd/MM/yyyy")
    End Sub
    ''' <summary>
    ''' One handler serves all eight head checkboxes, so every tick or untick recomputes the fill
    ''' button's state, including the programmatic changes made in CheckIncHead. The button is
    ''' enabled while at least one head is ticked and disabled when none is.
    ''' </summary>
    Private Sub chkSal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSal.CheckedChanged, _
        chkCG.CheckedChanged, chkOS.CheckedChanged, chkHP.CheckedChanged, chkDiv.CheckedChanged, chkAdv.CheckedChanged, chkGST.CheckedChanged, ChkBP.CheckedChanged
        If chkSal.Checked Or chkHP.Checked Or ChkBP.Checked Or chkCG.Checked Or chkDiv.Checked Or chkOS.Checked Or chkAdv.Checked Or chkGST.Checked Then
            btnFillIncomeHeads.Enabled = True
        Else
            btnFillIncomeHeads.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Ticks a head's checkbox when Val of its AIS textbox is nonzero and unticks it otherwise. Val
    ''' reads a blank box as 0, so heads blanked by btnDelete untick on the next pass, while a
    ''' negative total, which capital gains can produce, still counts as nonzero. Capital gains look
    ''' at LTCG and STCG together, and other sources look at the refund, saving, deposit and
    ''' insurance boxes together; dividend is tested on its own. Example: LTCG "0" and STCG "1500"
    ''' ticks chkCG.
    ''' </summary>
    Private Sub CheckIncHead()

        'If we not find AIS data for a particular head, will uncheck it

        If Val(txtAISLTCG.Text) <> 0 Or Val(txtAISSTCG.Text) <> 0 Then
            chkCG.Checked = True
        Else
            chkCG.Checked = False
        End If
        If Val(txtAISSal.Text) <> 0 Then
            chkSal.Checked = True
        Else
            chkSal.Checked = False
        End If
        If Val(txtAISRefund.Text) <> 0 Or Val(txtAISSaving.Text) <> 0 Or Val(txtAISDeposite.Text) <> 0 Or Val(txtAISLicpolicy.Text) <> 0 Then
            chkOS.Checked = True
        Else
            chkOS.Checked = False
        End If
        If Val(txtAISDiv.Text) <> 0 Then
            chkDiv.Checked = True
        Else
            chkDiv.Checked = False
        End If
        If Val(txtAISAdv.Text) <> 0 Then
            chkAdv.Checked = True
        Else
            chkAdv.Checked = False
        End If
        If Val(txtAISGST.Text) <> 0 Then
            chkGST.Checked = True
        Else
            chkGST.Checked = False
        End If
        If Val(txtAISHP.Text) <> 0 Then
            chkHP.Checked = True
        Else
            chkHP.Checked = False
        End If
        If Val(txtAISBP.Text) <> 0 Then
            ChkBP.Checked = True
        Else
            ChkBP.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Asks clsAISImport for a file path and does nothing unless that path names an existing file.
    ''' The order matters: the JSON is written into AISReport first, FillFromAISReport then re-reads
    ''' that table into the txtAIS boxes, and CheckIncHead last re-evaluates the checkboxes from
    ''' those boxes. The txtTP boxes are not refreshed here.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim path As String
        Dim obj As New clsAISImport
        path = obj.BrowseAISFile

        If IO.File.Exists(path) Then
            obj.ImportAISJsonData(path) 'Insert the data from JSON file to AISReport table
            FillFromAISReport() 'Compare with Software data and fill the fields 
            ShowMessage("File Imported Successfully...")
            CheckIncHead() 'If we not find AIS data for a particular head, will uncheck that
        End If
    End Sub

    ''' <summary>
    ''' Opens the AIS download through QuickLinkUtility with the browser named by the
    ''' DefaultWebBrowser application setting, or "Chrome" when that setting row is absent. It
    ''' passes PAN and eFilePwd from the first row of dtAssessee, so dtAssessee must already hold
    ''' the assessee's row. The form closes once the call returns.
    ''' </summary>
    Private Sub btnDownloadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadFile.Click
        Dim ObjQuick As New QuickLinkUtility
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            ObjQuick.QuicklinksFileDownload("AIS_REPORT", dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString, dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        Else
            ObjQuick.QuicklinksFileDownload("AIS_REPORT", "Chrome", dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a list of head codes from the ticked checkboxes, each code prefixed with ", ", and
    ''' hands it to clsAISImport.FillToIncomeHead. Example: with only chkCG and chkHP ticked the
    ''' list is ", CG, HP". The codes are the literals written here, such as "sal", "AdvTax" and
    ''' "GSTT", not the checkbox names.
    ''' </summary>
    Private Sub FillAISReporttoIncomeHeads()
        'Fill the other info details to respective Income Heads in IncomeHeads table
        Dim dtAISReport As DataTable
        ' Every AISReport row for the assessee and year is loaded and passed on; only strIncId
        ' carries the selection of heads.
        StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtAISReport = GetTable(StrSql)

        Dim strIncId As New System.Text.StringBuilder
        If chkCG.Checked = True Then strIncId.Append(", CG")
        If chkSal.Checked = True Then strIncId.Append(", sal")
        If chkOS.Checked = True Then strIncId.Append(", OS")
        If chkDiv.Checked = True Then strIncId.Append(", Div") 'Already in OS
        If chkAdv.Checked = True Then strIncId.Append(", AdvTax")
        If chkGST.Checked = True Then strIncId.Append(", GSTT")
        If chkHP.Checked = True Then strIncId.Append(", HP")
        If ChkBP.Checked = True Then strIncId.Append(", BP")
        Dim obj As New clsAISImport
        obj.FillToIncomeHead(dtAISReport, strIncId)
    End Sub
    ''' <summary>
    ''' Fills the txtTP boxes with the figures the software already holds for this assessee and
    ''' year. On SQL Server the salary, rent and profit sums convert each value to bigint inside
    ''' SUM, while the MySQL branch sums the column as stored. Scalar results go through Val on
    ''' their string form, so a non-numeric result becomes 0.
    ''' </summary>
    Private Sub FillSoftwareDetails()
        Dim dtTmp As DataTable
        If Not blnIsMySql Then
            StrSql = "select sum(CONVERT( bigint,TotalSalary)) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Else
            StrSql = "select sum(TotalSalary) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        End If
        txtTPSal.Text = Val(GetSqlvalue(StrSql).ToString)

        ' Short-term gains are the sum of three TaxDetails columns and long-term gains the sum of
        ' three others. Only the first row is read, and when there is no row the CG boxes keep
        ' whatever text they already had.
        StrSql = "select HPIncome,(STCG111A+STCGOther+STCG20) as STCG, (LTCG10+LTCG20+LTCG125) as LTCG from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTmp = GetTable(StrSql)
        If dtTmp.Rows.Count > 0 Then
            txtTPLTCG.Text = dtTmp.Rows(0)("LTCG").ToString
            txtTPSTCG.Text = dtTmp.Rows(0)("STCG").ToString
        End If
        dtTmp.Clear()

        ' Other income is grouped by source name and routed by exact string match. A source
        ' spelled differently from these five cases is ignored, and a case with no matching row
        ' leaves its box unchanged.
        StrSql = "select strOthIncomeSource,sum(OthIncome) as OthIncome from OthIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by strOthIncomeSource"
        dtTmp = GetTable(StrSql)
        For i As Int16 = 0 To dtTmp.Rows.Count - 1
            Select Case dtTmp.Rows(i)("strOthIncomeSource")
                Case "Dividend"
                    txtTPDiv.Text = Val(dtTmp.Rows(i)("OthIncome").ToString)
                Case "Bank Saving A/c Interest"
                    txtTPSaving.Text = Val(dtTmp.Rows(i)("OthIncome").ToString)
                Case "Bank FDR Interest"
                    txtTPDeposite.Text = Val(dtTmp.Rows(i)("OthIncome").ToString)
                Case "Interest on IT Refund"
                    txtTPRefund.Text = Val(dtTmp.Rows(i)("OthIncome").ToString)
                Case "Life Insurance Policy Receipt"
                    txtTPLicpolicy.Text = Val(dtTmp.Rows(i)("OthIncome").ToString)
            End Select
        Next

        'AdvTaxDetails the column name is ChallanAmount
        StrSql = "select sum(ChallanAmount) as ChallanAmount from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        txtTPAdv.Text = Val(GetSqlvalue(StrSql).ToString)

        'GSTDetails table has the column namde GSTAmt
        StrSql = "select sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        txtTPGST.Text = Val(GetSqlvalue(StrSql).ToString)

        'HPStandard table has column namde RentReceived

        If Not blnIsMySql Then
            StrSql = "select sum(CONVERT( bigint,RentReceived)) from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Else
            StrSql = "select sum(RentReceived) from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        End If
        txtTPHP.Text = Val(GetSqlvalue(StrSql).ToString)

        'BusinessProfession table has column namde NetProfitLoss
        If Not blnIsMySql Then
            StrSql = "select sum(CONVERT( bigint,NetProfitLoss)) from BusinessProfessionDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Else
            StrSql = "select sum(NetProfitLoss) as NetProfitLoss from BusinessProfessionDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        End If
        txtTPBP.Text = Val(GetSqlvalue(StrSql).ToString)

        dtTmp.Clear()
        ' Ends by loading the AIS side, so one call to this method fills both columns of the
        ' comparison.
        FillFromAISReport()
    End Sub
    ''' <summary>
    ''' Totals the AISReport rows for the assessee and year into the txtAIS boxes, using DataTable
    ''' Select and Compute filters on HeadName and the generic Col1 to Col15 columns. If the report
    ''' has no rows, the boxes keep their previous text. For dividends and each other-source
    ''' category, a name prefix can appear under both a TDSTCS head and an SFT head. For each prefix
    ''' the larger of the two totals is taken, and the other head's rows get "-Duplicate" appended
    ''' to HeadName so later iterations skip them. The edited table is then handed to UpdateDataSet.
    ''' </summary>
    Sub FillFromAISReport()
        Dim dtTmp As DataTable
        'Compare with the AIS Report
        StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTmp = GetTable(StrSql)
        If dtTmp.Rows.Count > 0 Then
            'Salary
            Dim salARY As Double = 0
            ' Salary is summed per distinct Col2 value of the Sal- rows. DR1 is Col7 of the first
            ' Sal-OTHER-INFO row for that value, and DR2 is the total Col7 of its Sal-TDSTCS rows.
            ' When both heads exist the larger wins; a tie, or a missing Sal-TDSTCS head, falls
            ' through to DR1. ListIncSalary stops a Col2 value from being added twice. Example:
            ' OTHER-INFO 500000 against TDSTCS rows of 300000 and 250000 adds 550000.
            If dtTmp.Select("HeadName like 'Sal-%'").Length > 0 Then
                Dim ListIncSalary As New List(Of String)
                For Each drIncSal As DataRow In dtTmp.Select("HeadName like 'Sal-%'")
                    Dim dtrVal As String = IIf(IsDBNull(drIncSal.Item("Col2")), "", drIncSal.Item("Col2"))
                    ' Doubling the apostrophe escapes it inside the quoted literal of the filter
                    ' expressions below; without it, a Col2 value containing ' would break the
                    ' Select syntax.
                    dtrVal = dtrVal.Replace("'", "''")
                    Dim DR1 As Double = 0
                    Dim DR2 As Double = 0
                    ' Only the first matching Sal-OTHER-INFO row is read, while the Sal-TDSTCS
                    ' side is summed over all its rows for that Col2.
                    If dtTmp.Select("HeadName='Sal-OTHER-INFO' And Col2='" & dtrVal & "'").Length > 0 Then
                        DR1 = Convert.ToDouble(dtTmp.Select("HeadName='Sal-OTHER-INFO' And Col2='" & dtrVal & "'")(0).Item("Col7"))
                    End If
                    If dtTmp.Select("HeadName='Sal-TDSTCS' And Col2='" & dtrVal & "'").Length > 0 Then
                        DR2 = Convert.ToDouble(dtTmp.Compute("sum(col7)", "HeadName='Sal-TDSTCS' And Col2='" & dtrVal & "'"))
                    End If
                    If dtTmp.Select("HeadName='Sal-OTHER-INFO' And Col2='" & dtrVal & "'").Length > 0 And dtTmp.Select("HeadName='Sal-TDSTCS' And Col2='" & dtrVal & "'").Length > 0 And Not ListIncSalary.Contains(dtrVal) And DR1 > DR2 Then
                        salARY += DR1
                        ListIncSalary.Add(dtrVal)
                    ElseIf dtTmp.Select("HeadName='Sal-TDSTCS' And Col2='" & dtrVal & "'").Length > 0 And Not ListIncSalary.Contains(dtrVal) And DR1 < DR2 Then
                        salARY += DR2
                        ListIncSalary.Add(dtrVal)
                    ElseIf dtTmp.Select("HeadName='Sal-OTHER-INFO' And Col2='" & dtrVal & "'").Length > 0 And Not ListIncSalary.Contains(dtrVal) Then
                        salARY += DR1
                        ListIncSalary.Add(dtrVal)
                    End If
                Next
            End If
            ' Only the salary total is rounded to a whole number; the other AIS boxes receive the
            ' raw sum.
            txtAISSal.Text = Math.Round(salARY)

            'Dividend
            Dim divARY As Double = 0
            ' Dividends are grouped by a name prefix taken from Col1: the text before the first
            ' "(", trimmed and with apostrophes removed, then cut by six characters from the end
            ' when it is longer than six. Example: "Sample Co Ltd (A1)" gives "Sample Co Ltd" (13
            ' characters), cut to "Sample ". Every Div- row whose Col1 starts with that prefix is
            ' then treated as one group.
            If dtTmp.Select("HeadName like 'Div-%'").Length > 0 Then
                Dim lstStr As New List(Of String)
                For Each drIncDiv As DataRow In dtTmp.Select("HeadName like 'Div-%'")
                    Dim dtrVal As String = IIf(IsDBNull(drIncDiv.Item("Col1")), "", drIncDiv.Item("Col1"))
                    Dim strArr As String
                    strArr = dtrVal.Split("(")(0).Trim
                    strArr = strArr.Replace("'", "")
                    Dim dtrHead As String = IIf(IsDBNull(drIncDiv.Item("HeadName")), "", drIncDiv.Item("HeadName"))
                    ' The Select array is taken before the loop, so rows marked "-Duplicate"
                    ' during the loop are still visited; this check reads the live HeadName to
                    ' skip them. lstStr holds the full Col1 values of rows already counted, and
                    ' the comparison uses Col1 before the prefix is cut.
                    If Not dtrHead.Contains("-Duplicate") And Not lstStr.Contains(dtrVal) Then
                        If strArr.Length > 6 Then strArr = strArr.Substring(0, strArr.Length - 6)
                        ' Compute returns DBNull when no row matches, and Val of its empty string
                        ' gives 0, so a missing head simply loses the comparison below.
                        Dim Div1 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='Div-TDSTCS' And Col1 Like '" & strArr & "%'").ToString)
                        Dim Div2 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='Div-SFT' And Col1 Like '" & strArr & "%'").ToString)
                        ' When the SFT total is strictly larger, the SFT rows are added, along
                        ' with any "Dividend on units of mutual fund" rows sharing the prefix
                        ' (taken from col9), and the Div-TDSTCS rows are marked. Otherwise, ties
                        ' included, the Div-TDSTCS rows are added and the SFT rows are marked.
                        ' Example: TDSTCS 1200 against SFT 1500 adds 1500.
                        If Div2 > Div1 Then
                            For Each drDiv As DataRow In dtTmp.Select("HeadName='Div-SFT' And Col1 Like '" & strArr & "%'")
                                Dim strDiv As Double = Convert.ToDouble(IIf(IsDBNull(drDiv.Item("col7")), 0, drDiv.Item("col7")))
                                Dim strCol1 As String = IIf(IsDBNull(drDiv.Item("Col1")), "", drDiv.Item("Col1"))
                                lstStr.Add(strCol1)
                                divARY += strDiv
                            Next
                            For Each drDiv As DataRow In dtTmp.Select("HeadName='Dividend on units of mutual fund' And Col1 Like '" & strArr & "%'")
                                Dim strDiv As Double = Convert.ToDouble(IIf(IsDBNull(drDiv.Item("col9")), 0, drDiv.Item("col9")))
                                Dim strCol1 As String = IIf(IsDBNull(drDiv.Item("Col1")), "", drDiv.Item("Col1"))
                                lstStr.Add(strCol1)
                                divARY += strDiv
                            Next
                            For Each drDiv As DataRow In dtTmp.Select("HeadName='Div-TDSTCS' And Col1 Like '" & strArr & "%'")
                                ' Marking rewrites only HeadName in the in-memory table. The
                                ' amounts stay, but the rows drop out of every later exact
                                ' "HeadName='Div-...'" filter on this table.
                                drDiv.Item("HeadName") = drDiv.Item("HeadName").ToString & "-Duplicate"
                            Next
                        Else
                            For Each drDiv As DataRow In dtTmp.Select("HeadName='Div-TDSTCS' And Col1 Like '" & strArr & "%'")
                                Dim strDiv As Double = Convert.ToDouble(IIf(IsDBNull(drDiv.Item("col7")), 0, drDiv.Item("col7")))
                                divARY += strDiv
                                Dim strCol1 As String = IIf(IsDBNull(drDiv.Item("Col1")), "", drDiv.Item("Col1"))
                                lstStr.Add(strCol1)
                            Next
                            For Each drDiv As DataRow In dtTmp.Select("HeadName='Div-SFT' And Col1 Like '" & strArr & "%'")
                                drDiv.Item("HeadName") = drDiv.Item("HeadName").ToString & "-Duplicate"
                            Next
                        End If
                    End If
                Next
            End If
            txtAISDiv.Text = divARY

            'Bank Saving A/c Interest
            Dim svgARY As Double = 0
            ' Savings interest follows the dividend pattern within the OS- rows whose Col1 is
            ' "Bank Saving A/c Interest". It groups by a prefix cut from Col2 and compares
            ' OS-TDSTCS with OS-SFT for that category alone. The outer test checks only that some
            ' OS- row exists; the inner Select narrows to the category.
            If dtTmp.Select("HeadName like 'OS-%'").Length > 0 Then
                Dim lstStr As New List(Of String)
                For Each drIncOSS As DataRow In dtTmp.Select("HeadName like 'OS-%' And Col1='Bank Saving A/c Interest'")
                    Dim dtrVal As String = IIf(IsDBNull(drIncOSS.Item("Col2")), "", drIncOSS.Item("Col2"))
                    Dim strArr As String
                    strArr = dtrVal.Split("(")(0).Trim
                    strArr = strArr.Replace("'", "")
                    Dim dtrHead As String = IIf(IsDBNull(drIncOSS.Item("HeadName")), "", drIncOSS.Item("HeadName"))
                    If Not dtrHead.Contains("-Duplicate") And Not lstStr.Contains(dtrVal) Then
                        If strArr.Length > 6 Then strArr = strArr.Substring(0, strArr.Length - 6)
                        Dim Div1 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-TDSTCS' And Col1='Bank Saving A/c Interest' And Col2 Like '" & strArr & "%'").ToString)
                        Dim Div2 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-SFT' And Col1='Bank Saving A/c Interest' And Col2 Like '" & strArr & "%'").ToString)
                        If Div2 > Div1 Then
                            For Each drOss As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Bank Saving A/c Interest' And Col2 Like '" & strArr & "%'")
                                Dim strOthSource As Double = Convert.ToDouble(IIf(IsDBNull(drOss.Item("Col7")), 0, drOss.Item("Col7")))
                                Dim strCol2 As String = IIf(IsDBNull(drOss.Item("Col2")), "", drOss.Item("Col2"))
                                lstStr.Add(strCol2)
                                svgARY += strOthSource
                            Next
                            For Each drOss As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Bank Saving A/c Interest' And Col2 Like '" & strArr & "%'")
                                drOss.Item("HeadName") = drOss.Item("HeadName").ToString & "-Duplicate"
                            Next
                        Else
                            For Each drOss As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Bank Saving A/c Interest' And Col2 Like '" & strArr & "%'")
                                Dim strOthSource As Double = Convert.ToDouble(IIf(IsDBNull(drOss.Item("Col7")), 0, drOss.Item("Col7")))
                                svgARY += strOthSource
                                Dim strCol2 As String = IIf(IsDBNull(drOss.Item("Col2")), "", drOss.Item("Col2"))
                                lstStr.Add(strCol2)
                            Next
                            For Each drOss As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Bank Saving A/c Interest' And Col2 Like '" & strArr & "%'")
                                drOss.Item("HeadName") = drOss.Item("HeadName").ToString & "-Duplicate"
                            Next
                        End If
                    End If
                Next
            End If
            txtAISSaving.Text = svgARY


            'Bank FDR Interest

            Dim depoARY As Double = 0
            ' Same pattern for Col1 "Bank FDR Interest", with its own lstStr. Marks left by the
            ' savings pass cannot reach these rows, because those passes filter on a different
            ' Col1 value.
            If dtTmp.Select("HeadName like 'OS-%'").Length > 0 Then
                Dim lstStr As New List(Of String)
                For Each drIncOSD As DataRow In dtTmp.Select("HeadName like 'OS-%'And Col1='Bank FDR Interest'")
                    Dim dtrVal As String = IIf(IsDBNull(drIncOSD.Item("Col2")), "", drIncOSD.Item("Col2"))
                    Dim strArr As String
                    strArr = dtrVal.Split("(")(0).Trim
                    strArr = strArr.Replace("'", "")
                    Dim dtrHead As String = IIf(IsDBNull(drIncOSD.Item("HeadName")), "", drIncOSD.Item("HeadName"))
                    If Not dtrHead.Contains("-Duplicate") And Not lstStr.Contains(dtrVal) Then
                        If strArr.Length > 6 Then strArr = strArr.Substring(0, strArr.Length - 6)
                        Dim Div1 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-TDSTCS' And Col1='Bank FDR Interest' And Col2 Like '" & strArr & "%'").ToString)
                        Dim Div2 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-SFT' And Col1='Bank FDR Interest' And Col2 Like '" & strArr & "%'").ToString)
                        If Div2 > Div1 Then
                            For Each drOsd As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Bank FDR Interest' And Col2 Like '" & strArr & "%'")
                                Dim strOthSource As Double = Convert.ToDouble(IIf(IsDBNull(drOsd.Item("Col7")), 0, drOsd.Item("Col7")))
                                Dim strCol2 As String = IIf(IsDBNull(drOsd.Item("Col2")), "", drOsd.Item("Col2"))
                                lstStr.Add(strCol2)
                                depoARY += strOthSource
                            Next
                            For Each drOsd As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Bank FDR Interest' And Col2 Like '" & strArr & "%'")
                                drOsd.Item("HeadName") = drOsd.Item("HeadName").ToString & "-Duplicate"
                            Next
                        Else
                            For Each drOsd As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Bank FDR Interest' And Col2 Like '" & strArr & "%'")
                                Dim strOthSource As Double = Convert.ToDouble(IIf(IsDBNull(drOsd.Item("Col7")), 0, drOsd.Item("Col7")))
                                depoARY += strOthSource
                                Dim strCol2 As String = IIf(IsDBNull(drOsd.Item("Col2")), "", drOsd.Item("Col2"))
                                lstStr.Add(strCol2)
                            Next
                            For Each drOsd As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Bank FDR Interest' And Col2 Like '" & strArr & "%'")
                                drOsd.Item("HeadName") = drOsd.Item("HeadName").ToString & "-Duplicate"
                            Next
                        End If
                    End If
                Next
            End If
            txtAISDeposite.Text = depoARY

            'Interest on IT Refund

            Dim refARY As Double = 0
            ' Same pattern for Col1 "Interest on IT Refund", feeding txtAISRefund.
            If dtTmp.Select("HeadName like 'OS-%'").Length > 0 Then
                Dim lstStr As New List(Of String)
                For Each drIncOSI As DataRow In dtTmp.Select("HeadName like 'OS-%'And Col1='Interest on IT Refund'")
                    Dim dtrVal As String = IIf(IsDBNull(drIncOSI.Item("Col2")), "", drIncOSI.Item("Col2"))
                    Dim strArr As String
                    strArr = dtrVal.Split("(")(0).Trim
                    strArr = strArr.Replace("'", "")
                    Dim dtrHead As String = IIf(IsDBNull(drIncOSI.Item("HeadName")), "", drIncOSI.Item("HeadName"))
                    If Not dtrHead.Contains("-Duplicate") And Not lstStr.Contains(dtrVal) Then
                        If strArr.Length > 6 Then strArr = strArr.Substring(0, strArr.Length - 6)
                        Dim Div1 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-TDSTCS' And Col1='Interest on IT Refund' And Col2 Like '" & strArr & "%'").ToString)
                        Dim Div2 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-SFT' And Col1='Interest on IT Refund' And Col2 Like '" & strArr & "%'").ToString)
                        If Div2 > Div1 Then
                            For Each drInR As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Interest on IT Refund' And Col2 Like '" & strArr & "%'")
                                Dim strOthSource As Double = Convert.ToDouble(IIf(IsDBNull(drInR.Item("Col7")), 0, drInR.Item("Col7")))
                                Dim strCol2 As String = IIf(IsDBNull(drInR.Item("Col2")), "", drInR.Item("Col2"))
                                lstStr.Add(strCol2)
                                refARY += strOthSource
                            Next
                            For Each drInR As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Interest on IT Refund' And Col2 Like '" & strArr & "%'")
                                drInR.Item("HeadName") = drInR.Item("HeadName").ToString & "-Duplicate"
                            Next
                        Else
                            For Each drInR As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Interest on IT Refund' And Col2 Like '" & strArr & "%'")
                                Dim strOthSource As Double = Convert.ToDouble(IIf(IsDBNull(drInR.Item("Col7")), 0, drInR.Item("Col7")))
                                refARY += strOthSource
                                Dim strCol2 As String = IIf(IsDBNull(drInR.Item("Col2")), "", drInR.Item("Col2"))
                                lstStr.Add(strCol2)
                            Next
                            For Each drInR As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Interest on IT Refund' And Col2 Like '" & strArr & "%'")
                                drInR.Item("HeadName") = drInR.Item("HeadName").ToString & "-Duplicate"
                            Next
                        End If
                    End If
                Next
            End If
            txtAISRefund.Text = refARY

            'Insurance Policy
            Dim licARY As Double = 0
            ' Same pattern for Col1 "Life Insurance Policy Receipt", feeding txtAISLicpolicy.
            If dtTmp.Select("HeadName like 'OS-%'").Length > 0 Then
                Dim lstStr As New List(Of String)
                For Each drIncLic As DataRow In dtTmp.Select("HeadName like 'OS-%' And Col1='Life Insurance Policy Receipt'")
                    Dim dtrVal As String = IIf(IsDBNull(drIncLic.Item("Col2")), "", drIncLic.Item("Col2"))
                    Dim strArr As String
                    strArr = dtrVal.Split("(")(0).Trim
                    strArr = strArr.Replace("'", "")
                    Dim dtrHead As String = IIf(IsDBNull(drIncLic.Item("HeadName")), "", drIncLic.Item("HeadName"))
                    If Not dtrHead.Contains("-Duplicate") And Not lstStr.Contains(dtrVal) Then
                        If strArr.Length > 6 Then strArr = strArr.Substring(0, strArr.Length - 6)
                        Dim Div1 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-TDSTCS' And Col1='Life Insurance Policy Receipt' And Col2 Like '" & strArr & "%'").ToString)
                        Dim Div2 As Double = Val(dtTmp.Compute("sum(col7)", "HeadName='OS-SFT' And Col1='Life Insurance Policy Receipt' And Col2 Like '" & strArr & "%'").ToString)
                        If Div2 > Div1 Then
                            For Each drLic As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Life Insurance Policy Receipt' And Col2 Like '" & strArr & "%'")
                                Dim strLicPolicy As Double = Convert.ToDouble(IIf(IsDBNull(drLic.Item("Col7")), 0, drLic.Item("Col7")))
                                Dim strCol2 As String = IIf(IsDBNull(drLic.Item("Col2")), "", drLic.Item("Col2"))
                                lstStr.Add(strCol2)
                                licARY += strLicPolicy
                            Next
                            For Each drLic As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Life Insurance Policy Receipt' And Col2 Like '" & strArr & "%'")
                                drLic.Item("HeadName") = drLic.Item("HeadName").ToString & "-Duplicate"
                            Next
                        Else
                            For Each drLic As DataRow In dtTmp.Select("HeadName='OS-TDSTCS' And Col1='Life Insurance Policy Receipt' And Col2 Like '" & strArr & "%'")
                                Dim strLicPolicy As Double = Convert.ToDouble(IIf(IsDBNull(drLic.Item("Col7")), 0, drLic.Item("Col7")))
                                refARY += strLicPolicy
                                Dim strCol2 As String = IIf(IsDBNull(drLic.Item("Col2")), "", drLic.Item("Col2"))
                                lstStr.Add(strCol2)
                                licARY += strLicPolicy
                            Next
                            For Each drLic As DataRow In dtTmp.Select("HeadName='OS-SFT' And Col1='Life Insurance Policy Receipt' And Col2 Like '" & strArr & "%'")
                                drLic.Item("HeadName") = drLic.Item("HeadName").ToString & "-Duplicate"
                            Next
                        End If
                    End If
                Next
            End If
            txtAISLicpolicy.Text = licARY
            'Business Profession
            txtAISBP.Text = Val(dtTmp.Compute("sum(col7)", "HeadName='BP'").ToString)
            'SFT and TDS for CG Complicated Hence kept in Compare the manually

            txtAISSTCG.Text = Val(dtTmp.Compute("sum(col7)-sum(col11)", "HeadName='CG' and Col15 Like'Short%'").ToString)
            ' Capital gains come from CG rows split by whether Col15 starts with "Short" or
            ' "Long", each computed as total col7 minus total col11. CG rows whose Col1 is "Land"
            ' are then added to long-term on col7 alone. Example: long rows with col7 900000 and
            ' col11 600000 give 300000, and a Land row of 200000 raises it to 500000. A negative
            ' result is kept as is.
            txtAISLTCG.Text = Val(dtTmp.Compute("sum(col7)-sum(col11)", "HeadName='CG' and Col15 Like 'Long%'").ToString)
            txtAISLTCG.Text = Val(txtAISLTCG.Text) + Val(dtTmp.Compute("sum(col7)", "HeadName='CG' and Col1='Land'").ToString)


            ' GST, advance tax and house property are plain sums of col7 over the rows with
            ' HeadName GSTT, AdvTax and HP; when no row matches, Val of the DBNull result gives 0.
            txtAISGST.Text = Val(dtTmp.Compute("sum(col7)", "HeadName='GSTT'").ToString)

            txtAISAdv.Text = Val(dtTmp.Compute("sum(col7)", "HeadName='AdvTax'").ToString)

            txtAISHP.Text = Val(dtTmp.Compute("sum(col7)", "HeadName='HP'").ToString)

        End If
        'save in the dataset
        UpdateDataSet(StrSql, dtTmp)
        dtTmp.Clear()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each tick advances ProgressBar1 by one and shows the counter as a percentage; the timer
    ''' disables itself once the counter passes 100.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value = ProgressBar1.Value + 1
        Label1.Text = i & " % "
        i += 1
        If i > 100 Then
            Timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After a Yes to the confirmation, makes sure IncomeHeads has a row for the assessee and year,
    ''' then fills the ticked heads from AISReport. A stored row whose Sal, HP, BP, CG and OS all
    ''' read as the string "0" is deleted from the database. When the query returned no row, a new
    ''' row takes 1 or 0 from the head checkboxes, with OS set if either other sources or dividends
    ''' is ticked.
    ''' </summary>
    Private Sub btnFillIncomeHeads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillIncomeHeads.Click
        Dim dr As DataRow

        If ShowDialogMSG("Are you sure want to Delete existing Data on selected Income Heads and Insert as per AIS Data.") = Windows.Forms.DialogResult.Yes Then
            ' From here, any runtime error jumps to L1, which logs and reports it and resumes at
            ' L0 to leave the sub. Steps that already ran before the error stay in effect.
            On Error GoTo L1
            'Adding Atleast a single row in incomeheads table
            StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dtIncomeHead = GetTable(StrSql)
            If dtIncomeHead.Rows.Count > 0 Then
                If dtIncomeHead.Rows(0)("Sal").ToString = "0" And dtIncomeHead.Rows(0)("HP").ToString = "0" And dtIncomeHead.Rows(0)("BP").ToString = "0" And dtIncomeHead.Rows(0)("CG").ToString = "0" And dtIncomeHead.Rows(0)("OS").ToString = "0" Then
                    StrSql = "Delete from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                    RunSql(StrSql)
                End If
            End If
            If dtIncomeHead.Rows.Count = 0 Then
                dr = dtIncomeHead.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY
                dr("Sal") = IIf(chkSal.Checked = True, 1, 0)
                dr("HP") = IIf(chkHP.Checked = True, 1, 0)
                dr("BP") = IIf(ChkBP.Checked = True, 1, 0)
                dr("CG") = IIf(chkCG.Checked = True, 1, 0)
                If chkOS.Checked = True Or chkDiv.Checked Then
                    dr("OS") = 1
                Else
                    dr("OS") = 0
                End If
                dtIncomeHead.Rows.Add(dr)
                UpdateDataSet(StrSql, dtIncomeHead) 'Update the dataset
            End If

            FillAISReporttoIncomeHeads()
            ShowMessage("Data saved in Income Head Successfully..")
        End If
L0:
        Exit Sub
' The context string is only passed to the logger; Resume L0 clears the error and exits through
' Exit Sub.
L1:
        ClsError.LogError("frmHouseProperty - SaveData()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the AISReport rows for the assessee and year and blanks the
    ''' txtAIS boxes. CheckIncHead is not rerun, so the head checkboxes and the fill button keep
    ''' their state until the next import.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ShowDialogMSG("Do you want to delete data?") = Windows.Forms.DialogResult.Yes Then
            StrSql = "Delete from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)
            txtAISSal.Text = ""
            txtAISAdv.Text = ""
            txtAISDeposite.Text = ""
            txtAISDiv.Text = ""
            txtAISGST.Text = ""
            txtAISLTCG.Text = ""
            txtAISSTCG.Text = ""
            txtAISHP.Text = ""
            txtAISLTCG.Text = ""
            txtAISRefund.Text = ""
            txtAISSaving.Text = ""
            txtAISLicpolicy.Text = ""
            txtAISBP.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reloads the assessee row and derives the PDF password as the lower-case PAN followed by the
    ''' DOB string with slashes removed; a PAN "ABCDE1234F" and DOB "01/02/1990" give
    ''' "abcde1234f01021990". The button caption doubles as state: "Save AIS Pdf File" fetches or
    ''' copies the PDF, and "Open AIS Pdf File" opens the saved copy. Without a shared folder path
    ''' nothing is saved, and the settings form is brought up instead.
    ''' </summary>
    Private Sub btnSaveAIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAIS.Click
        StrSql = "select * from AssesseeInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        dtAssessee = GetTable(StrSql)
        Dim SelPAN As String = dtAssessee.Rows(0)("PAN").ToString
        Dim PassWord As String = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        Else
            If btnSaveAIS.Text = "Save AIS Pdf File" Then

                ' Yes runs the browser download and then calls the watcher handler directly with
                ' Nothing arguments, which that handler never reads. Decryption is therefore
                ' attempted as soon as SaveAISPDF returns, without waiting for a watcher event.
                If ShowDialogMSG("Are you sure want to Download AIS Pdf file? Click on 'Yes' for Download,Click 'No' for Save Manually") = Windows.Forms.DialogResult.Yes Then
                    SaveAISPDF()
                    fswAISPDF_Created(Nothing, Nothing)
                Else
                    ' No lets the user pick a PDF, which is copied to the shared AIS folder as
                    ' PAN_AY_AIS.pdf and handed to TPPDFNew.exe with the password from the
                    ' assessee index form's PAN-DOB box. File.Copy is called without overwrite, so
                    ' it throws if that target already exists.
                    Dim OpenFDia As New OpenFileDialog
                    OpenFDia.Filter = "AIS File-pdf|*.pdf|All Files|*.*"
                    OpenFDia.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    OpenFDia.Title = "AIS"
                    If OpenFDia.ShowDialog() = DialogResult.OK Then
                        If Not IO.Directory.Exists(strSharedFolderPath & "\AIS") Then
                            IO.Directory.CreateDirectory(strSharedFolderPath & "\AIS")
                        End If
                        Dim pdfPassword As String = frmAssesseeIndex.txtPANDOB.Text
                        Dim Input As String = OpenFDia.FileName
                        Dim obutput As String = (Trim(strSharedFolderPath & "\AIS\" & SelPAN & "_" & strAY.ToString) & "_AIS.pdf")
                        File.Copy(Input, obutput)
                        ' Shell does not wait for the tool to finish, so the caption switch below
                        ' can happen before the output is written.
                        Shell(Application.StartupPath & "\TPPDFNew.exe """ & Input & """ """ & (obutput) & """ decrypt """ & pdfPassword & """ 10100000 """, AppWinStyle.MinimizedFocus, False)
                        If Not IO.File.Exists(obutput) Then System.Threading.Thread.Sleep(3000)
                        btnSaveAIS.Text = "Open AIS Pdf File"
                        btnSaveAIS.ForeColor = Color.Red
                    End If
                End If
            ElseIf btnSaveAIS.Text = "Open AIS Pdf File" Then
                ' Opening copies the derived password to the clipboard for the user to paste into
                ' the viewer and opens the file through explorer. The file name is rebuilt from
                ' the same PAN and year parts used when saving.
                If IO.File.Exists((Trim(strSharedFolderPath & "\AIS\" & SelPAN & "_" & strAY.ToString) & "_AIS.pdf")) Then

                    ShowDialogMSG("For open AIS pdf file please enter AIS file password by pressing 'clrl+V' or by 'right clicking' of mouse button and select paste option. ")
                    Shell("explorer """ & Trim(strSharedFolderPath & "\AIS\" & SelPAN & "_" & strAY.ToString) & "_AIS.pdf""", AppWinStyle.MaximizedFocus, False)
                    Clipboard.SetText(PassWord)
                Else
                    ShowErrorMessage("Please check whether the AIS Pdf file is valid or not?")
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Empties the Download folder of PDFs first, subfolders included, so the file
    ''' fswAISPDF_Created picks up afterwards is the new download. The browser comes from the
    ''' DefaultWebBrowser setting: "Chrome", "FireFox" and "Edge" map to themselves, any other value
    ''' maps to "IE", and a missing setting maps to "Chrome".
    ''' </summary>
    Private Sub SaveAISPDF()
        If Directory.Exists(Application.StartupPath & "\Download") Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(foundFile)
            Next
        End If
        Dim objasstid As Integer = BriteRexMain.intAssesseeNo
        Dim defaultBrowser As String = "Chrome"
        Dim ObjDriverSA As DriverforAutomation
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            defaultBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString
            Select Case defaultBrowser
                Case "Chrome"
                    ObjDriverSA = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
                Case "FireFox"
                    ObjDriverSA = New DriverforAutomation("FireFox", Application.StartupPath & "\Download\")
                Case "Edge"
                    ObjDriverSA = New DriverforAutomation("Edge", Application.StartupPath & "\Download\")
                Case Else
                    ObjDriverSA = New DriverforAutomation("IE", Application.StartupPath & "\Download\")
            End Select
        Else
            ObjDriverSA = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
        End If
        ' Logs in to the portal with the assessee's PAN. Each wait loop below polls the page while
        ' pumping UI messages. A loop leaves the method when the driver closes, when the URL turns
        ' empty, or when the page shows one of the listed messages that stop the login.
        Dim Url As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        ObjDriverSA.Navigate(Url)
        Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        ObjDriverSA.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        ObjDriverSA.ClickById("panAdhaarUserId")
        ObjDriverSA.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0)("PAN").ToString)
        ObjDriverSA.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        Do
            If ObjDriverSA.DriverClose Then Exit Sub
            If ObjDriverSA.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
            If ObjDriverSA.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
            If ObjDriverSA.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then Exit Sub
            If ObjDriverSA.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then Exit Sub
            If ObjDriverSA.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until ObjDriverSA.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password")

        ' Enters eFilePwd and presses Enter, then loops until the URL contains "dashboard". Along
        ' the way it dismisses the active-session popup and the welcome screen if they appear, and
        ' gives up on "Invalid Password".
        ObjDriverSA.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        ObjDriverSA.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString)
        System.Threading.Thread.Sleep(1500)
        ObjDriverSA.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        Do
            If ObjDriverSA.DriverClose Then Exit Sub
            If ObjDriverSA.GetContent("body").ToString.Contains("Invalid Password") Then Exit Sub
            If Not ObjDriverSA.GetContent("body").ToString.Contains("session is currently active") = Nothing Then
                ObjDriverSA.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If ObjDriverSA.Url.Contains("welcomeScreen") Then
                ObjDriverSA.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If ObjDriverSA.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until ObjDriverSA.Url.Contains("dashboard")
        ' Waits out the dashboard's "Loading" text, scrolls to the top and checks the dashboard
        ' URL again before clicking into AIS.
        Do While ObjDriverSA.GetContent("body").ToString.Contains("Loading")
            If ObjDriverSA.Url = "" Then Exit Sub
            Application.DoEvents()
            If ObjDriverSA.DriverClose Then Exit Sub
        Loop
        System.Threading.Thread.Sleep(100)
        ObjDriverSA.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(300)
        Do
            If ObjDriverSA.DriverClose Then Exit Sub
            If blnChromeNothing Then Exit Sub
            If ObjDriverSA.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until ObjDriverSA.Url.Contains("dashboard")
        System.Threading.Thread.Sleep(400)
        ' AIS opens in a second browser tab, hence SwitchToTab(1) and the longer pause before its
        ' URL is polled for the instructions page.
        ObjDriverSA.ClickByXpath("//*[@id='AIS']/span")
        System.Threading.Thread.Sleep(300)
        ObjDriverSA.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
        System.Threading.Thread.Sleep(1000)
        ObjDriverSA.SwitchToTab(1)
        System.Threading.Thread.Sleep(4000)
        Do
            If ObjDriverSA.DriverClose Then Exit Sub
            If blnChromeNothing Then Exit Sub
            If ObjDriverSA.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until ObjDriverSA.Url.Contains("instructions")
        System.Threading.Thread.Sleep(300)
        ' Moves to the AIS home view, then clicks the download icon on the card and the button
        ' inside the download dialog.
        ObjDriverSA.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
        Do
            If ObjDriverSA.DriverClose Then Exit Sub
            If blnChromeNothing Then Exit Sub
            If ObjDriverSA.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until ObjDriverSA.Url.Contains("home")
        System.Threading.Thread.Sleep(300)
        ObjDriverSA.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")
        System.Threading.Thread.Sleep(300)
        ObjDriverSA.ClickByXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[2]/button")
        System.Threading.Thread.Sleep(300)
        ' When the dialog offers "Go To Activity History", the download is taken from the first
        ' row of the activity grid. Otherwise the dialog is closed, the AIS tab is left through
        ' its header menu and confirmation dialogs, and control returns to tab 0 to click through
        ' the portal's own buttons.
        If ObjDriverSA.getInnerTextbyXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[3]/button") = "Go To Activity History" Then
            System.Threading.Thread.Sleep(300)
            ObjDriverSA.ClickByXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[3]/button")
            System.Threading.Thread.Sleep(300)
            Do
                If ObjDriverSA.DriverClose Then Exit Sub
                If blnChromeNothing Then Exit Sub
                If ObjDriverSA.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until ObjDriverSA.Url.Contains("activity-history")
            ObjDriverSA.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-activity-history/div/div/div[2]/div/div/div/div[3]/div/app-activity-grid/div/table/tbody/tr[1]/td[8]/span[2]/a")
        Else
            System.Threading.Thread.Sleep(1000)
            ObjDriverSA.ClickByXpath("//*[@id='mat-dialog-0']/app-download/div[1]/div[2]")
            System.Threading.Thread.Sleep(500)
            ObjDriverSA.ClickByXpath("/html/body/app-root/app-index/div/app-header/header/div/div/button")
            System.Threading.Thread.Sleep(500)
            ObjDriverSA.ClickByXpath("/html/body/app-root/app-index/div/app-header/header/div/div/div/button")
            System.Threading.Thread.Sleep(500)
            ObjDriverSA.ClickByXpath("//*[@id='mat-dialog-1']/app-logout-alert/div[4]/button[2]")
            System.Threading.Thread.Sleep(500)
            ObjDriverSA.ClickByXpath("//*[@id='mat-dialog-2']/app-logout-alert/div[4]/button")
            System.Threading.Thread.Sleep(500)

            ObjDriverSA.SwitchToTab(0)
            System.Threading.Thread.Sleep(500)

            ObjDriverSA.ClickByXpath("//*[@id='annualInformation']/div/div/div[3]/button[1]")
            System.Threading.Thread.Sleep(500)
            ObjDriverSA.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button")
            System.Threading.Thread.Sleep(500)
            ObjDriverSA.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
        End If
        ' Pointing the watcher at the Download folder makes a file created there raise
        ' fswAISPDF_Created; the driver is disposed afterwards.
        fswAISPDF.Path = Application.StartupPath & "\Download"
        ObjDriverSA.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Deletes the saved PDF named from the PAN shown on the assessee index form and resets the
    ''' button to its Save state. File.Delete raises no error when the file is already gone, as long
    ''' as the AIS folder exists.
    ''' </summary>
    Private Sub PictureBoxAISDelete_Click(sender As Object, e As EventArgs) Handles PictureBoxAISDelete.Click
        Dim SelPAN As String = frmAssesseeIndex.txtPAN.Text
        If ShowDialogMSG("Are you sure want to delete AIS/TIS file ") = DialogResult.Yes Then
            IO.File.Delete((Trim(strSharedFolderPath & "\AIS\" & SelPAN & "_" & strAY.ToString) & "_AIS.pdf"))
            btnSaveAIS.Text = "Save AIS Pdf File"
            btnSaveAIS.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Decrypts a downloaded PDF into the shared folder and opens it. It runs both from the watcher
    ''' and directly after SaveAISPDF. It pauses a second first, rebuilds the password as in
    ''' btnSaveAIS_Click, and creates the AIS folder when it is missing.
    ''' </summary>
    Private Sub fswAISPDF_Created(sender As Object, e As IO.FileSystemEventArgs) Handles fswAISPDF.Created
        System.Threading.Thread.Sleep(1000)
        StrSql = "select * from AssesseeInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        dtAssessee = GetTable(StrSql)
        Dim SelPAN As String = dtAssessee.Rows(0)("PAN").ToString
        Dim PassWord As String = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        Dim SelAssesseeNo As Integer = BriteRexMain.intAssesseeNo
        Dim sNewDirectory As String = Application.StartupPath & "\Download"
        Dim dowoldname As String = Path.GetFileName(sNewDirectory)
        If Not IO.Directory.Exists(strSharedFolderPath & "\AIS\") Then
            IO.Directory.CreateDirectory(strSharedFolderPath & "\AIS\")
        End If
        Dim f2 As String = Application.StartupPath & "\Download\"
        Dim h2 As IO.DirectoryInfo = New IO.DirectoryInfo(f2)
        Dim cv2 As IO.FileInfo() = h2.GetFiles()
        Dim KK2 As String = ""
        ' Only the top level of Download is scanned, and when several PDFs are present the last
        ' one enumerated wins; the clean-up in SaveAISPDF is what narrows this to the fresh
        ' download.
        For Each f1 As IO.FileInfo In cv2
            If f1.Extension = ".pdf" Then
                Dim fullFilePath As String = IO.Path.GetFullPath(f1.FullName)
                KK2 = fullFilePath
            End If
        Next
        ' With no PDF found, KK2 stays empty and the method does nothing more.
        If KK2.EndsWith(".pdf") Then
            Dim inputFilePath As String = KK2
            Dim outputFilePath As String = ""
            outputFilePath = (Trim(strSharedFolderPath & "\AIS\" & SelPAN & "_" & strAY.ToString) & "_AIS.pdf")
            ' TPPDFNew.exe is launched without waiting, and the source file is deleted a second
            ' later. The decrypted copy is then opened through explorer under the same name the
            ' Open branch of btnSaveAIS_Click looks for.
            Shell(Application.StartupPath & "\TPPDFNew.exe """ & inputFilePath & """ """ & (outputFilePath) & """ decrypt """ & PassWord & """ 10100000 """, AppWinStyle.MinimizedFocus, False)
            If Not IO.File.Exists(outputFilePath) Then System.Threading.Thread.Sleep(3000)
            btnSaveAIS.ForeColor = Color.Red
            btnSaveAIS.Text = "Open AIS Pdf File"
            If IO.File.Exists(inputFilePath) Then
                System.Threading.Thread.Sleep(1000)
                IO.File.Delete(inputFilePath)
            End If
            Shell("explorer """ & Trim(strSharedFolderPath & "\AIS\" & SelPAN & "_" & strAY.ToString) & "_AIS.pdf""", AppWinStyle.MaximizedFocus, False)
        End If
    End Sub

    ''' <summary>
    ''' Shows a wait cursor while clsDownload fetches the Chrome driver, then reports success.
    ''' </summary>
    Private Sub lblChromeDriver_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim objDownload As New clsDownload
        objDownload.ChromeDownload()
        Me.Cursor = Cursors.Default
        ShowMessage("Chrome Driver Update Successfully.")
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles ChkRoundUp.CheckedChanged

    End Sub
End Class
