' Handles the business-income grid's editing events, the form's navigation and saving, and the
' loading of the nature list. A choice in the nature, accounts or section column reshapes that
' row's later cells and the firm-partner row, and every close-up also recomputes the
' deemed-section combo from all rows. The business-code popup fills columns 6 to 9 and clears them
' when the code conflicts with the row's section. SaveDetails persists the grid and totals before
' Next validates rows and moves on. Assessment years are compared as fixed "YYYY-YY" strings, so
' text order matches year order.
Imports ElvaTec
Imports FarPoint.Win
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts to a dropdown closing in the business grid. It first clears blnOtherSpecify and calls
    ''' BusinessSpreadChange, then adjusts the row according to which column was edited. Finally it
    ''' updates the firm-partner row and the deemed-section combo.
    ''' </summary>
    Private Sub sprBusiness_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusiness.ComboCloseUp
        blnOtherSpecify = False
        BusinessSpreadChange(e.Row, e.Column)

        Select Case e.Column
            Case 1
                ' Keeps the selected nature in the cell's Tag, alongside its displayed text.
                sprBusiness_Sheet1.Cells(e.Row, e.Column).Tag = sprBusiness_Sheet1.Cells(e.Row, e.Column).Text
                ' These three entries let the user type a description of their own. Editable is
                ' set on the column's shared cell type, so it applies to every row of column 1
                ' until a later close-up sets it again.
                If (sprBusiness_Sheet1.Cells(e.Row, e.Column).Text = "Other Business (Specify)" Or sprBusiness_Sheet1.Cells(e.Row, e.Column).Text = "Other Profession (Specify)" Or sprBusiness_Sheet1.Cells(e.Row, e.Column).Text = "Customise (No Deemed Sec.)") Then
                    DirectCast(Me.sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = True
                    blnOtherSpecify = True
                Else
                    DirectCast(Me.sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = False
                    ' For a fixed nature the user need not type, so focus moves on to the next
                    ' cell.
                    SendKeys.Send("{Tab}")
                End If
                ' Called after the editable state is settled, so the row's details follow the
                ' nature just chosen.
                ChangeDetailsAsPerNature(e.Row, e.Column)

            Case 2
                If sprBusiness_Sheet1.Cells(e.Row, e.Column).Text = "Audited" Then
                    FillAuditedSecList(e.Row)
                    ' Only the first assessee row is read. When its ReturnFile92E flag prints as
                    ' "True", the section cell is filled with "92E".
                    If dtAssessee.Rows(0)("ReturnFile92E").ToString = "True" Then
                        sprBusiness_Sheet1.Cells(e.Row, 3).Text = "92E"
                    End If
                    SendKeys.Send("{Tab}")
                ElseIf sprBusiness_Sheet1.Cells(e.Row, e.Column).Text = "Maintained (Not-Audited)" Then
                    ' With chkLoadSec ticked, column 3 becomes a section dropdown. Without it,
                    ' column 3 is a plain text cell and the user types the section.
                    If chkLoadSec.Checked = True Then
                        Dim strLoadBal As String()
                        Dim objLoadBal As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                        objLoadBal.ListWidth = 0
                        ' The text comparison works because the years share the "YYYY-YY" format.
                        ' For example, "2020-21" >= "2019-20" is true and gives the four-item
                        ' list, while "2018-19" falls to the three-item list.
                        If strAY >= "2019-20" Then
                            strLoadBal = New String() {"44AD", "44ADA", "Business not u/s 44AD", "Profession not u/s 44ADA"}
                        Else
                            If strAY >= "2017-18" Then
                                strLoadBal = New String() {"44AD", "44ADA", "NA"}
                            Else
                                strLoadBal = New String() {"44AD", "NA"}
                            End If
                        End If
                        ' Each row gets its own combo cell type here, so the item list can differ
                        ' from row to row.
                        objLoadBal.Items = strLoadBal
                        sprBusiness_Sheet1.Cells(e.Row, 3).CellType = objLoadBal
                        SendKeys.Send("{Tab}")
                    Else
                        Dim objText As New FarPoint.Win.Spread.CellType.TextCellType
                        sprBusiness_Sheet1.Cells(e.Row, 3).CellType = objText
                        SendKeys.Send("{Tab}")
                    End If

                Else
                    ' Any other accounts choice builds the same year-dependent section dropdown,
                    ' whatever chkLoadSec holds.
                    Dim strLoadBal As String()
                    Dim objLoadBal As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                    objLoadBal.ListWidth = 0
                    If strAY >= "2019-20" Then
                        strLoadBal = New String() {"44AD", "44ADA", "Business not u/s 44AD", "Profession not u/s 44ADA"}
                    Else
                        If strAY >= "2017-18" Then
                            strLoadBal = New String() {"44AD", "44ADA", "NA"}
                        Else
                            strLoadBal = New String() {"44AD", "NA"}
                        End If
                    End If
                    objLoadBal.Items = strLoadBal
                    sprBusiness_Sheet1.Cells(e.Row, 3).CellType = objLoadBal
                    SendKeys.Send("{Tab}")
                End If
                ChangeDetailsAsPerNature(e.Row, e.Column)

            Case 3
                ChangeDetailsAsPerNature(e.Row, e.Column)
                SendKeys.Send("{Tab}")
        End Select

        ' A close-up in column 6 leaves the firm-partner row as it is.
        If e.Column = 6 Then
        ElseIf strAY >= "2017-18" And strAssesseeStatus.EndsWith("Firm") And DirectCast(sprBusiness_Sheet1.Cells(e.Row, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44AD Details" Then
            sprFirmSalInt_Sheet1.Cells(0, 1).Value = 0
            sprFirmSalInt_Sheet1.Cells(0, 3).Value = 0
            sprFirmSalInt_Sheet1.Rows(0).Locked = True
            lblPartnerMsg.Visible = True
        Else
            sprFirmSalInt_Sheet1.Rows(0).Locked = False
            lblPartnerMsg.Visible = False
        End If

        ' Starts at "Yes" and scans the non-empty rows. A row whose column 5 button reads anything
        ' other than the 44AD or 44ADA caption sets "No" and stops the scan. An empty grid leaves
        ' "Yes". For example, buttons "44AD Details", "44ADA Details" give Yes, while "44AD
        ' Details" followed by any other caption gives No.
        cboDeemedSecApp.Text = "Yes"
        For c As Short = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
            If Not sprBusiness_Sheet1.Cells(c, 5).CellType Is Nothing Then
                If DirectCast(sprBusiness_Sheet1.Cells(c, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44AD Details" Or DirectCast(sprBusiness_Sheet1.Cells(c, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44ADA Details" Then
                    cboDeemedSecApp.Text = "Yes"
                Else
                    cboDeemedSecApp.Text = "No"
                    Exit For
                End If
            Else
                ' A row with no cell type in column 5 sets "No" but does not stop the scan, so a
                ' later row with a 44AD or 44ADA button can set "Yes" again.
                cboDeemedSecApp.Text = "No"
            End If
        Next
    End Sub

    Private Sub btnOtherInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtherInfo.Click
        frmBusinessOtherDetails.Show()
        frmBusinessOtherDetails.BringToFront()
    End Sub

    Private Sub btnCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomize.Click
        ' Tells the shared customise form which list it is editing. "Buss" is the same Description
        ' value that LoadNatureCombo queries from the customize table.
        blnCustomize = "Buss"
        frmCustomize.Show()
        frmCustomize.BringToFront()
    End Sub

    Private Sub btnCommonAddLess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommonAddLess.Click
        ' Closing disposes the default instance, so the next reference gets a fresh form. That
        ' form is then laid out and loaded for the common add/less entry.
        frmBussAddLess.Close()
        ' Cleared before LoadAddLessDetails runs, since this entry is opened from the form toolbar
        ' and not from any one grid row.
        intBussSrNo = 0
        frmBussAddLess.Text = "Common Add Less Deatils"
        frmBussAddLess.Size = New Point(985, 600)
        frmBussAddLess.grpAddLess.Visible = True
        frmBussAddLess.grpAddLess.Location = New Point(13, 50)
        frmBussAddLess.grpAddLess.Size = New Point(880, 205)
        frmBussAddLess.LoadAddLessDetails()
        frmBussAddLess.grpICDS.Visible = True
        ' The ICDS group sits 10 pixels below the add/less group: 50 + 205 + 10 puts its top at
        ' 265.
        frmBussAddLess.grpICDS.Location = New Point(13, (frmBussAddLess.grpAddLess.Size.Height + frmBussAddLess.grpAddLess.Location.Y + 10))
        frmBussAddLess.grpICDS.Size = New Point(839, 205)
        frmBussAddLess.Show()
        frmBussAddLess.BringToFront()
    End Sub

    Private Sub TsbHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        frmAssesseeIndex.Show()
        frmAssesseeIndex.BringToFront()
        ' The form is hidden rather than closed, so its grid and fields keep their contents for
        ' when it is shown again.
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Persists everything on the form in a fixed order. The business grid goes first, then the
    ''' firm salary/interest and partner data when that group is visible, then the
    ''' statement-of-income table, then the business totals into TaxDetails.
    ''' </summary>
    Private Sub SaveDetails()
        SaveBusinessDetails()
        If grbFirmSalInt.Visible Then
            SaveNonProfessionalFirmDetails()
            SavePartnersDetails(1)
        End If

        StatementOfIncomeReportTable()

        dtTaxDetails.Clear()
        ' Val reads the leading numeric part of each textbox and gives 0 for blank or non-numeric
        ' text. For example, "1500abc" is stored as 1500 and "" as 0.
        StrSql = "Update TaxDetails Set BussIncome=" & Val(txtBussIncome.Text).ToString & " ,SpeculationProfit=" & Val(txtSpeculationProfit.Text).ToString & ",SpecifiedProfit=" & Val(txtSpecifiedProfit.Text).ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' Reloads the in-memory TaxDetails table after the update, so later screens see the new
        ' business figures.
        dtTaxDetails = GetTable(strQsql)

        ' From 2021-22 the business income is also written to the new-regime figures under the
        ' "BP" head.
        If strAY >= "2021-22" Then
            Dim objNewRegimeInc As New clsNewRegimeInc
            objNewRegimeInc.UpdateTable(Val(txtBussIncome.Text), "BP", 0, 0, 0, 0, 0, 0, 0)
        End If

        UpdateIncHeads("BP")
        frmIncomeHead.chkBP.Checked = True
        ' Marks the form as unchanged once saving is done, so the change tracker no longer reports
        ' pending edits.
        ResetChanges(FormChangedComponent1)
    End Sub

    ''' <summary>
    ''' Recalculates if needed and saves, then checks the rows. It moves on to the next income-head
    ''' screen only when every check passes and blnCntrl is not set.
    ''' </summary>
    Private Sub TsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' CalculateBussIncome receives -1 for both row and column.
        If blnRecalculate Then
            CalculateBussIncome(-1, -1)
        End If

        ' Saving happens before the row checks, so a row that fails them has already been written
        ' when the warning appears.
        SaveDetails()
        If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then
            Dim str As String
            For a As Short = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                ' From 2018-19 each row needs a business code in column 7. The code's section in
                ' column 9 must also agree with the row: a 44AD or 44ADA section in column 3 needs
                ' the same value in column 9, and goods-carriage plying needs "44AE". The first
                ' failing row stops the move and is reported by its 1-based number.
                If strAY >= "2018-19" Then
                    If sprBusiness_Sheet1.Cells(a, 7).Text = "" Then
                        str = "Please select Business code at row no." & (a + 1).ToString
                        ShowWarningMessage(str)
                        Exit Sub
                    End If
                    If sprBusiness_Sheet1.Cells(a, 3).Text = "44AD" And sprBusiness_Sheet1.Cells(a, 9).Text <> "44AD" Then
                        str = "Please select only 44AD Business code at row no." & (a + 1).ToString
                        ShowWarningMessage(str)
                        Exit Sub
                    End If
                    If sprBusiness_Sheet1.Cells(a, 3).Text = "44ADA" And sprBusiness_Sheet1.Cells(a, 9).Text <> "44ADA" Then
                        str = "Please select only 44ADA Business code at row no." & (a + 1).ToString
                        ShowWarningMessage(str)
                        Exit Sub
                    End If
                    If sprBusiness_Sheet1.Cells(a, 1).Text = "Plying & Hiring of Goods Carriage" And sprBusiness_Sheet1.Cells(a, 9).Text <> "44AE" Then
                        str = "Please select only 44AE Business code at row no." & (a + 1).ToString
                        ShowWarningMessage(str)
                        Exit Sub
                    End If
                End If
            Next
        End If

        If blnCntrl = True Then Exit Sub

        ' The next screen is the first ticked later head. Capital gains uses a different form
        ' depending on the year band, then other sources follows, and otherwise deductions.
        If frmIncomeHead.chkCG.Checked = True Then
            If strAY >= "2026-27" Then
                frmCapitalGain26.Show()
                frmCapitalGain26.BringToFront()
            ElseIf strAY >= "2025-26" Then
                frmCapitalGain25.Show()
                frmCapitalGain25.BringToFront()
            ElseIf strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If
        ElseIf frmIncomeHead.chkOS.Checked = True Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        Else
            frmDeduction.Show()
            frmDeduction.BringToFront()
        End If

        frmAssesseeIndex.Visible = False
        ' The flag is set before the form hides, recording that this form was left through Next.
        blnNext = True
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Goes back to the nearest earlier ticked head: house property, then salary, and otherwise the
    ''' income-head selection form.
    ''' </summary>
    Private Sub TsbBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        blnBack = True
        Me.Visible = False
        If frmIncomeHead.chkHP.Checked = True Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked = True Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
    End Sub

    Private Sub TsbTDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        ' Restores the TDS form in case it was minimised, since bringing it to the front alone
        ' would not make it visible.
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' One handler serves the hover and leave events of all four toolbar buttons. The shared
    ''' helpers receive the button as sender.
    ''' </summary>
    Private Sub btnCommonAddLess_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtherInfo.MouseHover, btnFullScreen.MouseHover, btnCommonAddLess.MouseHover, btnFinancialDesktop.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCommonAddLess_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtherInfo.MouseLeave, btnFullScreen.MouseLeave, btnCommonAddLess.MouseLeave, btnFinancialDesktop.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Styles the popup grid shown for the business-code column before it opens. Any error while
    ''' styling is swallowed by jumping to L1, whose Resume L0 exits the handler, so the popup still
    ''' opens.
    ''' </summary>
    Private Sub sprBusiness_SubEditorOpening(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusiness.SubEditorOpening
        On Error GoTo L1
        Select Case e.Column
            Case 6
                Dim fpSpreadEditor As FarPoint.Win.Spread.FpSpread = e.SubEditor
                fpSpreadEditor.BorderStyle = BorderStyle.FixedSingle
                fpSpreadEditor.Width = 545
                fpSpreadEditor.Height = 1000

                ' Column 0 of the popup is hidden. Columns 1 to 3 show sector, sub-sector and
                ' code, and column 4 stays as it is.
                fpSpreadEditor.ActiveSheet.Columns(0).Visible = False
                fpSpreadEditor.ActiveSheet.Columns(1).Label = "Sector"
                fpSpreadEditor.ActiveSheet.Columns(2).Label = "SubSector"
                fpSpreadEditor.ActiveSheet.Columns(3).Label = "Code"

                fpSpreadEditor.ActiveSheet.Columns(1).Width = 150
                fpSpreadEditor.ActiveSheet.Columns(2).Width = 250
                fpSpreadEditor.ActiveSheet.Columns(3).Width = 50

                ' MergePolicy Always merges adjacent equal sector cells, so each sector's name
                ' appears once over its sub-sectors.
                fpSpreadEditor.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
                ' No cell is active when the popup opens.
                fpSpreadEditor.ActiveSheet.ActiveRowIndex = -1
                fpSpreadEditor.ActiveSheet.ActiveColumnIndex = -1
        End Select

L0:
        Exit Sub
L1:
        Resume L0
    End Sub

    ''' <summary>
    ''' Copies the row picked in the business-code popup into the grid. The sub-sector goes into
    ''' columns 6 and 8, the code into column 7, and from 2018-19 the popup's column 4 into column
    ''' 9.
    ''' </summary>
    Private Sub sprBusiness_SubEditorClosed(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusiness.SubEditorClosed
        If e.Column <> 6 Then Exit Sub
        Dim SpreadEditor As FarPoint.Win.Spread.FpSpread = e.SubEditor

        ' If nothing was selected, the grid cells keep their values and only the Tab at the end
        ' runs.
        If SpreadEditor.ActiveSheet.SelectionCount > 0 Then

            Select Case e.Column
                Case 6
                    Dim intRow As Integer = SpreadEditor.ActiveSheet.ActiveRowIndex

                    ' An empty popup exits before the Tab is sent.
                    If SpreadEditor.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    ' Each cell is blanked before it is assigned.
                    sprBusiness_Sheet1.Cells(e.Row, 6).Text = ""
                    sprBusiness_Sheet1.Cells(e.Row, 6).Text = SpreadEditor.ActiveSheet.Cells(intRow, 2).Text

                    sprBusiness_Sheet1.Cells(e.Row, 8).Text = ""
                    sprBusiness_Sheet1.Cells(e.Row, 8).Text = SpreadEditor.ActiveSheet.Cells(intRow, 2).Text

                    sprBusiness_Sheet1.Cells(e.Row, 7).Text = ""
                    sprBusiness_Sheet1.Cells(e.Row, 7).Text = SpreadEditor.ActiveSheet.Cells(intRow, 3).Text

                    sprBusiness_Sheet1.Cells(e.Row, 9).Text = ""
                    If strAY >= "2018-19" Then
                        sprBusiness_Sheet1.Cells(e.Row, 9).Text = SpreadEditor.ActiveSheet.Cells(intRow, 4).Text
                        ' If the chosen code does not suit the row's section in column 3 or its
                        ' goods-carriage nature, all four copied cells are cleared after the
                        ' warning, so the user must pick again. These are the same rules
                        ' TsbNext_Click checks before moving on.
                        If sprBusiness_Sheet1.Cells(e.Row, 3).Text = "44AD" And sprBusiness_Sheet1.Cells(e.Row, 9).Text <> "44AD" Then
                            ShowWarningMessage("Please select only 44AD Business code.")
                            sprBusiness_Sheet1.Cells(e.Row, 6).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 7).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 8).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 9).Text = ""
                        ElseIf sprBusiness_Sheet1.Cells(e.Row, 3).Text = "44ADA" And sprBusiness_Sheet1.Cells(e.Row, 9).Text <> "44ADA" Then
                            ShowWarningMessage("Please select only 44ADA Business code.")
                            sprBusiness_Sheet1.Cells(e.Row, 6).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 7).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 8).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 9).Text = ""
                        ElseIf sprBusiness_Sheet1.Cells(e.Row, 1).Text = "Plying & Hiring of Goods Carriage" And sprBusiness_Sheet1.Cells(e.Row, 9).Text <> "44AE" Then
                            ShowWarningMessage("Please select only 44AE Business code.")
                            sprBusiness_Sheet1.Cells(e.Row, 6).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 7).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 8).Text = ""
                            sprBusiness_Sheet1.Cells(e.Row, 9).Text = ""
                        End If
                    End If

            End Select
        End If
        SendKeys.Send("{Tab}")

    End Sub

    ''' <summary>
    ''' Builds the column 1 nature list and fills the shared profession and no-deemed-section lists.
    ''' The two branches do the same work, through SQL Server when blnIsMySql is False and through
    ''' MySQL otherwise. The shared connection is opened only if it is not already open, and closed
    ''' at the end.
    ''' </summary>
    Public Sub LoadNatureCombo()
        Dim lstNature As New ArrayList
        ' Starts from the items already in the combo, so they keep their order ahead of anything
        ' added here.
        lstNature.AddRange(DirectCast(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items)

        If blnIsMySql = False Then
            ' The first query reads the user's customised business entries. Each col1 joins the
            ' candidate list, and col2 decides whether it also goes to the profession list or the
            ' no-deemed-section list.
            StrSql = "Select distinct col1,col2 from customize where Description='Buss' order by col1 asc"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If

            Dim sqlDesc As New SqlCommand(StrSql, cnTPIT)
            Dim drdesc As SqlDataReader = sqlDesc.ExecuteReader
            Dim lstFirmPartners As New ArrayList
            If drdesc.HasRows Then
                Do While drdesc.Read
                    lstFirmPartners.Add(drdesc("col1").ToString)
                    If drdesc("col2").ToString = "Profession" Then
                        lstProfessionList.Add(drdesc("col1").ToString)
                    ElseIf drdesc("col2").ToString = "Customise (No Deemed Sec.)" Then
                        lstNoDeemedSec.Add(drdesc("col1").ToString)
                    End If
                Loop
            End If
            drdesc.Close()

            ' The second query reads the natures already saved for this assessee. Blank natures
            ' are skipped, a nature already in the candidate list is not added twice, and the
            ' saved code decides its profession or no-deemed-section membership.
            StrSql = "Select distinct BusOrProfNature,BussProfeCode from BusinessProfessionDetails where AssesseeNo=@AssesseeNo order by BusOrProfNature asc "

            sqlDesc = New SqlCommand(StrSql, cnTPIT)
            sqlDesc.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            drdesc = sqlDesc.ExecuteReader
            If drdesc.HasRows Then
                Do While drdesc.Read
                    If drdesc("BusOrProfNature").ToString <> "" Then
                        If lstFirmPartners.Contains(drdesc("BusOrProfNature").ToString) = False Then
                            lstFirmPartners.Add(drdesc("BusOrProfNature").ToString)
                        End If
                        If drdesc("BussProfeCode").ToString = "Other Profession (Specify)" Then
                            lstProfessionList.Add(drdesc("BusOrProfNature").ToString)
                        ElseIf drdesc("BussProfeCode").ToString = "Customise (No Deemed Sec.)" Then
                            lstNoDeemedSec.Add(drdesc("BusOrProfNature").ToString)
                        End If
                    End If
                Loop
            End If
            drdesc.Close()
            cnTPIT.Close()
            ' The candidates are sorted before being appended, so new natures appear
            ' alphabetically after the combo's existing items. A name already in the combo is not
            ' repeated.
            lstFirmPartners.Sort()
            For Each str As String In lstFirmPartners
                If lstNature.Contains(str) = False Then
                    lstNature.Add(str)
                End If
            Next
            DirectCast(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items = lstNature.ToArray(GetType(String))

            ' A fixed set of professions is added to whatever the queries contributed.
            ' lstProfessionList and lstNoDeemedSec are only appended to here, never cleared, so a
            ' second call adds every entry again.
            Dim strProfessionList As String() = New String() {"Accountant", "Agents of Govt. Bonds & Securities", "Actor", "Architect", "Artist", "Athlete", "Author", "Broker", "Builders", "Chain Stores", "Chartered Accountant", "Commission Agent", "Company Secretory", "Doctor", "Educational Institute", "Engineer", "Excise Contractors", "Estate Agent", "Entertainment Industry", "Fashion Designers", "Financial Services", "Forest Contractors", "Investment in new Plant or Machinery u/s 32AD", "IT Services", "Lawyer", "LIC Agent", "Musician", "Money Lending", "Mining Contractors", "Nursing Homes", "Pathologists", "Playwright", "Property Developers", "Sportman", "Singer", "Sculptor", "Speciality Hospital", "Share Broker", "Tax Practitioner", "Legal Consultancy", "Medical Consultancy", "Technical Consultancy"}
            lstProfessionList.AddRange(strProfessionList)
            lstProfessionList.Sort()
            lstNoDeemedSec.Sort()
        Else
            StrSql = "Select distinct col1,col2 from customize where Description='Buss' order by col1 asc"
            ' The MySQL branch mirrors the SQL Server branch above, using the MySQL connection,
            ' command and reader types.
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If

            Dim sqlDesc As New MySqlCommand(StrSql, cnTPITMysql)
            Dim drdesc As MySqlDataReader = sqlDesc.ExecuteReader
            Dim lstFirmPartners As New ArrayList
            If drdesc.HasRows Then
                Do While drdesc.Read
                    lstFirmPartners.Add(drdesc("col1").ToString)
                    If drdesc("col2").ToString = "Profession" Then
                        lstProfessionList.Add(drdesc("col1").ToString)
                    ElseIf drdesc("col2").ToString = "Customise (No Deemed Sec.)" Then
                        lstNoDeemedSec.Add(drdesc("col1").ToString)
                    End If
                Loop
            End If
            drdesc.Close()

            ' Same assessee lookup as in the SQL Server branch, with the assessee number passed as
            ' a parameter.
            StrSql = "Select distinct BusOrProfNature,BussProfeCode from BusinessProfessionDetails where AssesseeNo=@AssesseeNo order by BusOrProfNature asc "

            sqlDesc = New MySqlCommand(StrSql, cnTPITMysql)
            sqlDesc.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            drdesc = sqlDesc.ExecuteReader
            If drdesc.HasRows Then
                Do While drdesc.Read
                    If drdesc("BusOrProfNature").ToString <> "" Then
                        If lstFirmPartners.Contains(drdesc("BusOrProfNature").ToString) = False Then
                            lstFirmPartners.Add(drdesc("BusOrProfNature").ToString)
                        End If
                        If drdesc("BussProfeCode").ToString = "Other Profession (Specify)" Then
                            lstProfessionList.Add(drdesc("BusOrProfNature").ToString)
                        ElseIf drdesc("BussProfeCode").ToString = "Customise (No Deemed Sec.)" Then
                            lstNoDeemedSec.Add(drdesc("BusOrProfNature").ToString)
                        End If
                    End If
                Loop
            End If
            drdesc.Close()
            cnTPITMysql.Close()
            ' Same merge as above: the sorted candidates are appended behind the combo's existing
            ' items, skipping names already present.
            lstFirmPartners.Sort()
            For Each str As String In lstFirmPartners
                If lstNature.Contains(str) = False Then
                    lstNature.Add(str)
                End If
            Next
            DirectCast(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items = lstNature.ToArray(GetType(String))

            ' Adds the same fixed professions and sorts both shared lists, as the SQL Server
            ' branch does.
            Dim strProfessionList As String() = New String() {"Accountant", "Agents of Govt. Bonds & Securities", "Actor", "Architect", "Artist", "Athlete", "Author", "Broker", "Builders", "Chain Stores", "Chartered Accountant", "Commission Agent", "Company Secretory", "Doctor", "Educational Institute", "Engineer", "Excise Contractors", "Estate Agent", "Entertainment Industry", "Fashion Designers", "Financial Services", "Forest Contractors", "Investment in new Plant or Machinery u/s 32AD", "IT Services", "Lawyer", "LIC Agent", "Musician", "Money Lending", "Mining Contractors", "Nursing Homes", "Pathologists", "Playwright", "Property Developers", "Sportman", "Singer", "Sculptor", "Speciality Hospital", "Share Broker", "Tax Practitioner", "Legal Consultancy", "Medical Consultancy", "Technical Consultancy"}
            lstProfessionList.AddRange(strProfessionList)
            lstProfessionList.Sort()
            lstNoDeemedSec.Sort()
        End If
    End Sub
End Class
