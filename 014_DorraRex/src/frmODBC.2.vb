' Imports one company's ledger balances from a Tally ODBC data source into the sprTB trial-balance
' sheet, then keeps its debit and credit totals in step with filters and edits. btnImport_Click
' reads the company picked in sprCompanyList and queries ledgers with a nonzero closing balance.
' It orders their primary groups by a fixed list and writes one visible parent row marked "P" per
' group, followed by hidden child rows marked "C", one per ledger. The filter, change and edit
' handlers re-sum column 3 (debit) and column 4 (credit) using those marks. The two TextChanged
' handlers turn txtTotDebit and txtTotCredit into the difference shown in txtDifDebCre.
Option Strict Off
Option Explicit On
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sheet layout written here: column 0 holds "+" on parent rows, column 1 holds "P" or "C",
    ''' column 2 the label, column 3 the debit amount and column 4 the credit amount.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Any runtime error jumps to ERR1, which logs and reports it and restores the cursor; rows
        ' already written to the sheet are left in place.
        On Error GoTo ERR1
        Dim rsTallyLedgers As New DataTable
        Dim dicCompany As New DataTable
        Dim strLedger As String
        Dim strTallyCompanyName As String
        Dim dtk As DataTable
        Dim drCompany() As DataRow
        Dim drLedgers() As DataRow
        Dim rowno As Short
        Dim varNameArray As New ArrayList
        Dim varRowNumbers As Short
        Dim DBAdapter As Odbc.OdbcDataAdapter

        Dim blnSouth As Boolean

        Dim varTallyDebit As Double
        Dim varTallyCredit As Double
        ' Holds the closing balance of the Stock-in-Hand ledger read last; it stays 0 when there
        ' is none, and then the Closing Stock rows get no amount.
        Dim varClosingStockUpdated As Double = 0

        Dim varkenofProblem As String


        Cursor = System.Windows.Forms.Cursors.WaitCursor
        lblMessage.Text = "Load From Tally Data"
        ' Clears data left by an earlier import and shrinks the sheet to two rows; the ledger loop
        ' grows it again as rows are needed.
        sprTB_Sheet1.ClearRange(0, 0, sprTB_Sheet1.NonEmptyRowCount - 1, sprTB_Sheet1.ColumnCount, True)
        sprTB_Sheet1.RowCount = 2

        'prepare sheet header file
        Dim varRow As Short, varSelectedRow As Short, varExpHideRows As Short, varRowNoSubMin As Short


        'Append tally own data into arrayList
        varNameArray.Add("Capital Account")         '0
        varNameArray.Add("Reserves & Surplus")      '1
        varNameArray.Add("Loans (Liability)")
        varNameArray.Add("Secured Loans")
        varNameArray.Add("Unsecured Loans")
        varNameArray.Add("Current Liabilities")
        varNameArray.Add("Duties & Taxes")
        varNameArray.Add("Provisions")
        varNameArray.Add("Sundry Creditors")
        varNameArray.Add("Fixed Assets")            '9
        varNameArray.Add("Investments")             '10
        varNameArray.Add("Current Assets")          '11
        varNameArray.Add("Deposits (Asset)")
        varNameArray.Add("Cash-in-hand")
        varNameArray.Add("Stock-in-Hand")
        varNameArray.Add("Bank Accounts")
        varNameArray.Add("Sundry Debtors")
        varNameArray.Add("Branch / Divisions")
        varNameArray.Add("Loans & Advances (Asset)")
        varNameArray.Add("Sales Accounts")
        varNameArray.Add("Purchase Accounts")
        varNameArray.Add("Indirect Incomes")
        varNameArray.Add("Indirect Expenses")
        varNameArray.Add("Profit & Loss A/c")

        ' The two header rows show the company from column 0 of the active company row and the
        ' period built from its columns 1 and 2.
        sprTB_Sheet1.ColumnHeader.Cells(0, 3).Text = sprCompanyList_Sheet1.Cells(sprCompanyList_Sheet1.ActiveRowIndex, 0).Text
        sprTB_Sheet1.ColumnHeader.Cells(1, 3).Text = sprCompanyList_Sheet1.Cells(sprCompanyList_Sheet1.ActiveRowIndex, 1).Text & " To " & sprCompanyList_Sheet1.Cells(sprCompanyList_Sheet1.ActiveRowIndex, 2).Text

        ' The DSN name is "TallyODBC_" followed by column 3 of the active company row.
        cn = New Odbc.OdbcConnection("dsn=TallyODBC_" & Trim(sprCompanyList_Sheet1.Cells(sprCompanyList_Sheet1.ActiveRowIndex, 3).Text))
        cn.Close()
        cn.Open()

        ' Backticks let a company name with spaces serve as the qualifier in the query below.
        strTallyCompanyName = "`" & Trim(sprCompanyList_Sheet1.Cells(sprCompanyList_Sheet1.ActiveRowIndex, 4).Text).ToString & "`"

        ' The backticked column names become the DataTable column names, so every later lookup
        ' spells them with the backticks.
        strLedger = "select `Ledger.$Name`,`Ledger.$_PrimaryGroup` ,`Ledger.$Parent`,`Ledger.$_ClosingBalance`,`Ledger.$OpeningBalance`,`Ledger.$_OnAccountValue` from " & strTallyCompanyName & ".TallyUser.Ledger Ledger where `Ledger.$_ClosingBalance`<>0 order by `Ledger.$_PrimaryGroup`"

        DBAdapter = New Odbc.OdbcDataAdapter(strLedger, cn)
        DBAdapter.Fill(rsTallyLedgers)

        dtk = New DataTable

        'Prepare PrimaryGroup List and with rownumbers as per Tally Report and display group and sort are initial
        dtk = rsTallyLedgers.DefaultView.ToTable(True, "`Ledger.$_PrimaryGroup`")
        ' ToTable(True, ...) keeps one row per distinct primary group; RowNo starts as DBNull and
        ' is filled below.
        dtk.Columns.Add("RowNo", System.Type.GetType("System.Double"))
        ' Each group whose name matches, ignoring case, an entry of varNameArray gets that entry's
        ' index as RowNo, so the order of the list above is the order of groups on the sheet.
        For varRow = 0 To varNameArray.Count - 1
            For varRowNoSubMin = 0 To dtk.Rows.Count - 1
                If UCase(dtk.Rows(varRowNoSubMin).Item(0).ToString()) = UCase(varNameArray.Item(varRow).ToString) Then
                    dtk.Rows(varRowNoSubMin).Item("RowNo") = varRow.ToString
                    Exit For
                End If
            Next
        Next
        ' With 24 names varRow starts at 23, so unmatched non-empty groups get 24, 25 and onward
        ' in the order they appear, and the blank group gets 50, placing it after up to 26 of
        ' them.
        varRow = Val(varNameArray.Count - 1)
        For varRowNoSubMin = 0 To dtk.Rows.Count - 1

            If UCase(dtk.Rows(varRowNoSubMin).Item(0).ToString()) = "" Then
                dtk.Rows(varRowNoSubMin).Item("RowNo") = 50
            Else
                ' Column 1 is RowNo; an empty string means DBNull, i.e. no match in the fixed
                ' list.
                If dtk.Rows(varRowNoSubMin).Item(1).ToString = "" Then
                    dtk.Rows(varRowNoSubMin).Item("RowNo") = varRow + 1
                    varRow = varRow + 1
                End If
            End If
        Next

        '' use rsTallyLedgers for fetching data as per report
        drCompany = dtk.Select("", "RowNo asc")
        ' Grand totals are rebuilt only from parent-row amounts as each group finishes.
        txtTotDebit.Text = 0
        txtTotCredit.Text = 0
        ' From here varRowNoSubMin is always the next free sheet row.
        varRowNoSubMin = 0
        For varRow = 0 To drCompany.Length - 1
            varTallyDebit = 0
            varTallyCredit = 0

            ' The blank-group row is filled with the ledger named Profit & Loss A/c rather than by
            ' group.
            If drCompany(varRow).Item(0).ToString = "" Then
                drLedgers = rsTallyLedgers.Select("[`Ledger.$Name`] = 'Profit & Loss A/c'")
            Else
                ' Apostrophes are doubled so a group name containing one does not break the Select
                ' filter expression.
                drLedgers = rsTallyLedgers.Select("[`Ledger.$_PrimaryGroup`]='" & Replace(drCompany(varRow).Item(0).ToString, "'", "''") & "'")
            End If
            ' The current row is reserved as the group's parent row and is filled after its
            ' children, once the totals are known.
            varExpHideRows = varRowNoSubMin
            varRowNoSubMin = varRowNoSubMin + 1


            If drLedgers.Length > 0 Then
                For i = 0 To drLedgers.Length - 1
                    ' Adding varRowNoSubMin rows roughly doubles the sheet: with 2 rows and next
                    ' row 2 it grows to 4.
                    If varRowNoSubMin >= sprTB_Sheet1.RowCount Then
                        With sprTB_Sheet1
                            .RowCount = .RowCount + varRowNoSubMin
                        End With
                    End If

                    ' Sales Accounts children are labelled by their parent group instead of the
                    ' ledger name.
                    If UCase(drLedgers(i).Item("`Ledger.$_PrimaryGroup`").ToString) = UCase("Sales Accounts") Then
                        sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      " & drLedgers(i).Item("`Ledger.$Parent`").ToString

                    Else
                        sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      " & drLedgers(i).Item("`Ledger.$Name`").ToString

                    End If


                    ' Stock-in-Hand uses the signed on-account value and expands into four hidden
                    ' child rows, with only the last holding the amount; the code after this If
                    ' then re-marks that fourth row and moves past it.
                    If UCase(drLedgers(i).Item("`Ledger.$_PrimaryGroup`").ToString()) = UCase("Stock-in-Hand") Then
                        ' A negative value is a debit: kept signed in varTallyDebit and shown
                        ' positive in column 3.
                        If Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString) < 0 Then
                            varTallyDebit = varTallyDebit + Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Stores/consumables including packing material"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            varRowNoSubMin = varRowNoSubMin + 1

                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Raw materials"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            varRowNoSubMin = varRowNoSubMin + 1

                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Stock-in-process"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            varRowNoSubMin = varRowNoSubMin + 1

                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Finished Goods/Traded Goods"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            sprTB_Sheet1.Cells(varRowNoSubMin, 3).Text = -Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)

                        Else
                            varTallyCredit = varTallyCredit + Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Stores/Consumables including Packing Material"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            varRowNoSubMin = varRowNoSubMin + 1

                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Raw Materials"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            varRowNoSubMin = varRowNoSubMin + 1

                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Stock-in-Process"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                            varRowNoSubMin = varRowNoSubMin + 1

                            sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "      Finished Goods/Traded Goods"
                            sprTB_Sheet1.Cells(varRowNoSubMin, 4).Text = Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
                            sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                        End If

                        ' Saved for the Closing Stock rows written after the loop; with several
                        ' Stock-in-Hand ledgers the last one wins.
                        varClosingStockUpdated = Val(drLedgers(i).Item("`Ledger.$_ClosingBalance`").ToString)

                    ElseIf UCase(drLedgers(i).Item("`Ledger.$Name`").ToString()) = UCase("Profit & Loss A/c") Then
                        ' The Profit & Loss ledger also uses the on-account value; its opening
                        ' balance goes into the cell Tag with the same sign rule and is not
                        ' displayed.
                        If Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString) < 0 Then
                            varTallyDebit = varTallyDebit + Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 3).Text = -Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 3).Tag = -Val(drLedgers(i).Item("`Ledger.$OpeningBalance`").ToString)  'row wise op bal

                        Else
                            varTallyCredit = varTallyCredit + Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 4).Text = Val(drLedgers(i).Item("`Ledger.$_OnAccountValue`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 4).Tag = Val(drLedgers(i).Item("`Ledger.$OpeningBalance`").ToString)  'row wise op bal
                        End If

                    Else

                        ' A negative closing balance is a debit: -1500 adds -1500 to varTallyDebit
                        ' and shows 1500 in column 3, while 800 adds 800 to varTallyCredit and
                        ' shows 800 in column 4.
                        If Val(drLedgers(i).Item("`Ledger.$_ClosingBalance`").ToString) < 0 Then
                            varTallyDebit = varTallyDebit + Val(drLedgers(i).Item("`Ledger.$_ClosingBalance`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 3).Text = -Val(drLedgers(i).Item("`Ledger.$_ClosingBalance`").ToString)

                        Else
                            varTallyCredit = varTallyCredit + Val(drLedgers(i).Item("`Ledger.$_ClosingBalance`").ToString)
                            sprTB_Sheet1.Cells(varRowNoSubMin, 4).Text = Val(drLedgers(i).Item("`Ledger.$_ClosingBalance`").ToString)
                        End If

                    End If
                    ' Every child row is marked "C" and hidden, so each group starts collapsed
                    ' under its "+" parent.
                    sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"

                    sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False
                    varRowNoSubMin = varRowNoSubMin + 1
                Next
            End If

            sprTB_Sheet1.Cells(varExpHideRows, 1).Text = "P"
            sprTB_Sheet1.Cells(varExpHideRows, 0).Text = "+"
            sprTB_Sheet1.Rows(varExpHideRows).BackColor = Color.FromArgb(236, 229, 255)
            ' A parent of ChrW(4) & " Primary" puts the ledger directly at the top level, so the
            ' first ledger's own name labels the row; otherwise the row is labelled by its primary
            ' group.
            If drLedgers(0).Item("`Ledger.$Parent`").ToString = ChrW(4) & " Primary" Then
                sprTB_Sheet1.Cells(varExpHideRows, 2).Text = drLedgers(0).Item("`Ledger.$Name`").ToString
            Else
                sprTB_Sheet1.Cells(varExpHideRows, 2).Text = drLedgers(0).Item("`Ledger.$_PrimaryGroup`").ToString
            End If
            If sprTB_Sheet1.Cells(varExpHideRows, 2).Text = "Stock-in-Hand" Then
                sprTB_Sheet1.Cells(varExpHideRows, 2).Text = "Opening Stock"
            End If

            ' Example: ledgers at -500 and 300 give 500 in column 3 and 300 in column 4, adding
            ' 500 to txtTotDebit and 300 to txtTotCredit; a zero credit leaves the cell blank,
            ' which Val reads as 0.
            If varTallyDebit < 0 Then
                sprTB_Sheet1.Cells(varExpHideRows, 3).Text = -varTallyDebit
                txtTotDebit.Text = Val(txtTotDebit.Text) + Val(sprTB_Sheet1.Cells(varExpHideRows, 3).Value)
            End If
            sprTB_Sheet1.Cells(varExpHideRows, 4).Text = IIf(varTallyCredit = 0, "", varTallyCredit)
            txtTotCredit.Text = Val(txtTotCredit.Text) + Val(sprTB_Sheet1.Cells(varExpHideRows, 4).Value)

            ' Parent rows are set in bold underlined 12-pixel type across columns 1 to 4.
            sprTB_Sheet1.Cells(varExpHideRows, 1).Font = New Font("MS Sans Serif", 12, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))
            sprTB_Sheet1.Cells(varExpHideRows, 2).Font = New Font("MS Sans Serif", 12, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))
            sprTB_Sheet1.Cells(varExpHideRows, 3).Font = New Font("MS Sans Serif", 12, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))
            sprTB_Sheet1.Cells(varExpHideRows, 4).Font = New Font("MS Sans Serif", 12, FontStyle.Underline Or FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))

        Next
        ' After all groups, a Closing Stock parent row is written with a hidden Closing Finished
        ' Goods child, both carrying the saved stock balance on the debit or credit side by its
        ' sign and left blank when it is zero; it is not added to the totals here. This "P" row
        ' also closes off the last group for sprCompanyList_EditChange.
        sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "Closing Stock"
        sprTB_Sheet1.Cells(varRowNoSubMin, 0).Text = "+"
        sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "P"
        If varClosingStockUpdated < 0 Then
            sprTB_Sheet1.Cells(varRowNoSubMin, 3).Text = -varClosingStockUpdated
        ElseIf varClosingStockUpdated > 0 Then
            sprTB_Sheet1.Cells(varRowNoSubMin, 4).Text = varClosingStockUpdated
        End If

        varRowNoSubMin = varRowNoSubMin + 1
        sprTB_Sheet1.Cells(varRowNoSubMin, 2).Text = "    Closing Finished Goods"
        If varClosingStockUpdated < 0 Then
            sprTB_Sheet1.Cells(varRowNoSubMin, 3).Text = -varClosingStockUpdated
        ElseIf varClosingStockUpdated > 0 Then
            sprTB_Sheet1.Cells(varRowNoSubMin, 4).Text = varClosingStockUpdated
        End If

        sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text = "C"
        sprTB_Sheet1.Rows(varRowNoSubMin).Visible = False


        cn.Close()

        ' Trims the extra rows added by the growth step, keeping only rows with data.
        sprTB_Sheet1.RowCount = sprTB_Sheet1.NonEmptyRowCount
        grbCompany.Visible = False

        ' Column 5 is coloured yellow on every row not marked "P".
        For varRowNoSubMin = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            If UCase(Trim(sprTB_Sheet1.Cells(varRowNoSubMin, 1).Text)) <> "P" Then
                sprTB_Sheet1.Cells(varRowNoSubMin, 5).BackColor = Color.FromArgb(255, 255, 128)
            End If
        Next


        ' Status 0 calls the individual/HUF view, 1 calls nothing, and any other value calls the
        ' firm view.
        If intPANStatusType = 0 Then
            TreeViewItemForIndHufSelected()
        ElseIf intPANStatusType = 1 Then

        Else
            TreeViewItemForFirmSelected()

        End If

        Cursor = System.Windows.Forms.Cursors.Default

ExitProc:
        Exit Sub

' Logs the error under this procedure name, reports it and restores the cursor before leaving
' through ExitProc.
ERR1:
        Dim strProcName As String
        strProcName = "frmODBC - btnImport_Click"
        Errors.LogError(strProcName)
        Errors.ReportErrors()

        Cursor = System.Windows.Forms.Cursors.Default
        Resume ExitProc
    End Sub

    ''' <summary>
    ''' Rebuilds the totals after an auto-filter from the rows left by the intersected filters. When
    ''' that list is Nothing, it sums every non-empty row, parent and child alike. The assignment to
    ''' DefaultRowFilter relies on Option Strict Off and raises an error at run time if the sheet's
    ''' filter is of another type.
    ''' </summary>
    Private Sub sprTB_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprTB.AutoFilteredColumn
        Dim varintersection As FarPoint.Win.Spread.HideRowFilter = sprTB_Sheet1.RowFilter
        Dim varfilter As FarPoint.Win.Spread.DefaultRowFilter
        varfilter = varintersection
        Dim intersected() As Integer = varfilter.GetIntersectedFilteredInRows()
        Dim varRow As Integer

        txtTotDebit.Text = 0
        txtTotCredit.Text = 0

        If intersected Is Nothing Then
            For varRow = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
                txtTotDebit.Text = Val(txtTotDebit.Text) + Val(sprTB_Sheet1.Cells(varRow, 3).Value)
                txtTotCredit.Text = Val(txtTotCredit.Text) + Val(sprTB_Sheet1.Cells(varRow, 4).Value)
            Next
        Else
            For varRow = 0 To intersected.Length - 1
                txtTotDebit.Text = Val(txtTotDebit.Text) + Val(sprTB_Sheet1.Cells(intersected(varRow), 3).Value)
                txtTotCredit.Text = Val(txtTotCredit.Text) + Val(sprTB_Sheet1.Cells(intersected(varRow), 4).Value)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Handles sprTB.Change despite its name and sums only "P" rows, so child amounts already
    ''' folded into their parent are not counted twice.
    ''' </summary>
    Private Sub sprCompanyList_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTB.Change

        txtTotDebit.Text = 0
        txtTotCredit.Text = 0

        For rowno = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            If sprTB_Sheet1.Cells(rowno, 1).Text = "P" Then
                txtTotDebit.Text = Val(txtTotDebit.Text) + Val(sprTB_Sheet1.Cells(rowno, 3).Value)
                txtTotCredit.Text = Val(txtTotCredit.Text) + Val(sprTB_Sheet1.Cells(rowno, 4).Value)
            End If
        Next


    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotCredit.TextChanged
        ' Commas are stripped first because Val stops at the first non-numeric character, so
        ' "1,250" would read as 1; the result is debit minus credit and is 0 when the sides
        ' balance.
        txtDifDebCre.Text = Val(Replace(txtTotDebit.Text, ",", "")) - Val(Replace(txtTotCredit.Text, ",", ""))

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotDebit.TextChanged
        ' Same formula as the credit handler, so a change to either total refreshes the
        ' difference.
        txtDifDebCre.Text = Val(Replace(txtTotDebit.Text, ",", "")) - Val(Replace(txtTotCredit.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' When a debit or credit cell is edited, recomputes that group's parent row from its children.
    ''' </summary>
    Private Sub sprCompanyList_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTB.EditChange
        Dim rowno As Short
        Dim intFromRow As Short
        Dim intToRow As Short
        If e.Column = 3 Or e.Column = 4 Then
            Dim varDeb As Double
            Dim varCred As Double

            varDeb = 0
            varCred = 0

            rowno = e.Row
            ' The upward scan includes the edited row itself and stops at the nearest "P" row; the
            ' group's children start just below it.
            For i = rowno To 0 Step -1
                If sprTB_Sheet1.Cells(i, 1).Text = "P" Then
                    intFromRow = i
                    intFromRow = intFromRow + 1
                    Exit For
                End If
            Next


            ' The downward scan stops at the next "P" row. Example: parent at row 5, children at
            ' rows 6 to 8 and the next parent at row 9; editing row 7 sums rows 6 to 8.
            For i = rowno To sprTB_Sheet1.NonEmptyRowCount - 1
                If sprTB_Sheet1.Cells(i, 1).Text = "P" Then
                    intToRow = i
                    intToRow = intToRow - 1
                    Exit For
                End If
            Next

            For i = intFromRow To intToRow
                varDeb = varDeb + Val(sprTB_Sheet1.Cells(i, 3).Value)
                varCred = varCred + Val(sprTB_Sheet1.Cells(i, 4).Value)
            Next

            ' intFromRow - 1 is the parent row found by the upward scan, which receives the
            ' recomputed sums.
            sprTB_Sheet1.Cells(intFromRow - 1, 3).Value = varDeb
            sprTB_Sheet1.Cells(intFromRow - 1, 4).Value = varCred


        End If
    End Sub


End Class
