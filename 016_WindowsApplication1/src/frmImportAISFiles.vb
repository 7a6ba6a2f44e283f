''' <summary>
''' Compares the amounts already entered in the software for the current assessee and assessment
''' year with the amounts held in the AISReport table, and can copy the AIS amounts into income
''' heads. On load, FillSoftwareDetails fills the software-side boxes from several tables and then
''' calls FillFromAISReport, which fills the AIS-side boxes. CheckIncHead then ticks a head's
''' checkbox when its AIS amount is nonzero. Importing reads a browsed file through clsAISImport and
''' refreshes the AIS boxes. Fill Income Heads makes sure an IncomeHeads row exists and then passes
''' the AISReport rows and the ticked heads to clsAISImport. All queries share the global StrSql
''' together with intAssesseeNo and strAY.
''' </summary>
Public Class frmImportAISFiles
    Private Sub frmImportFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Import AIS Report - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        TextBackColorSubForm(Me)
        FillSoftwareDetails()
        ' CheckIncHead must come after FillSoftwareDetails, because it reads the AIS boxes that
        ' FillFromAISReport fills inside that call.
        CheckIncHead()
    End Sub
    Private Sub CheckAISImportDate()
        Dim dtdwndate As String
        ' The label changes only when the stored trigger value parses as a date; otherwise it
        ' keeps its previous text.
        dtdwndate = ReadWorkDoneTriggered("AISReport Downloaded", intAssesseeNo, strAY)
        If IsDate(dtdwndate) = True Then
            lblAISDate.Text = "AIS Details Upto:: " & Format(CDate(dtdwndate), "dd/MM/yyyy")
        End If
    End Sub
    ''' <summary>
    ''' Val gives 0 for empty or non-numeric text, so a blank AIS box clears its checkbox. For
    ''' example, LTCG "0" and STCG "1500" still tick chkCG.
    ''' </summary>
    Private Sub CheckIncHead()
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
        ' Other sources is ticked if any of the refund, saving or deposit interest amounts is
        ' nonzero; dividends have their own checkbox.
        If Val(txtAISRefund.Text) <> 0 Or Val(txtAISSaving.Text) <> 0 Or Val(txtAISDeposite.Text) <> 0 Then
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


    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim objAISimport As New clsAISImport
        Dim filepath As String
        Dim ImportSuccessfull As Boolean
        ' BrowseAISFile returns a path, and File.Exists returns False for an empty path, so a
        ' cancelled browse imports nothing.
        filepath = objAISimport.BrowseAISFile
        ' The checkbox chooses the import routine: ticked uses ImportSFTAISJsonData, unticked uses
        ' ImportAISJsonData.
        If ChkAISJson.Checked = True Then
            ShowMessage("It will Import All details(including Dividend and Interest Income) from Both TDS-TCS and SFT .Kindly check the both income after import AIS Json Manually")
            If System.IO.File.Exists(filepath) Then
                objAISimport.ImportSFTAISJsonData(filepath)
            End If
        Else
            If System.IO.File.Exists(filepath) Then
                objAISimport.ImportAISJsonData(filepath)
            End If
        End If

        If ImportSuccessfull = True Then
            FillFromAISReport()
            ShowMessage("File Imported Successfully..")
        Else
            FillFromAISReport()
            Exit Sub
        End If
        CheckIncHead()
    End Sub

   
    Private Sub btnDownloadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadFile.Click
        Dim qck As New QuickLinkUtility
        ' The browser name comes from the application-settings row whose KeyName is
        ' DefaultWebBrowser, falling back to "Chrome". The PAN and e-filing password come from the
        ' first assessee row.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            qck.QuicklinksFileDownload("AIS_REPORT", dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString, dtAssessee.Rows(0).Item("PAN").ToString, dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Else
            qck.QuicklinksFileDownload("AIS_REPORT", "Chrome", dtAssessee.Rows(0).Item("PAN").ToString, dtAssessee.Rows(0).Item("eFilePwd").ToString)
        End If
        ' The form closes after the download is started.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a comma-prefixed list of ticked heads, e.g. CG and Div ticked gives ", CG, Div". It
    ''' then hands that list and every AISReport row for this assessee and year to FillToIncomeHead.
    ''' The tokens follow the HeadName values summed in FillFromAISReport.
    ''' </summary>
    Private Sub FillAISReporttoIncomeHeads()
        StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim Incstr As New System.Text.StringBuilder

        If chkCG.Checked = True Then
            Incstr.Append(", CG")
        End If
        If chkSal.Checked = True Then
            Incstr.Append(", sal")
        End If
        If chkOS.Checked = True Then
            Incstr.Append(", OS")
        End If
        If chkDiv.Checked = True Then
            Incstr.Append(", Div")
        End If
        If chkAdv.Checked = True Then
            Incstr.Append(", AdvTax")
        End If
        If chkGST.Checked = True Then
            Incstr.Append(", GSTT")
        End If
        If chkHP.Checked = True Then
            Incstr.Append(", HP")
        End If

        Dim objAISimport As New clsAISImport
        objAISimport.FillToIncomeHead(dt, Incstr)
    End Sub
    Private Sub FillSoftwareDetails()
        '*****************************Fill Total Taxpro Data*********************************************************


        If blnIsMySql = False Then
            StrSql = "select sum(CONVERT( bigint,TotalSalary)) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Else
            StrSql = "select sum(TotalSalary) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        End If
        ' Val turns the returned value's text into a number, so empty text becomes 0.
        txtTPSal.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)

        ' Short-term gain is STCG111A plus STCGOther, and long-term gain is LTCG10 plus LTCG20,
        ' both added in SQL. Only the first row is read; with no row, both boxes keep their
        ' current text.
        StrSql = "select HPIncome,(STCG111A+STCGOther) as STCG, (LTCG10+LTCG20) as LTCG from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtTPLTCG.Text = dt.Rows(0).Item("LTCG").ToString
            txtTPSTCG.Text = dt.Rows(0).Item("STCG").ToString
        End If
        dt.Clear()

        ' The amounts are grouped by source, and the Select Case maps four source names to their
        ' boxes; any other source is ignored.
        StrSql = "select strOthIncomeSource,sum(OthIncome) as OthIncome from OthIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by strOthIncomeSource"
        dt = Connect.GetTable(StrSql)
        For ctr As Int16 = 0 To dt.Rows.Count - 1
            Select Case dt.Rows(ctr).Item("strOthIncomeSource")
                Case "Dividend"
                    txtTPDiv.Text = Val(dt.Rows(ctr).Item("OthIncome").ToString)
                Case "Bank Saving A/c Interest"
                    txtTPSaving.Text = Val(dt.Rows(ctr).Item("OthIncome").ToString)
                Case "Bank FDR Interest"
                    txtTPDeposite.Text = Val(dt.Rows(ctr).Item("OthIncome").ToString)
                Case "Interest on IT Refund"
                    txtTPRefund.Text = Val(dt.Rows(ctr).Item("OthIncome").ToString)
            End Select
        Next


        StrSql = "select sum(ChallanAmount) as ChallanAmount from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        txtTPAdv.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "select sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        txtTPGST.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)

        ' The rent total follows the same split as salary, converting to bigint only on the
        ' non-MySQL path.
        If blnIsMySql = False Then
            StrSql = "select sum(CONVERT( bigint,RentReceived)) from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Else
            StrSql = "select sum(RentReceived) from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        End If
        txtTPHP.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        dt.Clear()

        ' Filling the AIS side last means both columns are populated before the load handler runs
        ' CheckIncHead.
        FillFromAISReport()

    End Sub
    ''' <summary>
    ''' DataTable.Compute aggregates col7 over the rows matching each filter. A sum over no matching
    ''' rows returns DBNull, whose text is empty, so Val shows 0. When the table has no rows at all,
    ''' the boxes are left unchanged.
    ''' </summary>
    Public Sub FillFromAISReport()
        StrSql = "Select * from AISReport where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtAISSal.Text = Val(dt.Compute("sum(col7)", "HeadName='Sal'").ToString)

            txtAISDiv.Text = Val(dt.Compute("sum(col7)", "HeadName='Div'").ToString)
            txtAISSaving.Text = Val(dt.Compute("sum(col7)", "HeadName='OS' and Col1='Bank Saving A/c Interest'").ToString)
            txtAISDeposite.Text = Val(dt.Compute("sum(col7)", "HeadName='OS' and Col1='Bank FDR Interest'").ToString)
            txtAISRefund.Text = Val(dt.Compute("sum(col7)", "HeadName='OS' and Col1='Interest on IT Refund'").ToString)

            ' Capital gains are col7 minus col11 over CG rows whose Col15 starts with Short or
            ' Long. For example, long rows with col7 500000 and col11 300000 give 200000.
            txtAISSTCG.Text = Val(dt.Compute("sum(col7)-sum(col11)", "HeadName='CG' and Col15 Like'Short%'").ToString)
            txtAISLTCG.Text = Val(dt.Compute("sum(col7)-sum(col11)", "HeadName='CG' and Col15 Like 'Long%'").ToString)
            ' The col7 of CG rows whose Col1 is Land is then added to the long-term figure, e.g.
            ' 200000 + 100000 = 300000.
            txtAISLTCG.Text = Val(txtAISLTCG.Text) + Val(dt.Compute("sum(col7)", "HeadName='CG' and Col1='Land'").ToString)

            txtAISGST.Text = Val(dt.Compute("sum(col7)", "HeadName='GSTT'").ToString)

            txtAISAdv.Text = Val(dt.Compute("sum(col7)", "HeadName='AdvTax'").ToString)
            txtAISHP.Text = Val(dt.Compute("sum(col7)", "HeadName='HP'").ToString)
        End If
        dt.Clear()
    End Sub
  
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The counter is kept by the form and shown as the percentage; each tick advances the bar by
    ''' one, and the timer stops once the counter passes 100.
    ''' </summary>
    Dim i As Integer
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value = ProgressBar1.Value + 1
        Label1.Text = i & " % "
        i += 1
        If i > 100 Then
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub btnFillIncomeHeads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillIncomeHeads.Click
        ' IncomeHeads gets a new row only when none exists for this assessee and year; an existing
        ' row is left as it is.
        If ShowDialogMSG("Are you sure want to Delete existing Data on selected Income Heads and Insert as per AIS Data.") = Windows.Forms.DialogResult.Yes Then
            StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dtIncomeHead = Connect.GetTable(StrSql)
            If dtIncomeHead.Rows.Count = 0 Then
                Dim drIncomeHead As DataRow = dtIncomeHead.NewRow
                drIncomeHead.Item("AssesseeNo") = intAssesseeNo.ToString
                drIncomeHead.Item("AY") = strAY
                ' Flags are stored as 1 or 0, and house property and business are set to 0.
                drIncomeHead.Item("Sal") = IIf(chkSal.Checked = True, 1, 0)
                drIncomeHead.Item("HP") = 0
                drIncomeHead.Item("BP") = 0
                drIncomeHead.Item("CG") = IIf(chkCG.Checked = True, 1, 0)
                ' OS is set when either other-sources interest or dividends are ticked.
                If chkOS.Checked = True Or chkDiv.Checked = True Then
                    drIncomeHead.Item("OS") = 1
                Else
                    drIncomeHead.Item("OS") = 0
                End If
                dtIncomeHead.Rows.Add(drIncomeHead)
                Connect.UpdateDataSet(StrSql, dtIncomeHead)
            End If

            ' After the row is ensured, the AIS amounts are copied to the ticked heads.
            FillAISReporttoIncomeHeads()
            ShowMessage("Data saved in Income Head Successfully..")
        End If


    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ShowDialogMSG("Do you want to delete data?") = Windows.Forms.DialogResult.Yes Then
            ' Every AISReport row for this assessee and year is removed before the AIS boxes are
            ' blanked.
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
        End If
    End Sub

    Private Sub ChkAISJson_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkAISJson.CheckedChanged
        ' The note appears only when the box is ticked, not when it is cleared.
        If ChkAISJson.Checked = True Then
            ShowMessage("Select if want to import AIS Json manually, it will Import All details(including Dividend and Interest income) from Both TDS-TCS and SFT .Kindly check the both income after import AIS Json Manually")
        End If
    End Sub

End Class
