' Sets up the updated-return (ITR-U) screen for the current assessee and assessment year. On load
' it styles the panels and tabs, fills the return-type list, and limits the return grid's first
' column to two follow-on years through AYYear. LoadFormData then either restores saved ITRU,
' ITRUDep and ITRUTaxDetails rows, or picks the updated-return option by date and calls FillFromDB
' to prefill from the assessee, ReturnInfo, tax-detail and interest data. All of it reads shared
' state: strAY, strAYLeft, intAssesseeNo, dtAssessee, dtTaxDetails, the StrSql buffer and the
' return chosen on frmTaxDetail. Load errors are logged and reported, and the form stays open with
' whatever was filled so far.
Option Strict Off
Option Explicit On
Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AYYear runs before LoadFormData so that the year drop-down cells exist before saved years
    ''' are written into them. The label is set to the computation text first so that LoadFormData
    ''' can overwrite it when saved data is found.
    ''' </summary>
    Private Sub ITR1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to PROC_ERR. That handler logs the procedure name, shows the
        ' report and resumes at PROC_EXIT, so the form still opens, partly filled.
        On Error GoTo PROC_ERR
        WindowState = FormWindowState.Maximized
        Label1.Text = "ITR-U A.Y. " & strAY
        TextBackColor(Panel1)
        TextBackColor(Panel2)
        TextBackColor(Panel4)
        TextBackColor(TabPage3)
        TextBackColor(TabPage1)
        TextBackColor(TabPage2)
        TextBackColor(TabPage4)
        ' dtAssessee must hold at least one row here; if it is empty, the error goes to PROC_ERR.
        Text = "TaxPro IT " & strAY & " ITR-U " & dtAssessee.Rows(0)("AssesseeName").ToString
        cboReturn.Items.Add("ITR1U")
        cboReturn.Items.Add("ITR2U")
        cboReturn.Items.Add("ITR3U")
        cboReturn.Items.Add("ITR4U")
        cboReturn.Items.Add("ITR5U")
        cboReturn.Items.Add("ITR6U")
        cboReturn.Items.Add("ITR7U")
        lblFillFrom.Text = "Filled From Computation"
        AYYear()
        LoadFormData()
        ' The digits 1 to 7 are tested in ascending order and the first one found in
        ' frmTaxDetail's selection wins, so "ITR-4" selects ITR4U. Text with none of these digits
        ' leaves cboReturn unset.
        If frmTaxDetail.cboReturn.Text.Contains("1") Then
            cboReturn.Text = "ITR1U"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("2") Then
            cboReturn.Text = "ITR2U"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("3") Then
            cboReturn.Text = "ITR3U"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("4") Then
            cboReturn.Text = "ITR4U"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("5") Then
            cboReturn.Text = "ITR5U"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("6") Then
            cboReturn.Text = "ITR6U"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("7") Then
            cboReturn.Text = "ITR7U"
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        Dim strProcName As String
        strProcName = "frmITR_U - Form_Load"
        LogError(strProcName)
        ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' The two entries are the two years after strAYLeft. For example, strAYLeft "2021" gives 2022,
    ''' then "2022-23", then 2023 and "2023-24".
    ''' </summary>
    Private Sub AYYear()
        Dim aList As New ArrayList
        Dim strFullYear As String
        ' Under Option Strict Off the Double is converted implicitly to Integer, and a non-numeric
        ' strAYLeft raises a conversion error.
        Dim addYr As Integer = Convert.ToDouble(strAYLeft)
        addYr += 1
        ' Right takes the last two digits of the following year, so 2022 gives "22"+1, that is
        ' "2022-23".
        strFullYear = addYr.ToString & "-" & Microsoft.VisualBasic.Right((addYr + 1).ToString, 2)
        aList.Add(strFullYear)
        addYr += 1
        strFullYear = addYr.ToString & "-" & Microsoft.VisualBasic.Right((addYr + 1).ToString, 2)
        aList.Add(strFullYear)
        Dim aStr() As String
        aStr = aList.ToArray(GetType(String))
        Dim objCB1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        objCB1.Items = aStr
        ' Every cell in column 0 of the return grid becomes a drop-down offering only these two
        ' years.
        sprITRUReturn_Sheet1.Columns(0).CellType = objCB1
    End Sub
    ''' <summary>
    ''' Prefills the form when no ITRU row was saved. It copies identity fields from dtAssessee and
    ''' fills the filing details from ReturnInfo. It also fills income and tax figures from
    ''' dtTaxDetails and the section 234F fee from InterestDetails.
    ''' </summary>
    Private Sub FillFromDB()
        If dtAssessee.Rows.Count > 0 Then
            txtAssesseeName.Text = Trim(dtAssessee.Rows(0)("AssesseeName").ToString)
            txtPAN.Text = Trim(dtAssessee.Rows(0)("PAN").ToString)
            txtAadharNo.Text = Trim(dtAssessee.Rows(0)("AadharNo").ToString)
            txtAadharId.Text = Trim(dtAssessee.Rows(0)("AadharEnrollId").ToString)
            ' These are the defaults for when ReturnInfo has no row for this year. The first value
            ' becomes "Yes" as soon as any row exists.
            cboITRUAssyr.Text = "No"
            cboITRUfill139.Text = "Yes"
            StrSql = "select * from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim Rs As DataTable = GetTable(StrSql)
            Dim RowData() As DataRow
            If Rs.Rows.Count > 0 Then
                cboITRUAssyr.Text = "Yes"
                ' The Original return supplies a first date and acknowledgement. A 139(1) row
                ' found next overwrites them.
                RowData = Rs.Select("Type Like'%Original%'")
                If RowData.Length > 0 Then
                    mskITRUDate.Text = RowData(0)("FilledOn").ToString
                    txtITRUAck.Text = RowData(0)("AckNo").ToString
                End If
                RowData = Rs.Select("RetFileSec Like'%139(1)%'")
                If RowData.Length > 0 Then
                    cboITRUField139.Text = "1-139(1)"
                    ' Hyphens, carriage returns, line feeds and spaces are stripped, so "ITR - 1"
                    ' becomes "ITR1".
                    cboITRUITRType.Text = Trim(RowData(0)("ITR").ToString.Replace("-", "").Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "").Replace(" ", ""))
                    txtITRUAck.Text = RowData(0)("AckNo").ToString
                    mskITRUDate.Text = RowData(0)("FilledOn").ToString
                Else
                    cboITRUField139.Text = "2-Others"
                    RowData = Rs.Select("Type Like'%Original%'")
                    If RowData.Length > 0 Then
                        ' Only hyphens and line breaks are removed on this path; spaces are kept.
                        cboITRUITRType.Text = Trim(RowData(0)("ITR").ToString.Replace("-", "").Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, ""))
                        txtITRUAck.Text = RowData(0)("AckNo").ToString
                        mskITRUDate.Text = RowData(0)("FilledOn").ToString
                    End If
                End If
            End If
            Rs.Reset()
        End If
        ' Val turns a blank or non-numeric value into 0. For example, IncomeAfterSetOff 500000
        ' plus LTCGAfterSetOff 20000 gives 520000. dtTaxDetails is read at row 0 without a count
        ' check.
        txtITRUTotIncPartBTI.Text = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
        ' A negative TaxOrRefund is a refund and is shown as a positive number, so -1500 gives
        ' 1500 refundable. Zero or more goes to the payable box.
        If Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString) < 0 Then
            txtITRUAmtRefundable.Text = -Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
        Else
            txtITRUAmtPayable.Text = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
        End If
        StrSql = "Select Int234FSystem FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        txtITRU234F.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        ' Unlike the load handler, this mapping needs the hyphenated "ITR-n" form, and text
        ' without it leaves the field unchanged.
        If frmTaxDetail.cboReturn.Text.Contains("ITR-1") Then
            cboITRUpdatingInc.Text = "ITR1"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("ITR-2") Then
            cboITRUpdatingInc.Text = "ITR2"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("ITR-3") Then
            cboITRUpdatingInc.Text = "ITR3"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("ITR-4") Then
            cboITRUpdatingInc.Text = "ITR4"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("ITR-5") Then
            cboITRUpdatingInc.Text = "ITR5"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("ITR-6") Then
            cboITRUpdatingInc.Text = "ITR6"
        ElseIf frmTaxDetail.cboReturn.Text.Contains("ITR-7") Then
            cboITRUpdatingInc.Text = "ITR7"
        End If
    End Sub
    ''' <summary>
    ''' When a saved ITRU row exists, every field and grid is restored from the ITRU tables and
    ''' FillFromDB is not called. Otherwise, the updated-return option is chosen and the form is
    ''' prefilled from computed data.
    ''' </summary>
    Private Sub LoadFormData()
        StrSql = "Select * from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = GetTable(StrSql)
        Dim ctr As Integer
        Dim ctr1, ctr2 As Int16
        If dt.Rows.Count > 0 Then
            ' This replaces the label set in the load handler, marking that the values come from
            ' saved data.
            lblFillFrom.Text = "Filled From Saved Data"
            cboITRUITRType.Text = dt.Rows(0)("Revretu").ToString
            txtPAN.Text = dt.Rows(0)("Pan").ToString
            txtAssesseeName.Text = dt.Rows(0)("AssName").ToString
            txtAadharNo.Text = dt.Rows(0)("AdhaarNo").ToString
            txtAadharId.Text = dt.Rows(0)("AadharId").ToString
            cboITRUField139.Text = dt.Rows(0)("Wfield").ToString
            cboITRUAssyr.Text = dt.Rows(0)("PreFiledRet").ToString
            txtITRUAck.Text = dt.Rows(0)("Ackno").ToString
            mskITRUDate.Text = dt.Rows(0)("OriginalDate").ToString
            cboITRUfill139.Text = dt.Rows(0)("secthprov").ToString
            cboITRUpdatingInc.Text = dt.Rows(0)("Itr").ToString
            cboITRUTaxcredit.Text = dt.Rows(0)("Taxcre").ToString
            cboITRUTaxReturn.Text = dt.Rows(0)("Updretu").ToString
            ' Val makes blank stored amounts show as 0 rather than empty text.
            txtITRUSal.Text = Val(dt.Rows(0)("Incsal").ToString)
            txtITRUHP.Text = Val(dt.Rows(0)("Inchp").ToString)
            txtITRUBP.Text = Val(dt.Rows(0)("IncBp").ToString)
            txtITRUCG.Text = Val(dt.Rows(0)("Inccg").ToString)
            txtITRUOS.Text = Val(dt.Rows(0)("Incothe").ToString)
            txtITRUTotHead.Text = Val(dt.Rows(0)("TotaddInc").ToString)
            txtITRUtotInconLastValidRet.Text = Val(dt.Rows(0)("Totinc").ToString)
            txtITRUTotIncPartBTI.Text = Val(dt.Rows(0)("TotBTI").ToString)
            txtITRUAmtPayable.Text = Val(dt.Rows(0)("Amtpay").ToString)
            txtITRUAmtRefundable.Text = Val(dt.Rows(0)("Amtref").ToString)
            txtITRUAmtPayableonLastValidRet.Text = Val(dt.Rows(0)("Amtvalidret").ToString)
            txtITRURefundClaimed.Text = Val(dt.Rows(0)("Refuclaime").ToString)
            txtITRURefundIssue.Text = Val(dt.Rows(0)("Totrefissue").ToString)
            txtITRU234F.Text = Val(dt.Rows(0)("Retofinc").ToString)
            txtITRURegularSA.Text = Val(dt.Rows(0)("Regasstax").ToString)
            txtITRUAggTaxLiaRefundIssue.Text = Val(dt.Rows(0)("Refuissue").ToString)
            txtITRUAggTaxLiaRefundNotIssue.Text = Val(dt.Rows(0)("Refunotissue").ToString)
            txtITRUAddiTaxLia.Text = Val(dt.Rows(0)("Addinc").ToString)
            txtITRUNetAmtPayable.Text = Val(dt.Rows(0)("Netmt").ToString)
            txtITRUTax140B.Text = Val(dt.Rows(0)("Taxpaid").ToString)
            txtITRURelifamt.Text = Val(dt.Rows(0)("Relief89").ToString)
            ' Flags are compared as the string "True". A check box is only ever set here, never
            ' cleared, so each one keeps its designer state when the flag is false.
            If dt.Rows(0)("Retpreviously").ToString = "True" Then ChkRet.Checked = True
            If dt.Rows(0)("IncnotRep").ToString = "True" Then ChkIncnotRep.Checked = True
            If dt.Rows(0)("wrongHeadInc").ToString = "True" Then ChkHeadInc.Checked = True
            If dt.Rows(0)("Reducarfwd").ToString = "True" Then ChkReducarfwd.Checked = True
            If dt.Rows(0)("ReduunabsDepr").ToString = "True" Then ChkReduDepr.Checked = True
            If dt.Rows(0)("RedTaxcredit").ToString = "True" Then ChkRedTaxcredit.Checked = True
            If dt.Rows(0)("wrongRateTax").ToString = "True" Then ChkRateofTax.Checked = True
            If dt.Rows(0)("OtherRate").ToString = "True" Then ChkOtherRate.Checked = True

            StrSql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(StrSql)
            For ctr = 0 To dt.Rows.Count - 1
                ' The grid grows once the index reaches the last row, which keeps one empty row
                ' below the data. For example, with RowCount 3 and three rows, index 2 raises
                ' RowCount to 4.
                If ctr >= sprITRUReturn_Sheet1.RowCount - 1 Then
                    sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1
                End If
                sprITRUReturn_Sheet1.Cells(ctr, 0).Text = dt.Rows(ctr)("DepYear")
                sprITRUReturn_Sheet1.Cells(ctr, 1).Text = dt.Rows(ctr)("RevRet")
                sprITRUReturn_Sheet1.Cells(ctr, 2).Text = dt.Rows(ctr)("UpdRet")
            Next

            StrSql = "Select * from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(StrSql)
            For ctr = 0 To dt.Rows.Count - 1
                ' Payments of type "140B(1)" go to the first payment grid and all others to the
                ' second. ctr1 and ctr2 count rows in each grid separately, so each grid is filled
                ' from its own row 0.
                If dt.Rows(ctr)("PaymentType") = "140B(1)" Then
                    If ctr1 >= sprITRUTxPayment_Sheet1.RowCount - 1 Then
                        sprITRUTxPayment_Sheet1.RowCount = sprITRUTxPayment_Sheet1.RowCount + 1
                    End If
                    sprITRUTxPayment_Sheet1.Cells(ctr1, 0).Text = dt.Rows(ctr)("Bsrcode")
                    sprITRUTxPayment_Sheet1.Cells(ctr1, 1).Text = dt.Rows(ctr)("Paymdate")
                    sprITRUTxPayment_Sheet1.Cells(ctr1, 2).Text = dt.Rows(ctr)("Challanno")
                    sprITRUTxPayment_Sheet1.Cells(ctr1, 3).Text = dt.Rows(ctr)("Amt")
                    ctr1 += 1
                Else
                    If ctr2 >= sprITRUTxPayment2_Sheet1.RowCount - 1 Then
                        sprITRUTxPayment2_Sheet1.RowCount = sprITRUTxPayment2_Sheet1.RowCount + 1
                    End If
                    sprITRUTxPayment2_Sheet1.Cells(ctr2, 0).Text = dt.Rows(ctr)("Bsrcode")
                    sprITRUTxPayment2_Sheet1.Cells(ctr2, 1).Text = dt.Rows(ctr)("Paymdate")
                    sprITRUTxPayment2_Sheet1.Cells(ctr2, 2).Text = dt.Rows(ctr)("Challanno")
                    sprITRUTxPayment2_Sheet1.Cells(ctr2, 3).Text = dt.Rows(ctr)("Amt")
                    ctr2 += 1
                End If
            Next
            ' Both grids' change handlers are called with Nothing for sender and event arguments
            ' after loading, so those handlers must accept Nothing.
            sprITRUTxPayment_Change(Nothing, Nothing)
            sprITRUTxPayment2_Change(Nothing, Nothing)


            ' ITRUDep is read a second time and written into the same cells, this time converting
            ' each value with ToString.
            StrSql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(StrSql) : For ctr = 0 To dt.Rows.Count - 1
                If ctr >= sprITRUReturn_Sheet1.RowCount - 1 Then
                    sprITRUReturn_Sheet1.RowCount = sprITRUReturn_Sheet1.RowCount + 1
                End If
                sprITRUReturn_Sheet1.Cells(ctr, 0).Text = dt.Rows(ctr)("DepYear").ToString
                sprITRUReturn_Sheet1.Cells(ctr, 1).Text = dt.Rows(ctr)("RevRet").ToString
                sprITRUReturn_Sheet1.Cells(ctr, 2).Text = dt.Rows(ctr)("UpdRet").ToString
            Next
        Else
            ' For "2020-21" the second option is selected directly and the date check is skipped.
            If strAY = "2020-21" Then
                cboITRUTaxReturn.SelectedIndex = 1
                GoTo NEXT_PROC
            End If
            Dim CurrentDt As String = Format(Date.Now, "dd/MM/yyyy")
            Dim SecfillingDate As String
            ' The cut-off is 31 March of the assessment year's start plus two. For example,
            ' "2021-22" gives 2021 + 2, so "31/03/2023".
            SecfillingDate = "31/03/" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) + 2).ToString

            ' Both dates are dd/MM/yyyy strings parsed by CDate. A current date on or before the
            ' cut-off selects option 0, and a later date selects option 1.
            If CDate(CurrentDt) <= CDate(SecfillingDate) Then
                cboITRUTaxReturn.SelectedIndex = 0
            Else
                cboITRUTaxReturn.SelectedIndex = 1
            End If
' Both branches continue here, so FillFromDB prefills the form after the option is chosen.
NEXT_PROC:
            FillFromDB()
        End If
    End Sub

End Class
