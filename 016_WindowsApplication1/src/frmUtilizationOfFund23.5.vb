' Prepares the utilization-of-funds form and handles its shared spreadsheet context menu.
' DefaultSetting sets the window title, applies the background and hover styling, and builds the
' combo-box cell types used by the state, country, exemption-section and trust-type columns of
' several Spread sheets. PartB3_DrawItem draws each tab caption of PartB3 itself. The menu
' handlers act on activeSpread, the sheet set elsewhere on the form. Deleting rows also calls five
' sheet change handlers with Nothing arguments so their logic runs again after the rows are gone.
Imports System.Drawing.Drawing2D
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing

Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    Private Sub DefaultSetting()
        Me.Text = "TaxPro IT - Utilization Of Funds - A.Y. " + strAY + " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        TextBackColor(Panel1) : TextBackColor(Panel2) : TextBackColor(pnlUtilization) : TextBackColor(pnlInvestment) : TextBackColor(pnlOtherDetails)
        TextBackColor(TabPage5) : TextBackColor(TabPage11) : TextBackColor(TabPage12) : TextBackColor(TabPage8) : TextBackColor(TabPage9) : TextBackColor(TabPage10) : TextBackColor(TabPage6) : TextBackColor(TabPage7) : TextBackColor(pnl115TD)

        MouseLeaveEvent(btnCancel) : MouseLeaveEvent(btnSave) : MouseLeaveEvent(btnCopyPartC)
        MouseLeaveEvent(btnVC1) : MouseLeaveEvent(btn115B1) : MouseLeaveEvent(btnET1) : MouseLeaveEvent(btnIclose) : MouseLeaveEvent(btnClose) : MouseLeaveEvent(btnSchAclose) : MouseLeaveEvent(btnAIClose)

        ' The same state-list cell type object is assigned to nine columns across PartB, PartC,
        ' PartD, the Schedule K sheets and the two IE sheets, so they share one list and one set
        ' of settings.
        Dim srcState As CellType.ComboBoxCellType
        srcState = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        srcState.Items = arrStateList
        srcState.AutoSearch = FarPoint.Win.AutoSearch.MultiColumns
        srcState.MaxDrop = 15
        srcState.ListWidth = 0
        sprPartB_Sheet1.Columns(7).CellType = srcState
        sprPartC_Sheet1.Columns(7).CellType = srcState
        sprPartD_Sheet1.Columns(7).CellType = srcState

        sprSchK_PointA_Sheet1.Columns(3).CellType = srcState
        sprSchK_PointC_Sheet1.Columns(7).CellType = srcState
        sprSchK_PointD_Sheet1.Columns(7).CellType = srcState
        sprSchduleIE4_Sheet1.Columns(6).CellType = srcState
        sprSchduleIE3_Sheet1.Columns(6).CellType = srcState


        ' Editable is True, so a user can type a value in the income-u/s-10 column that is not one
        ' of the listed sections.
        Dim SrcCmbType As CellType.ComboBoxCellType
        SrcCmbType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        SrcCmbType.AutoSearch = FarPoint.Win.AutoSearch.MultiColumns
        SrcCmbType.MaxDrop = 15
        SrcCmbType.ListWidth = 0
        SrcCmbType.Editable = True

        ' The country list comes from a new ClsError instance and is applied only to column 9 of
        ' the Schedule K Point A sheet, where Editable is False.
        Dim srcCntry As CellType.ComboBoxCellType
        Dim objERR As ClsError
        srcCntry = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        objERR = New ClsError
        srcCntry.Items = objERR.arrCountryList
        sprSchK_PointA_Sheet1.Columns(9).CellType = srcCntry
        srcCntry.ListWidth = 0
        srcCntry.ListOffset = 0
        srcCntry.MaxDrop = 20
        srcCntry.Editable = False


        Dim arrSource1(20) As String
        arrSource1(0) = "10(21)" : arrSource1(1) = "10(22B)" : arrSource1(2) = "10(23A)"
        arrSource1(3) = "10(23B)" : arrSource1(4) = "10(23AAA)" : arrSource1(5) = "10(23B)"
        arrSource1(6) = "10(23EC)" : arrSource1(7) = "10(23ED)" : arrSource1(8) = "10(23EE)"
        arrSource1(9) = "10(29A)" : arrSource1(10) = "10(23C)(iiiab)" : arrSource1(11) = "10(23C)(iiiac)"
        arrSource1(12) = "10(23C)(iiiad)" : arrSource1(13) = "10(23C)(iiiae)" : arrSource1(14) = "10(23D)"
        arrSource1(15) = "10(23DA)" : arrSource1(16) = "10(23FB)" : arrSource1(17) = "10(24)"
        arrSource1(18) = "10(46)" : arrSource1(19) = "10(47)" : arrSource1(20) = "Income chargeable u/s 11(3) read with section 10(21)"
        SrcCmbType.Items = arrSource1

        cboReturnFurnished.Items.Clear()
        cboReturnFurnished.Items.Add("139-4A") : cboReturnFurnished.Items.Add("139-4B") : cboReturnFurnished.Items.Add("139-4C") : cboReturnFurnished.Items.Add("139-4D")
        Dim SrcTrustTypeRG As CellType.ComboBoxCellType
        SrcTrustTypeRG = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        SrcTrustTypeRG.ListWidth = 0
        SrcTrustTypeRG.MaxDrop = 15
        SrcTrustTypeRG.Editable = True

        Dim arrTrustRG(7) As String
        arrTrustRG(0) = "CHARITABLERELIGIOUS" : arrTrustRG(1) = "RESEARCH"
        arrTrustRG(2) = "NEWSAGENCY" : arrTrustRG(3) = "PROFESSIONALBODIES"
        arrTrustRG(4) = "TRADEUNION" : arrTrustRG(5) = "POLITICAL"
        arrTrustRG(6) = "ELECTORALTRUST" : arrTrustRG(7) = "OTHERS"

        SrcTrustTypeRG.Items = arrTrustRG
        sprProjectDetails_Sheet1.Columns(1).CellType = SrcTrustTypeRG

        ' Fills the first column of the accumulated-funds sheet with seven financial-year labels,
        ' newest in row 6 and oldest in row 0. For example, strAYLeft "2023" gives 2022 and 2023,
        ' so row 6 reads "2022-23", row 5 "2021-22", and row 0 "2016-17".
        Dim intAYLeft, intAYRight, j As Integer
        intAYLeft = Val(strAYLeft) - 1
        intAYRight = intAYLeft + 1
        For j = 6 To 0 Step -1
            ' Str adds a leading space for positive numbers. Trim removes it from the joined
            ' label, and Right(..., 2) keeps the last two digits of the second year.
            sprAccumulated_Sheet1.Cells(j, 0).Text = Trim(Str(intAYLeft) & "-" & Microsoft.VisualBasic.Right(Str(intAYRight), 2))
            intAYLeft = intAYLeft - 1
            intAYRight = intAYRight - 1
        Next

        sprIncUS10_Sheet1.Columns(0).CellType = SrcCmbType

        ' Both registration/approval grids are sized 50 pixels narrower than pnlOtherDetails. This
        ' only applies when DefaultSetting runs, so later panel resizes do not change them.
        sprRegApprUnderITADtls.Width = pnlOtherDetails.Width - 50
        sprRegApprUnderOthITADtls.Width = pnlOtherDetails.Width - 50

        For Each tabpg As TabPage In PartB3.TabPages
            tabpg.AutoScroll = True
        Next
    End Sub

    ''' <summary>
    ''' The selected tab is drawn in bold navy and centred vertically by StringFormat within
    ''' e.Bounds. Other tabs are drawn in black at a manual offset: 6 pixels from the left, and
    ''' vertically centred by hand. For example, bounds 24 high with text 14 high gives PosY = Top +
    ''' 5.
    ''' </summary>
    Private Sub PartB3_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles PartB3.DrawItem
        Dim TabCon As TabControl
        Dim g As Graphics
        Dim sTabText As String
        Dim sizText As SizeF
        Dim PosX, PosY As Integer
        TabCon = sender
        g = e.Graphics
        sTabText = TabCon.TabPages(e.Index).Text
        sizText = g.MeasureString(sTabText, TabCon.Font)
        PosX = e.Bounds.Left + 6
        PosY = e.Bounds.Top + (e.Bounds.Height - sizText.Height) / 2
        If TabCon.SelectedIndex = e.Index Then
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim f As New Font(PartB3.Font, FontStyle.Bold)
            e.Graphics.DrawString(PartB3.TabPages(e.Index).Text, f, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(sTabText, Me.Font, Brushes.Black, PosX, PosY)
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
        ' Each change handler is called directly with Nothing for sender and e, whichever sheet
        ' was active, so the handlers must tolerate null arguments.
        sprSchKPartB_Change(Nothing, Nothing) : sprSchjA2_Change(Nothing, Nothing) : sprSchJB_Change(Nothing, Nothing) : sprScheduleD_Change(Nothing, Nothing)
        sprAccumulated_Change(Nothing, Nothing)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Only the sheet named "sprER" gets a custom header. The /n and /c sequences are Spread
        ' print header codes for a new line and centred text. Every other sheet prints with an
        ' empty header and the fixed product footer text.
        If (activeSpread.Name = "sprER") Then
            Dim heading As String = "/n /n " + "A.Y : " + strAY + "/n /n Name  : " + strAssesseeName + _
                                    "/n /c Amount applied to Charitable or religious purpose in India during the " + _
                                    "Previous Year  Revenue Account./n/n/n     "
            PrintSpr(activeSpread, heading, "")
        Else
            PrintSpr(activeSpread, "", "TaxPro IT")
        End If
    End Sub

    ''' <summary>
    ''' Prints the active sheet with the same empty header and fixed footer text that the second
    ''' menu item uses for sheets other than sprER.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
End Class
