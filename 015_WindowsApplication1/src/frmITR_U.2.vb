' Loads and shows an ITR-U return for the assessee and assessment year held in shared state
' (intAssesseeNo, strAY, dtAssessee, dtTaxDetails). On load the form fills the return-type list
' and sets up the year choices for the first grid column. LoadFormData then looks for a saved ITRU
' row: if one exists it restores every field, check box and grid and stops there; if not,
' LoadReturnPeriod picks the filing period and FillFromDB fills the form from the assessee master,
' earlier returns and the tax computation. Finally the return type is lined up with frmTaxDetail.
' F3 to F5 run the form's actions, and the tab headers are drawn by the form.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports WindowsApplication1.ClsConnection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Web

Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    Private Sub ITR1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to ErrHandler, which logs and reports it and then resumes at
        ' Ending, so a failure skips the rest of the load but the form still opens.
        On Error GoTo ErrHandler
        ' Cleared here so the saved-data path can set it again when a saved 234B interest is above
        ' zero.
        blnInt234B = False
        cboITRUTaxcredit.Enabled = False
        Me.WindowState = FormWindowState.Maximized
        Label1.Text = "ITR-U A.Y. " & strAY
        BriteRexMain.TextBackColor(Me.Panel1)
        BriteRexMain.TextBackColor(Me.Panel2)
        BriteRexMain.TextBackColor(Me.Panel4)
        BriteRexMain.TextBackColor(Me.TabPage3)
        BriteRexMain.TextBackColor(Me.TabPage1)
        BriteRexMain.TextBackColor(Me.TabPage2)
        BriteRexMain.TextBackColor(Me.TabPage4)
        BriteRexMain.TextBackColor(Me.btnInt234B)
        BriteRexMain.TextBackColor(Me.grb234C)
        ' Reads dtAssessee.Rows(0) directly, so an empty assessee table raises an error here and
        ' the handler skips every later step.
        Me.Text = "TaxPro IT " & strAY & " ITR-U " + dtAssessee.Rows(0).Item("AssesseeName").ToString
        cboReturn.Items.Add("ITR1U")
        cboReturn.Items.Add("ITR2U")
        cboReturn.Items.Add("ITR3U")
        cboReturn.Items.Add("ITR4U")
        cboReturn.Items.Add("ITR5U")
        cboReturn.Items.Add("ITR6U")
        cboReturn.Items.Add("ITR7U")

        lblFillFrom.Text = "Filled From Computation"

        ' Must run before LoadFormData, because it sets the column 0 cell type that saved ITRUDep
        ' year text is then written into.
        AYYear()
        LoadFormData()
        ' Nothing changes when both combos already match; otherwise the first digit 1 to 7 found
        ' in frmTaxDetail's text picks the entry, e.g. "ITR-3" gives "ITR3U". Digits are tested in
        ' order, so text with no digit 1–7 leaves cboReturn as it is.
        If cboReturn.Text = frmTaxDetail.cboReturn.Text Then
        Else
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
        End If

Ending:
        Exit Sub

