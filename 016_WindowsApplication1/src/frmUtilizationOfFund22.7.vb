' Lets the user key in supporting schedules on a multi-tab return form backed by a database. A
' shared description panel (grbER with the sprERDetails grid) serves several schedules: each
' opening button sets the form-level strSchName and then calls ScheduleDetail, which loads the
' saved rows for that schedule. btnDescOk_Click writes those rows back to the AOPTrustSchDesc
' table and routes their total to the matching field or grid cell. The trustee grids on tab 3 get
' a combo of "Name | PAN" entries, which FillTrusteeDtls later splits to fill address columns.
' MouseDown handlers record activeSpread so the one shared context menu knows which grid it was
' opened from.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

 ''' <summary>
 ''' Fills the exemption combo for the chosen section string. Each item has the form "code:label",
 ''' with the code before the colon. A section string that matches no case leaves the combo empty,
 ''' because the list is cleared first.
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
            Case "OTH"
                cboSecExemptionClaimed.Items.Add("20:Section(10(20))")
                cboSecExemptionClaimed.Items.Add("23AA:Section 10(23AA)")
                cboSecExemptionClaimed.Items.Add("23AAB:Section 10(23AAB)")
                cboSecExemptionClaimed.Items.Add("23BB:Section 10(23BB)")
                cboSecExemptionClaimed.Items.Add("23BBA:Section 10(23BBA)")
                cboSecExemptionClaimed.Items.Add("23BBC:Section 10(23BBC)")
                cboSecExemptionClaimed.Items.Add("23BBE:Section 10(23BBE)")
                cboSecExemptionClaimed.Items.Add("23BBG:Section 10(23BBG)")
                cboSecExemptionClaimed.Items.Add("23BBH:Section 10(23BBH)")
                cboSecExemptionClaimed.Items.Add("23CI:Section 10(23C)(i)")
                cboSecExemptionClaimed.Items.Add("23CII:Section 10(23C)(ii)")
                cboSecExemptionClaimed.Items.Add("23CIII:Section 10(23C)(iii)")
                cboSecExemptionClaimed.Items.Add("23CIIIA:Section 10(23C)(iiia)")
                cboSecExemptionClaimed.Items.Add("23CIIIAA:Section 10(23C)(iiiaa)")
                cboSecExemptionClaimed.Items.Add("23CIIIAAA:Section 10(23C)(iiiaaa)")
                cboSecExemptionClaimed.Items.Add("25I:Section 10(25)(i)")
                cboSecExemptionClaimed.Items.Add("25II:Section 10(25)(ii)")
                cboSecExemptionClaimed.Items.Add("25III:Section 10(25)(iii)")
                cboSecExemptionClaimed.Items.Add("25IV:Section 10(25)(iv)")
                cboSecExemptionClaimed.Items.Add("25:Section(10(25)(v))")
                cboSecExemptionClaimed.Items.Add("25A:Section 10(25A)")
                cboSecExemptionClaimed.Items.Add("26AAB:Section 10(26AAB)")
                cboSecExemptionClaimed.Items.Add("26B:Section 10(26B)")
                cboSecExemptionClaimed.Items.Add("26BB:Section 10(26BB)")
                cboSecExemptionClaimed.Items.Add("26BBB:Section 10(26BBB)")
                cboSecExemptionClaimed.Items.Add("44:Section(10(44))")
        End Select
    End Sub

    Private Sub lblInstruction_Click(sender As Object, e As EventArgs) Handles lblInstruction.Click
        System.Diagnostics.Process.Start("https://downloads.example/temp/Instructions_ITR_7_AY_2019-20.pdf")
    End Sub

    Private Sub Label90_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        System.Diagnostics.Process.Start("https://downloads.example/temp/ITR7_Checklist.pdf")
    End Sub

    ''' <summary>
    ''' Shows Label91 over a fixed area while the pointer rests on the combo. It is hidden again on
    ''' MouseLeave.
    ''' </summary>
    Private Sub cboReturnFurnished_MouseHover(sender As Object, e As EventArgs) Handles cboReturnFurnished.MouseHover
        Label91.Visible = True
        Label91.Size = New Point(920, 229)
        Label91.Location = New Point(12, 34)
    End Sub

    Private Sub cboReturnFurnished_MouseLeave(sender As Object, e As EventArgs) Handles cboReturnFurnished.MouseLeave
        Label91.Visible = False
    End Sub

    ''' <summary>
    ''' Works from the selected tab index. It stretches that tab's grids to the container width less
    ''' a 50-pixel margin. Tab 3 also rebuilds the trustee pick lists each time it is clicked, so
    ''' the lists reflect the current group filter on frmAssesseeIndex.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        Select Case TabControl1.SelectedIndex
            Case 0
                sprRegApprUnderITADtls.Width = pnlOtherDetails.Width - 50
            Case 2
                sprSchKPartB.Width = pnlInvestment.Width - 50
                sprSchjA2.Width = pnlInvestment.Width - 50
                sprPartB.Width = pnlInvestment.Width - 50
                sprPartC.Width = pnlInvestment.Width - 50
                sprPartB.Width = pnlInvestment.Width - 50
                sprPartC.Width = pnlInvestment.Width - 50
                sprPartD.Width = pnlInvestment.Width - 50
            Case 3
                sprSchK_PointA.Width = TabPage7.Width - 50
                sprSchK_PointB.Width = TabPage7.Width - 50
                sprSchK_PointC.Width = TabPage7.Width - 50
                sprSchK_PointD.Width = TabPage7.Width - 50
                sprSchLNamePY.Width = TabPage7.Width - 50
                Dim cellTypeCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType

                ' The group "All" drops the filter. Any other group name has each single quote
                ' doubled before it is placed in the SQL literal.
                If frmAssesseeIndex.cboGroup.Text = "All" Then
                    StrSql = "Select AssesseeName,PAN from AssesseeInfo order by AssesseeName"
                Else
                    StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & Replace(frmAssesseeIndex.cboGroup.Text, "'", "''") & "' order by AssesseeName"
                End If

                Dim dtAssesseeList As DataTable = GetTable(StrSql)
                ' The array is sized to the row count. A result with zero rows gives an empty
                ' array, so the combo simply has no entries.
                Dim Items(dtAssesseeList.Rows.Count - 1) As String
                Dim i As Short
                For i = 0 To dtAssesseeList.Rows.Count - 1
                    ' The "Name | PAN" format is what FillTrusteeDtls relies on. It splits on the
                    ' bar, so changing this separator means changing that method too.
                    Items(i) = dtAssesseeList.Rows(i)("AssesseeName").ToString + " | " + dtAssesseeList.Rows(i)("PAN").ToString
                Next
                cellTypeCombo.Items = Items
                cellTypeCombo.ListOffset = 0
                cellTypeCombo.ListWidth = 0
                cellTypeCombo.MaxDrop = 10
                ' Editable lets the user type a value that is not in the list. FillTrusteeDtls
                ' only acts when the text contains a bar.
                cellTypeCombo.Editable = True
                ' One cell-type instance is assigned to column 0 of all four sheets, so they share
                ' the same item list.
                sprSchK_PointA_Sheet1.Columns(0).CellType = cellTypeCombo
                sprSchK_PointB_Sheet1.Columns(0).CellType = cellTypeCombo
                sprSchK_PointC_Sheet1.Columns(0).CellType = cellTypeCombo
                sprSchK_PointD_Sheet1.Columns(0).CellType = cellTypeCombo

            Case 5
                sprSchduleIE3.Width = TabPage5.Width - 50
                sprSchduleIE4.Width = TabPage5.Width - 50
        End Select
    End Sub

    Private Sub btnScheduleIE_Click(sender As Object, e As EventArgs)
        TabControl1.SelectedIndex = 5
    End Sub
    ''' <summary>
    ''' AdvanceNext is raised when the user moves forward past the last cell. Adding a row lets
    ''' entry continue without a separate add-row action.
    ''' </summary>
    Private Sub sprSchduleIE3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchduleIE3.Advance
        If e.AdvanceNext Then
            sprSchduleIE3_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchduleIE4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchduleIE4.Advance
        If e.AdvanceNext Then
            sprSchduleIE4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking shows the shared context menu, and any other button hides it. activeSpread is
    ''' set in both cases, so menu actions apply to this grid.
    ''' </summary>
    Private Sub sprSchduleIE3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchduleIE3.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE3, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If

        activeSpread = sprSchduleIE3
    End Sub

    Private Sub sprSchduleIE4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchduleIE4.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchduleIE4, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchduleIE4
    End Sub
    Private Sub btnAIClose_Click(sender As Object, e As EventArgs)
        ' The AI total is recalculated through its TextChanged handler before the panel is hidden,
        ' so dependent fields are current.
        txtSchAIRec_TextChanged(Nothing, Nothing)
        grbAI.Visible = False
    End Sub
    Private Sub btnER_Click(sender As Object, e As EventArgs)
        pnlER.Visible = True
        pnlER.Location = New Point(16, 4)
        pnlER.Size = New Point(970, 660)
        pnlER.BringToFront()
    End Sub
    ''' <summary>
    ''' Copies the value in row 49, column 1 of the ER grid into the applied-amount box. Val turns
    ''' blank or non-numeric text into 0.
    ''' </summary>
    Private Sub btnERClose_Click(sender As Object, e As EventArgs)

        txtAmtApplied.Text = Val(sprER20_Sheet1.Cells(49, 1).Value)
        pnlER.Visible = False
    End Sub
    ''' <summary>
    ''' grbER is moved onto TabPage1 so that the shared panel shows there. strSchName must be set
    ''' before ScheduleDetail, because that method queries by it.
    ''' </summary>
    Private Sub btnEC_CapitalExp_Click(sender As Object, e As EventArgs)
        TabPage1.Controls.Add(grbER)
        strSchName = "SchEC"
        grbER.Visible = True
        ScheduleDetail()
    End Sub
    Private Sub sprERDetails_PointA_MouseDown(sender As Object, e As MouseEventArgs)
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If

        activeSpread = sprERDetails
    End Sub
    ''' <summary>
    ''' Appends a row when the user advances past the last cell, as in the schedule grids above.
    ''' </summary>
    Private Sub sprERDetails_Advance(sender As Object, e As AdvanceEventArgs)
        If e.AdvanceNext Then
            sprERDetails_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Saving replaces all stored rows for this assessee, year and schedule. It deletes them first
    ''' and then reloads the now-empty set, which is used only as a schema for the new rows.
    ''' </summary>
    Private Sub btnDescOk_Click(sender As Object, e As EventArgs)
        StrSql = "delete from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SchName='" & strSchName & "'"
        RunSql(StrSql)
        Dim dr As DataRow
        StrSql = "select * from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
        Dim dt1 As DataTable = GetTable(StrSql)
        Dim i As Short
        Dim DblAmount As Double
        ' Only the grid's non-empty rows are stored. Each row's amount is also added to DblAmount,
        ' which becomes the schedule total.
        For i = 0 To sprERDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt1.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("SchName") = strSchName
            dr.Item("Discription") = sprERDetails_Sheet1.Cells(i, 0).Text
            dr.Item("TrustAmount") = Val(sprERDetails_Sheet1.Cells(i, 1).Value)
            DblAmount = DblAmount + Val(sprERDetails_Sheet1.Cells(i, 1).Value)
            dt1.Rows.Add(dr)
        Next
        ' UpdateDataSet is given the same select statement, so the added rows are written back to
        ' that table.
        UpdateDataSet(StrSql, dt1)
        ' Sends the total to the field tied to the schedule that opened the panel. The ER cases
        ' use rows 15 and 45, the same rows whose buttons open them in sprER20_ButtonClicked. A
        ' schedule name not listed here is saved but its total goes nowhere.
        Select Case strSchName
            Case "SchEC"
                txtECOtherCapitalExp.Text = DblAmount
            Case "SchECOth"
                txtECTotOthInc.Text = DblAmount
                ' The handler is called directly so that the capital-account total is recomputed
                ' with the new other-income figure.
                txtECTotofOthCapExp_TextChanged(Nothing, Nothing)
            Case "SchAI"
                txtSchAIOtherInc.Text = DblAmount
                txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
            Case "SchER"
                sprER20_Sheet1.Cells(15, 1).Text = DblAmount
            Case "SchEROth"
                sprER20_Sheet1.Cells(45, 1).Text = DblAmount
            Case "SchBS"
                sprBalanceSheet_Sheet1.Cells(7, 6).Value = DblAmount
        End Select

        grbER.Visible = False
    End Sub

    Private Sub btnSchAI_Click(sender As Object, e As EventArgs)
        TabPage1.Controls.Add(grbER)
        strSchName = "SchAI"
        grbER.Visible = True
        ScheduleDetail()
    End Sub

    Private Sub btnEC19Close_Click(sender As Object, e As EventArgs)
        grbEC19.Visible = False
        txtAmtApplied111A.Text = Val(txtTotAmountAllowedApplication.Text)
    End Sub
    ''' <summary>
    ''' Opens the shared panel for the current strSchName. The grid is reset to 0 rows and then to
    ''' 2, which clears any earlier schedule's data before the stored rows are loaded.
    ''' </summary>
    Private Sub ScheduleDetail()
        grbER.BringToFront()
        grbER.Location = New Point(218, 210)
        grbER.Size = New Point(745, 300)
        sprERDetails_Sheet1.RowCount = 0
        sprERDetails_Sheet1.RowCount = 2
        StrSql = "select Discription,TrustAmount,OthAmountEY from AOPTrustSchDesc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and SchName='" & strSchName & "'"
        Dim dt As DataTable = GetTable(StrSql)
        Dim i As Short

        ' RowCount starts at 2 and only grows, so the test always holds and each stored row adds
        ' one row. For example, 3 stored rows leave 5 rows: 3 filled and 2 blank for new entries.
        For i = 0 To dt.Rows.Count - 1
            If sprERDetails_Sheet1.RowCount >= i Then
                sprERDetails_Sheet1.RowCount += 1
            End If
            sprERDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("Discription").ToString
            sprERDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("TrustAmount").ToString
        Next
    End Sub

    ''' <summary>
    ''' Only buttons in rows 15 and 45 open a description schedule. Clicks in other rows still move
    ''' grbER onto TabPage1 but leave it as it was.
    ''' </summary>
    Private Sub sprER20_ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
        TabPage1.Controls.Add(grbER)
        If e.Row = 15 Then
            strSchName = "SchER"
            grbER.Visible = True
            grbER.BringToFront()
            ScheduleDetail()
        ElseIf e.Row = 45 Then
            strSchName = "SchEROth"
            grbER.Visible = True
            grbER.BringToFront()
            ScheduleDetail()
        End If
    End Sub
    Private Sub btnEC_OthInc_Click(sender As Object, e As EventArgs)
        TabPage1.Controls.Add(grbER)
        strSchName = "SchECOth"
        grbER.Visible = True
        ScheduleDetail()
    End Sub
    ''' <summary>
    ''' Takes the total of other capital expenditure and subtracts six funding sources. For example,
    ''' 1000 - 200 - 100 - 0 - 50 - 0 - 0 gives 650. Val counts blank boxes as 0.
    ''' </summary>
    Private Sub txtECTotofOthCapExp_TextChanged(sender As Object, e As EventArgs)
        txtTotAmtAppDrngYrCapAcc.Text = Val(txtECTotofOthCapExp.Text) - Val(txtECIncDeemdPrcdngYr.Text) - Val(txtECEarlierYrIncUpto15Per.Text) - Val(txtECBorrowedFund.Text) - Val(txtECTotOthInc.Text) - Val(txtECCorpusFund.Text) - Val(txtECIncAccumulatedEarlierYr.Text)
    End Sub

    ''' <summary>
    ''' A selection in column 0 fills the trustee details and moves to column 1. Closing a combo in
    ''' any other column sends Tab to move on.
    ''' </summary>
    Private Sub sprSchK_PointA_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchK_PointA.ComboCloseUp

        Select Case e.Column
            Case 0
                ' An empty pick is ignored, so closing the list without choosing leaves the row
                ' untouched.
                If sprSchK_PointA_Sheet1.Cells(e.Row, 0).Text = "" Then
                    Exit Sub
                End If
                FillTrusteeDtls(e.Row, sprSchK_PointA_Sheet1, "sprSchK_PointA")
                sprSchK_PointA_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    ''' <summary>
    ''' Point B's closing of a combo only advances to the next cell. Unlike points A, C and D, it
    ''' never fills trustee details.
    ''' </summary>
    Private Sub sprSchK_PointB_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchK_PointB.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub


    Private Sub sprSchK_Pointc_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchK_PointC.ComboCloseUp

        Select Case e.Column
            Case 0
                If sprSchK_PointC_Sheet1.Cells(e.Row, 0).Text = "" Then
                    Exit Sub
                End If
                FillTrusteeDtls(e.Row, sprSchK_PointC_Sheet1, "sprSchK_PointC")
                sprSchK_PointC_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub


    Private Sub sprSchK_PointD_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchK_PointD.ComboCloseUp
        Select Case e.Column
            Case 0
                If sprSchK_PointD_Sheet1.Cells(e.Row, 0).Text = "" Then
                    Exit Sub
                End If
                FillTrusteeDtls(e.Row, sprSchK_PointD_Sheet1, "sprSchK_PointD")
                sprSchK_PointD_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    ''' <summary>
    ''' Splits the "Name | PAN" text, looks up that PAN in AssesseeInfo, and replaces the cell with
    ''' the bare name. It then writes the address into the row. Text without a bar, or a PAN with no
    ''' match, leaves the row as it is.
    ''' </summary>
    Private Sub FillTrusteeDtls(ByVal intRow As Integer, ByRef sprSheet As SheetView, ByVal StrsheetName As String)
        If sprSheet.Cells(intRow, 0).Text.Contains("|") Then
            Dim strName As String = Trim(Split(sprSheet.Cells(intRow, 0).Text, "|")(0))

            ' The text after the first bar is the PAN. Quotes are doubled before it goes into the
            ' SQL literal.
            Dim strPan As String = Trim(Split(sprSheet.Cells(intRow, 0).Text, "|")(1))
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,AadharNo,Status FROM AssesseeInfo WHERE PAN='" & Replace(strPan, "'", "''") & "'"
            Dim dt As DataTable = GetTable(StrSql)
            If Not dt.Rows.Count = 0 Then
                ' Sheet A packs the address into fewer columns and also fills status and a fixed
                ' country value. The other sheets spread flat, premises and road, and area over
                ' separate columns, leave column 1 alone and set neither status nor country.
                If StrsheetName = "sprSchK_PointA" Then
                    sprSheet.Cells(intRow, 0).Text = strName
                    ' Flat, premises with road, and area are joined into one address cell.
                    sprSheet.Cells(intRow, 1).Text = Trim(dt.Rows(0)("PAFlat").ToString) + Trim(dt.Rows(0)("PAPremises").ToString + " " + dt.Rows(0)("PARoad").ToString) + " " + Trim(dt.Rows(0)("PAArea").ToString)
                    sprSheet.Cells(intRow, 2).Text = Trim(dt.Rows(0)("PATown").ToString + " " + dt.Rows(0)("PADistrict").ToString)
                    sprSheet.Cells(intRow, 3).Text = dt.Rows(0)("PAState").ToString
                    sprSheet.Cells(intRow, 4).Text = dt.Rows(0)("PAPin").ToString
                    sprSheet.Cells(intRow, 6).Text = strPan
                    sprSheet.Cells(intRow, 7).Text = dt.Rows(0)("AadharNo").ToString
                    sprSheet.Cells(intRow, 8).Text = dt.Rows(0)("Status").ToString
                    ' The country column always gets the same fixed value for sheet A.
                    sprSheet.Cells(intRow, 9).Text = "INDIA-91"
                Else
                    sprSheet.Cells(intRow, 0).Text = strName
                    sprSheet.Cells(intRow, 3).Text = Trim(dt.Rows(0)("PAFlat").ToString)
                    sprSheet.Cells(intRow, 4).Text = Trim(dt.Rows(0)("PAPremises").ToString + " " + dt.Rows(0)("PARoad").ToString)
                    sprSheet.Cells(intRow, 5).Text = Trim(dt.Rows(0)("PAArea").ToString)
                    sprSheet.Cells(intRow, 6).Text = Trim(dt.Rows(0)("PATown").ToString + " " + dt.Rows(0)("PADistrict").ToString)
                    sprSheet.Cells(intRow, 7).Text = dt.Rows(0)("PAState").ToString
                    sprSheet.Cells(intRow, 8).Text = dt.Rows(0)("PAPin").ToString
                    sprSheet.Cells(intRow, 9).Text = strPan
                    sprSheet.Cells(intRow, 10).Text = dt.Rows(0)("AadharNo").ToString
                End If
            End If
            dt.Dispose()
        End If
    End Sub

    Private Sub btnSchIE_Click(sender As Object, e As EventArgs)

        LoadIE(strPrevAY)
    End Sub

    ''' <summary>
    ''' Recomputes the total in row 12, column 1 of spr115TD on every change. It resets the cell to
    ''' 0 and then adds column 4 of each non-empty detail row. For example, rows holding 100 and 250
    ''' give 350.
    ''' </summary>
    Private Sub spr115TDDetails_Change(sender As Object, e As ChangeEventArgs) Handles spr115TDDetails.Change
        spr115TD_Sheet1.Cells(12, 1).Value = 0
        For i As Short = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            spr115TD_Sheet1.Cells(12, 1).Value = Val(spr115TD_Sheet1.Cells(12, 1).Value) + Val(spr115TDDetails_Sheet1.Cells(i, 4).Value)
        Next
    End Sub
    ''' <summary>
    ''' Right-clicking shows the shared context menu and any other click hides it. activeSpread
    ''' records this grid for the menu's actions, as in the other MouseDown handlers.
    ''' </summary>
    Private Sub spr115TDDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles spr115TDDetails.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = spr115TDDetails
    End Sub
    Private Sub sprOtherDetails1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherDetails1.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprOtherDetails1
    End Sub
    Private Sub sprProjectDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprProjectDetails.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprProjectDetails
    End Sub

    Private Sub sprRegApprUnderOthITADtls_MouseDown(sender As Object, e As MouseEventArgs) Handles sprRegApprUnderOthITADtls.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprRegApprUnderOthITADtls
    End Sub
    Private Sub sprRegApprUnderITADtls_MouseDown(sender As Object, e As MouseEventArgs) Handles sprRegApprUnderITADtls.MouseDown
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprRegApprUnderITADtls
    End Sub
    Private Sub sprIncUS10_MouseDown(sender As Object, e As MouseEventArgs)
        If System.Windows.Forms.Control.MouseButtons = System.Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchJB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprIncUS10
    End Sub

    ''' <summary>
    ''' Loads the trustee details saved for the previous assessment year into the current form, then
    ''' reports that year in the message.
    ''' </summary>
    Private Sub btnCopyTrusteeDtls_Click(sender As Object, e As EventArgs)
        LoadTrusteeDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub

End Class
