' Maintains the "other sources" income screen. It sets up the income-source dropdowns, handles a
' second grid that records accrued certificate interest, and lets the user switch the main income
' grid between the assessee's own rows and one minor's rows. Opening a minor saves the visible
' rows under MinorNo 0, then loads that minor's rows into the same grid. Closing the minor saves
' the minor rows, posts their totals back to the minor grid and reloads the main rows. The shared
' flags blnMinor and intMinorNo record which set of rows the grid currently shows.
Imports System.Windows.Forms.TextBox
Imports Syncfusion.DocIO.DLS
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Net.Mail
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the column 0 dropdown of the income grid with special-rate income descriptions. The
    ''' list depends on the assessment year.
    ''' </summary>
    Private Sub SpecialRateIncomeList()

        Dim lstDooliItem As String()

        ' This is a plain string comparison, which orders years correctly because every year uses
        ' the same fixed-width form. For example, "2024-25" < "2025-26" takes the shorter list,
        ' and "2025-26" or any later year takes the longer one.
        If BriteRexMain.strAY >= "2025-26" Then
            ' Holds the same fifteen items as the older list plus four interest entries, nineteen
            ' in all.
            lstDooliItem = New String() {"Dividends in case of non-residents u/s 115A(1)(a)(i)", "Income (being dividend) received by an FII in respect of securities (other than units referred to in section 115AB) u/s 115AD(1)(i)",
                "Income by way of Dividend on GDRs purchased in foreign currency - non-resident u/s 115AC(1)(b)",
                "Dividend Income from GDR purchased in foreign currency-resident u/s 115ACA(1)(a)", "Income from Patent u/s 115BBF", "Deemed Income u/s 115BBE", "Income from Transfer of Carbon Credits u/s 115BBG", "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]", "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                "Tax on Dividend of an Indian Company from specified foreign Company-115BBD", "Dividend Income from Domestic Company u/s115BBDA", "Investment Income u/s 115E(a)",
                "Winnings from Lotteries, Card Games, Gambling, etc.", "Winnings from Races including Horse Races", "Winnings from Online games taxable u/s 115BBJ", "Interest received from Government or Indian concern on foreign currency debts chargeable u/s 115A(1)(a)(ii)", "Interest received from Infrastructure Debt Fund chargeable u/s 115A(1)(a)(iia)", "Interest referred to in section 194LD-chargeable u/s 115A(1)(a)(iiab)", "Interest referred to in section 194LC (1)-chargeable u/s 115A(1)(a)(iiaa)"}
        Else
            lstDooliItem = New String() {"Dividends in case of non-residents u/s 115A(1)(a)(i)", "Income (being dividend) received by an FII in respect of securities (other than units referred to in section 115AB) u/s 115AD(1)(i)",
                "Income by way of Dividend on GDRs purchased in foreign currency - non-resident u/s 115AC(1)(b)",
                "Dividend Income from GDR purchased in foreign currency-resident u/s 115ACA(1)(a)", "Income from Patent u/s 115BBF", "Deemed Income u/s 115BBE", "Income from Transfer of Carbon Credits u/s 115BBG", "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]", "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                "Tax on Dividend of an Indian Company from specified foreign Company-115BBD", "Dividend Income from Domestic Company u/s115BBDA", "Investment Income u/s 115E(a)",
                "Winnings from Lotteries, Card Games, Gambling, etc.", "Winnings from Races including Horse Races", "Winnings from Online games taxable u/s 115BBJ"}

        End If

        ' Because the combo is editable, the user can type a description that is not in the list.
        ' A MaxDrop of 20 means the full nineteen-item list drops down without scrolling.
        Dim CellType1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        CellType1.Items = lstDooliItem
        CellType1.Editable = True
        CellType1.MaxDrop = 20
        CellType1.ListWidth = 0
        ' Replaces whatever cell type column 0 had before. This method and DTAAIncomeList
        ' overwrite each other, so the one called last decides the dropdown.
        sprOthIncome_Sheet1.Columns(0).CellType = CellType1
    End Sub

    ''' <summary>
    ''' Swaps the column 0 dropdown to the two treaty-based income descriptions. Like
    ''' SpecialRateIncomeList, it replaces the column's cell type outright.
    ''' </summary>
    Private Sub DTAAIncomeList()
        Dim lstDooliItem As String()
        lstDooliItem = New String() {"Income Chargeable to special rates in India as per DTAA", "Income claimed as not chargeable to tax as per DTAA"}

        Dim CellType3 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        CellType3.Items = lstDooliItem
        CellType3.Editable = True
        CellType3.MaxDrop = 20
        CellType3.ListWidth = 0
        sprOthIncome_Sheet1.Columns(0).CellType = CellType3
    End Sub

    ''' <summary>
    ''' Applies the form's initial appearance and sets the window caption. It also presets the
    ''' voluntary-issue radio button and hides the first column of the certificate-interest grid.
    ''' </summary>
    Private Sub DefaultSetting()

        BriteRexMain.TextBackColor(Panel1)

        ' When strFormStatus is the text "True", the form opens un-maximized at the index form's
        ' top-left corner. Any other value maximizes it.
        If BriteRexMain.strFormStatus = "True" Then
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top

        Else
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized

        End If

        ' Both captions share the same base text; the new-regime case only adds a suffix to it.
        If BriteRexMain.blnNewTaxRegime Then
            Me.Text = "TaxPro IT - Other Source - A.Y. " & BriteRexMain.strAY & " - " & BriteRexMain.strAssesseeName & " (" & BriteRexMain.strAssesseeStatus & " ) " & BriteRexMain.labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Me.Text = "TaxPro IT - Other Source - A.Y. " & BriteRexMain.strAY & " - " & BriteRexMain.strAssesseeName & " (" & BriteRexMain.strAssesseeStatus & " ) " & BriteRexMain.labSeniorCitizen
        End If

        BriteRexMain.SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)

        BriteRexMain.TextBackColor(txtTotalIncome)
        BriteRexMain.TextBackColor(txtExpenses)
        BriteRexMain.TextBackColor(txtOthIncTotalTaxableIncome)
        BriteRexMain.TextBackColor(txtIncOS)
        BriteRexMain.TextBackColor(txtRaceHorsesProfit)
        BriteRexMain.TextBackColor(txtOthIncomeCommonExpences)
        BriteRexMain.TextBackColor(txtNSCAccruedInt)
        BriteRexMain.TextBackColor(txtOthPerTaxableIncomeTotal)
        BriteRexMain.TextBackColor(txtWinningLot)
        BriteRexMain.TextBackColor(txtTotalImovable)

        MouseLeaveEvent(btnRecalculate)
        MouseLeaveEvent(btnAINSCCancel)
        MouseLeaveEvent(btnSaveImmovable)
        MouseLeaveEvent(btnAINSCSave)
        MouseLeaveEvent(btnCommonExpenses)
        MouseLeaveEvent(btnCustomise)
        MouseLeaveEvent(btnVoluntary)
        MouseLeaveEvent(btnKVPClose)
        MouseLeaveEvent(btnKVPSave)

        BriteRexMain.TextBackColor(txtAmtOthWCon)


        rdoViiiIssue.Checked = True

        sprAINSC_Sheet1.Columns(0).Visible = False

        ' Every button inside grbCrtl gets the same MouseLeaveEvent treatment as the buttons
        ' listed above. New buttons added to that group box are covered without further code.
        For Each MyControl As Control In grbCrtl.Controls
            If TypeOf (MyControl) Is Button Then
                MouseLeaveEvent(MyControl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens a minor's income rows in the main grid. If a minor is already open, it closes that one
    ''' first. Clicking the row of the minor who is already open only closes it, so the button
    ''' toggles.
    ''' </summary>
    Private Sub sprMinorIncome_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprMinorIncome.ButtonClicked
        Dim blnCal As Boolean = True
        BriteRexMain.SetSpreadMinorColor(sprOthIncome_Sheet1)
        If lblCloseMinorIncome.Visible = True Then
            ' Closing first matters: it saves the current minor's rows and reloads the main rows.
            ' Those main rows are what get saved below as MinorNo 0.
            labCloseMinorIncome_Click(Nothing, Nothing)
            If e.Row + 1 = intMinorNo Then
                blnCal = False
            Else
                blnCal = True
            End If
        End If
        If blnCal Then
            ' Scans the main rows for the 115BBDA dividend line. Each row that does not match
            ' resets dbl115BDMain to 0, and the first match adds its column 1 value and stops the
            ' scan. For example, with a match at row 2, rows 0 and 1 zero the total, then row 2's
            ' value is added. If nothing matches, the total ends at 0.
            For i As Short = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
                If sprOthIncome_Sheet1.Cells(i, 0).Text = "Dividend Income from Domestic Company u/s115BBDA" Then
                    dbl115BDMain += Val(sprOthIncome_Sheet1.Cells(i, 1).Value)
                    Exit For
                Else
                    dbl115BDMain = 0
                End If
            Next

            sprOthIncome_Sheet1.ColumnHeader.Columns(0).Label = "Minor's Income Sources"

            ' Minor numbers are one-based: grid row 0 becomes minor 1. MinorNo 0 is reserved for
            ' the assessee's own rows.
            intMinorNo = e.Row + 1
            BriteRexMain.SetSpreadMinorColor(sprOthIncome_Sheet1)
            lblCloseMinorIncome.Visible = True
            txtRaceHorsesProfit.Visible = False
            Label1.Visible = False
            Label12.Visible = False
            txtWinningLot.Visible = False
            Label3.Visible = False
            txtOthIncomeCommonExpences.Visible = False
            btnCommonExpenses.Visible = False
            Label2.Visible = False
            txtOthIncTotalTaxableIncome.Visible = False
            ' The order of the next calls is required. The main rows must be written to MinorNo 0
            ' before LoadMinor clears the grid and fills it with the minor's rows; otherwise the
            ' main rows would be lost.
            blnMinor = True
            SaveMinorOtherIncome()
            LoadMinor()
            CalcTaxableIncome()
            sprOthIncome.Focus()
            sprOthIncome_Sheet1.SetActiveCell(0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Writes the main grid back as MinorNo 0 rows by deleting the stored set and inserting the
    ''' current one. Rows with an empty column 0 are skipped.
    ''' </summary>
    Private Sub SaveMinorOtherIncome()
        On Error GoTo L1
        Dim i As Integer
        Dim myData As DataTable
        Dim myRow As DataRow


        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
               " and AY='" & strAY.ToString & "' and MinorNo='0'"

        RunSql(StrSql)
        ' This query runs right after the delete with the same filter. It yields an empty table
        ' that carries the column layout, which NewRow needs to build rows for UpdateDataSet to
        ' insert.
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
        " and AY='" & strAY.ToString & "' and MinorNo='0'"
        myData = GetTable(StrSql)
        For i = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            If sprOthIncome_Sheet1.Cells(i, 0).Text <> String.Empty Then
                myRow = myData.NewRow
                myRow.Item("AssesseeNo") = intAssesseeNo.ToString
                myRow.Item("AY") = strAY.ToString
                myRow.Item("MinorNo") = "0"
                myRow.Item("OthIncomeSource") = "0"
                myRow.Item("strOthIncomeSource") = sprOthIncome_Sheet1.Cells(i, 0).Text
                ' Column 1 is not stored. Columns 2, 3 and 5 are stored through Val, so
                ' non-numeric text is saved as 0.
                myRow.Item("OthIncome") = Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
                myRow.Item("OthIncExpenses") = Val(sprOthIncome_Sheet1.Cells(i, 3).Value)
                myRow.Item("OthIncExpensesDesc") = sprOthIncome_Sheet1.Cells(i, 4).Text
                myRow.Item("OthIncTaxable") = Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                myRow.Item("OthIncOthInfo") = sprOthIncome_Sheet1.Cells(i, 6).Text
                myData.Rows.Add(myRow)

            End If
        Next
        UpdateDataSet(StrSql, myData)
        myData.Dispose()

' On any runtime error, the handler logs it, reports it and resumes at L0. The method then exits
' quietly, possibly after the delete has run but before the insert.
L0:     Exit Sub
L1:     LogError("frmOtherSource - SaveOtherIncome()")
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Replaces the grid contents with the rows stored for the current intMinorNo. Cell types are
    ''' reset so the minor view has no button or checkbox cells left from the main view.
    ''' </summary>
    Public Sub LoadMinor()
        On Error GoTo L1
        Dim i As Integer
        Dim j As Integer
        Dim myData As DataTable

        ' Clears cell data across the whole sheet before any rows are loaded. Rows left over from
        ' the previous view therefore do not remain below the loaded ones.
        sprOthIncome_Sheet1.ClearRange(0, 0, sprOthIncome_Sheet1.RowCount, sprOthIncome_Sheet1.ColumnCount, True)

        BriteRexMain.SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        For i = 0 To sprOthIncome_Sheet1.RowCount - 1
            For j = 0 To sprOthIncome_Sheet1.ColumnCount - 1
                If TypeOf (sprOthIncome_Sheet1.Cells(i, j).CellType) Is ButtonCellType Then
                    sprOthIncome_Sheet1.Cells(i, j).CellType = New TextCellType
                End If
                If TypeOf (sprOthIncome_Sheet1.Cells(i, j).CellType) Is CheckBoxCellType Then
                    sprOthIncome_Sheet1.Cells(i, j).CellType = New NumberCellType
                End If
            Next j
        Next i
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                 " and AY='" & strAY.ToString & "' and MinorNo=" & intMinorNo.ToString & _
                 ""

        myData = GetTable(StrSql)
        If myData.Rows.Count > 0 Then

            ' Grows the sheet by the shortfall when more rows are stored than the sheet holds.
            ' Without this, writing to row indexes past the end would fail.
            If sprOthIncome_Sheet1.Rows.Count < myData.Rows.Count Then
                sprOthIncome_Sheet1.Rows.Add(sprOthIncome_Sheet1.Rows.Count + 1, myData.Rows.Count - sprOthIncome_Sheet1.Rows.Count)
            End If
            ' Stored rows are placed in the order the table returns them. Column 1 is left empty
            ' because it is never saved.
            For i = 0 To myData.Rows.Count - 1
                sprOthIncome_Sheet1.Cells(i, 0).Text = myData.Rows(i).Item("strOthIncomeSource").ToString
                sprOthIncome_Sheet1.Cells(i, 2).Text = myData.Rows(i).Item("OthIncome").ToString
                sprOthIncome_Sheet1.Cells(i, 3).Text = myData.Rows(i).Item("OthIncExpenses").ToString
                sprOthIncome_Sheet1.Cells(i, 4).Text = myData.Rows(i).Item("OthIncExpensesDesc").ToString
                sprOthIncome_Sheet1.Cells(i, 5).Text = myData.Rows(i).Item("OthIncTaxable").ToString
                sprOthIncome_Sheet1.Cells(i, 6).Text = myData.Rows(i).Item("OthIncOthInfo").ToString
            Next i
        End If

L0:     Exit Sub
L1:     LogError("frmOtherSource - LoadMinor()")
        ReportErrors()
        Resume L0
    End Sub


    ''' <summary>
    ''' Adds a new row whenever the user moves forward past the last cell, so the grid grows as
    ''' entries are typed.
    ''' </summary>
    Private Sub sprAINSC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAINSC.Advance
        If e.AdvanceNext = True Then
            sprAINSC_Sheet1.RowCount = sprAINSC_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes a changed certificate row and then re-totals accrued interest for the whole grid.
    ''' </summary>
    Private Sub sprAINSC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAINSC.Change
        Dim i As Integer
        Dim j As Integer

        txtNSCAccruedInt.Text = 0
        If e.Column = 1 Or e.Column = 2 Then
            Select Case e.Column
                Case 1

                    ' A valid date in column 1 feeds CalcYrOfAccrualOfNSC, which fills column 3.
                    ' Text that is not a date leaves column 3 as it was.
                    If IsDate(sprAINSC_Sheet1.Cells(e.Row, 1).Text) Then
                        sprAINSC_Sheet1.Cells(e.Row, 3).Value = CalcYrOfAccrualOfNSC(CDate(sprAINSC_Sheet1.Cells(e.Row, 1).Text))
                    End If
            End Select

            ' Column 4 is recomputed by CalcAINSC after column 3, so a date change reaches the
            ' interest figure in the same event.
            sprAINSC_Sheet1.Cells(e.Row, 4).Value = CalcAINSC(e.Row)

        End If
        ' The total is a fresh sum of column 4 over the non-empty rows, starting from the 0 set
        ' above. Blank or non-numeric cells count as 0 through Val.
        For i = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1

            txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(i, 4).Value)
        Next i
    End Sub

    Private Sub sprOthIncome_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOthIncome.Change
        ChangeOtherIncomeDetails(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Takes a reference number from column 1's button text when that cell is a button, and from
    ''' column 2 otherwise. Whichever branch runs, column 5, the taxable amount, ends as 0.
    ''' </summary>
    Private Sub SortExempt(ByVal row As Integer)

        Dim dblVoucherNo As Double
        Dim cbt As New ButtonCellType


        If TypeOf (sprOthIncome_Sheet1.Cells(row, 1).CellType) Is ButtonCellType Then
            cbt = New ButtonCellType
            cbt = sprOthIncome_Sheet1.Cells(row, 1).CellType
            dblVoucherNo = Val(cbt.Text)
        Else
            dblVoucherNo = sprOthIncome_Sheet1.Cells(row, 2).Value
        End If

        sprOthIncome_Sheet1.Cells(row, 5).Value = 0

    End Sub

    ''' <summary>
    ''' Each of these text-changed handlers rebuilds the same total: spouse income plus
    ''' asset-transfer amounts plus CalcMinorIncome. Val turns empty or non-numeric boxes into 0.
    ''' </summary>
    Private Sub txtSpouceIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpouceIncome.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()

    End Sub

    Private Sub txtAssetToSpouce_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetToSpouce.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()


    End Sub

    Private Sub txtAssetToSunsWife_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetToSunsWife.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()

    End Sub


    Private Sub txtOthPerTaxableIncomeTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOthPerTaxableIncomeTotal.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()
    End Sub

    ''' <summary>
    ''' Closes the minor view and summarizes the minor's rows into that minor's row of the minor
    ''' grid. It then restores the main-only controls and reloads the assessee's own rows. The
    ''' exempt threshold is 1500, or 0 under the new regime.
    ''' </summary>
    Private Sub labCloseMinorIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCloseMinorIncome.Click
        Dim cbt As New ButtonCellType

        Dim dblMinorTotINcome As Double
        Dim dblMinor10OfIncome As Double
        Dim dblMinorExceedLimit As Double = 1500

        If blnNewTaxRegime Then
            dblMinorExceedLimit = 0
        End If

        sprMinorIncome_Sheet1.Columns(5).Locked = False

        For i As Short = 0 To sprOthIncome_Sheet1.Rows.Count - 1
            sprOthIncome_Sheet1.Rows(i).BackColor = Color.White
        Next
        ' Sums taxable column 5 over all rows, and separately sums column 2 for bank savings
        ' interest and for post office interest whose column 6 text is "False". Column 4 of the
        ' minor row takes the first row's source only if it was empty. Column 7 takes the 115BBDA
        ' amount, and the last such row wins.
        For i As Short = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            dblMinorTotINcome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
            If sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 4).Text = "" Then
                sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 4).Text = sprOthIncome_Sheet1.Cells(i, 0).Text
            End If
            If sprOthIncome_Sheet1.Cells(i, 0).Text = "Bank Saving A/c Interest" Or (sprOthIncome_Sheet1.Cells(i, 0).Text = "Post Office Interest" And sprOthIncome_Sheet1.Cells(i, 6).Text = "False") Then
                dblMinor10OfIncome += Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
            ElseIf sprOthIncome_Sheet1.Cells(i, 0).Text = "Dividend Income from Domestic Company u/s115BBDA" Then
                sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 7).Text = Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
            End If
        Next
        ' The button shows the full taxable total, set before the threshold is taken off.
        ' "Details" is shown when the total is zero or negative.
        If dblMinorTotINcome > 0 Then
            cbt.Text = dblMinorTotINcome
        Else
            cbt.Text = "Details"
        End If
        ' The interest figure is capped at the total left after the threshold and is 0 when
        ' nothing is left. For example, a total of 5000 with interest of 2000 leaves 3500, so 2000
        ' stays. A total of 2500 with interest of 2000 leaves 1000, so 1000 is stored. A total of
        ' 1200 stores 0.
        If dblMinorTotINcome - dblMinorExceedLimit > 0 And dblMinor10OfIncome > 0 Then

            dblMinorTotINcome -= dblMinorExceedLimit

            If dblMinorTotINcome < dblMinor10OfIncome Then
                dblMinor10OfIncome = dblMinorTotINcome

            End If
        Else
            dblMinor10OfIncome = 0
        End If
        sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 6).Text = dblMinor10OfIncome
        sprOthIncome_Sheet1.ColumnHeader.Columns(0).Label = "Income Sources"
        sprMinorIncome_Sheet1.Cells(intMinorNo - 1, 5).CellType = cbt
        BriteRexMain.SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        lblCloseMinorIncome.Visible = False
        txtRaceHorsesProfit.Visible = True
        Label1.Visible = True
        Label12.Visible = True
        txtWinningLot.Visible = True
        Label3.Visible = True
        txtOthIncomeCommonExpences.Visible = True
        btnCommonExpenses.Visible = True
        Label2.Visible = True
        txtOthIncTotalTaxableIncome.Visible = True
        ' blnMinor is cleared before saving, and the save runs while the grid still holds the
        ' minor's rows. LoadMinorOtherIncome then overwrites the grid, so this order cannot be
        ' swapped.
        blnMinor = False
        SaveMinorDetails()
        LoadMinorOtherIncome()
        ' The total is refreshed last so that CalcMinorIncome sees the values just written into
        ' the minor grid.
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()
    End Sub

    ''' <summary>
    ''' Rewrites the stored rows for the current intMinorNo from the grid, using the same
    ''' delete-then-empty-select pattern as SaveMinorOtherIncome. Unlike that method, it keeps rows
    ''' with an empty source, stores TDS as "0" and numbers rows through SrNo in grid order.
    ''' </summary>
    Public Sub SaveMinorDetails()
        On Error GoTo L1
        Dim i As Integer
        Dim myData As DataTable
        Dim myRow As DataRow


        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
               " and AY='" & strAY.ToString & "' and MinorNo='" & intMinorNo.ToString & "'"
        RunSql(StrSql)
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
        " and AY='" & strAY.ToString & "' and MinorNo='" & intMinorNo.ToString & "'"

        myData = GetTable(StrSql)
        For i = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            myRow = myData.NewRow
            myRow.Item("AssesseeNo") = intAssesseeNo.ToString
            myRow.Item("AY") = strAY.ToString
            myRow.Item("MinorNo") = Val(intMinorNo)
            myRow.Item("OthIncomeSource") = "0"
            myRow.Item("strOthIncomeSource") = sprOthIncome_Sheet1.Cells(i, 0).Text
            myRow.Item("OthIncome") = Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
            myRow.Item("OthIncExpenses") = Val(sprOthIncome_Sheet1.Cells(i, 3).Value)
            myRow.Item("OthIncExpensesDesc") = sprOthIncome_Sheet1.Cells(i, 4).Text
            myRow.Item("OthIncTaxable") = Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
            myRow.Item("OthIncTDS") = "0"
            myRow.Item("OthIncOthInfo") = sprOthIncome_Sheet1.Cells(i, 6).Text
            myRow.Item("SrNo") = i.ToString
            myData.Rows.Add(myRow)
        Next
        UpdateDataSet(StrSql, myData)
        myData.Dispose()

L0:     Exit Sub
L1:     LogError("frmOtherSource - SaveMinorDetails()")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' blnCustomize is set to "OS" before frmCustomize is shown, so the value is in place when that
    ''' form opens.
    ''' </summary>
    Private Sub btnCustomise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomise.Click
        blnCustomize = "OS"
        frmCustomize.Show()
        frmCustomize.BringToFront()

    End Sub

    ''' <summary>
    ''' The form is hidden rather than closed, so its controls and grid contents remain as they were
    ''' when it is shown again.
    ''' </summary>
    Private Sub TsbHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbHome.Click
        frmAssesseeIndex.Show()
        frmAssesseeIndex.BringToFront()
        Me.Visible = False

    End Sub

End Class
