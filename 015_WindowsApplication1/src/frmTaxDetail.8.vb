' Sets up the tax detail form and handles the buttons that show or hide its detail group boxes.
' DefaultSettings sizes the window, colours the text boxes and buttons, and resets shared flags
' and print-console markers. It then adjusts controls by assessee status and assessment year,
' builds the year columns of the tax credit grid, and shows which return is already on record for
' the year. Each toggle handler moves its group box between hidden and a fixed position and size,
' swaps the button caption between ">>" and "<<", and calls GroupBoxOpen or GroupBoxClose. Closing
' the agriculture or self-assessment panel feeds the entries back into totals. The
' self-assessment, advance tax and LTCG handlers end by calling ShowGrbStatementofIncome.
Imports WindowsApplication1.BriteRexMain

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form


#Region " Methods "
    Private Sub DefaultSettings()
        Dim a As Integer
        Dim ctlText As Control
        ' A strFormStatus of "True" gives a normal window placed at the assessee index form's
        ' top-left corner; any other value maximizes the form.
        If BriteRexMain.strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

        strTaxSlabRateCalc = ""

        ' The panels are passed to TextBackColor through the Control-typed variable ctlText, and
        ' that variable is then assigned back to the panel field.
        ctlText = Me.Panel1
        BriteRexMain.TextBackColor(ctlText)
        Me.Panel1 = ctlText
        ctlText = Me.Panel2
        BriteRexMain.TextBackColor(ctlText)
        Me.Panel2 = ctlText

        BriteRexMain.TextBackColor(txtLTCG)
        BriteRexMain.TextBackColor(txtAgriIncome)
        BriteRexMain.TextBackColor(txtTaxOnTotalIncome)
        BriteRexMain.TextBackColor(txtLTCGTax)
        BriteRexMain.TextBackColor(txtTaxOnReturnedIncome)
        BriteRexMain.TextBackColor(txtRebate88)
        BriteRexMain.TextBackColor(txtTaxAftRebate)
        BriteRexMain.TextBackColor(txtSC)
        BriteRexMain.TextBackColor(txtSurcharge115BBE)
        BriteRexMain.TextBackColor(txtTaxPlusSC)
        BriteRexMain.TextBackColor(txtCess)
        BriteRexMain.TextBackColor(txtTaxPlusCess)
        BriteRexMain.TextBackColor(txtRelief)
        BriteRexMain.TextBackColor(txtTaxAftReliefAndCredit)
        BriteRexMain.TextBackColor(txtTDS)
        BriteRexMain.TextBackColor(txtTaxAftTDS)
        BriteRexMain.TextBackColor(txtAdvTax)
        BriteRexMain.TextBackColor(txtNetTax)
        BriteRexMain.TextBackColor(txtSAPayable)
        BriteRexMain.TextBackColor(txtSAPaid)
        BriteRexMain.TextBackColor(txtSAPaid)
        BriteRexMain.TextBackColor(txtIncome)
        BriteRexMain.TextBackColor(txtIntOnTax)
        BriteRexMain.TextBackColor(txtTaxOrRefund)
        BriteRexMain.TextBackColor(txtSalIncome)
        BriteRexMain.TextBackColor(txtHPIncome)
        BriteRexMain.TextBackColor(txtBussIncome)
        BriteRexMain.TextBackColor(txtSTCG111A)
        BriteRexMain.TextBackColor(txtOthIncome)
        BriteRexMain.TextBackColor(txtSpeculationProfit)
        BriteRexMain.TextBackColor(txtCasualIncome)
        BriteRexMain.TextBackColor(txtRaceHorsesProfit)
        BriteRexMain.TextBackColor(txtClubbingIncome)
        BriteRexMain.TextBackColor(txtDedcution)
        BriteRexMain.TextBackColor(txtTaxPaidBeforeSA)

        BriteRexMain.TextBackColor(txtSTCG111A)
        BriteRexMain.TextBackColor(txtSTCG30)
        BriteRexMain.TextBackColor(txtSTCGNormal)
        BriteRexMain.TextBackColor(txtTotalLossSetOff)
        BriteRexMain.TextBackColor(txtAllowableDeduction)
        BriteRexMain.TextBackColor(txtSpecifiedBuss)

        ' Each listed button is passed through MouseLeaveEvent before use. The loops further down
        ' do the same for every Button inside four group boxes.
        MouseLeaveEvent(btnAOPBOI)
        MouseLeaveEvent(btnUtilisationFund)
        MouseLeaveEvent(btnSAFillFromChallan)
        MouseLeaveEvent(btnTaxCredit)
        MouseLeaveEvent(btnCopy115JAA)
        MouseLeaveEvent(btnS)
        MouseLeaveEvent(btnP)
        MouseLeaveEvent(btnL)
        MouseLeaveEvent(btnB)
        MouseLeaveEvent(btnU)
        MouseLeaveEvent(btnA)
        MouseLeaveEvent(btnM)
        MouseLeaveEvent(btn234A)
        MouseLeaveEvent(btn234B)
        MouseLeaveEvent(btn234C)
        SetSpreadAlternatingRowColor(sprTaxDetails_Sheet1)

        bln89ReliefShow = False
        lnkTaxrate.Visible = False
        blnBack = False
        blnCrtl = False
        ' Rows 1 to 10 of column 0 are cleared to 0 first, so only the status branches below
        ' decide which rows end up as 1. Row 0 is not touched.
        For iVal As Int16 = 1 To 10
            sprPrintConsole_Sheet1.Cells(iVal, 0).Value = 0
        Next
        lblRemark.Visible = False
        ' Status-specific setup. Statuses ending in "Company" hit an empty branch, so none of
        ' these extra controls are changed for them.
        If strAssesseeStatus = "Individual" Then
            sprPrintConsole_Sheet1.Cells(5, 0).Value = 1
            sprPrintConsole_Sheet1.Cells(6, 0).Value = 1
            btnForm10E.Visible = True
            btnForm16.Visible = True
            lblRemark.Visible = True
            lblRemark.Location = New Point(7, 630)
            lblRemark.Size = New Point(383, 66)
        ElseIf strAssesseeStatus.EndsWith("Firm") Then
            sprPrintConsole_Sheet1.Cells(1, 0).Value = 1
        ElseIf strAssesseeStatus.EndsWith("Company") Then
        ElseIf strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            ' For the trust statuses, blnMemSharesDetermined is False only when slab rate is
            ' unchecked and either the 30 or the MMR box on the index form is checked; every other
            ' combination gives True.
            grbTaxCredit115JAA.Visible = True
            If frmAssesseeIndex.chkSlabRate.Checked = True Then
                blnMemSharesDetermined = True
            ElseIf frmAssesseeIndex.chk30.Checked = True Or frmAssesseeIndex.chkMMR.Checked = True Then
                blnMemSharesDetermined = False
            Else
                blnMemSharesDetermined = True
            End If
        ElseIf strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            ' For AOP or BOI, a checked MMR box on the index form also shows the tax credit group,
            ' hides the utilisation button and adjustment box, and ticks the maximum marginal rate
            ' box.
            btnAOPBOI.Visible = True
            lnkTaxrate.Visible = True
            If frmAssesseeIndex.chkMMR.Checked = True Then
                grbTaxCredit115JAA.Visible = True
                btnUtilisationFund.Visible = False
                txtAOPTrustTotalAdjustment.Visible = False
                chkAOPMaxMarginalRate.Checked = True
            End If

            ' Stored flags for this assessee and year are read from AOPBOIConfig. If no row
            ' matches, both flags keep their earlier values. A stored value other than the text
            ' "True" gives 0. blnIsMySql picks the SQL Server or MySQL reader; both branches read
            ' the same two columns.
            StrSql = "Select AOPSharesDetermined,AOPMemIncomeExceeds from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            If blnIsMySql = False Then
                Dim rs As SqlClient.SqlDataReader
                rs = Connect.GetReader(StrSql)
                If rs.HasRows Then
                    rs.Read()
                    blnMemSharesDetermined = If(rs.Item("AOPSharesDetermined").ToString = "True", 1, 0)
                    blnMemIncomeExceeds = If(rs.Item("AOPMemIncomeExceeds").ToString = "True", 1, 0)
                End If
                rs.Close()
            Else
                Dim rs As MySql.Data.MySqlClient.MySqlDataReader
                rs = Connect.GetReaderMysql(StrSql)
                If rs.HasRows Then
                    rs.Read()
                    blnMemSharesDetermined = If(rs.Item("AOPSharesDetermined").ToString = "True", 1, 0)
                    blnMemIncomeExceeds = If(rs.Item("AOPMemIncomeExceeds").ToString = "True", 1, 0)
                End If
                rs.Close()
            End If

        End If
        ' Assessment years are compared as text. This follows chronological order because every
        ' year string has the same fixed "YYYY-YY" shape. For non-company assessees, the first
        ' advance tax row is locked before 2017-18 and editable from then on.
        If strAssesseeStatus.Contains("Company") = False Then
            If strAY < "2017-18" Then
                sprAdvanceTax_Sheet1.Rows(0).Locked = True
            Else
                sprAdvanceTax_Sheet1.Rows(0).Locked = False
            End If
        End If

        For Each ctlButton As Control In Me.GroupBox2.Controls
            If TypeOf ctlButton Is Button Then
                MouseLeaveEvent(ctlButton)
            End If
        Next
        For Each ctlButton As Control In Me.GroupBox6.Controls
            If TypeOf ctlButton Is Button Then
                MouseLeaveEvent(ctlButton)
            End If
        Next
        For Each ctlButton As Control In Me.GroupBox3.Controls
            If TypeOf ctlButton Is Button Then
                MouseLeaveEvent(ctlButton)
            End If
        Next
        For Each ctlButton As Control In Me.grbCrtl.Controls
            If TypeOf ctlButton Is Button Then
                MouseLeaveEvent(ctlButton)
            End If
        Next

        ' a is the next tax credit grid column to fill. It starts at 1 because column 0 holds the
        ' row captions.
        a = 1


        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                lblTaxCredit.Text = "Tax Credit u/s 115JAA"
                grbTaxCreditDetails.Text = "Working of Tax Credit u/s 115JAA"
                Dim TotalyearsAllowed As Int16
                Dim intStartYear As Integer
                ' From 2018-19 the grid covers up to 15 years back, but never starts before 2008.
                ' Example: strAYLeft 2020 gives 2020-2008 = 12, so the start is 2008 and j runs
                ' 0..12, producing 13 columns from "2008-09" to "2020-21". With strAYLeft 2025, 17
                ' exceeds 15, so the start is 2010 and 16 columns run to "2025-26".
                If strAY >= "2018-19" Then
                    TotalyearsAllowed = 15
                    intStartYear = CDbl(Trim(CStr(Val(strAYLeft)))) - 15
                    If Val(strAYLeft) - 2008 <= 15 Then
                        TotalyearsAllowed = Val(strAYLeft) - 2008
                        intStartYear = 2008
                    End If
                    For j As Int16 = 0 To TotalyearsAllowed
                        ' When a passes the last existing column, the grid gains one column of
                        ' width 90. Existing columns are reused and only relabelled.
                        If a > sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                            sprTaxCredit115JAA_Sheet1.ColumnCount += 1
                            sprTaxCredit115JAA_Sheet1.Columns(a).Width = 90S
                        End If
                        ' Each label is the start year, a dash and the last two digits of the next
                        ' year, e.g. 2019 gives "2019-20".
                        sprTaxCredit115JAA_Sheet1.Columns(a).Label = Val(intStartYear).ToString & "-" & Microsoft.VisualBasic.Right(Val(intStartYear + 1).ToString, 2)
                        intStartYear += 1
                        a += 1
                    Next
                    ' The active cell moves to the last column, which carries the latest year.
                    sprTaxCredit115JAA_Sheet1.SetActiveCell(0, sprTaxCredit115JAA_Sheet1.ColumnCount - 1)
                Else
                    ' Before 2018-19 there are always 11 columns, from strAYLeft-10 to strAYLeft.
                    ' For example, 2016 gives "2006-07" through "2016-17".
                    intStartYear = CDbl(Trim(CStr(Val(strAYLeft)))) - 10
                    For j As Int16 = 0 To 10
                        If a > sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                            sprTaxCredit115JAA_Sheet1.ColumnCount += 1
                            sprTaxCredit115JAA_Sheet1.Columns(a).Width = 90S
                        End If
                        sprTaxCredit115JAA_Sheet1.Columns(a).Label = Val(intStartYear).ToString & "-" & Microsoft.VisualBasic.Right(Val(intStartYear + 1).ToString, 2)
                        intStartYear += 1
                        a += 1
                    Next
                End If
            ' For all other statuses the grid is relabelled for 115JD and gets one column per year
            ' from 2012 up to strAYLeft. For example, 2014 gives "2012-13", "2013-14" and
            ' "2014-15". If strAYLeft is below 2012, the loop adds nothing.
            Case Else
                grbTaxCreditDetails.Text = "Working of Tax Credit u/s 115JD"
                lblTaxCredit.Text = "Tax Credit u/s 115JD"
                sprTaxCredit115JAA_Sheet1.Cells(0, 0).Text = "Adjusted Total Income"
                sprTaxCredit115JAA_Sheet1.Cells(2, 0).Text = "Tax on Adjusted Total Income"
                For i1 As Integer = 2012 To CDbl(Val(strAYLeft))
                    If a > sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                        sprTaxCredit115JAA_Sheet1.ColumnCount += 1
                        sprTaxCredit115JAA_Sheet1.Columns(a).Width = 90S
                    End If
                    sprTaxCredit115JAA_Sheet1.Columns(a).Label = Trim(Str(i1)) & "-" & Microsoft.VisualBasic.Right(Val(i1) + 1, 2)
                    a += 1
                Next
        End Select

        If strAY >= "2017-18" Then
            lblAdvMsg.Text = "If an Assessee opting for computation of Business Income on estimated basis u/s 44AD," & vbCrLf & " will have to pay advance tax during the Financial Year in one installment on or before March 15."
        End If
        ' The 234F controls appear from 2018-19 and the 234I controls from 2026-27; for earlier
        ' years their visibility is left as it was.
        If strAY >= "2018-19" Then
            Label56.Visible = True
            chk234F.Visible = True
            txt234FUser.Visible = True
            txt234F.Visible = True
        End If
        If strAY >= "2026-27" Then
            txt234IUser.Visible = True
            txt234I.Visible = True
            Label57.Visible = True
            chk234I.Visible = True
        End If
        ' The index form's return list is scanned, and the first row for this year whose form is
        ' not "Form-10IE" sets the label and tooltip. With no such row, lblITR stays empty.
        lblITR.Text = ""
        For iVal1 As Int16 = 0 To CInt(frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount) - 1
            If strAY = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iVal1, 0).Text And frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iVal1, 2).Text <> "Form-10IE" Then
                lblITR.Text = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iVal1, 2).Text
                ToolTip1.SetToolTip(lblITR, lblITR.Text & " is already submitted.")
                Exit For
            End If
        Next

    End Sub
