' Runs the capital gain entry form. Closing re-shows the assessee index form, and keys are mapped
' to the class's navigation click handlers. On load the form sets its title and a tooltip, then
' styles the grid. It applies labels, notes, row visibility and locks that depend on the
' assessment year, then loads the data and fills the improvement-year combo. Last, it resets the
' change tracker. Year checks compare strAY as text, which orders correctly only while it keeps
' the fixed "YYYY-YY" shape.
Imports WindowsApplication1.BriteRexMain

Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

#Region "Form Closing/Load Events"
    ''' <summary>
    ''' When strFormStatus is "True", this form returns to normal size at the index form's position.
    ''' Otherwise the index form is maximized instead.
    ''' </summary>
    Private Sub frmCapitalGain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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

    Private Sub frmCapitalGain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Both Control branches are tested before the function keys, so any key pressed with
        ' Control held toggles the panel. For example, Ctrl+F5 shows or hides grbCrtl and never
        ' goes Home. F9 and unmapped keys fall through to Return.
        If e.Control = True And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            ' The Point only carries the dimensions: 955 wide by 42 high.
            grbCrtl.Size = New Size((New Point(955, 42)))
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
        Else
            Return
        End If
    End Sub

    Private Sub frmCapitalGain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape is handled on key release rather than in KeyDown, and acts like the Back button.
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    Private Sub frmCapitalGain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - " & "Capital Gain" & " - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        ' 15-03-2023
        Dim toolTipText As String =
            "2 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than ten thousand but less than 1 lakh " _
      + vbCrLf + "6 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 1 lakh but less than 10 lakh" _
      + vbCrLf + "8 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 10 lakh"
        ToolTip1.SetToolTip(txtAgriLandExempt, toolTipText)
        ' 15-03-2023

        sprCapitalGain_Sheet1.Columns.Count = 9

        SpreadColumnSetting()
        DefaultSetting()

        ' The flag stays True while both loads and the year combo setup run. It is cleared only
        ' after the change tracker reset and the active cell move.
        blnFormLoad = True

        Call LoadDeemedCapital()

        Call LoadCapitalGain()

        ImprovementYear()

        ResetChanges(FormChangedComponent1)

        ' Activates row 0 at the column index equal to the count of non-empty columns. When
        ' columns 0 to 3 hold data, that is column 4, the first free one.
        sprCapitalGain_Sheet1.SetActiveCell(0, sprCapitalGain_Sheet1.NonEmptyColumnCount)

        blnFormLoad = False

    End Sub
#End Region

#Region "Default Setting"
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
        ' Only buttons nested exactly two containers below the form receive the violet image.
        ' Buttons placed directly on the form, or nested deeper, are left unchanged.
        For Each ctr As Control In Me.Controls
            For Each ctr1 As Control In ctr.Controls
                For Each ctr2 As Control In ctr1.Controls
                    If TypeOf ctr2 Is Button Then
                        ctr2.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                Next
            Next
        Next
        blnBack = False
        blnNext = False
        blnCntrl = False

        For Each ctr As Control In grbCrtl.Controls
            If TypeOf ctr Is Button Then
                MouseLeaveEvent(ctr)
            End If
        Next

        ' For assessment years 2020-21 onward, this height is later overwritten with 470.
        If strResStatus = "Non-Resident" Then
            sprCapitalGain.Height = 409
        End If

        TextBackColor(txt112A)

        If strAY >= "2019-20" Then
            sprCapitalGain_Sheet1.Rows(8).Visible = True
            txtLTCGExemptCalculated.Enabled = False
        End If
        ' The indexation setup and the base date in row 11's note switch together, to 2001 from
        ' 2018-19 and to 1981 before that.
        If strAY >= "2018-19" Then
            CapitalGainGIndexFrom2018_19() '=================13-02-2018=======
            sprCapitalGain_Sheet1.Cells(11, 0).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-2001 then Acquisition Cost will be the fair market value as on 01-04-2001"
        Else
            CapitalGainGIndexUpTo2017_18() '=================13-02-2018=======
            sprCapitalGain_Sheet1.Cells(11, 0).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-1981 then Acquisition Cost will be the fair market value as on 01-04-1981"
        End If

        '3-10-2019
        If strAY >= "2020-21" Then
            lblBuyback.Text = "4. Income from Buy Back of shares (Listed/Unlisted) by the company."
            chk112AFill.Visible = False
            lblCOA.Text = "Note :- Red Rows in above sheet applicable only for LTCG u/s 112A (exempt upto 1 Lakhs) before purchase on 31 Jan 2018."

            sprCapitalGain_Sheet1.Cells(10, 0).Text = "COA Without indexation (higher of A or B)" '=================13-02-2018=======
            sprCapitalGain_Sheet1.Cells(11, 0).Text = "Acquisition Cost   (A)" '=================13-02-2018=======
            sprCapitalGain_Sheet1.Cells(13, 0).Text = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)" '=================13-02-2018=======
            ' Row 9 becomes read-only from 2020-21 onward.
            sprCapitalGain_Sheet1.Rows(9).Locked = True '' 15-03-2023

            sprCapitalGain.Height = 470
        End If

        ' Shades every row from 17 to the last. If the sheet has 17 rows or fewer, the loop does
        ' nothing.
        For i As Int16 = 17 To sprCapitalGain_Sheet1.RowCount - 1 '04-12-2019
            sprCapitalGain_Sheet1.Rows(i).BackColor = Color.FromArgb(236, 229, 255)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Fills the improvement sheet's first column with financial years running from strAYLeft down
    ''' to 2001, or down to 1981 before 2018-19. For strAYLeft 2023, the list is "2023-24",
    ''' "2022-23", through "2001-02". The For loops overwrite intYear's initial value.
    ''' </summary>
    Private Sub ImprovementYear()
        Dim arrYear As New ArrayList
        Dim intYear As Integer = CInt(Convert.ToDouble(strAYLeft)) - 1
        Dim tempAdd As Object

        If strAY >= "2018-19" Then  '******26-04-2018****
            For intYear = strAYLeft To 2001 Step -1
                ' The suffix is the last two digits of the next year, so 2009 becomes "2009-10".
                tempAdd = intYear.ToString & "-" & Strings.Right((intYear + 1).ToString, 2)
                arrYear.Add(tempAdd)
            Next
        Else
            For intYear = strAYLeft To 1981 Step -1
                tempAdd = intYear.ToString & "-" & Strings.Right((intYear + 1).ToString, 2)
                arrYear.Add(tempAdd)
            Next
        End If

        ' ToArray with a type returns a plain Array, which is converted to String() on assignment.
        Dim valList As String() = arrYear.ToArray(GetType(String))

        Dim typeCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        typeCombo.Items = valList
        sprImprovement_Sheet1.Columns(0).CellType = typeCombo
    End Sub

    Private Sub SpreadColumnSetting()
        Dim intCol As Integer
        ' Columns 0 and 1 keep their designer widths.
        For intCol = 2 To sprCapitalGain_Sheet1.Columns.Count - 1
            sprCapitalGain_Sheet1.Columns(intCol).Width = 124
        Next
    End Sub

    Private Sub sprCapitalGain_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCapitalGain.Advance
        ' When the user advances past the last cell, a new column of width 124 is added, so the
        ' sheet grows on demand.
        If e.AdvanceNext = True Then
            sprCapitalGain_Sheet1.ColumnCount += 1
            sprCapitalGain_Sheet1.Columns(sprCapitalGain_Sheet1.ColumnCount - 1).Width = 124
        End If
    End Sub

End Class
