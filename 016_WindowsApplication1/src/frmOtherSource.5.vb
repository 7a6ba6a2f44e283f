' Loads and keeps the other-source income screen for the current intAssesseeNo and strAY. On load
' it fills the main income grid, the per-person income grid, the relative-income boxes and the
' common-expense grid from the database, then recalculates the taxable totals. Many income rows
' get a button, checkbox or combo cell chosen by the income description text, and some of those
' choices depend on strAY compared as text against year strings. Key handlers send function keys
' and Alt shortcuts to navigation and section handlers. Closing the form shows frmAssesseeIndex
' again.
Imports System.Web.HttpServerUtility
Imports System.Data.SqlClient
Imports System.Data
Imports VB = Microsoft.VisualBasic
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports BriteRex
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes one person's rows, found by MinorNo, from TableName for the current assessee and
    ''' strAY, then closes the gap in the numbering. For example, with MinorNo values 1, 2 and 3,
    ''' deleting 2 removes row 2 and turns 3 into 2. The delete must run before the update: if the
    ''' update ran first, old row 3 would become 2 and the delete would remove it as well. TableName
    ''' goes into the SQL text as is, so it must name a table that has AssesseeNo, AY and MinorNo
    ''' columns.
    ''' </summary>
    Private Sub DeleteAndSetNewMinorNo(ByVal TableName As String, ByVal MinorNO As Integer)
        ' There are two paths. When blnIsMySql is false, the shared cnTPIT connection is used and
        ' strAY is bound as the @AY parameter. Otherwise strAY is put between quotes in the SQL
        ' text and both statements go through RunSql.
        If Not blnIsMySql Then
            ' The shared connection may have been left closed by other code, so it is opened here
            ' when needed and left open afterwards.
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
            Dim cmd As SqlClient.SqlCommand

            Dim strMinorNo As String = "MinorNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strMinorNo & " = " & MinorNO.ToString
            cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
            ' A Nothing strAY is bound as an empty string, because a parameter value that is
            ' Nothing cannot be passed directly.
            cmd.Parameters.AddWithValue("@AY", If(strAY, String.Empty))
            cmd.ExecuteNonQuery()

            ' Each row numbered above the deleted one moves down by one, so the numbers stay
            ' contiguous starting from 1.
            StrSql = "UPDATE " & TableName & " SET " & strMinorNo & "=" & strMinorNo & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND " & strMinorNo & " > " & MinorNO.ToString
            cmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", If(strAY, String.Empty))
            cmd.ExecuteNonQuery()
        Else
            Dim strMinorNo As String = "MinorNo"
            StrSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & strMinorNo & " = " & MinorNO.ToString
            RunSql(StrSql)
            StrSql = "UPDATE " & TableName & " SET " & strMinorNo & "=" & strMinorNo & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " & strMinorNo & " > " & MinorNO.ToString
            RunSql(StrSql)
        End If
    End Sub

    ''' <summary>
    ''' Whatever way the form is closed, the index form becomes visible again. strFormStatus is
    ''' compared with the text "True", so any other value, including empty, gives the maximized
    ''' layout.
    ''' </summary>
    Private Sub frmOtherSource_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmAssesseeIndex.Visible = True
        If strFormStatus = "True" Then
            frmAssesseeIndex.WindowState = FormWindowState.Normal
            frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If

    End Sub

    ''' <summary>
    ''' Pressing Ctrl on its own toggles the grbCrtl panel. The Ctrl tests come first, so a Ctrl
    ''' press never reaches the other branches. F5 to F12 (except F10) run the matching section
    ''' handlers whatever modifiers are held. Right, Left and Y act only when Alt is the only
    ''' modifier.
    ''' </summary>
    Private Sub frmOtherSource_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ControlKey And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            ' The panel gets an explicit size when it is shown.
            grbCrtl.Size = New Point(955, 42)
        ElseIf e.KeyCode = Keys.ControlKey And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            ' Hiding the panel also clears blnCntrl, so the Ctrl state starts fresh the next time
            ' the panel opens.
            blnCntrl = False

        ElseIf e.KeyCode = Keys.F5 Then
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            btnSalary_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnHP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            btnCG_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            btnDeduction_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt Then
            TsbNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then
            TsbBack_Click(sender, e)
        ElseIf e.KeyCode = Keys.Y AndAlso e.Modifiers = Keys.Alt Then
            picPreviousData_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Escape is handled on key release rather than key press, so holding the key down triggers the
    ''' back navigation once.
    ''' </summary>
    Private Sub frmOtherSource_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Fills every grid and box in a fixed order, then calls CalcTaxableIncome. The totals are
    ''' computed from the loaded values only after all grids are filled.
    ''' </summary>
    Private Sub frmOtherSource_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Any run-time error jumps to PrintErr, which logs and reports it and then leaves through
        ' ExitLoad. The form still opens, but every load step after the failing one is skipped.
        On Error GoTo PrintErr
        Dim rsOtherSource As DataTable
        Dim rsPersonOtherSource As DataTable

        DefaultSetting()
        blnMinor = False

        ' strAY is compared as text. This orders years correctly only while values keep the same
        ' "yyyy-yy" shape; for example "2022-23" >= "2021-22" because '2' > '1' at the fourth
        ' character. From that year on, the three relative-income boxes become read-only.
        If strAY >= "2021-22" Then
            Dim objNewRegimeInc As New clsNewRegimeInc
            objNewRegimeInc.MatchIncome(Val(txtOthIncTotalTaxableIncome.Text), Val(txtNewTaxRegime.Text))
            objNewRegimeInc.VisibleNewRegimeText("OS")
            txtSpouceIncome.ReadOnly = True
            txtAssetToSpouce.ReadOnly = True
            txtAssetToSunsWife.ReadOnly = True
        End If

        SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)
        SetSpreadAlternatingRowColor(sprMinorIncome_Sheet1)

        blnBack = False
        blnNext = False
        blnCntrl = False

        OSNatureOfIncomeList()

        ListOfExemptedItem()

        Dim ComboCellType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The New instance above is replaced by the combo cell type already set on column 0. The
        ' description list from the designer is then extended in place.
        ComboCellType = sprOthIncome_Sheet1.Columns.Item(0).CellType
        Application.DoEvents()

        ' Adds user-customised descriptions, stored in customize under Description 'OS', after the
        ' built-in ones. For example, 5 built-in items and 3 rows give an 8-item array. The loop
        ' fills indices 5 to 7 from rows 0 to 2. With no rows, the array keeps its length and the
        ' loop does not run.
        StrSql = "select col1 from customize where Description='OS'order by col1"
        Dim rsIncome As DataTable = GetTable(StrSql)
        Dim strValue() As String = ComboCellType.Items
        ReDim Preserve strValue(strValue.Length + rsIncome.Rows.Count - 1)
        For i As Integer = ComboCellType.Items.Length To ComboCellType.Items.Length + rsIncome.Rows.Count - 1
            strValue(i) = rsIncome.Rows(i - ComboCellType.Items.Length).Item(0).ToString
        Next
        ComboCellType.Items = strValue
        ' Editable lets the user type a description that is not in the list.
        ComboCellType.Editable = True
        sprOthIncome_Sheet1.Columns.Item(0).CellType = ComboCellType

        btnButton.ButtonColor = Color.FromArgb(236, 229, 155)
        btnButton.TextOrientation = FarPoint.Win.TextOrientation.FacingRight

        ' Only rows with MinorNo '0' go into the main grid, in SrNo order. Rows for other persons
        ' are shown in the per-person grid below.
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0' order by SrNo"
        rsOtherSource = GetTable(StrSql)

        If rsOtherSource.Rows.Count > 0 Then
            ' The same btnButton object is later assigned to column 1 of many rows, so all of them
            ' show this "..." caption.
            btnButton.Text = "..."


            ' The grid only grows, never shrinks: rows are appended at the end until there are as
            ' many grid rows as records.
            If sprOthIncome_Sheet1.Rows.Count < rsOtherSource.Rows.Count Then
                sprOthIncome_Sheet1.Rows.Add(sprOthIncome_Sheet1.Rows.Count, rsOtherSource.Rows.Count - sprOthIncome_Sheet1.Rows.Count)
            End If

            For i As Integer = 0 To rsOtherSource.Rows.Count - 1

                sprOthIncome_Sheet1.Cells(i, 0).Text = rsOtherSource.Rows.Item(i).Item("strOthIncomeSource").ToString

                ' The stored description text decides each row's cell types. The text must match a
                ' case exactly, so a description with different spelling or letter case falls to
                ' Case Else and gets a locked column 1 with no detail button.
                Select Case rsOtherSource.Rows.Item(i).Item("strOthIncomeSource").ToString
                    Case "Accrued Interest on NSC"
                        sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)

                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton

                        ' A new checkbox type is made for each row so that each row's caption and
                        ' cell type are separate objects. Column 6 is checked only when
                        ' OthIncOthInfo is exactly "True".
                        chkcheck = New FarPoint.Win.Spread.CellType.CheckBoxCellType
                        chkcheck.Caption = "Seperate Annexure for AINSC"

                        If rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString = "True" Then
                            sprOthIncome_Sheet1.Cells(i, 6).CellType = chkcheck
                            sprOthIncome_Sheet1.Cells(i, 6).Value = True
                        Else
                            sprOthIncome_Sheet1.Cells(i, 6).CellType = chkcheck
                            sprOthIncome_Sheet1.Cells(i, 6).Value = False
                        End If

                    Case "Interest on Kisan Vikas Patras", "Interest on Fixed(Term) Deposites"
                        sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)
                        sprOthIncome_Sheet1.Cells(i, 2).Text = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton

                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Post Office Interest"
                        sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)
                        sprOthIncome_Sheet1.Cells(i, 2).Text = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        ' For this description, column 1 keeps the numeric OthIncomeSource value
                        ' in its Tag. Val turns an empty or non-numeric value into 0.
                        sprOthIncome_Sheet1.Cells(i, 1).Tag = Val(rsOtherSource.Rows.Item(i).Item("OthIncomeSource").ToString)

                        ' This text is overwritten when column 6 becomes a checkbox just below.
                        ' What remains is the checked state derived from the same OthIncOthInfo
                        ' value.
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                        chkcheck = New FarPoint.Win.Spread.CellType.CheckBoxCellType
                        chkcheck.Caption = "Being Time Deposite"

                        If rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString = "True" Then
                            sprOthIncome_Sheet1.Cells(i, 6).CellType = chkcheck
                            sprOthIncome_Sheet1.Cells(i, 6).Value = True
                        Else
                            sprOthIncome_Sheet1.Cells(i, 6).CellType = chkcheck
                            sprOthIncome_Sheet1.Cells(i, 6).Value = False
                        End If

                    Case "Voluntary Contributions/Donation for the Corpus"
                        ' From "2017-18" on, this row has no detail button, and its extra info is
                        ' shown as text in column 6.
                        If strAY >= "2017-18" Then
                            sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                            sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString
                        Else
                            sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)
                            sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        End If

                    Case "Retirement benefit in a notified country u/s 89A"
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)

                    Case "Immovable property received for inadequate consideration", "Money or Property Received for Inadequate / Without Consideration sec.56(2)(x)"
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)

                    Case "Deemed Income u/s 115BBE"
                        ' Column 6 becomes a drop-down of six fixed nature-of-income entries. It
                        ' then shows the saved OthIncOthInfo text.
                        Dim ComboNatureType As FarPoint.Win.Spread.CellType.ComboBoxCellType
                        ComboNatureType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                        ComboNatureType.ListWidth = 0
                        Dim strNature() As String
                        strNature = {"Cash credits u/s 68", "Unexplained investments u/s 69", "Unexplained money etc. u/s 69A", "Undisclosed investments etc. u/s 69B", "Unexplained expenditurte etc. u/s 69C", "Amount borrowed or repaid on hundi u/s 69D"}
                        ComboNatureType.Items = strNature

                        sprOthIncome_Sheet1.Cells(i, 2).Value = Val(rsOtherSource.Rows.Item(i).Item("OthIncome").ToString)
                        sprOthIncome_Sheet1.Cells(i, 6).CellType = ComboNatureType
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Winnings from Lotteries, Card Games, Gambling, etc."
                        ' The date-range setup through GetDateRange runs only from "2019-20" on.
                        ' For the two dividend cases below, it runs for every year.
                        If strAY >= "2019-20" Then GetDateRange(sprOthIncome_Sheet1, i)

                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Tax on Dividend of an Indian Company from specified foreign Company-115BBD"
                        GetDateRange(sprOthIncome_Sheet1, i)
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Dividends in case of non-residents u/s 115A(1)(a)(i)"
                        GetDateRange(sprOthIncome_Sheet1, i)
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Winnings from Races including Horse Races"
                        If strAY >= "2019-20" Then GetDateRange(sprOthIncome_Sheet1, i)
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)"
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Dividend"
                        If strAY >= "2021-22" Then sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Dividend Income from Domestic Company u/s115BBDA"
                        If strAY >= "2019-20" Then sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Income Chargeable to special rates in India as per DTAA"
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case "Income Claimed Exempt u/s 10"
                        sprOthIncome_Sheet1.Cells(i, 1).CellType = btnButton
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString

                    Case Else
                        sprOthIncome_Sheet1.Cells(i, 1).Locked = True
                        sprOthIncome_Sheet1.Cells(i, 2).Value = rsOtherSource.Rows.Item(i).Item("OthIncome").ToString
                        sprOthIncome_Sheet1.Cells(i, 6).Text = rsOtherSource.Rows.Item(i).Item("OthIncOthInfo").ToString
                End Select

                ' Every row, whatever its case, gets expenses, expense description and taxable
                ' amount in columns 3, 4 and 5.
                sprOthIncome_Sheet1.Cells(i, 3).Value = rsOtherSource.Rows.Item(i).Item("OthIncExpenses").ToString
                sprOthIncome_Sheet1.Cells(i, 4).Text = rsOtherSource.Rows.Item(i).Item("OthIncExpensesDesc").ToString
                sprOthIncome_Sheet1.Cells(i, 5).Value = rsOtherSource.Rows.Item(i).Item("OthIncTaxable").ToString

                ' From "2021-22" on, Family Pension rows are passed to ChangeOtherIncomeDetails
                ' with the row index and column 2.
                If strAY >= "2021-22" And rsOtherSource.Rows.Item(i).Item("strOthIncomeSource").ToString = "Family Pension" Then ChangeOtherIncomeDetails(i, 2)
            Next
        End If

        Application.DoEvents()
        ' Loads one row per person, with the name, PAN, Aadhar, relation and income details for
        ' the current assessee and strAY.
        StrSql = "select * from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        rsPersonOtherSource = New DataTable
        rsPersonOtherSource = GetTable(StrSql)

        If rsPersonOtherSource.Rows.Count > 0 Then
            If sprMinorIncome_Sheet1.Rows.Count < rsPersonOtherSource.Rows.Count Then
                sprMinorIncome_Sheet1.Rows.Add(sprMinorIncome_Sheet1.Rows.Count + 1, rsPersonOtherSource.Rows.Count - sprMinorIncome_Sheet1.Rows.Count)
            End If
            For i As Integer = 0 To rsPersonOtherSource.Rows.Count - 1
                sprMinorIncome_Sheet1.Cells(i, 0).Text = rsPersonOtherSource.Rows.Item(i).Item("MinorName").ToString
                sprMinorIncome_Sheet1.Cells(i, 1).Text = rsPersonOtherSource.Rows.Item(i).Item("MinorPAN").ToString
                sprMinorIncome_Sheet1.Cells(i, 2).Text = rsPersonOtherSource.Rows.Item(i).Item("MinorAadhar").ToString
                sprMinorIncome_Sheet1.Cells(i, 3).Text = rsPersonOtherSource.Rows.Item(i).Item("Relation").ToString
                sprMinorIncome_Sheet1.Cells(i, 4).Text = rsPersonOtherSource.Rows.Item(i).Item("NatureOfIncome").ToString
                sprMinorIncome_Sheet1.Cells(i, 6).Text = rsPersonOtherSource.Rows.Item(i).Item("BankSavingInt80TTA").ToString
                sprMinorIncome_Sheet1.Cells(i, 7).Text = rsPersonOtherSource.Rows.Item(i).Item("Dividend115BBDA").ToString

                ' A new button type is made for each row because the button caption holds that
                ' person's income amount. If all rows shared one object, every cell would show the
                ' last amount. After this loop, the btnButton field refers to the last button made
                ' here, not to the one styled earlier in the load.
                btnButton = New FarPoint.Win.Spread.CellType.ButtonCellType
                btnButton.Text = Val(rsPersonOtherSource.Rows.Item(i).Item("Income").ToString)
                sprMinorIncome_Sheet1.Cells(i, 5).CellType = btnButton

            Next
        End If

        ' Only the first row is read. Each amount goes through Val, so a missing or non-numeric
        ' value shows as 0.
        StrSql = "select SpouceIncome,AssetToSpouce,AssetToSunsWife from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        rsPersonOtherSource = New DataTable
        rsPersonOtherSource = GetTable(StrSql)
        If rsPersonOtherSource.Rows.Count > 0 Then
            txtSpouceIncome.Text = Val(rsPersonOtherSource.Rows.Item(0).Item("SpouceIncome").ToString)
            txtAssetToSpouce.Text = Val(rsPersonOtherSource.Rows.Item(0).Item("AssetToSpouce").ToString)
            txtAssetToSunsWife.Text = Val(rsPersonOtherSource.Rows.Item(0).Item("AssetToSunsWife").ToString)
        End If

        ' The common expenses are listed in their own grid, and their sum goes into
        ' txtOthIncomeCommonExpences. For example, amounts of 1500 and 2500 give 4000. Non-numeric
        ' amounts count as 0 through Val.
        StrSql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        rsPersonOtherSource = New DataTable
        rsPersonOtherSource = GetTable(StrSql)
        If rsPersonOtherSource.Rows.Count > 0 Then
            Dim intExpChargedAmt As Double
            intExpChargedAmt = 0
            If rsPersonOtherSource.Rows.Count > sprOthIncomeCommonExpences_Sheet1.Rows.Count Then sprOthIncomeCommonExpences_Sheet1.Rows.Add(CInt(sprOthIncomeCommonExpences_Sheet1.Rows.Count = 1), rsPersonOtherSource.Rows.Count - sprOthIncomeCommonExpences_Sheet1.Rows.Count)

            For i As Integer = 0 To rsPersonOtherSource.Rows.Count - 1
                sprOthIncomeCommonExpences_Sheet1.Cells(i, 0).Text = rsPersonOtherSource.Rows.Item(i).Item("ExpenseDescription").ToString
                sprOthIncomeCommonExpences_Sheet1.Cells(i, 1).Text = Val(rsPersonOtherSource.Rows.Item(i).Item("Amount").ToString)
                intExpChargedAmt = intExpChargedAmt + Val(rsPersonOtherSource.Rows.Item(i).Item("Amount").ToString)
            Next
            txtOthIncomeCommonExpences.Text = intExpChargedAmt
        End If
        ' One table variable is reused for the last three queries, so only the final table is
        ' disposed here.
        rsPersonOtherSource.Dispose()

        CalcTaxableIncome()
        ' NonEmptyRowCount is used as a row index, so the cursor lands on the first row after the
        ' filled ones. For example, with 3 loaded income rows it goes to row index 3, column 0.
        sprOthIncome_Sheet1.SetActiveCell(sprOthIncome_Sheet1.NonEmptyRowCount, 0)
ExitLoad:
        Exit Sub
PrintErr:
        ClsError.LogError("frmOtherSource - frmOtherSource_Load")
        ClsError.ReportErrors()
        ' Resume clears the error state and continues at ExitLoad, so the handler ends normally
        ' after the error has been logged and reported.
        Resume ExitLoad
    End Sub

End Class
