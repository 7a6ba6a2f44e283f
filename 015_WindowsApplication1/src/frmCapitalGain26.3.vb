' Drives the keyboard, load and close behaviour of a capital gain entry form that works alongside
' frmAssesseeIndex. On load, DefaultSetting lays out the window and styles the controls, and it
' adapts grid notes, labels and columns to the assessment year. Deemed capital and capital gain
' data are then loaded and the improvement-year list is built, with blnFormLoad raised the whole
' time. Year rules compare strAY as text, which orders same-format "YYYY-YY" strings by year.
' Function and Alt keys route to the navigation handlers.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports WindowsApplication1.CapitalGainCode
Imports WindowsApplication1.CommonCode
Imports ElvaTec
Imports DITUtility.FormChangedControl
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' frmAssesseeIndex is shown again on every close. When strFormStatus is "True", this form's
    ''' window is set back to normal and moved to the index form's position; otherwise the index
    ''' form is maximized.
    ''' </summary>
    Private Sub frmCapitalGain26_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmAssesseeIndex.Visible = True
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Ctrl is tested first, so any key pressed with Ctrl held toggles grbCrtl and never reaches
    ''' the function-key branches. Hiding the group also clears blnCntrl. F9 has no mapping.
    ''' </summary>
    Private Sub frmCapitalGain26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The group's size is set again each time it is shown.
        If e.Control = True And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        ElseIf e.Control = True And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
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

    ''' <summary>
    ''' Escape is handled on key release and goes to the same back handler as Alt+Left.
    ''' </summary>
    Private Sub frmCapitalGain26_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' DefaultSetting runs first, so the grid notes, labels and combo cell types exist before any
    ''' data is loaded into them.
    ''' </summary>
    Private Sub frmCapitalGain26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Capital Gain - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        Dim toolTipText As String = _
   "2 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than ten thousand but less than 1 lakh " & vbNewLine & _
   "6 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 1 lakh but less than 10 lakh" & vbNewLine & _
   "8 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 10 lakh"
        ToolTip1.SetToolTip(Me.txtAgriLandExempt, toolTipText)
        DefaultSetting()
        blnFormLoad = True
        Call LoadDeemedCapital()
        Call LoadCapitalGains()
        ImprovementYear()
        ' This comes after the loads, so the reset covers the values they filled in.
        ResetChanges(FormChangedComponent1)
        ' NonEmptyColumnCount is a count, so as a column index it lands just past the filled
        ' columns when the data is contiguous from column 0. For example, 5 filled columns put the
        ' cursor in column 5 of the first row.
        sprCapitalGain_Sheet1.SetActiveCell(0, sprCapitalGain_Sheet1.NonEmptyColumnCount)
        blnFormLoad = False
    End Sub

    ''' <summary>
    ''' Applies window placement, button images, year-dependent grid setup, column colours and the
    ''' buyer state list.
    ''' </summary>
    Private Sub DefaultSetting()

        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        TextBackColor(pnlmain)

        ' Only buttons that are exactly three levels below the form get the violet image; buttons
        ' at other depths keep their own.
        For Each ctl As Control In Me.Controls
            For Each ctlSub As Control In ctl.Controls
                For Each ctlSub1 As Control In ctlSub.Controls
                    If (TypeOf (ctlSub1) Is Button) Then
                        ctlSub1.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                Next
            Next
        Next

        blnBack = False
        blnNext = False
        blnCntrl = False
        ' Each control-group button is passed once through MouseLeaveEvent, which gives it the
        ' same starting look it has after the pointer leaves.
        For Each ctl As Control In Me.grbCrtl.Controls
            If TypeOf (ctl) Is Button Then
                Dim ctrl As Button
                ctrl = CType(ctl, Button)
                MouseLeaveEvent(ctrl)
                ctl = ctrl
            End If
        Next

        ' For example, "2019-20" >= "2018-19" is true, so the note names 01-04-2001 as the fair
        ' market value date.
        If strAY >= "2018-19" Then
            CapitalGainGIndexFrom2018_19()
            Me.sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-2001 then Acquisition Cost will be the fair market value as on 01-04-2001"
        Else
            CapitalGainGIndexUpTo2017_18()
            Me.sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-1981 then Acquisition Cost will be the fair market value as on 01-04-1981"
        End If

        ' These blocks add up as the year rises: 2021-22 gets all of them, with column 10 shown
        ' from 2019-20 and locked from 2020-21.
        If strAY >= "2019-20" Then
            Me.sprCapitalGain_Sheet1.Columns(10).Visible = True
            Me.txtLTCGExemptCalculated.Enabled = False
        End If
        If strAY >= "2020-21" Then
            lblBuyback.Text = "4. Income from Buy Back of shares (Listed/Unlisted) by the company."
            Me.sprCapitalGain_Sheet1.Columns.Get(11).Label = "COA Without indexation (higher of A or B)"
            Me.sprCapitalGain_Sheet1.Columns.Get(12).Label = "Acquisition Cost   (A)"
            Me.sprCapitalGain_Sheet1.Columns.Get(14).Label = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)"
            Me.sprCapitalGain_Sheet1.Columns(10).Locked = True
        End If
        If strAY >= "2021-22" Then
            Me.txt947111A.ReadOnly = True
            Me.txt947Not111A.ReadOnly = True
            Me.btn111Aapp.Visible = True
            Me.btn111ANotapp.Visible = True
            TextBackColor(Me.btn111Aapp)
            TextBackColor(Me.btn111ANotapp)
        End If

        ' Despite its name, intRow holds the last column index.
        Dim intRow As Short = Me.sprCapitalGain_Sheet1.ColumnCount - 1
        For intCol As Short = 0 To intRow
            Select Case intCol
                ' These columns get a lavender background, and the headers of columns 3 to 6 get
                ' red text.
                Case 10, 11, 14, 16, 17, 19, 21, 22, 24, 25, 26, 27, 28
                    Me.sprCapitalGain_Sheet1.Columns(intCol).BackColor = Color.FromArgb(CInt(CType(236, Byte)), CInt(CType(229, Byte)), CInt(CType(255, Byte)))
                Case 3, 4, 5, 6
                    Me.sprCapitalGain_Sheet1.ColumnHeader.Columns(intCol).ForeColor = Color.Red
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
        ' Column 7 of the buyer grid becomes a state drop-down taken from arrStateList, showing up
        ' to 15 items and searched by first character.
        Dim strStateList As ComboBoxCellType
        strStateList = New ComboBoxCellType
        strStateList.Items = arrStateList
        strStateList.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        strStateList.MaxDrop = 15
        strStateList.ListWidth = 0
        sprBuyer_Sheet1.Columns(7).CellType = strStateList
    End Sub

    ''' <summary>
    ''' Builds the year list for column 0 of the improvement grid, newest first. For example,
    ''' strAYLeft "2020" gives "2020-21", "2019-20", … down to "2001-02", or down to "1981-82"
    ''' before AY 2018-19.
    ''' </summary>
    Private Sub ImprovementYear()
        Dim txtlist As New ArrayList
        Dim v As Object
        Dim i As Integer = CInt(Convert.ToDouble(strAYLeft)) - 1

        Dim txtarray() As String
        Dim strState As ComboBoxCellType
        If strAY >= "2018-19" Then
            For i = Convert.ToDouble(strAYLeft) To 2001 Step -1
                ' Right((i + 1).ToString, 2) turns 2021 into "21" for the second half of the
                ' label.
                v = i.ToString & "-" & Microsoft.VisualBasic.Strings.Right((i + 1).ToString, 2)
                txtlist.Add(v)
            Next
        Else
            For i = Convert.ToDouble(strAYLeft) To 1981 Step -1
                v = i.ToString & "-" & Microsoft.VisualBasic.Strings.Right((i + 1).ToString, 2)
                txtlist.Add(v)
            Next
        End If

        txtarray = txtlist.ToArray(GetType(System.String))
        strState = New ComboBoxCellType
        strState.Items = txtarray
        sprImprovement_Sheet1.Columns(0).CellType = strState
    End Sub

    ''' <summary>
    ''' When the cursor moves forward past the end, a row is added so entry can go on without a
    ''' fixed row limit.
    ''' </summary>
    Private Sub sprCapitalGain_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCapitalGain.Advance
        If e.AdvanceNext = True Then
            sprCapitalGain_Sheet1.RowCount += 1
        End If
    End Sub
End Class