#End Region

    ''' <summary>
    ''' Toggles the agriculture panel. On close, the tax and interest figures are recalculated
    ''' unless the form is still loading.
    ''' </summary>
    Sub btnAgriculture_Click(sender As Object, e As EventArgs) Handles btnAgriculture.Click
        If grbAgriculture.Visible = True Then
            grbAgriculture.Visible = False
            btnAgriculture.Text = ">>"
            GroupBoxClose(btnAgriculture)
            If blnFormLoad = False Then
                ' The recalculation runs in this fixed order: tax details, tax payable, then
                ' interest under 234C, 234B, 234A and 234F.
                ReCalculateTaxDetails()
                CalculateTaxPayable()
                CalculateInterest234C()
                CalculateInterest234B()
                CalculateInterest234A()
                CalculateInterest234F()
                ' With agricultural income above 5000, the return form moves up. ITR-1 becomes
                ' ITR-2 from 2017-18 and ITR-2A before it. ITR-4 becomes ITR-3 only from 2017-18,
                ' so before that year it falls through the chain unchanged. ITR-4S becomes ITR-4.
                If dblAgri > 5000 And cboReturn.Text = "ITR-1" And strAY >= "2017-18" Then
                    cboReturn.Text = "ITR-2"
                ElseIf dblAgri > 5000 And cboReturn.Text = "ITR-1" Then
                    cboReturn.Text = "ITR-2A"
                ElseIf dblAgri > 5000 And cboReturn.Text = "ITR-4" And strAY >= "2017-18" Then
                    cboReturn.Text = "ITR-3"
                ElseIf dblAgri > 5000 And cboReturn.Text = "ITR-4S" Then
                    cboReturn.Text = "ITR-4"
                End If
            End If
        Else
            ' On opening, the panel takes a fixed place and size, comes to the front, and puts
            ' focus in the receipts box.
            grbAgriculture.Location = New Point(8, 98)
            grbAgriculture.Size = New Point(1002, 572)
            grbAgriculture.Visible = True
            grbAgriculture.BringToFront()
            btnAgriculture.Text = "<<"
            GroupBoxOpen(btnAgriculture)
            Me.txtAgriReceipts.Focus()
        End If
    End Sub

    Private Sub btnSAPaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAPaid.Click

        ' On close, txtSAPaid is rebuilt as the sum of column 4 over every non-empty
        ' self-assessment row, and the changed flag is set. Val turns blank cells into 0, so a
        ' grid with no rows leaves 0.
        If grbSA.Visible = True Then
            blnTaxDetailsItemChanged = True
            grbSA.Visible = False
            btnSAPaid.Text = ">>"
            GroupBoxClose(btnSAPaid)
            txtSAPaid.Text = 0
            For i As Int16 = 0 To CInt(sprSATax_Sheet1.NonEmptyRowCount) - 1
                txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(i, 4).Value)
            Next
            ShowValidationerrorMsg()
        Else
            grbSA.Location = New Point(395, 450)
            grbSA.Size = New Point(620, 103)
            sprSATax.Width = grbSA.Width
            grbSA.Visible = True
            grbSA.BringToFront()
            btnSAPaid.Text = "<<"

            Dim txtCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            Dim ds As New DataTable
            ' On opening, column 0 gets a combo list built from the bank rows in Master, each item
            ' joined with ":". An empty table gives an empty list, and the editable combo still
            ' accepts typed text.
            StrSql = "select distinct col1,col2,col4 from Master where Description='Bank'"
            ds = Connect.GetTable(StrSql)
            Dim lstValues(ds.Rows.Count - 1) As String

            For i As Int16 = 0 To CInt(ds.Rows.Count) - 1
                lstValues(i) = ds.Rows(i).Item("col1").ToString & ":" & ds.Rows(i).Item("col1").ToString & ":" & ds.Rows(i).Item("col4").ToString
            Next
            txtCombo.Items = lstValues
            txtCombo.Editable = True
            txtCombo.ListOffset = 0
            txtCombo.ListWidth = 0
            txtCombo.MaxDrop = 10
            sprSATax_Sheet1.Columns(0).CellType = txtCombo
            GroupBoxOpen(btnSAPaid)
        End If
        ShowGrbStatementofIncome()
        sprSATax.Focus()
        ' NonEmptyRowCount is used as a row index, so the cursor lands on the first empty row. For
        ' example, three filled rows put it on row 3.
        sprSATax_Sheet1.SetActiveCell(sprSATax_Sheet1.NonEmptyRowCount, 0)
    End Sub

    Private Sub btnAdvanceTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.Click
        If grbAdvance.Visible = True Then
            grbAdvance.Visible = False
            btnAdvanceTax.Text = ">>"
            GroupBoxClose(btnAdvanceTax)
        Else
            ' The advance tax panel opens higher, at y 250, when the 234A panel is visible, and at
            ' y 355 otherwise. Both positions use the same size.
            If grb234A.Visible = True Then
                grbAdvance.Location = New Point(395, 250)
                grbAdvance.Size = New Point(573, 281)
                grbAdvance.Visible = True
                grbAdvance.BringToFront()
                btnAdvanceTax.Text = "<<"
                GroupBoxOpen(btnAdvanceTax)
            Else
                grbAdvance.Location = New Point(395, 355)
                grbAdvance.Size = New Point(573, 281)
                grbAdvance.Visible = True
                grbAdvance.BringToFront()
                btnAdvanceTax.Text = "<<"
                GroupBoxOpen(btnAdvanceTax)
            End If

        End If
        ' After either toggle, the statement of income is refreshed and the validation message is
        ' shown again.
        ShowGrbStatementofIncome()
        ShowValidationerrorMsg()
    End Sub
    Private Sub btnLTCG_Click(sender As Object, e As EventArgs) Handles btnLTCG.Click
        ' Rows 3 to 5 of the LTCG grid are shown only from 2025-26. This is reapplied on every
        ' click, before the panel is toggled.
        If strAY >= "2025-26" Then
            sprLTCG_Sheet1.Rows(3).Visible = True
            sprLTCG_Sheet1.Rows(4).Visible = True
            sprLTCG_Sheet1.Rows(5).Visible = True
        Else
            sprLTCG_Sheet1.Rows(3).Visible = False
            sprLTCG_Sheet1.Rows(4).Visible = False
            sprLTCG_Sheet1.Rows(5).Visible = False
        End If
        If grbLTCG.Visible = True Then
            grbLTCG.Visible = False
            btnLTCG.Text = ">>"
            GroupBoxClose(btnLTCG)
        Else
            grbLTCG.Location = New Point(395, 122)
            grbLTCG.Size = New Point(464, 350)
            grbLTCG.Visible = True
            grbLTCG.BringToFront()
            btnLTCG.Text = "<<"
            GroupBoxOpen(btnLTCG)
        End If
        ShowGrbStatementofIncome()

    End Sub

End Class
