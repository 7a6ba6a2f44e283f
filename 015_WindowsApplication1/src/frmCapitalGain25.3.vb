' Runs the capital-gain entry form for the assessee picked on frmAssesseeIndex, setting up and
' loading its grids. Load calls DefaultSetting first, then the deemed-capital and capital-gain
' loaders, then ImprovementYear, and keeps blnFormLoad True across all of them. DefaultSetting and
' ImprovementYear switch layout, labels, notes and year lists by comparing strAY as a string
' against fixed "YYYY-YY" values. Keyboard handlers send function keys, Alt combinations and
' Escape to the matching toolbar and button click handlers, and closing the form shows the index
' form again.
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When strFormStatus is the text "True", this form goes back to normal size at the index
    ''' form's Left and Top; otherwise the index form is maximized instead.
    ''' </summary>
    Private Sub frmCapitalGain25_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmAssesseeIndex.Visible = True
        If strFormStatus = "True" Then
            WindowState = FormWindowState.Normal
            StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub frmCapitalGain25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Ctrl test comes before every other case, so any key pressed with Ctrl only toggles
        ' grbCrtl. Ctrl+F5, for example, never reaches TsbHome_Click.
        If e.Control And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        ElseIf e.Control And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            ' blnCntrl is cleared only when the group is hidden; showing it leaves the flag as it
            ' was.
            blnCntrl = False
        ElseIf e.KeyCode = Keys.F5 Then
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            btnSalary_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnHP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            btnOS_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            btnDeduction_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf e.KeyCode = Keys.Right And e.Modifiers = Keys.Alt Then
            TsbNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left And e.Modifiers = Keys.Alt Then
            TsbBack_Click(sender, e)
        ElseIf e.KeyCode = Keys.Y And e.Modifiers = Keys.Alt Then
            picPreviousData_Click(sender, e)
        End If
    End Sub

    Private Sub frmCapitalGain25_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape is handled on key-up, apart from the key-down shortcuts, and acts like the Back
        ' button.
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    Private Sub frmCapitalGain25_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Capital Gain - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        Dim strAgriLandExempt As String = "2 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than ten thousand but less than 1 lakh " & vbNewLine & "6 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 1 lakh but less than 10 lakh" & vbNewLine & "8 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 10 lakh"
        ToolTip1.SetToolTip(txtAgriLandExempt, strAgriLandExempt)
        ' DefaultSetting must run before the loaders because it sets up the sheet columns, labels
        ' and the buyer state combo that the loaded data fills.
        DefaultSetting()
        ' blnFormLoad stays True through the loaders, ImprovementYear, ResetChanges and the
        ' active-cell move, and is cleared only at the end.
        blnFormLoad = True
        LoadDeemedCapital()
        LoadCapitalGains()
        ImprovementYear()
        ResetChanges(FormChangedComponent1)
        ' The column index passed is NonEmptyColumnCount. With five non-empty columns, for
        ' example, row 0, column 5 becomes active.
        sprCapitalGain_Sheet1.SetActiveCell(0, sprCapitalGain_Sheet1.NonEmptyColumnCount)
        blnFormLoad = False
    End Sub

    Private Sub DefaultSetting()
        If strFormStatus = "True" Then
            WindowState = FormWindowState.Normal
            StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            WindowState = FormWindowState.Maximized
        End If
        TextBackColor(pnlmain)
        ' The three nested loops reach only controls exactly three levels below the form. A button
        ' placed directly on the form, or inside only one container, keeps its own background
        ' image.
        For Each ctrl As Control In Me.Controls
            For Each subctl As Control In ctrl.Controls
                For Each itm As Control In subctl.Controls
                    If TypeOf itm Is Button Then
                        itm.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                Next
            Next
        Next
        blnBack = False
        blnNext = False
        blnCntrl = False
        For Each ctrl As Control In grbCrtl.Controls
            If TypeOf ctrl Is Button Then
                MouseLeaveEvent(ctrl)
            End If
        Next
        ' strAY is compared as a string, which orders correctly only while every value keeps the
        ' "YYYY-YY" form. The later If blocks are independent, so "2021-22" also runs the 2018-19,
        ' 2019-20 and 2020-21 changes.
        If strAY >= "2018-19" Then
            CapitalGainGIndexFrom2018_19()
            sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-2001 then Acquisition Cost will be the fair market value as on 01-04-2001"
        Else
            CapitalGainGIndexUpTo2017_18()
            sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-1981 then Acquisition Cost will be the fair market value as on 01-04-1981"
        End If
        If strAY >= "2019-20" Then
            sprCapitalGain_Sheet1.Columns(10).Visible = True
            txtLTCGExemptCalculated.Enabled = False
        End If
        If strAY >= "2020-21" Then
            lblBuyback.Text = "4. Income from Buy Back of shares (Listed/Unlisted) by the company."
            sprCapitalGain_Sheet1.Columns(11).Label = "COA Without indexation (higher of A or B)"
            sprCapitalGain_Sheet1.Columns(12).Label = "Acquisition Cost   (A)"
            sprCapitalGain_Sheet1.Columns(14).Label = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)"
            ' Column 10 is made visible from 2019-20 and also locked from 2020-21, so there it
            ' shows but can't be edited.
            sprCapitalGain_Sheet1.Columns(10).Locked = True
        End If
        If strAY >= "2021-22" Then
            txt947111A.ReadOnly = True
            txt947Not111A.ReadOnly = True
            btn111Aapp.Visible = True
            btn111ANotapp.Visible = True
            TextBackColor(btn111Aapp)
            TextBackColor(btn111ANotapp)
        End If
        For intCapitalGain As Int16 = 0 To sprCapitalGain_Sheet1.ColumnCount - 1
            Select Case intCapitalGain
                ' Headers of columns 3 to 6 turn red, and the listed columns get a light violet
                ' cell background.
                Case 3, 4, 5, 6
                    sprCapitalGain_Sheet1.ColumnHeader.Columns(intCapitalGain).ForeColor = Color.Red
                Case 10, 11, 14, 16, 17, 19, 21, 22, 24, 25, 26, 27, 28
                    sprCapitalGain_Sheet1.Columns(intCapitalGain).BackColor = Color.FromArgb(236, 229, 255)
            End Select
        Next
        sprCapitalGain.Width = pnlmain.Width - 50
        TextBackColorSubForm(grbCGBuyer)
        TextBackColorSubForm(grbDeemedCapital)
        TextBackColorSubForm(grbImprovement)
        TextBackColorSubForm(grbInvestment)
        TextBackColorSubForm(grbDTAA)
        TextBackColor(grbCGLink)
        TextBackColor(btnCGLinks)
        TextBackColor(btnImpAISExcel)
        TextBackColor(btnImpAISJson)
        Dim stateCombo As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        stateCombo.Items = arrStateList
        stateCombo.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        stateCombo.MaxDrop = 15
        ' MaxDrop shows up to 15 states at once, and SingleCharacter search jumps to an entry by
        ' its first typed letter.
        stateCombo.ListWidth = 0
        sprBuyer_Sheet1.Columns(7).CellType = stateCombo
    End Sub
    Private Sub ImprovementYear()
        Dim arrDuration As New ArrayList
        Dim arrRecpt As Object
        ' Both branches below overwrite this starting value with CInt(strAYLeft).
        Dim Year As Integer = CInt(strAYLeft) - 1
        If strAY >= "2018-19" Then
            Year = CInt(strAYLeft)
            ' From 2018-19 on, the list runs from strAYLeft down to 2001, newest first. strAYLeft
            ' "2020" gives 20 entries, "2020-21" to "2001-02". Earlier years run down to 1981.
            Do While Year >= 2001
                ' The label joins the year with the last two digits of the next year. For example,
                ' 2020 gives "2020-21" and 1999 gives "1999-00".
                arrRecpt = Year & "-" & Microsoft.VisualBasic.Right((Year + 1).ToString, 2)
                arrDuration.Add(arrRecpt)
                Year -= 1
            Loop
        Else
            Year = CInt(strAYLeft)
            Do While Year >= 1981
                arrRecpt = Year & "-" & Microsoft.VisualBasic.Right((Year + 1).ToString, 2)
                arrDuration.Add(arrRecpt)
                Year -= 1
            Loop
        End If
        ' ToArray with GetType(String) needs every item to be a String. Each arrRecpt is built by
        ' string concatenation, so the DirectCast holds.
        Dim arrImprovement As String() = DirectCast(arrDuration.ToArray(GetType(String)), String())
        Dim cmb As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        cmb.Items = arrImprovement
        sprImprovement_Sheet1.Columns.Item(0).CellType = cmb
    End Sub
    Private Sub sprCapitalGain_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCapitalGain.Advance
        ' Moving forward past the sheet's last cell adds one empty row so entry can go on. Moving
        ' backward adds nothing.
        If e.AdvanceNext = True Then
            sprCapitalGain_Sheet1.RowCount += 1
        End If
    End Sub
End Class
