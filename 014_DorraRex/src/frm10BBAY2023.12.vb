' Drives the interactive behaviour of this Windows Forms form: hovering swaps button images,
' Advance events add sheet rows, checkboxes pass a spread to Connect.MaximiseSpread or
' Connect.MinimisedSprad, and link labels jump to fixed tab indices. Amounts flow through chained
' TextChanged handlers. Each computed total is written into a text box whose own TextChanged
' computes the next total, ending in txttotal24. The sprSch40A3 and sprSch40A3A Change handlers
' feed column sums into that chain through txtAD23viiiA and txtAD23viiiB. btnFillManagement uses
' GetTable to load ScheduleK rows for the current intAssesseeNo and strAY into sprManagement1 and
' sprManagement2, and picking an entry in cboAYBasic fills the period dates.
Partial Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While the pointer rests on btnSave, it takes btnGreen's background image, and MouseLeave
    ''' below puts back btnViolet's. btnGreen and btnViolet serve only as image holders for all
    ''' seven hover pairs in this class. MouseHover is raised after the pointer has paused over the
    ''' control, so the highlight appears after a short delay rather than on entry.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As Object, e As System.EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' Restores the resting image. This pair needs both handlers, because a hover without a
    ''' matching leave would leave the button green.
    ''' </summary>
    Private Sub btnSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As System.EventArgs) Handles btnPrint.MouseHover
        btnPrint.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As System.EventArgs) Handles btnPrint.MouseLeave
        btnPrint.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As System.EventArgs) Handles btnPreview.MouseHover
        btnPreview.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As System.EventArgs) Handles btnPreview.MouseLeave
        btnPreview.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Despite the XML in its name, this pair is attached to btnImportjson through its Handles
    ''' clause.
    ''' </summary>
    Private Sub btnImportXML_MouseHover(sender As Object, e As System.EventArgs) Handles btnImportjson.MouseHover
        btnImportjson.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnImportXML_MouseLeave(sender As Object, e As System.EventArgs) Handles btnImportjson.MouseLeave
        btnImportjson.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Attached to btnGenerateJson, whatever its name says, and follows the same green-on-hover,
    ''' violet-on-leave pattern.
    ''' </summary>
    Private Sub btnGenerateXML_MouseHover(sender As Object, e As System.EventArgs) Handles btnGenerateJson.MouseHover
        btnGenerateJson.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnGenerateXML_MouseLeave(sender As Object, e As System.EventArgs) Handles btnGenerateJson.MouseLeave
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnCheckWithValidator_MouseHover(sender As Object, e As System.EventArgs) Handles btnCheckWithValidator.MouseHover
        btnCheckWithValidator.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnCheckWithValidator_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCheckWithValidator.MouseLeave
        btnCheckWithValidator.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub txtAnn1_TextChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub auditDt_MaskInputRejected(sender As Object, e As Windows.Forms.MaskInputRejectedEventArgs) Handles txtform10bnewDate.MaskInputRejected

    End Sub

    Private Sub sprPoint4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
        End If
    End Sub

    Private Sub Label247_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TabPage17_Click(sender As Object, e As System.EventArgs) Handles TabPage17.Click

    End Sub

    Private Sub Label258_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TabPage18_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub FpSpread13_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs)

    End Sub

    Private Sub sprSchACA_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs)

    End Sub

    Private Sub sprTDS26QB_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs)

    End Sub

    Private Sub sprSchSPA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)

    End Sub

    ''' <summary>
    ''' An Advance event with AdvanceNext true means the user moved forward past the last cell.
    ''' Adding one row gives them a fresh row to keep typing in, so a 5-row sheet becomes 6. Moving
    ''' backward (AdvanceNext false) leaves the sheet unchanged.
    ''' </summary>
    Private Sub sprSchTDSdisallowA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchTDSdisallowA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchTDSdisallowB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchTDSdisallowB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch40A3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSch40A3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch40A3A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSch40A3A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchTDSTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchTDSTCS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprStateTDSTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprStateTDSTCS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchInterestTDSTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSchInterestTDSTCS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub TabPage12_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub ComboBox25_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TabPage4_Click(sender As Object, e As System.EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub mskform10bnewAssessmentYear_MaskInputRejected(sender As Object, e As Windows.Forms.MaskInputRejectedEventArgs)

    End Sub

    Private Sub txtform10bnewOtherAddress_TextChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As System.EventArgs) Handles txtaddrLine2.TextChanged

    End Sub

    Private Sub Label291_Click(sender As Object, e As System.EventArgs) Handles Label291.Click

    End Sub

    Private Sub Label296_Click(sender As Object, e As System.EventArgs) Handles Label296.Click

    End Sub

    Private Sub Label294_Click(sender As Object, e As System.EventArgs) Handles Label294.Click

    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As System.EventArgs) Handles txtdistrict.TextChanged

    End Sub

    Private Sub Label295_Click(sender As Object, e As System.EventArgs) Handles Label295.Click

    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As System.EventArgs) Handles txtlocality.TextChanged

    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub txtform10bnewPlace_TextChanged(sender As Object, e As System.EventArgs) Handles txtform10bnewPlace.TextChanged

    End Sub

    Private Sub msktxtform10bnewPreviousYear_MaskInputRejected(sender As Object, e As Windows.Forms.MaskInputRejectedEventArgs) Handles txtFromdate.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Fills the two management sheets from ScheduleK rows for the current assessee and year. Two
    ''' passes run over the same DataTable: Flag "2" rows go to sprManagement1 and Flag "5" rows go
    ''' to sprManagement2, each with its own column layout.
    ''' </summary>
    Private Sub btnFillManagement_Click(sender As Object, e As System.EventArgs) Handles btnFillManagement.Click
        ' Both values are wrapped in single quotes, so AssesseeNo and AY are compared as text, for
        ' example AssesseeNo='12' and AY='2023-24'.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dt1 As DataTable = GetTable(StrSql)
        ' When no rows match, neither sheet is touched and whatever they already show stays in
        ' place.
        If dt1.Rows.Count > 0 Then
            ' The sheet row written is i1, the DataTable row index, not a count of matching rows.
            ' If rows 0 and 1 have Flag "5" and row 2 has Flag "2", sprManagement1 is written only
            ' at row 2.
            For i1 As Integer = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(i1)("Flag").ToString
                    Case "2"
                        ' Adds at most one row per source row, and only once i1 reaches the
                        ' current row count, so the sheet grows in step with i1 instead of being
                        ' resized in advance.
                        If i1 >= sprManagement1_Sheet1.Rows.Count Then
                            sprManagement1_Sheet1.RowCount += 1
                        End If
                        sprManagement1_Sheet1.Cells(i1, 0).Text = dt1.Rows(i1)("FName").ToString
                        ' When MName holds a hyphen, only the trimmed piece after the first hyphen
                        ' is kept: "X - Y" gives "Y", and "A-B-C" gives "B", because Split returns
                        ' the second element only. Column 2 of sprManagement1 is never written by
                        ' this loop.
                        If dt1.Rows(i1)("MName").ToString.Contains("-") = True Then
                            sprManagement1_Sheet1.Cells(i1, 1).Text = Trim(dt1.Rows(i1)("MName").ToString.Split("-")(1))
                        Else
                            sprManagement1_Sheet1.Cells(i1, 1).Text = dt1.Rows(i1)("MName").ToString
                        End If
                        sprManagement1_Sheet1.Cells(i1, 3).Text = dt1.Rows(i1)("LName").ToString
                        ' Column 4 records whether Address2 mentions PAN or Aadhaar. The check is
                        ' case-sensitive, so "pan" does not match.
                        If dt1.Rows(i1)("Address2").ToString.Contains("PAN") = True Or dt1.Rows(i1)("Address2").ToString.Contains("Aadhaar") = True Then
                            sprManagement1_Sheet1.Cells(i1, 4).Text = "Yes"
                        Else
                            sprManagement1_Sheet1.Cells(i1, 4).Text = "No"
                        End If
                        ' Column 5 takes the value after the hyphen: "PAN - X" yields "X" with
                        ' column 4 "Yes", while "Passport - X" yields "X" with column 4 "No".
                        ' Without a hyphen, the whole trimmed Address2 is used.
                        If dt1.Rows(i1)("Address2").ToString.Contains("-") = True Then
                            sprManagement1_Sheet1.Cells(i1, 5).Text = Trim(dt1.Rows(i1)("Address2").ToString.Split("-")(1))
                        Else
                            sprManagement1_Sheet1.Cells(i1, 5).Text = Trim(dt1.Rows(i1)("Address2").ToString)
                        End If

                        sprManagement1_Sheet1.Cells(i1, 6).Text = dt1.Rows(i1)("Address3").ToString
                End Select
            Next
            ' This second pass is separate from the first, so both sheets index by the same
            ' DataTable row number i1. Here LName carries the identifier text, and Address1 to
            ' Address3 fill columns 3 to 5.
            For i1 As Integer = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(i1)("Flag").ToString
                    Case "5"
                        ' Uses RowCount, which gives the same number as Rows.Count above. The row
                        ' is added even when FName turns out empty below.
                        If i1 >= sprManagement2_Sheet1.RowCount Then
                            sprManagement2_Sheet1.RowCount += 1
                        End If
                        ' A Flag "5" row with an empty FName leaves its sheet row blank, including
                        ' the Yes/No and identifier columns.
                        If dt1.Rows(i1)("FName").ToString <> "" Then
                            sprManagement2_Sheet1.Cells(i1, 0).Text = dt1.Rows(i1)("FName").ToString
                            If dt1.Rows(i1)("LName").ToString.Contains("PAN") = True Or dt1.Rows(i1)("LName").ToString.Contains("Aadhaar") = True Then
                                sprManagement2_Sheet1.Cells(i1, 1).Text = "Yes"
                            Else
                                sprManagement2_Sheet1.Cells(i1, 1).Text = "No"
                            End If
                            ' Same hyphen rule as in the first pass: "Aadhaar - X" puts "X" in
                            ' column 2 and "Yes" in column 1.
                            If dt1.Rows(i1)("LName").ToString.Contains("-") = True Then
                                sprManagement2_Sheet1.Cells(i1, 2).Text = Trim(dt1.Rows(i1)("LName").ToString.Split("-")(1))
                            Else
                                sprManagement2_Sheet1.Cells(i1, 2).Text = dt1.Rows(i1)("LName").ToString
                            End If

                            sprManagement2_Sheet1.Cells(i1, 3).Text = dt1.Rows(i1)("Address1").ToString
                            sprManagement2_Sheet1.Cells(i1, 4).Text = dt1.Rows(i1)("Address2").ToString
                            sprManagement2_Sheet1.Cells(i1, 5).Text = dt1.Rows(i1)("Address3").ToString
                        End If
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Gives sprManagement2 a new row when the user tabs forward past its last cell.
    ''' btnFillManagement relies on the same one-row-at-a-time growth.
    ''' </summary>
    Private Sub sprManagement2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprManagement2.Advance
        If e.AdvanceNext = True Then
            sprManagement2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprManagement1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprManagement1.Advance
        If e.AdvanceNext Then
            sprManagement1_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Derives the period dates from the first four characters of the selected entry. "2023-24"
    ''' gives txtFromdate "01/04/2022" and txttodate "31/03/2023" in day/month/year order. An empty
    ''' selection leaves both boxes unchanged.
    ''' </summary>
    Private Sub cboAYBasic_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboAYBasic.SelectedIndexChanged
        If cboAYBasic.Text <> "" Then
            ' Val reads only a leading number, so a prefix that is not numeric gives 0 and a From
            ' year of -1, while the To date keeps the raw four characters.
            txtFromdate.Text = "01/04/" & (Val(Microsoft.VisualBasic.Left(cboAYBasic.Text, 4)) - 1).ToString
            txttodate.Text = "31/03/" & Microsoft.VisualBasic.Left(cboAYBasic.Text, 4).ToString
        End If
    End Sub

    Private Sub sprTDSReceipt_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)

    End Sub

    ''' <summary>
    ''' Assigning ActiveControl to an FpSpread variable converts it implicitly, so any focused
    ''' control of another type throws InvalidCastException before DeleteRows is called. Which rows
    ''' are removed is decided inside DeleteRows.
    ''' </summary>
    Private Sub sprDeleteRow_Click(sender As Object, e As System.EventArgs) Handles sprDeleteRow.Click
        Dim sprInsertRows As FarPoint.Win.Spread.FpSpread = ActiveControl
        DeleteRows(ActiveControl)
    End Sub

    ''' <summary>
    ''' Passes whatever control has focus straight to InsertRows with no conversion. Which rows are
    ''' added, and to which spread, is up to InsertRows.
    ''' </summary>
    Private Sub sprAddRow_Click(sender As Object, e As System.EventArgs) Handles sprAddRow.Click
        InsertRows(ActiveControl)
    End Sub

    ''' <summary>
    ''' Owner-draws each tab header, which WinForms does only when the tab control's DrawMode is an
    ''' owner-draw mode. The selected tab is drawn bold and navy, and every other tab is drawn in
    ''' plain black.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabCtl As TabControl = CType(sender, TabControl)
        Dim gfx As Graphics = e.Graphics
        Dim tabText As String = tabCtl.TabPages.Item(e.Index).Text
        Dim textSize As SizeF = gfx.MeasureString(tabText, tabCtl.Font)
        Dim x As Integer = e.Bounds.Left + 6
        ' Centers the text vertically. With a bounds height of 24 and a measured text height of
        ' 15, (24 - 15) / 2 = 4.5, and the implicit conversion to Integer rounds half to even,
        ' giving Top + 4.
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2
        ' The selected tab ignores x and y and lets StringFormat place the text: Near aligns it
        ' left with no 6-pixel indent, and Center centers it vertically within e.Bounds.
        If tabCtl.SelectedIndex = e.Index Then
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim font1 As New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, font1, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            ' Unselected tabs use the form's font, while the text was measured with the tab
            ' control's font. If the two fonts differ, the vertical centring is computed for the
            ' wrong height.
            gfx.DrawString(tabText, Me.Font, Brushes.Black, x, y)
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(sender As Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each link label jumps to a fixed zero-based position in TabControl1.TabPages: 16, 17, 18, 19
    ''' or 20. Adding, removing or reordering tabs changes which page these handlers open.
    ''' </summary>
    Private Sub LinkLabelFC_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabelCorpus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabelIntApp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    ''' <summary>
    ''' Goes to tab index 19. LinkLabel4, LinkLabel16, LinkLabel17, LinkLabel23 and LinkLabel24
    ''' share this target.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 19
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 19
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Goes to tab index 17, as do LinkLabel7 and LinkLabel13.
        TabControl1.SelectedIndex = 17
    End Sub

    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 17
    End Sub

    Private Sub LinkLabel9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel13_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 17
    End Sub

    Private Sub LinkLabel12_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel14_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel15_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 16
    End Sub

    Private Sub LinkLabel16_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 19
    End Sub

    Private Sub LinkLabel17_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 19
    End Sub

    Private Sub LinkLabel18_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' LinkLabel18 is the only handler here that targets tab index 18.
        TabControl1.SelectedIndex = 18
    End Sub

    Private Sub LinkLabel19_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Goes to tab index 20, as do LinkLabel20, LinkLabel21 and LinkLabel22.
        TabControl1.SelectedIndex = 20
    End Sub

    Private Sub LinkLabel20_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 20
    End Sub

    Private Sub LinkLabel21_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 20
    End Sub

    Private Sub LinkLabel22_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 20
    End Sub

    Private Sub LinkLabel23_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 19
    End Sub

    Private Sub LinkLabel24_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        TabControl1.SelectedIndex = 19
    End Sub

    ''' <summary>
    ''' Checking the box passes sprSchTDSdisallowA to Connect.MaximiseSpread, and unchecking passes
    ''' it to Connect.MinimisedSprad. Every checkbox handler below follows this pattern with its own
    ''' spread.
    ''' </summary>
    Private Sub chk40a_CheckedChanged(sender As Object, e As System.EventArgs)
        If chk40a.Checked = True Then
            Connect.MaximiseSpread(sprSchTDSdisallowA)
        Else
            Connect.MinimisedSprad(sprSchTDSdisallowA)
        End If
    End Sub

    Private Sub chk40b_CheckedChanged(sender As Object, e As System.EventArgs)
        If chk40b.Checked = True Then
            Connect.MaximiseSpread(sprSchTDSdisallowB)
        Else
            Connect.MinimisedSprad(sprSchTDSdisallowB)
        End If
    End Sub

    Private Sub chk40a3_CheckedChanged(sender As Object, e As System.EventArgs)
        If chk40a3.Checked = True Then
            Connect.MaximiseSpread(sprSch40A3)
        Else
            Connect.MinimisedSprad(sprSch40A3)
        End If
    End Sub

    Private Sub chk403A_CheckedChanged(sender As Object, e As System.EventArgs)
        If chk403A.Checked = True Then
            Connect.MaximiseSpread(sprSch40A3A)
        Else
            Connect.MinimisedSprad(sprSch40A3A)
        End If
    End Sub

    Private Sub chktds_CheckedChanged(sender As Object, e As System.EventArgs)
        If chktds.Checked = True Then
            Connect.MaximiseSpread(sprSchTDSTCS)
        Else
            Connect.MinimisedSprad(sprSchTDSTCS)
        End If
    End Sub

    Private Sub chkStateTDS_CheckedChanged(sender As Object, e As System.EventArgs)
        If chkStateTDS.Checked = True Then
            Connect.MaximiseSpread(sprStateTDSTCS)
        Else
            Connect.MinimisedSprad(sprStateTDSTCS)
        End If
    End Sub

    Private Sub chkintTDS_CheckedChanged(sender As Object, e As System.EventArgs)
        If chkintTDS.Checked = True Then
            Connect.MaximiseSpread(sprSchInterestTDSTCS)
        Else
            Connect.MinimisedSprad(sprSchInterestTDSTCS)
        End If
    End Sub

    ''' <summary>
    ''' Pairs chk41 with SprSpecifyPers41 through the same Maximise/Minimised calls on each
    ''' CheckedChanged.
    ''' </summary>
    Private Sub chk41_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk41.CheckedChanged
        If chk41.Checked = True Then
            Connect.MaximiseSpread(SprSpecifyPers41)
        Else
            Connect.MinimisedSprad(SprSpecifyPers41)
        End If
    End Sub

    ''' <summary>
    ''' chk10a controls sprManagement2, the sheet that btnFillManagement fills with Flag "5" rows.
    ''' </summary>
    Private Sub chk10a_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk10a.CheckedChanged
        If chk10a.Checked = True Then
            Connect.MaximiseSpread(sprManagement2)
        Else
            Connect.MinimisedSprad(sprManagement2)
        End If
    End Sub

    ''' <summary>
    ''' Runs when either txtVC13 or txtVC14 changes, but AllowOnlyNumbersTextChanged is always
    ''' applied to txtVC13, whichever box was the sender.
    ''' </summary>
    Private Sub txtVC13_TextChanged(sender As Object, e As System.EventArgs) Handles txtVC13.TextChanged, txtVC14.TextChanged
        AllowOnlyNumbersTextChanged(txtVC13)
        ' Val turns text into a number and treats an empty box as 0, so "100" and "50.5" give
        ' "150.5". Writing txtTotalVC15 raises its TextChanged, which recomputes txtTotalVC20,
        ' then txtTotaVC22, then txttotal24.
        txtTotalVC15.Text = Val(txtVC13.Text) + Val(txtVC14.Text)
    End Sub

    ''' <summary>
    ''' txtTotaVC22 = txtTotalVC20 + txtVC21; for example, 135 + 10 = 145. This value feeds the
    ''' handler that computes txttotal24.
    ''' </summary>
    Private Sub txtTotalVC20_TextChanged(sender As Object, e As System.EventArgs) Handles txtVC21.TextChanged, txtTotalVC20.TextChanged
        AllowOnlyNumbersTextChanged(txtTotalVC20)
        txtTotaVC22.Text = Val(txtTotalVC20.Text) + Val(txtVC21.Text)
    End Sub

    Private Sub txtTotalVC15_TextChanged(sender As Object, e As System.EventArgs) Handles txtTotalVC15.TextChanged, txtVC19.TextChanged, txtVC18.TextChanged, txtVC17.TextChanged
        AllowOnlyNumbersTextChanged(txtTotalVC15)
        ' Subtracts txtVC17 and adds txtVC18 and txtVC19: 150 - 20 + 5 + 0 = 135. Writing the
        ' result raises the txtTotalVC20 handler above.
        txtTotalVC20.Text = Val(txtTotalVC15.Text) - Val(txtVC17.Text) + Val(txtVC18.Text) + Val(txtVC19.Text)
    End Sub

    Private Sub txtAI23i_TextChanged(sender As Object, e As System.EventArgs) Handles txtAI23iii.TextChanged, txtAI23ii.TextChanged, txtAI23i.TextChanged
        AllowOnlyNumbersTextChanged(txtAI23i)
        ' txtTotalAI23iv = i - ii + iii, so 1000 - 200 + 0 = 800. Writing it triggers the
        ' txtTotalAD23xvi computation below.
        txtTotalAI23iv.Text = Val(txtAI23i.Text) - Val(txtAI23ii.Text) + Val(txtAI23iii.Text)
    End Sub

    Private Sub txtAD23viiiB_TextChanged(sender As Object, e As System.EventArgs) Handles txtAD23viiiA.TextChanged, txtAD23viiiB.TextChanged
        AllowOnlyNumbersTextChanged(txtAD23viiiB)
        ' txtAD23viiiA and txtAD23viiiB are themselves written by the two spread Change handlers,
        ' so edits in either sheet reach this sum and, through txtAD23viii's TextChanged, the
        ' totals after it.
        txtAD23viii.Text = Val(txtAD23viiiA.Text) + Val(txtAD23viiiB.Text)
    End Sub

    ''' <summary>
    ''' Listens to every input of the calculation, so a change to any of them recomputes
    ''' txtTotalAD23xvi.
    ''' </summary>
    Private Sub txtTotalAI23iv_TextChanged(sender As Object, e As System.EventArgs) Handles txtAD23xiv.TextChanged, txtAD23xiii.TextChanged, txtAD23xii.TextChanged, txtAD23xi.TextChanged, txtAD23x.TextChanged, txtAD23ix.TextChanged, txtAD23viii.TextChanged, txtAD23vii.TextChanged, txtAD23xv.TextChanged, txtAI23vi.TextChanged, txtAI23v.TextChanged, txtTotalAI23iv.TextChanged
        Dim temp As Double
        ' temp is the sum of items vii to xv. Items v and vi are not part of temp; they are added
        ' below.
        temp = Val(txtAD23vii.Text) + Val(txtAD23viii.Text) + Val(txtAD23ix.Text) + Val(txtAD23x.Text) + Val(txtAD23xi.Text) + Val(txtAD23xii.Text) + Val(txtAD23xiii.Text) + Val(txtAD23xiv.Text) + Val(txtAD23xv.Text)
        ' Example: iv 800 + v 0 + vi 0 - temp 300 = 500. The result can go negative when the
        ' deductions exceed the income lines.
        txtTotalAD23xvi.Text = Val(txtTotalAI23iv.Text) + Val(txtAI23v.Text) + Val(txtAI23vi.Text) - temp
    End Sub

    ''' <summary>
    ''' This is the Advance handler attached to sprSch40A3 through Handles. It adds a row when the
    ''' user moves forward past the sheet's last cell.
    ''' </summary>
    Private Sub sprSch40A3_Advance_1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch40A3.Advance
        If e.AdvanceNext = True Then
            sprSch40A3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch40A3A_Advance_1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch40A3A.Advance

        If e.AdvanceNext = True Then
            sprSch40A3A_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the sprSch40A3 column 1 total from zero after any cell change, so edits and
    ''' deletions are both reflected.
    ''' </summary>
    Private Sub sprSch40A3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch40A3.Change
        txtAD23viiiA.Text = 0
        ' Blank or non-numeric cells count as 0 through Val. With column 1 holding "1000", "" and
        ' "250", the total reads 1250. Each assignment inside the loop raises txtAD23viiiA's
        ' TextChanged, so the downstream totals are recomputed once per row.
        For i = 0 To sprSch40A3_Sheet1.NonEmptyRowCount - 1
            txtAD23viiiA.Text = Val(txtAD23viiiA.Text) + Val(sprSch40A3_Sheet1.Cells(i, 1).Text)
        Next
    End Sub

    ''' <summary>
    ''' Same running sum as above, taken from column 1 of sprSch40A3A into txtAD23viiiB. That box
    ''' feeds txtAD23viii together with txtAD23viiiA.
    ''' </summary>
    Private Sub sprSch40A3A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch40A3A.Change
        txtAD23viiiB.Text = 0
        For i = 0 To sprSch40A3A_Sheet1.NonEmptyRowCount - 1
            txtAD23viiiB.Text = Val(txtAD23viiiB.Text) + Val(sprSch40A3A_Sheet1.Cells(i, 1).Text)
        Next
    End Sub

    ''' <summary>
    ''' Attached to sprSchTDSdisallowB through Handles, and grows the sheet by one row on a forward
    ''' advance.
    ''' </summary>
    Private Sub sprSchTDSdisallowB_Advance_1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchTDSdisallowB.Advance
        If e.AdvanceNext = True Then
            sprSchTDSdisallowB_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' txttotal24 = txtTotaVC22 - (xvi + xvii + xviii + xix). With 145 and a deduction sum of 100,
    ''' the result is 45. This handler is the end of both calculation chains.
    ''' </summary>
    Private Sub txtTotaVC22_TextChanged(sender As Object, e As System.EventArgs) Handles txtAD23xix.TextChanged, txtAD23xviii.TextChanged, txtAD23xvii.TextChanged, txtTotalAD23xvi.TextChanged, txtTotaVC22.TextChanged
        Dim temp As Double
        temp = Val(txtTotalAD23xvi.Text) + Val(txtAD23xvii.Text) + Val(txtAD23xviii.Text) + Val(txtAD23xix.Text)
        txttotal24.Text = Val(txtTotaVC22.Text) - temp
    End Sub

    ''' <summary>
    ''' Makes the same Maximise/Minimised calls as chk40a_CheckedChanged, and is the handler
    ''' attached to chk40a through its Handles clause.
    ''' </summary>
    Private Sub chk40a_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chk40a.CheckedChanged
        If chk40a.Checked = True Then
            Connect.MaximiseSpread(sprSchTDSdisallowA)
        Else
            Connect.MinimisedSprad(sprSchTDSdisallowA)
        End If
    End Sub

    ''' <summary>
    ''' chk40b toggles sprSchTDSdisallowB the same way, attached through Handles.
    ''' </summary>
    Private Sub chk40b_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chk40b.CheckedChanged
        If chk40b.Checked = True Then
            Connect.MaximiseSpread(sprSchTDSdisallowB)
        Else
            Connect.MinimisedSprad(sprSchTDSdisallowB)
        End If
    End Sub

    ''' <summary>
    ''' chk40a3 toggles sprSch40A3, the sheet whose column 1 sum feeds txtAD23viiiA.
    ''' </summary>
    Private Sub chk40a3_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chk40a3.CheckedChanged
        If chk40a3.Checked = True Then
            Connect.MaximiseSpread(sprSch40A3)
        Else
            Connect.MinimisedSprad(sprSch40A3)
        End If
    End Sub

    ''' <summary>
    ''' chk403A toggles sprSch40A3A, the sheet whose column 1 sum feeds txtAD23viiiB.
    ''' </summary>
    Private Sub chk403A_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chk403A.CheckedChanged
        If chk403A.Checked = True Then
            Connect.MaximiseSpread(sprSch40A3A)
        Else
            Connect.MinimisedSprad(sprSch40A3A)
        End If
    End Sub

    ''' <summary>
    ''' chk9 controls sprManagement1, the sheet that btnFillManagement fills with Flag "2" rows.
    ''' </summary>
    Private Sub chk9_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk9.CheckedChanged
        If chk9.Checked = True Then
            Connect.MaximiseSpread(sprManagement1)
        Else
            Connect.MinimisedSprad(sprManagement1)
        End If
    End Sub

    ''' <summary>
    ''' Attached to sprSchTDSTCS through Handles. It appends one row when the user moves forward
    ''' past the sheet's last cell.
    ''' </summary>
    Private Sub sprSchTDSTCS_Advance_1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchTDSTCS.Advance
        If e.AdvanceNext = True Then
            sprSchTDSTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same one-row growth, for sprSchInterestTDSTCS.
    ''' </summary>
    Private Sub sprSchInterestTDSTCS_Advance_1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchInterestTDSTCS.Advance
        If e.AdvanceNext = True Then
            sprSchInterestTDSTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same one-row growth, for sprStateTDSTCS.
    ''' </summary>
    Private Sub sprStateTDSTCS_Advance_1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprStateTDSTCS.Advance
        If e.AdvanceNext = True Then
            sprStateTDSTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' chktds toggles sprSchTDSTCS through the Connect calls, attached through Handles.
    ''' </summary>
    Private Sub chktds_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chktds.CheckedChanged
        If chktds.Checked = True Then
            Connect.MaximiseSpread(sprSchTDSTCS)
        Else
            Connect.MinimisedSprad(sprSchTDSTCS)
        End If
    End Sub

    ''' <summary>
    ''' chkStateTDS toggles sprStateTDSTCS with the same pair of calls.
    ''' </summary>
    Private Sub chkStateTDS_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chkStateTDS.CheckedChanged
        If chkStateTDS.Checked = True Then
            Connect.MaximiseSpread(sprStateTDSTCS)
        Else
            Connect.MinimisedSprad(sprStateTDSTCS)
        End If
    End Sub

    ''' <summary>
    ''' chkintTDS toggles sprSchInterestTDSTCS with the same pair of calls.
    ''' </summary>
    Private Sub chkintTDS_CheckedChanged_1(sender As Object, e As System.EventArgs) Handles chkintTDS.CheckedChanged
        If chkintTDS.Checked = True Then
            Connect.MaximiseSpread(sprSchInterestTDSTCS)
        Else
            Connect.MinimisedSprad(sprSchInterestTDSTCS)
        End If
    End Sub

End Class
