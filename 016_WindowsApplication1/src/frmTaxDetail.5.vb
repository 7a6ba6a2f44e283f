' Prepares and drives the tax-detail form for the current assessee and assessment year.
' DefaultSettings reads shared state (strAssesseeStatus, strAY, strAYLeft, blnIsMySql) and the
' assessee index form to set window placement, control colours, button hover handling,
' print-console rows, per-status panels and the year columns of the tax-credit grid. The click
' handlers toggle floating group boxes with a ">>"/"<<" button caption. Closing some boxes pushes
' values back into the form: the self-assessment total, or, for agriculture, a full recalculation
' and a possible change of return form. Each toggle ends with ShowGrbStatementofIncome.
Imports System.Math

Imports FarPoint.Win.Spread
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Security.Cryptography
Imports System.Drawing.Printing


Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub DefaultSettings()

        ' When strFormStatus is "True" the form opens as a normal window at the assessee index
        ' form's position; otherwise it opens maximised.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        strTaxSlabRateCalc = ""

        TextBackColor(Panel1)
        TextBackColor(Panel2)

        TextBackColor(txtLTCG)
        TextBackColor(txtAgriIncome)
        TextBackColor(txtTaxOnTotalIncome)
        TextBackColor(txtLTCGTax)

        TextBackColor(txtTaxOnReturnedIncome)
        TextBackColor(txtRebate88)
        TextBackColor(txtTaxAftRebate)
        TextBackColor(txtSC)
        TextBackColor(txtSurcharge115BBE)
        TextBackColor(txtTaxPlusSC)
        TextBackColor(txtCess)

        TextBackColor(txtTaxPlusCess)

        TextBackColor(txtRelief)
        TextBackColor(txtTaxAftReliefAndCredit)
        TextBackColor(txtTDS)
        TextBackColor(txtTaxAftTDS)
        TextBackColor(txtAdvTax)
        TextBackColor(txtNetTax)
        TextBackColor(txtSAPayable)
        TextBackColor(txtSAPaid)
        TextBackColor(txtSAPaid)

        TextBackColor(txtIncome)
        TextBackColor(txtIntOnTax)
        TextBackColor(txtTaxOrRefund)
        TextBackColor(txtSalIncome)
        TextBackColor(txtHPIncome)
        TextBackColor(txtBussIncome)
        TextBackColor(txtSTCG111A)
        TextBackColor(txtOthIncome)
        TextBackColor(txtSpeculationProfit)
        TextBackColor(txtCasualIncome)
        TextBackColor(txtRaceHorsesProfit)
        TextBackColor(txtClubbingIncome)
        TextBackColor(txtDedcution)

        TextBackColor(txtTaxPaidBeforeSA)
        TextBackColor(txtSTCG111A)
        TextBackColor(txtSTCG30)
        TextBackColor(txtSTCGNormal)

        TextBackColor(txtTotalLossSetOff)
        TextBackColor(txtAllowableDeduction)
        TextBackColor(txtSpecifiedBuss)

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
        blnBack = False
        blnCrtl = False
        ' Clears column 0 of rows 1 to 10 of the print console, so only the rows the status branch
        ' below sets to 1 stay marked.
        For intIndex As Short = 1 To 10
            sprPrintConsole_Sheet1.Cells(intIndex, 0).Value = 0
        Next
        lblRemark.Visible = False



        ' Status matching uses exact text for Individual, AOP, BOI and the trust statuses, and a
        ' suffix for firms and companies. Company statuses get no extra setup here.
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
            grbTaxCredit115JAA.Visible = True


            ' For the two trust statuses, member shares count as determined unless the slab-rate
            ' box is unchecked and the 30% or MMR box is checked. With none of the three checked
            ' the flag is still True.
            If frmAssesseeIndex.chkSlabRate.Checked Then
                blnMemSharesDetermined = True

            ElseIf frmAssesseeIndex.chk30.Checked Or frmAssesseeIndex.chkMMR.Checked Then
                blnMemSharesDetermined = False
            Else
                blnMemSharesDetermined = True
            End If
        ElseIf strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            btnAOPBOI.Visible = True

            ' When AOP/BOI is taxed at the maximum marginal rate, the 115JAA credit box is shown,
            ' the fund and adjustment controls are hidden, and the form's own MMR checkbox is
            ' ticked to match the index form.
            If frmAssesseeIndex.chkMMR.Checked Then

                grbTaxCredit115JAA.Visible = True
                btnUtilisationFund.Visible = False
                txtAOPTrustTotalAdjustment.Visible = False

                chkAOPMaxMarginalRate.Checked = True
            End If

            Dim mysqlReader As MySql.Data.MySqlClient.MySqlDataReader
            Dim sqlreader As SqlClient.SqlDataReader

            ' Quotes are doubled before the assessee number and year are concatenated into the
            ' query. Only the first returned row is read. If none exists, both member flags keep
            ' whatever values they already held.
            StrSql = "Select AOPSharesDetermined,AOPMemIncomeExceeds from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
            ' The same query runs through the SQL Server or MySQL reader depending on blnIsMySql.
            ' Each reader is closed in its own branch.
            If blnIsMySql = False Then
                sqlreader = GetReader(StrSql)
                If sqlreader.HasRows = True Then
                    sqlreader.Read()
                    ' A flag is True only when the column's text is exactly "True"; any other
                    ' text, including empty, gives False.
                    blnMemSharesDetermined = If(sqlreader.Item("AOPSharesDetermined").ToString = "True", True, False)
                    blnMemIncomeExceeds = If(sqlreader.Item("AOPMemIncomeExceeds").ToString = "True", True, False)
                End If
                sqlreader.Close()
            Else
                mysqlReader = GetReaderMysql(StrSql)
                If mysqlReader.HasRows = True Then
                    mysqlReader.Read()
                    blnMemSharesDetermined = If(mysqlReader.Item("AOPSharesDetermined").ToString = "True", True, False)
                    blnMemIncomeExceeds = If(mysqlReader.Item("AOPMemIncomeExceeds").ToString = "True", True, False)
                End If
                mysqlReader.Close()
            End If

        End If

        ' For non-company statuses, row 0 of the advance-tax grid is editable from AY 2017-18 and
        ' locked before it. Company statuses leave the lock as it is. Year checks in this file
        ' compare the "yyyy-yy" strings directly, which follows year order while the format stays
        ' fixed.
        If strAssesseeStatus.Contains("Company") = False Then
            If strAY >= "2017-18" Then
                sprAdvanceTax_Sheet1.Rows(0).Locked = False
            Else
                sprAdvanceTax_Sheet1.Rows(0).Locked = True
            End If
        End If
        ' Applies MouseLeaveEvent to every Button directly inside these four group boxes. Buttons
        ' nested deeper are not reached.
        Dim ctrl As Control
        For Each ctrl In GroupBox2.Controls
            If TypeOf ctrl Is Button Then
                MouseLeaveEvent(ctrl)
            End If
        Next

        For Each ctrl In GroupBox6.Controls
            If TypeOf ctrl Is Button Then
                MouseLeaveEvent(ctrl)
            End If
        Next

        For Each ctrl In GroupBox3.Controls
            If TypeOf ctrl Is Button Then
                MouseLeaveEvent(ctrl)
            End If
        Next

        For Each ctrl In grbCrtl.Controls
            If TypeOf ctrl Is Button Then
                MouseLeaveEvent(ctrl)
            End If
        Next


        ' Year columns of the tax-credit grid start at index 1, because column 0 holds row
        ' captions. Columns are only added, never removed, so a sheet with extra columns keeps
        ' them.
        Dim intIndex1 As Integer = 1

        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                lblTaxCredit.Text = "Tax Credit u/s 115JAA"
                grbTaxCreditDetails.Text = "Working of Tax Credit u/s 115JAA"
                Dim intCredit As Integer
                Dim intDiff As Short
                ' From AY 2018-19 the grid spans at most 16 years and never starts before 2008.
                ' Example: strAYLeft "2020" gives 2020-2008=12, so 13 columns labelled 2008-09 to
                ' 2020-21. With "2025", 17 exceeds 15, so the span starts at 2010 and gives 16
                ' columns, 2010-11 to 2025-26.
                If strAY >= "2018-19" Then
                    intDiff = 15
                    intCredit = Trim(Val(strAYLeft)) - 15
                    If Val(strAYLeft) - 2008 <= 15 Then
                        intDiff = Val(strAYLeft) - 2008
                        intCredit = 2008
                    End If
                    For i1 As Short = 0 To intDiff
                        If intIndex1 > sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                            sprTaxCredit115JAA_Sheet1.ColumnCount += 1
                            sprTaxCredit115JAA_Sheet1.Columns(intIndex1).Width = 90
                        End If
                        ' The label is the year, a dash, and the last two digits of the next year.
                        ' For example, 2009 gives "2009-10" and 2008 gives "2008-09".
                        sprTaxCredit115JAA_Sheet1.Columns(intIndex1).Label = Val(intCredit).ToString & "-" & Microsoft.VisualBasic.Right(Val(intCredit + 1).ToString, 2)
                        intCredit += 1
                        intIndex1 += 1
                    Next i1
                    ' Activates the last column, which is the newest year, so the current year's
                    ' credit cell is selected.
                    sprTaxCredit115JAA_Sheet1.SetActiveCell(0, sprTaxCredit115JAA_Sheet1.ColumnCount - 1)
                Else
                    ' Before AY 2018-19 the span is always 11 years ending at the current year.
                    ' For example, "2017" gives 2007-08 through 2017-18.
                    intCredit = Trim(Val(strAYLeft)) - 10

                    For i1 As Short = 0 To 10
                        If intIndex1 > sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                            sprTaxCredit115JAA_Sheet1.ColumnCount += 1
                            sprTaxCredit115JAA_Sheet1.Columns(intIndex1).Width = 90
                        End If
                        sprTaxCredit115JAA_Sheet1.Columns(intIndex1).Label = Val(intCredit).ToString & "-" & Microsoft.VisualBasic.Right(Val(intCredit + 1).ToString, 2)
                        intCredit += 1
                        intIndex1 += 1
                    Next i1
                End If
            Case Else
                grbTaxCreditDetails.Text = "Working of Tax Credit u/s 115JD"
                lblTaxCredit.Text = "Tax Credit u/s 115JD"
                sprTaxCredit115JAA_Sheet1.Cells(0, 0).Text = "Adjusted Total Income"
                sprTaxCredit115JAA_Sheet1.Cells(2, 0).Text = "Tax on Adjusted Total Income"
                ' Non-company statuses get one column per year from 2012 up to strAYLeft
                ' inclusive. For example, "2019" gives 8 columns, 2012-13 to 2019-20. If strAYLeft
                ' is below 2012 the loop adds no columns.
                For intCredit As Integer = 2012 To Val(strAYLeft)
                    If intIndex1 > sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                        sprTaxCredit115JAA_Sheet1.ColumnCount += 1
                        sprTaxCredit115JAA_Sheet1.Columns(intIndex1).Width = 90
                    End If
                    sprTaxCredit115JAA_Sheet1.Columns(intIndex1).Label = Trim$(Str(intCredit)) & "-" & Microsoft.VisualBasic.Right(Val(intCredit) + 1, 2)
                    intIndex1 += 1
                Next
        End Select

        If strAY >= "2017-18" Then
            lblAdvMsg.Text = "If an Assessee opting for computation of Business Income on estimated basis u/s 44AD," & vbNewLine & " will have to pay advance tax during the Financial Year in one installment on or before March 15."
        End If


        ' The 234F controls are only made visible here, from AY 2018-19. Earlier years leave them
        ' in their designer state.
        If strAY >= "2018-19" Then
            Label56.Visible = True
            chk234F.Visible = True
            txt234FUser.Visible = True
            txt234F.Visible = True
        End If

        lblITR.Text = ""
        ' Shows the return form of the first row in the index form's return grid that matches this
        ' AY and is not "Form-10IE". If no row matches, the label stays blank and its tooltip is
        ' unchanged.
        For intDilg As Short = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            If strAY = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intDilg, 0).Text And frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intDilg, 2).Text <> "Form-10IE" Then
                lblITR.Text = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intDilg, 2).Text
                ToolTip1.SetToolTip(lblITR, lblITR.Text & " is already submitted.")
                Exit For
            End If
        Next intDilg

    End Sub

    Public Sub btnAgriculture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgriculture.Click
        ' Closing the agriculture box recalculates everything unless the form is still loading.
        ' The calls run in this order: tax details, tax payable, then interest under 234C, 234B,
        ' 234A and 234F.
        If grbAgriculture.Visible = True Then
            grbAgriculture.Visible = False
            btnAgriculture.Text = ">>"
            GroupBoxClose(btnAgriculture)
            If blnFormLoad = False Then
                ReCalculateTaxDetails()
                CalculateTaxPayable()
                CalculateInterest234C()
                CalculateInterest234B()
                CalculateInterest234A()
                CalculateInterest234F()
                ' Agricultural income above 5000 moves a simpler return form to a fuller one. For
                ' example, 6000 with "ITR-1" becomes "ITR-2" for AY 2017-18 onward and "ITR-2A"
                ' for earlier years. "ITR-4" changes to "ITR-3" only from AY 2017-18, and "ITR-4S"
                ' always becomes "ITR-4". Any other combination is left unchanged.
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
            grbAgriculture.Location = New Point(8, 98)
            grbAgriculture.Size = New Point(1002, 572)
            grbAgriculture.Visible = True
            grbAgriculture.BringToFront()
            btnAgriculture.Text = "<<"
            GroupBoxOpen(btnAgriculture)
            txtAgriReceipts.Focus()
        End If

    End Sub


    Private Sub btnSAPaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAPaid.Click
        ' Closing the self-assessment box flags the tax details as changed and totals column 4 of
        ' the non-empty rows into txtSAPaid. For example, rows of 10000 and 2500 give 12500. Val
        ' turns blank cells into 0.
        If grbSA.Visible = True Then
            blnTaxDetailsItemChanged = True
            grbSA.Visible = False
            btnSAPaid.Text = ">>"
            GroupBoxClose(btnSAPaid)
            txtSAPaid.Text = 0
            For intA As Short = 0 To sprSATax_Sheet1.NonEmptyRowCount - 1
                txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(intA, 4).Value)
            Next
        Else
            grbSA.Location = New Point(395, 450)
            grbSA.Size = New Point(620, 103)
            sprSATax.Width = grbSA.Width
            grbSA.Visible = True
            grbSA.BringToFront()
            btnSAPaid.Text = "<<"

            Dim GridCombo As New CellType.ComboBoxCellType
            Dim dtt As New DataTable

            ' Each time the box opens, the bank list is rebuilt from the Master table into a combo
            ' for column 0. Each item joins the row's columns with colons. If there are no rows
            ' the array is empty, and the combo still accepts typed text because it is editable.
            StrSql = "select distinct col1,col2,col4 from Master where Description='Bank'"

            dtt = GetTable(StrSql)
            Dim items(dtt.Rows.Count - 1) As String
            For dblBank As Short = 0 To dtt.Rows.Count - 1
                items(dblBank) = dtt.Rows(dblBank).Item("col1").ToString & ":" & dtt.Rows(dblBank).Item("col1").ToString & ":" & dtt.Rows(dblBank).Item("col4").ToString
            Next

            GridCombo.Items = items
            GridCombo.Editable = True
            GridCombo.ListOffset = 0
            GridCombo.ListWidth = 0
            GridCombo.MaxDrop = 10
            sprSATax_Sheet1.Columns(0).CellType = GridCombo
            GroupBoxOpen(btnSAPaid)

        End If
        ShowGrbStatementofIncome()

        sprSATax.Focus()
        ' Selects the first empty row, whose index equals NonEmptyRowCount, so a new entry can be
        ' typed straight away on either open or close.
        sprSATax_Sheet1.SetActiveCell(sprSATax_Sheet1.NonEmptyRowCount, 0)
    End Sub
    Private Sub btnAdvanceTax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.Click
        If grbAdvance.Visible = True Then
            grbAdvance.Visible = False
            btnAdvanceTax.Text = ">>"
            GroupBoxClose(btnAdvanceTax)
        Else
            ' The advance-tax box sits higher, at y=250, while the 234A box is visible, and at
            ' y=355 otherwise. Its size is the same in both cases.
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
        ShowGrbStatementofIncome()
    End Sub
    Private Sub btnLTCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG.Click
        If grbLTCG.Visible = True Then
            grbLTCG.Visible = False
            btnLTCG.Text = ">>"
            GroupBoxClose(btnLTCG)
        Else
            ' The long-term capital gains box opens at a fixed position and size and is hidden
            ' again on the next click.
            grbLTCG.Location = New Point(395, 122)
            grbLTCG.Size = New Point(464, 150)
            grbLTCG.Visible = True
            grbLTCG.BringToFront()
            btnLTCG.Text = "<<"

            GroupBoxOpen(btnLTCG)

        End If
        ShowGrbStatementofIncome()
    End Sub
    Private Sub btnMAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMAT.Click

        ' Opens the MAT form's default instance and brings it to the front, without closing or
        ' hiding this form.
        frmMAT.Show()
        frmMAT.Visible = True
        frmMAT.BringToFront()
    End Sub


End Class
