' Drives a form for filling in a trust's return schedules. It checks and closes an accumulation
' grid, adds grid rows when the user advances past the last one, and keeps derived totals in step
' with the text boxes they depend on. One detail editor (the grbER group box with the sprERDetails
' grid) is shared by several schedules through the form-level strSchName, which each opening
' button sets before calling ScheduleDetail. ScheduleDetail loads the saved AOPTrustSchDesc rows
' for the current assessee, assessment year and schedule. btnDescOk replaces those rows and writes
' the summed amount back to the schedule that opened the editor. For the per-year schedules,
' intSchRow must already point at the source grid row before the editor opens.
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every non-empty accumulation row, then picks the current year's accumulated amount
    ''' and closes the panel. The checks only warn: each failing row raises its own message and the
    ''' loop carries on.
    ''' </summary>
    Private Sub btnIclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIclose.Click
        Dim introw As Integer
        For introw = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            ' Only a strictly greater value raises the message, so equal amounts pass. Val turns
            ' empty or non-numeric cells into 0, so a blank column 12 never fails.
            If Val(sprAccumulated_Sheet1.Cells(introw, 12).Value) > Val(sprAccumulated_Sheet1.Cells(introw, 11).Value) Then
                ' The message adds 1 to introw so the user sees one-based row numbers, e.g. grid
                ' row 0 is reported as row no.1.
                ShowErrorMessage("Schedule I: column 12 should be less than Column 11 in row no." & introw + 1)
            End If
            If Val(sprAccumulated_Sheet1.Cells(introw, 13).Value) > Val(sprAccumulated_Sheet1.Cells(introw, 11).Value) Then
                ShowErrorMessage("Schedule I: column 13 should be less than Column 11 row no." & introw + 1)
            End If
            ' The row whose first cell equals strFinancialYear supplies column 1. If several rows
            ' match, the last one wins; if none match, txtAmtAccumulated112 keeps its old value.
            If strFinancialYear = sprAccumulated_Sheet1.Cells(introw, 0).Text Then
                txtAmtAccumulated112.Text = Val(sprAccumulated_Sheet1.Cells(introw, 1).Value)
            End If
        Next
        ' The panel is hidden whether or not any message was shown.
        pnlDetails.Visible = False
        ' Copies the accumulated figure into the chargeable income box as a number, so an empty
        ' source gives 0.
        txtIncomeChargeable113.Text = Val(txtAccumulate15.Text)
    End Sub
    ''' <summary>
    ''' When the user moves forward past the last cell, one row is appended so entry can continue
    ''' without a fixed grid size.
    ''' </summary>
    Private Sub sprRegApprUnderOthITADtls_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRegApprUnderOthITADtls.Advance
        If e.AdvanceNext = True Then
            sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprRegApprUnderITADtls_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRegApprUnderITADtls.Advance
        If e.AdvanceNext = True Then
            sprRegApprUnderITADtls_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Only capital work, fixed-asset acquisition, txtECExetnus111A and other capital expense are
    ''' summed. Changes to the other handled boxes just re-run the same sum. Writing the total fires
    ''' txtECTotofOthCapExp_TextChanged, which recomputes the capital-account application.
    ''' </summary>
    Private Sub txtSchECCapitalWork19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchECCapitalWork19.TextChanged, txtECBorrowedFund.TextChanged, txtECAcqtFixAsst.TextChanged, txtECExetnus111A.TextChanged, txtECOtherCapitalExp.TextChanged, txtECIncDeemdPrcdngYr.TextChanged, txtECEarlierYrIncUpto15Per.TextChanged, txtECTotOthInc.TextChanged
        txtECTotofOthCapExp.Text = Val(txtSchECCapitalWork19.Text) + Val(txtECAcqtFixAsst.Text) + Val(txtECExetnus111A.Text) + Val(txtECOtherCapitalExp.Text)
    End Sub
    ''' <summary>
    ''' Clears the combo and refills it with the exemption sections allowed for the given
    ''' return-section code. An unrecognised code leaves the combo empty. Each item has the form
    ''' "code:label", so the text before the colon can be read back as the code.
    ''' </summary>
    Private Sub ListExemptionClaimed(ByVal strSection As String)
        cboSecExemptionClaimed.Items.Clear()
        Select Case strSection
            Case "139-4A"
                cboSecExemptionClaimed.Items.Add("11:Section 11")
            Case "139-4B"
                cboSecExemptionClaimed.Items.Add("13A:Section 13A")
                cboSecExemptionClaimed.Items.Add("13B:Section 13B")

            Case "139-4C"
                cboSecExemptionClaimed.Items.Add("21:Section(10(21))")
                cboSecExemptionClaimed.Items.Add("22B:Section 10(22B)")
                cboSecExemptionClaimed.Items.Add("23A:Section 10(23A)")
                cboSecExemptionClaimed.Items.Add("23B:Section 10(23B)")
                cboSecExemptionClaimed.Items.Add("23CIIIAB:Section 10(23C)(iiiab)")
                cboSecExemptionClaimed.Items.Add("23CIIIAC:Section 10(23C)(iiiac)")
                cboSecExemptionClaimed.Items.Add("23CIIIAD:Section 10(23C)(iiiad)")
                cboSecExemptionClaimed.Items.Add("23CIIIAE:Section 10(23C)(iiiae)")
                cboSecExemptionClaimed.Items.Add("23CIV:Section 10(23C)(iv)")
                cboSecExemptionClaimed.Items.Add("23CV:Section 10(23C)(v)")
                cboSecExemptionClaimed.Items.Add("23CVI:Section 10(23C)(vi)")
                cboSecExemptionClaimed.Items.Add("23CVIA:Section 10(23C)(via)")
                cboSecExemptionClaimed.Items.Add("23D:Section 10(23D)")
                cboSecExemptionClaimed.Items.Add("23DA:Section 10(23DA)")
                cboSecExemptionClaimed.Items.Add("23FB:Section 10(23FB)")
                cboSecExemptionClaimed.Items.Add("24:Section(10(24))")
                cboSecExemptionClaimed.Items.Add("46:Section(10(46))")
                cboSecExemptionClaimed.Items.Add("47:Section(10(47))")
                cboSecExemptionClaimed.Items.Add("23AAA:Section 10((23AAA)")
                cboSecExemptionClaimed.Items.Add("23EC:Section 10(23EC)")
                cboSecExemptionClaimed.Items.Add("23ED:Section 10(23ED)")
                cboSecExemptionClaimed.Items.Add("23EE:Section 10(23EE)")
                cboSecExemptionClaimed.Items.Add("29A:Section 10(29A)")
            Case "139-4D"
                cboSecExemptionClaimed.Items.Add("2135I:Section 10(21) read with section 35(1)")
        End Select
    End Sub
    ''' <summary>
    ''' Process.Start hands the document address to the shell, which opens it in the user's default
    ''' viewer.
    ''' </summary>
    Private Sub lblInstruction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInstruction.Click
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Supporting%20Files/ITR2023/Instructions_ITR7_AY_2023_24.pdf")
    End Sub

    ''' <summary>
    ''' Opens a checklist document through the shell's default handler, in the same way as the
    ''' instruction link.
    ''' </summary>
    Private Sub Label90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDSCUseManual.Click
        System.Diagnostics.Process.Start("https://downloads.vendor.example/temp/ITR7_Checklist.pdf")
    End Sub


    Private Sub cboReturnFurnished_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReturnFurnished.MouseHover

    End Sub

    ''' <summary>
    ''' Hides the hint label once the pointer leaves the return-furnished combo.
    ''' </summary>
    Private Sub cboReturnFurnished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReturnFurnished.MouseLeave
        Label91.Visible = False
    End Sub

    ''' <summary>
    ''' On each click of the PartB3 tab strip, resizes the grids on the selected page to fit their
    ''' host, with a fixed margin. Pages not listed keep their sizes.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartB3.Click
        Select Case PartB3.SelectedIndex
            Case 0
                sprRegApprUnderITADtls.Width = pnlOtherDetails.Width - 50
            Case 3 'TRANSACTION
                pnlPartB3.Width = TabPage11.Width - 10
            Case 4 'Investment 
                sprSchKPartB.Width = pnlInvestment.Width - 50
                sprSchjA2.Width = pnlInvestment.Width - 50
                sprPartB.Width = pnlInvestment.Width - 50
                sprPartC.Width = pnlInvestment.Width - 50
                sprPartB.Width = pnlInvestment.Width - 50
                sprPartC.Width = pnlInvestment.Width - 50
                sprPartD.Width = pnlInvestment.Width - 50
            Case 1 ' schedule K 
                sprSchK_PointA.Width = TabPage7.Width - 50
                sprSchK_PointB.Width = TabPage7.Width - 50
                sprSchK_PointC.Width = TabPage7.Width - 50
                sprSchK_PointD.Width = TabPage7.Width - 50
                sprSchLNamePY.Width = TabPage7.Width - 50

                ' Builds a combo cell type whose items read "AssesseeName | PAN" for each assessee
                ' in the group chosen on frmAssesseeIndex.
                Dim SpreadSetup As New FarPoint.Win.Spread.CellType.ComboBoxCellType

                ' "All" drops the group filter. Otherwise single quotes in the group name are
                ' doubled before it goes into the SQL literal.
                If frmAssesseeIndex.cboGroup.Text = "All" Then
                    StrSql = "Select AssesseeName,PAN from AssesseeInfo order by AssesseeName"
                Else : StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & Replace(frmAssesseeIndex.cboGroup.Text, "'", "''") + "' order by AssesseeName"
                End If

                Dim Tab As DataTable = GetTable(StrSql)
                ' The upper bound is Rows.Count - 1, so an empty result gives a zero-length array
                ' and an empty item list.
                Dim cust(Tab.Rows.Count - 1) As String

                For i As Int16 = 0 To Tab.Rows.Count - 1
                    cust(i) = Tab.Rows(i)("AssesseeName").ToString + " | " + Tab.Rows(i)("PAN").ToString
                Next
                SpreadSetup.Items = cust
                SpreadSetup.ListOffset = 0
                SpreadSetup.ListWidth = 0 'The auto width of the combox is zero
                SpreadSetup.MaxDrop = 10
                SpreadSetup.Editable = True

            Case 5 'schedule IE
                sprSchduleIE3.Width = TabPage5.Width - 50
                sprSchduleIE4.Width = TabPage5.Width - 50
            Case 10 'Balance Sheet
                sprBalanceSheet.Height = TabPage9.Height - 40

        End Select
    End Sub
    ''' <summary>
    ''' Jumps straight to the tab page at index 6.
    ''' </summary>
    Private Sub btnScheduleIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScheduleIE.Click
        PartB3.SelectedIndex = 6
    End Sub
    Private Sub sprSchduleIE3_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchduleIE3.Advance
        If e.AdvanceNext = True Then
            sprSchduleIE3_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchduleIE4_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchduleIE4.Advance
        If e.AdvanceNext = True Then
            sprSchduleIE4_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' A right button press opens the shared context menu at the cursor; any other button hides it.
    ''' activeSpread is set on every press, so it always names the grid pressed last.
    ''' </summary>
    Private Sub sprSchduleIE3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchduleIE3.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE3, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchduleIE3
    End Sub
    Private Sub sprSchduleIE4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchduleIE4.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE4, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchduleIE4
    End Sub
    ''' <summary>
    ''' Calls the receipts TextChanged handler directly, so the totals are recomputed from the
    ''' current values before the group box is hidden.
    ''' </summary>
    Private Sub btnAIClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAIClose.Click
        txtSchAIRec_TextChanged(Nothing, Nothing)
        grbAI.Visible = False
    End Sub
    ''' <summary>
    ''' Places the panel near the top-left, sizes it to pnlUtilization's width less 40 with a fixed
    ''' height of 1000, and widens the grid to match.
    ''' </summary>
    Private Sub btnER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnER.Click
        pnlER.Visible = True
        pnlER.Location = New System.Drawing.Point(16, 4)
        pnlER.Size = New Point(pnlUtilization.Width - 40, 1000)
        sprER20.Width = pnlER.Width - 10
        pnlER.BringToFront()
    End Sub
    Private Sub btnERClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnERClose.Click
        ' Takes the total from cell row 33, column 3 of sprER20 as the amount applied. An empty
        ' cell gives 0 through Val.
        txtAmtApplied.Text = Val(sprER20_Sheet1.Cells(33, 3).Value)
        pnlER.Visible = False
    End Sub
    ''' <summary>
    ''' The shared editor is moved onto TabPage1 and strSchName is set before ScheduleDetail,
    ''' because ScheduleDetail reads strSchName to pick the columns and the saved rows.
    ''' </summary>
    Private Sub btnEC_CapitalExp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEC_CapitalExp.Click
        TabPage1.Controls.Add(grbER)
        strSchName = "SchEC"
        grbER.Visible = True
        ScheduleDetail()
    End Sub
    Private Sub sprERDetails_PointA_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprERDetails.MouseDown
        activeSpread = sprERDetails
    End Sub
    Private Sub sprERDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprERDetails.Advance
        If e.AdvanceNext = True Then
            sprERDetails_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Saves the editor grid by deleting the stored rows for this schedule and inserting the grid's
    ''' rows again. It then writes the summed amount back to the schedule that opened the editor.
    ''' </summary>
    Private Sub btnDescOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDescOk.Click
        ' Both totals start at 0. nullAmount sums the Amount/Revenue column; dblAmountEP sums the
        ' Capital column, which is used only for SchEROth.
        Dim dblAmountEP, nullAmount As Double
        If strSchName = "SchIDtls" Then
            ' The per-year schedules also match on the financial year text in column 0 of row
            ' intSchRow, so only that year's rows are replaced.
            StrSql = "delete from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SchName='" & strSchName & "' and FYAccumulation='" & Replace(sprAccumulated_Sheet1.Cells(intSchRow, 0).Text, "'", "''") & "'"
            RunSql(StrSql)
            ' Run after the delete, this select returns an empty table that still carries the
            ' table's columns. It serves as the template for NewRow and as the target of
            ' UpdateDataSet.
            StrSql = "Select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'and SchName='" & strSchName & "' and FYAccumulation='" & Replace(sprAccumulated_Sheet1.Cells(intSchRow, 0).Text, "'", "''") & "'"
        ElseIf strSchName = "SchDDtls" Then
            StrSql = "delete from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SchName='" & strSchName & "' and FYAccumulation='" & Replace(sprScheduleD_Sheet1.Cells(intSchRow, 0).Text, "'", "''") & "'"
            RunSql(StrSql)
            StrSql = "Select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'and SchName='" & strSchName & "' and FYAccumulation='" & Replace(sprScheduleD_Sheet1.Cells(intSchRow, 0).Text, "'", "''") & "'"
        Else
            StrSql = "delete from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
            RunSql(StrSql)
            StrSql = "Select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'and SchName='" & strSchName & "'"
        End If

        Dim tab As DataTable = GetTable(StrSql)
        Dim row As DataRow

        ' Only rows up to NonEmptyRowCount are written, so blank rows added by Advance or
        ' ScheduleDetail at the end are not saved.
        For intRow As Int16 = 0 To sprERDetails_Sheet1.NonEmptyRowCount - 1
            row = tab.NewRow
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("SchName") = strSchName
            row("Discription") = sprERDetails_Sheet1.Cells(intRow, 0).Text
            row("TrustAmount") = Val(sprERDetails_Sheet1.Cells(intRow, 1).Value)

            ' FYAccumulation is filled only for the per-year schedules; other schedules leave it
            ' unset.
            If strSchName = "SchIDtls" Then
                row("FYAccumulation") = sprAccumulated_Sheet1.Cells(intSchRow, 0).Text
            ElseIf strSchName = "SchDDtls" Then
                row("FYAccumulation") = sprScheduleD_Sheet1.Cells(intSchRow, 0).Text
            End If
            ' Running total of column 1. For example, rows of 100 and 250 give nullAmount = 350.
            nullAmount = nullAmount + Val(sprERDetails_Sheet1.Cells(intRow, 1).Value)
            If strSchName = "SchEROth" Then
                row("OthAmountEY") = Val(sprERDetails_Sheet1.Cells(intRow, 2).Value)
                dblAmountEP = dblAmountEP + Val(sprERDetails_Sheet1.Cells(intRow, 2).Value)
            End If
            tab.Rows.Add(row)

        Next
        ' Passes the filled table with its select text to UpdateDataSet to store the new rows.
        UpdateDataSet(StrSql, tab)
        ' Each schedule receives the total in its own target cell or box. For the grid schedules,
        ' the grid's change handler is then called so the dependent columns recompute.
        Select Case strSchName
            Case "SchDDtls"
                sprScheduleD_Sheet1.Cells(intSchRow, 5).Text = nullAmount
                sprScheduleD_Change(Nothing, Nothing)
            Case "SchIDtls"
                sprAccumulated_Sheet1.Cells(intSchRow, 5).Text = nullAmount
                sprAccumulated_Change(Nothing, Nothing)
            Case "SchEC"
                txtECOtherCapitalExp.Text = nullAmount
            Case "SchECOth"
                txtECTotOthInc.Text = nullAmount
                ' txtECTotOthInc is not among that handler's Handles list, so the handler is
                ' called by hand to bring the capital-account total up to date.
                txtECTotofOthCapExp_TextChanged(Nothing, Nothing)
            Case "SchAI"
                txtSchAIOtherInc.Text = nullAmount
                txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
            Case "SchEROth"
                ' Row 29 of sprER20 takes Revenue, Capital and their sum. For example, 350 revenue
                ' and 200 capital put 550 in column 3.
                sprER20_Sheet1.Cells(29, 1).Text = nullAmount
                sprER20_Sheet1.Cells(29, 2).Text = dblAmountEP
                sprER20_Sheet1.Cells(29, 3).Text = nullAmount + dblAmountEP
            Case "SchBS"
                sprBalanceSheet_Sheet1.Cells(7, 6).Value = nullAmount

        End Select
        grbER.Visible = False
    End Sub
    Private Sub btnSchAI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchAI.Click
        TabPage1.Controls.Add(grbER)
        strSchName = "SchAI"
        grbER.Visible = True
        ScheduleDetail()
    End Sub
    Private Sub btnEC19Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEC19Close.Click
        grbEC19.Visible = False
    End Sub
    ''' <summary>
    ''' Prepares the shared editor grid for the schedule named in strSchName and loads its saved
    ''' rows.
    ''' </summary>
    Private Sub ScheduleDetail()
        grbER.BringToFront()
        grbER.Location = New Point(218, 210)
        grbER.Size = New Point(745, 300)
        ' Setting RowCount to 0 and then 2 wipes whatever the previous schedule left. Resetting
        ' ColumnCount to 2 drops the Capital column that only SchEROth adds.
        sprERDetails_Sheet1.RowCount = 0
        sprERDetails_Sheet1.RowCount = 2

        sprERDetails_Sheet1.ColumnCount = 2

        sprERDetails_Sheet1.Columns(1).Label = "Amount"
        Dim tab As DataTable, intRow As Int16
        ' For the per-year schedules, column 0 becomes a drop-down of fixed assessment-year
        ' strings. The caption and the query use the financial year in column 0 of row intSchRow.
        If strSchName = "SchIDtls" Or strSchName = "SchDDtls" Then
            Dim strYears() As String
            Dim SpreadSetup As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            If strSchName = "SchDDtls" Then
                strYears = New String() {"2022-23", "2021-22", "2020-21", "2019-20", "Prior to AY 2019-20"}
                grbER.Text = "F.Y." & sprScheduleD_Sheet1.Cells(intSchRow, 0).Text & " of accumulation"
                sprERDetails_Sheet1.Columns(0).Label = "A.Y. in which the amount refered at col 5  of schedule D,was taxed"
                StrSql = "select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SchName='" & strSchName & "' and FYAccumulation='" & Replace(sprScheduleD_Sheet1.Cells(intSchRow, 0).Text, "'", "''") & "'"
            Else
                strYears = New String() {"2022-23", "2021-22", "2020-21", "2019-20", "2018-19"}
                grbER.Text = "F.Y." & sprAccumulated_Sheet1.Cells(intSchRow, 0).Text & " of accumulation"
                sprERDetails_Sheet1.Columns(0).Label = "A.Y. in which the amount refered at col 6  of schedule I,was taxed"
                StrSql = "select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SchName='" & strSchName & "' and FYAccumulation='" & Replace(sprAccumulated_Sheet1.Cells(intSchRow, 0).Text, "'", "''") & "'"
            End If

            SpreadSetup.Items = strYears

            sprERDetails_Sheet1.Columns(0).CellType = SpreadSetup
        ElseIf strSchName = "SchEROth" Then
            sprERDetails_Sheet1.Columns(0).Label = "Nature"
            Dim SpreadSetup As New FarPoint.Win.Spread.CellType.TextCellType
            sprERDetails_Sheet1.Columns(0).CellType = SpreadSetup
            sprERDetails_Sheet1.ColumnCount = 3

            Dim NumberCell As New FarPoint.Win.Spread.CellType.NumberCellType

            NumberCell.DecimalPlaces = 0
            NumberCell.MaximumValue = 99999999999999.0

            NumberCell.MinimumValue = -99999999999999.0

            sprERDetails_Sheet1.Columns(2).CellType = NumberCell
            sprERDetails_Sheet1.Columns(1).Label = "Revenue"
            sprERDetails_Sheet1.Columns(2).Label = "Capital"
            StrSql = "select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
        Else
            ' Every other schedule gets a blank caption and a free-text Nature column.
            grbER.Text = ""
            sprERDetails_Sheet1.Columns(0).Label = "Nature"
            Dim SpreadSetup As New FarPoint.Win.Spread.CellType.TextCellType
            sprERDetails_Sheet1.Columns(0).CellType = SpreadSetup
            StrSql = "select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
        End If
        tab = GetTable(StrSql)

        For intRow = 0 To tab.Rows.Count - 1
            ' RowCount starts at 2 and grows by one on each pass, so this test always holds and
            ' one row is added per saved record. For example, 3 saved rows end with RowCount 5,
            ' leaving two blank rows for new entries.
            If sprERDetails_Sheet1.RowCount >= intRow Then
                sprERDetails_Sheet1.RowCount = sprERDetails_Sheet1.RowCount + 1
            End If
            sprERDetails_Sheet1.Cells(intRow, 0).Text = tab.Rows(intRow)("Discription").ToString
            sprERDetails_Sheet1.Cells(intRow, 1).Text = tab.Rows(intRow)("TrustAmount").ToString
            ' The third column is filled only when it exists, which in this code is the SchEROth
            ' layout.
            If sprERDetails_Sheet1.ColumnCount = 3 Then
                sprERDetails_Sheet1.Cells(intRow, 2).Text = tab.Rows(intRow)("OthAmountEY").ToString
            End If
        Next
    End Sub
    Private Sub sprER20_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprER20.ButtonClicked
        TabPage1.Controls.Add(grbER)
        ' Only the button in row 29 of sprER20 opens the shared editor; buttons in other rows do
        ' nothing here.
        If e.Row = 29 Then 'others
            strSchName = "SchEROth"
            grbER.Visible = True
            grbER.BringToFront()
            ScheduleDetail()
        End If
    End Sub
    Private Sub btnEC_OthInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEC_OthInc.Click
        TabPage1.Controls.Add(grbER)
        strSchName = "SchECOth"
        grbER.Visible = True
        ScheduleDetail()
    End Sub
    ''' <summary>
    ''' Capital-account application is the total of other capital expenses less the deductible
    ''' sources. For example, 1000 - 200 - 100 - 0 - 50 - 0 - 0 = 650. The handler also runs when
    ''' btnDescOk updates txtECTotOthInc.
    ''' </summary>
    Private Sub txtECTotofOthCapExp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtECTotofOthCapExp.TextChanged, txtECIncDeemdPrcdngYr.TextChanged, txtECEarlierYrIncUpto15Per.TextChanged, txtECBorrowedFund.TextChanged, txtECCorpusFund.TextChanged, txtECIncAccumulatedEarlierYr.TextChanged, txtECIncDerFrmPrprty.TextChanged
        txtTotAmtAppDrngYrCapAcc.Text = Val(txtECTotofOthCapExp.Text) - Val(txtECIncDeemdPrcdngYr.Text) - Val(txtECEarlierYrIncUpto15Per.Text) - Val(txtECBorrowedFund.Text) - Val(txtECTotOthInc.Text) - Val(txtECCorpusFund.Text) - Val(txtECIncAccumulatedEarlierYr.Text)
    End Sub
    ''' <summary>
    ''' Loads the income and expenditure data keyed by strPrevAY.
    ''' </summary>
    Private Sub btnSchIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchIE.Click
        LoadIE(strPrevAY)
    End Sub
    ''' <summary>
    ''' Rebuilds cell row 13, column 1 of spr115TD as the sum of column 4 of the details grid. It is
    ''' reset to 0 first so that repeated edits do not add up twice. spr115TD_Change is then called
    ''' so that sheet's dependent totals recompute.
    ''' </summary>
    Private Sub spr115TDDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr115TDDetails.Change
        spr115TD_Sheet1.Cells(13, 1).Value = 0
        Dim intRow As Int16
        For intRow = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            spr115TD_Sheet1.Cells(13, 1).Value = Val(spr115TD_Sheet1.Cells(13, 1).Value) + Val(spr115TDDetails_Sheet1.Cells(intRow, 4).Value)
        Next
        spr115TD_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' activeSpread is set to the details grid on every press, whichever button is used.
    ''' </summary>
    Private Sub spr115TDDetails_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr115TDDetails.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = spr115TDDetails
    End Sub
    ''' <summary>
    ''' Same mouse handling as the other grids: a right button press shows the shared menu, and the
    ''' pressed grid becomes activeSpread.
    ''' </summary>
    Private Sub sprOtherDetails1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOtherDetails1.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprOtherDetails1

    End Sub

End Class