ErrHandler:
        Call ClsError.LogError("frmITR_U - Form_Load")
        Call ClsError.ReportErrors()
        Resume Ending
    End Sub


    Private Sub AYYear()

        Dim lst As New ArrayList
        Dim intCount As Integer
        ' strAYLeft is parsed as a number and narrowed to Integer; e.g. "2022" yields the two
        ' choices "2023-24" and "2024-25", where Strings.Right keeps the last two digits of the
        ' following year.
        intCount = Convert.ToDouble(strAYLeft)
        intCount = intCount + 1
        lst.Add(intCount.ToString & "-" & Strings.Right((intCount + 1).ToString, 2))
        intCount = intCount + 1
        lst.Add(intCount.ToString & "-" & Strings.Right((intCount + 1).ToString, 2))

        Dim str() As String
        str = lst.ToArray(GetType(String))

        Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        combo.Items = str
        ' Only column 0 of the return grid gets the drop-down; the other columns keep their own
        ' cell types.
        sprITRUReturn_Sheet1.Columns(0).CellType = combo

    End Sub


    ''' <summary>
    ''' Runs only when LoadFormData finds no saved ITRU row, so every value here comes from the
    ''' master data and the computation rather than from an earlier save.
    ''' </summary>
    Private Sub FillFromDB()
        Dim FRow As DataRow()
        blnInt234B = False
        txtTot234B.Text = ""

        If dtAssessee.Rows.Count > 0 Then
            txtAssesseeName.Text = Trim(dtAssessee.Rows(0).Item("AssesseeName").ToString)
            txtPAN.Text = Trim(dtAssessee.Rows(0).Item("PAN").ToString)
            txtAadharNo.Text = Trim(dtAssessee.Rows(0).Item("AadharNo").ToString)
            txtAadharId.Text = Trim(dtAssessee.Rows(0).Item("AadharEnrollId").ToString)
            ' Defaults, which the earlier-return lookup below may override.
            cboITRUAssyr.Text = "No"
            cboITRUfill139.Text = "Yes"

            'previously filed
            strSql = "SELECT ri.AssesseeNo, ri.Type,ri.FilledOn,ri.AckNo,ri.RetFileSec,ri.ITR FROM ReturnInfo ri WHERE ri.AY = '" & strAY & "'" _
                     & " And ri.AssesseeNo=" & intAssesseeNo.ToString _
                     & " UNION SELECT ri25.AssesseeNo, ri25.Type,ri25.FilledOn,ri25.AckNo,ri25.RetFileSec,ri25.ITR FROM ReturnInfo25 ri25 WHERE ri25.AY = '" & strAY & "'" _
                     & " And ri25.AssesseeNo=" & intAssesseeNo.ToString & ""
            ' The UNION merges returns for this AY and assessee from both ReturnInfo and
            ' ReturnInfo25, and drops rows that are identical in both.
            Dim DtReturninfo As DataTable = Connect.GetTable(strSql)
            If DtReturninfo.Rows.Count > 0 Then
                ' Any earlier return at all marks the assessee as having filed before.
                cboITRUAssyr.Text = "Yes"
                ' DataTable.Select with LIKE picks rows whose Type contains "Original"; the first
                ' match gives the filing date and acknowledgement number.
                FRow = DtReturninfo.Select("Type Like'%Original%'")
                If FRow.Length > 0 Then
                    mskITRUDate.Text = FRow(0)("FilledOn").ToString
                    txtITRUAck.Text = FRow(0)("AckNo").ToString
                End If

                ' A 139(1) row takes precedence and overwrites the date and acknowledgement taken
                ' from the Original row. Its ITR text loses hyphens, CR, LF and spaces, e.g.
                ' "ITR-1 " becomes "ITR1".
                FRow = DtReturninfo.Select("RetFileSec Like'%139(1)%'")
                If FRow.Length > 0 Then
                    cboITRUField139.Text = "1-139(1)"
                    cboITRUITRType.Text = Trim(FRow(0)("ITR").ToString.Replace("-", "").Replace(vbCr, "").Replace(vbLf, "").Replace(" ", ""))
                    txtITRUAck.Text = FRow(0)("AckNo").ToString
                    mskITRUDate.Text = FRow(0)("FilledOn").ToString
                Else
                    ' Without a 139(1) row the Original row is used again; here spaces are kept in
                    ' the ITR text.
                    cboITRUField139.Text = "2-Others"
                    FRow = DtReturninfo.Select("Type Like'%Original%'")
                    If FRow.Length > 0 Then
                        cboITRUITRType.Text = Trim(FRow(0)("ITR").ToString.Replace("-", "").Replace(vbCr, "").Replace(vbLf, ""))
                        txtITRUAck.Text = FRow(0)("AckNo").ToString
                        mskITRUDate.Text = FRow(0)("FilledOn").ToString
                    End If
                End If

            End If
            ' Reset clears rows and columns once the values have been copied out.
            DtReturninfo.Reset()


        End If

        ' Val turns blank or non-numeric values into 0; e.g. 500000 after set-off plus 120000 LTCG
        ' gives 620000. dtTaxDetails must have a row.
        txtITRUTotIncPartBTI.Text = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
        ' A negative TaxOrRefund is a refund: -4500 puts 4500 in both the refundable box and
        ' txtTDBalTaxPay. Zero or more goes to the payable box.
        If Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString) < 0 Then
            txtITRUAmtRefundable.Text = -Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
            txtTDBalTaxPay.Text = -Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
        Else
            txtITRUAmtPayable.Text = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
        End If

        ' First takes the system-computed 234F fee; the InterestDetails row read below can replace
        ' it.
        strSql = "Select Int234FSystem FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        txtITRU234F.Text = Val(Connect.GetSqlvalue(strSql, Nothing).ToString)

        strSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        Dim DtInt As New DataTable
        DtInt = Connect.GetTable(strSql)
        ' With no InterestDetails row the system value above stays. Int234FTic "1" selects the fee
        ' the user entered; any other flag selects the system value.
        If DtInt.Rows.Count < 1 Then
        ElseIf DtInt.Rows(0)("Int234FTic").ToString = "1" Then
            txtITRU234F.Text = Val(DtInt.Rows(0)("Int234FUser").ToString)
        Else : txtITRU234F.Text = Val(DtInt.Rows(0)("Int234FSystem").ToString)
        End If

        ' Unlike the load step, this needs the hyphenated form "ITR-n" and maps it to "ITRn".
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
    ''' Restores a saved ITRU return for this assessee and AY. When a row exists it fills all fields
    ''' and the three grids and returns early; otherwise it sets the return period and hands over to
    ''' FillFromDB.
    ''' </summary>
    Private Sub LoadFormData()
        ' j and k are separate write cursors for the two payment grids, both starting at row 0.
        Dim i As Integer, j As Int16, k As Int16
        strSql = "Select * from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim DT As DataTable
        DT = Connect.GetTable(strSql)
        If DT.Rows.Count > 0 Then
            lblFillFrom.Text = "Filled From Saved Data"
            cboITRUITRType.Text = DT.Rows(0).Item("Revretu").ToString
            txtPAN.Text = DT.Rows(0).Item("Pan").ToString
            txtAssesseeName.Text = DT.Rows(0).Item("AssName").ToString
            txtAadharNo.Text = DT.Rows(0).Item("AdhaarNo").ToString
            txtAadharId.Text = DT.Rows(0).Item("AadharId").ToString
            cboITRUField139.Text = DT.Rows(0).Item("Wfield").ToString
            cboITRUAssyr.Text = DT.Rows(0).Item("PreFiledRet").ToString
            txtITRUAck.Text = DT.Rows(0).Item("Ackno").ToString
            mskITRUDate.Text = DT.Rows(0).Item("OriginalDate").ToString
            cboITRUfill139.Text = DT.Rows(0).Item("secthprov").ToString
            cboITRUpdatingInc.Text = DT.Rows(0).Item("Itr").ToString
            cboITRUTaxcredit.Text = DT.Rows(0).Item("Taxcre").ToString
            cboITRUTaxReturn.Text = DT.Rows(0).Item("Updretu").ToString

            ' Val makes null or blank saved amounts show as 0.
            txtITRUSal.Text = Val(DT.Rows(0).Item("Incsal").ToString)
            txtITRUHP.Text = Val(DT.Rows(0).Item("Inchp").ToString)
            txtITRUBP.Text = Val(DT.Rows(0).Item("IncBp").ToString)
            txtITRUCG.Text = Val(DT.Rows(0).Item("Inccg").ToString)
            txtITRUOS.Text = Val(DT.Rows(0).Item("Incothe").ToString)
            txtITRUTotHead.Text = Val(DT.Rows(0).Item("TotaddInc").ToString)
            txtITRUtotInconLastValidRet.Text = Val(DT.Rows(0).Item("Totinc").ToString)
            txtITRUTotIncPartBTI.Text = Val(DT.Rows(0).Item("TotBTI").ToString)
            txtITRUAmtPayable.Text = Val(DT.Rows(0).Item("Amtpay").ToString)
            txtITRUAmtRefundable.Text = Val(DT.Rows(0).Item("Amtref").ToString)
            txtITRUAmtPayableonLastValidRet.Text = Val(DT.Rows(0).Item("Amtvalidret").ToString)
            txtITRURefundClaimed.Text = Val(DT.Rows(0).Item("Refuclaime").ToString)
            txtITRURefundIssue.Text = Val(DT.Rows(0).Item("Totrefissue").ToString)
            txtITRU234F.Text = Val(DT.Rows(0).Item("Retofinc").ToString)   'Fee u/s 234F.
            txtITRURegularSA.Text = Val(DT.Rows(0).Item("Regasstax").ToString)
            txtITRUAggTaxLiaRefundIssue.Text = Val(DT.Rows(0).Item("Refuissue").ToString)
            txtITRUAggTaxLiaRefundNotIssue.Text = Val(DT.Rows(0).Item("Refunotissue").ToString)
            txtITRUAddiTaxLia.Text = Val(DT.Rows(0).Item("Addinc").ToString)
            txtITRUNetAmtPayable.Text = Val(DT.Rows(0).Item("Netmt").ToString)
            txtITRUTax140B.Text = Val(DT.Rows(0).Item("Taxpaid").ToString)
            txtITRURelifamt.Text = Val(DT.Rows(0).Item("Relief89").ToString)
            ' Bit columns are compared by their text "True"; any other value leaves the box as it
            ' is.
            If DT.Rows(0).Item("Retpreviously").ToString = "True" Then
                ChkRet.Checked = True
            End If
            If DT.Rows(0).Item("IncnotRep").ToString = "True" Then
                ChkIncnotRep.Checked = True
            End If
            If DT.Rows(0).Item("wrongHeadInc").ToString = "True" Then
                ChkHeadInc.Checked = True
            End If
            If DT.Rows(0).Item("Reducarfwd").ToString = "True" Then
                ChkReducarfwd.Checked = True
            End If
            If DT.Rows(0).Item("ReduunabsDepr").ToString = "True" Then
                ChkReduDepr.Checked = True
            End If
            If DT.Rows(0).Item("RedTaxcredit").ToString = "True" Then
                ChkRedTaxcredit.Checked = True
            End If
            If DT.Rows(0).Item("wrongRateTax").ToString = "True" Then
                ChkRateofTax.Checked = True
            End If
            If DT.Rows(0).Item("OtherRate").ToString = "True" Then
                ChkOtherRate.Checked = True
            End If
            If DT.Rows(0).Item("chkLossNotReported").ToString = "True" Then
                chkLossNotReported.Checked = True
            End If
            If DT.Rows(0).Item("Chk148").ToString = "True" Then
                Chk148.Checked = True
            End If
            ' The IsDate guard leaves the mask empty when the stored value is not a valid date.
            If IsDate(DT.Rows(0).Item("MskDate148").ToString) Then
                MskDate148.Text = DT.Rows(0).Item("MskDate148").ToString
            End If
            txtDIN148.Text = DT.Rows(0).Item("txtDIN148").ToString

            ' A saved return with no valid filing date defaults to today's date as dd/MM/yyyy.
            If IsDate(DT.Rows(0).Item("ITRUFilingDate").ToString) Then
                mskITRUFilingDate.Text = DT.Rows(0).Item("ITRUFilingDate").ToString
            Else
                mskITRUFilingDate.Text = Format(Date.Today, "dd/MM/yyyy")
            End If
            txtTot234B.Text = Val(DT.Rows(0).Item("IntUS234B").ToString)
            If Val(txtTot234B.Text) > 0 Then blnInt234B = True
            txtTDBalTaxPay.Text = Val(DT.Rows(0).Item("TDRefundAmt").ToString)

            strSql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            DT = New DataTable
            DT = Connect.GetTable(strSql)
            For i = 0 To DT.Rows.Count - 1
                ' The grid grows when the row index reaches its last row, which keeps one empty
                ' row at the bottom; e.g. with RowCount 3, writing row 2 raises it to 4.
                If i >= sprITRUReturn_Sheet1.RowCount - 1 Then
                    Me.sprITRUReturn_Sheet1.RowCount += 1
                End If
                sprITRUReturn_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("DepYear")
                sprITRUReturn_Sheet1.Cells(i, 1).Text = DT.Rows(i).Item("RevRet")
                sprITRUReturn_Sheet1.Cells(i, 2).Text = DT.Rows(i).Item("UpdRet")
            Next

            strSql = "Select * from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            DT = New DataTable
            DT = Connect.GetTable(strSql)

            For i = 0 To DT.Rows.Count - 1
                ' Payments typed "140B(1)" go to the first payment grid and every other type to
                ' the second, each at its own cursor.
                If DT.Rows(i).Item("PaymentType") = "140B(1)" Then
                    If j >= sprITRUTxPayment_Sheet1.RowCount - 1 Then Me.sprITRUTxPayment_Sheet1.RowCount += 1
                    sprITRUTxPayment_Sheet1.Cells(j, 0).Text = DT.Rows(i).Item("Bsrcode")
                    sprITRUTxPayment_Sheet1.Cells(j, 1).Text = DT.Rows(i).Item("Paymdate")
                    sprITRUTxPayment_Sheet1.Cells(j, 2).Text = DT.Rows(i).Item("Challanno")
                    sprITRUTxPayment_Sheet1.Cells(j, 3).Text = DT.Rows(i).Item("Amt")
                    j += 1
                Else
                    If k >= sprITRUTxPayment2_Sheet1.RowCount - 1 Then Me.sprITRUTxPayment2_Sheet1.RowCount += 1
                    sprITRUTxPayment2_Sheet1.Cells(k, 0).Text = DT.Rows(i).Item("Bsrcode")
                    sprITRUTxPayment2_Sheet1.Cells(k, 1).Text = DT.Rows(i).Item("Paymdate")
                    sprITRUTxPayment2_Sheet1.Cells(k, 2).Text = DT.Rows(i).Item("Challanno")
                    sprITRUTxPayment2_Sheet1.Cells(k, 3).Text = DT.Rows(i).Item("Amt")
                    k += 1
                End If
            Next

            ' The change handlers are called directly, with no sender or event args, once all
            ' payment rows are in place.
            sprITRUTxPayment_Change(Nothing, Nothing)
            sprITRUTxPayment2_Change(Nothing, Nothing)

            ' Reads ITRUDep again and rewrites the same cells as strings, with the same row-growth
            ' rule as the first pass.
            strSql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            DT = New DataTable
            DT = Connect.GetTable(strSql)
            Dim p As Integer
            For p = 0 To DT.Rows.Count - 1
                If p >= sprITRUReturn_Sheet1.RowCount - 1 Then
                    Me.sprITRUReturn_Sheet1.RowCount += 1
                End If
                sprITRUReturn_Sheet1.Cells(p, 0).Text = DT.Rows(p).Item("DepYear").ToString
                sprITRUReturn_Sheet1.Cells(p, 1).Text = DT.Rows(p).Item("RevRet").ToString
                sprITRUReturn_Sheet1.Cells(p, 2).Text = DT.Rows(p).Item("UpdRet").ToString
            Next

            ' Returning here keeps FillFromDB from overwriting the saved values with computed
            ' ones.
            Return
        Else
            ' Nothing saved: choose the period first, then fill from master data and the
            ' computation.
            LoadReturnPeriod()
        End If
        FillFromDB()

    End Sub
    Private Sub LoadReturnPeriod()
        cboITRUTaxReturn.SelectedIndex = -1
        ' The AY's first four digits plus one give the year end, e.g. "2023-24" gives
        ' "31/03/2024", converted to Date with the current culture's date format.
        Dim AYNom As Date = "31/03/" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) + 1).ToString
        ' DateDiff counts month boundaries crossed up to today. Up to 12 selects index 0, 13–24
        ' index 1, 25–36 index 2, 37–48 index 3; beyond 48 the selection stays at -1.
        Dim mnths As Integer = DateDiff(DateInterval.Month, AYNom, Today)
        If mnths <= 12 Then
            cboITRUTaxReturn.SelectedIndex = 0
        ElseIf mnths <= 24 Then
            cboITRUTaxReturn.SelectedIndex = 1
        ElseIf mnths <= 36 Then
            cboITRUTaxReturn.SelectedIndex = 2
        ElseIf mnths <= 48 Then
            cboITRUTaxReturn.SelectedIndex = 3
        End If

    End Sub

    Private Sub frmITR1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F2 is caught but does nothing; F3 saves, F4 opens the statement of income and F5
        ' previews, each through its click handler.
        If e.KeyCode = Keys.F2 Then
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            btnStatementOfIncome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicPreview_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Owner-drawn tool tip that draws the default background, border and text.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub
    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs)
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' The control is cast to FpSpread, so any other control type fails here. One row is added
    ''' directly below the active row of the active sheet, which is also stored in sprSpreadSheet.
    ''' The 1 × 1 range supplies only the row index and count, and the function returns Nothing.
    ''' </summary>
    Function InsertRows(crActiveControl As Control)
        Dim fpsprSpread As FarPoint.Win.Spread.FpSpread
        fpsprSpread = crActiveControl
        sprSpreadSheet = fpsprSpread.ActiveSheet
        Dim rgAddRange = New CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        sprSpreadSheet.AddRows(rgAddRange.Row, rgAddRange.RowCount)
        Return Nothing
    End Function
    Private Sub ITRTab_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ITRTab.DrawItem

        ' current tab sheet
        Dim tc As TabControl = CType(sender, TabControl)
        ' Get the drawing context
        Dim g As Graphics = e.Graphics
        ' Get the item from the collection.
        Dim txt As String = tc.TabPages(e.Index).Text

        ' define text layout
        Dim sizeTxt As SizeF = g.MeasureString(txt, tc.Font)
        ' Non-selected tabs are drawn 6 pixels from the left and centred vertically; e.g. bounds
        ' 24 high with text 14 high gives a top offset of 5.
        Dim x As Integer = e.Bounds.Left + 6
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - sizeTxt.Height) / 2

        ' The selected tab uses a bold copy of the tab font in navy, aligned near and centred
        ' vertically within the full bounds.
        If tc.SelectedIndex = e.Index Then
            Dim flags As New StringFormat()
            flags.Alignment = StringAlignment.Near
            flags.LineAlignment = StringAlignment.Center
            Dim boldFont As Font = New Font(ITRTab.Font, FontStyle.Bold)
            e.Graphics.DrawString(ITRTab.TabPages(e.Index).Text, boldFont, Brushes.Navy, e.Bounds, New StringFormat(flags))

        Else
            ' Other tabs use the form's font in black at the position worked out above.
            g.DrawString(txt, Me.Font, Brushes.Black, x, y)

        End If

    End Sub

End Class
