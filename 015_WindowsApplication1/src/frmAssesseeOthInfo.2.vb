' Sets up the assessee's other-details form for the current assessment year and fills its
' foreign-income grids. The load handler titles the window and styles panels, tabs, text boxes and
' buttons. It shows or hides grids by comparing the year string, then attaches shared country and
' state drop-down cell types to grid columns. Only after that does it call LoadFSITR and
' SchedulePTIItem. LoadFSITR reads the ScheduleFSI and ScheduleTR rows for intAssesseeNo and strAY
' into sprFSI and sprTR, then runs sprTR_Change on the loaded rows.
Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    Private Sub frmSchedule_Load(sender As Object, e As EventArgs)
        Me.Text = "TaxPro IT - Other Details - A.Y. " & strAY & " - " & strAssesseeName & " "

        Call TextBackColor(Panel2)
        Call TextBackColor(Panel6)
        Call TextBackColor(Panel4)
        Call TextBackColor(Panel5)
        Call TextBackColor(TabPage6)
        Call TextBackColor(TabPage3)
        Call TextBackColor(Panel7)
        Call TextBackColor(TabPage7)
        Call TextBackColor(TabPage8)
        Call MouseLeaveEvent(btnSave115TD)
        ' With KeyPreview on, the form receives key events before the focused control does.
        Me.KeyPreview = True
        Call TextBackColor(txtTotTaxPaid)
        Call TextBackColor(txtTaxReliefDTAAapplicable)
        Call TextBackColor(txtTaxReliefDTAANotapplicable)
        Call MouseLeaveEvent(btnFA)
        Call MouseLeaveEvent(btnFSISave)
        Call MouseLeaveEvent(btnScheduleAL)
        Call MouseLeaveEvent(btnFillfrom)
        Call MouseLeaveEvent(btnCopyPrevious)
        Call MouseLeaveEvent(btnDirPreYear)
        Call MouseLeaveEvent(btnDirAntAssessee)
        Call MouseLeaveEvent(btnSaveUnlisted)
        ' Year strings share the fixed "YYYY-YY" layout, so string comparison follows year order;
        ' for example "2018-19" sorts before "2019-20". Years up to 2018-19 lose TabPage6 and the
        ' FAA2 to FAA4 grids.
        If strAY <= "2018-19" Then
            TabOthSrc.TabPages.Remove(TabPage6)
            Label111.Visible = False
            sprFAA2.Visible = False
            Label316.Visible = False
            sprFAA3.Visible = False
            Label393.Visible = False
            sprFAA4.Visible = False
        End If
        ' Years 2017-18 onward hide the older sprSchAL grid. Earlier years show it and hide the
        ' newer liability grids and fields instead. Both 2017-18 and 2018-19 also meet the
        ' condition above.
        If strAY >= "2017-18" Then
            sprSchAL.Visible = False
        Else
            sprSchAL.Visible = True
            sprSchAL17.Visible = False
            sprAOPDetails.Visible = False
            sprImmovableAsset.Visible = False
            Label63.Visible = False
            Label128.Visible = False
            txtLiability17.Visible = False
        End If

        'FSI field country code assign
        Dim cboCountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim msg As New ClsError
        ' The country list is read from a ClsError instance.
        cboCountry.Items = msg.arrCountryList
        cboCountry.ListWidth = 0
        cboCountry.ListOffset = 0
        cboCountry.MaxDrop = 20
        ' With Editable off, a country can only be picked from the list, not typed.
        cboCountry.Editable = False
        ' This one cell-type object is shared by every country column below, so changing its
        ' settings changes all of them. Most grids use column 0, but sprFE uses column 10.
        sprFSI_Sheet1.Columns(0).CellType = cboCountry
        sprTR_Sheet1.Columns(0).CellType = cboCountry

        sprFA_Sheet1.Columns(0).CellType = cboCountry
        sprFB_Sheet1.Columns(0).CellType = cboCountry
        sprFC_Sheet1.Columns(0).CellType = cboCountry
        sprFD_Sheet1.Columns(0).CellType = cboCountry
        sprFE_Sheet1.Columns(10).CellType = cboCountry
        sprFF_Sheet1.Columns(0).CellType = cboCountry
        sprFG_Sheet1.Columns(0).CellType = cboCountry
        sprFAA2_Sheet1.Columns(0).CellType = cboCountry
        sprFAA3_Sheet1.Columns(0).CellType = cboCountry
        sprFAA4_Sheet1.Columns(0).CellType = cboCountry

        Dim cboState As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cboState.Items = arrStateList
        cboState.ListOffset = 0
        cboState.ListWidth = 0
        cboState.MaxDrop = 10
        ' In both asset grids the state column sits directly before the country column.
        sprImmovableAsset_Sheet1.Columns(6).CellType = cboState
        sprAOPDetails_Sheet1.Columns(7).CellType = cboState
        sprImmovableAsset_Sheet1.Columns(7).CellType = cboCountry
        sprAOPDetails_Sheet1.Columns(8).CellType = cboCountry
        Me.WindowState = FormWindowState.Maximized
        ' Cell types are assigned before the grids are filled from the database.
        LoadFSITR()
        Call SchedulePTIItem()
    End Sub
    Private Sub LoadFSITR()
        Dim iRowno As Integer
        Dim dtb As New DataTable
        ' Single quotes in the year are doubled before it goes into the SQL text. The assessee
        ' number is inserted as its string form.
        StrSql = "select * from ScheduleFSI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtb = GetTable(StrSql)
        For iRowno = 0 To dtb.Rows.Count - 1
            ' A row is added only while the sheet is shorter than the table. For example, a 2-row
            ' sheet with 5 records grows at iterations 0, 1 and 2 to reach 5 rows. Rows beyond the
            ' records are kept.
            If sprFSI_Sheet1.Rows.Count < dtb.Rows.Count Then sprFSI_Sheet1.RowCount += 1
            sprFSI_Sheet1.Cells(iRowno, 0).Text = dtb.Rows(iRowno).Item("CountryName").ToString
            sprFSI_Sheet1.Cells(iRowno, 1).Text = dtb.Rows(iRowno).Item("CountryCode").ToString
            sprFSI_Sheet1.Cells(iRowno, 2).Text = dtb.Rows(iRowno).Item("TIN").ToString
            sprFSI_Sheet1.Cells(iRowno, 3).Text = dtb.Rows(iRowno).Item("IncomeHead").ToString
            sprFSI_Sheet1.Cells(iRowno, 4).Text = dtb.Rows(iRowno).Item("IncomeOutsideIndia").ToString
            sprFSI_Sheet1.Cells(iRowno, 5).Text = dtb.Rows(iRowno).Item("TaxPaid").ToString
            sprFSI_Sheet1.Cells(iRowno, 6).Text = dtb.Rows(iRowno).Item("TaxPayable").ToString
            sprFSI_Sheet1.Cells(iRowno, 7).Text = dtb.Rows(iRowno).Item("TaxRelief").ToString
            sprFSI_Sheet1.Cells(iRowno, 8).Text = dtb.Rows(iRowno).Item("RelevantArticle").ToString
            ' Column 9 is not filled from the table.
            sprFSI_Sheet1.Cells(iRowno, 10).Text = dtb.Rows(iRowno).Item("ReliefSection").ToString
        Next
        StrSql = "select * from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtb = GetTable(StrSql)
        For iRowno = 0 To dtb.Rows.Count - 1
            ' Here the sheet grows once the index reaches the row count. For example, a 1-row
            ' sheet with 3 records adds rows at indexes 1 and 2.
            If sprTR_Sheet1.Rows.Count <= iRowno Then sprTR_Sheet1.RowCount += 1
            sprTR_Sheet1.Cells(iRowno, 0).Text = dtb.Rows(iRowno).Item("CountryName").ToString
            sprTR_Sheet1.Cells(iRowno, 1).Text = dtb.Rows(iRowno).Item("CountryCode").ToString
            sprTR_Sheet1.Cells(iRowno, 2).Text = dtb.Rows(iRowno).Item("TIN").ToString
            sprTR_Sheet1.Cells(iRowno, 3).Text = dtb.Rows(iRowno).Item("TotalTaxPaid").ToString
            sprTR_Sheet1.Cells(iRowno, 4).Text = dtb.Rows(iRowno).Item("TaxReliefClaimed90").ToString
            sprTR_Sheet1.Cells(iRowno, 5).Text = dtb.Rows(iRowno).Item("TaxReliefClaimed91").ToString
            sprTR_Sheet1.Cells(iRowno, 6).Text = dtb.Rows(iRowno).Item("TaxRelevantArticle").ToString
        Next
        ' The change handler is called directly with Nothing arguments so that its logic runs over
        ' the rows just loaded.
        Call sprTR_Change(Nothing, Nothing)
    End Sub
End Class
