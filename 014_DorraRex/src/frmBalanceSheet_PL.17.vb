' Loads a saved account sheet and its formulas into a spreadsheet grid, keeps the company-act
' depreciation chart recalculated and totalled as it is edited, and switches between the balance
' sheet and P&L views. When a view opens it may fill its depreciation and gross-block cells from
' PopulateDepreciationValue and PopulateGrossBlock. Which cells it fills depends on
' intPANStatusType (0, 1 or any other value) and on the chkDepAutoPopulate checkbox. All SQL is
' built by concatenating strings, with each text value passed through SqlTextLiteral first.
Imports System.Data.SQLite
Imports Syncfusion.Pdf
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography
Imports FarPoint.CalcEngine
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports Selenium_Tables
Imports OpenQA.Selenium.Interactions
Imports HtmlAgilityPack
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the sheet in two passes: cell text, values and tags come from FinAccountSheet, then
    ''' formulas and their borders come from FinAccountSheetFormula. Formatting from the stored tags
    ''' is applied between the two passes.
    ''' </summary>
    Private Sub LoadFinAccountDetails(ByRef Spread As FarPoint.Win.Spread.SheetView, strAccountID As String, strYear As String)
        Spread.ClearRange(0, 0, Spread.RowCount, Spread.ColumnCount, True)

        ' The assessee number goes in unquoted as a number, while the year and account ID are
        ' quoted text, so a quote inside them must be doubled.
        StrSql = "Select * from FinAccountSheet Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & SqlTextLiteral(strYear.ToString) & "' AND AccountID='" & SqlTextLiteral(strAccountID) & "' order by SrNo"
        Dim TblAccountSheet As DataTable = GetTable(StrSql)
        Dim i As Integer
        If TblAccountSheet.Rows.Count > 0 Then
            For i = 0 To TblAccountSheet.Rows.Count - 1
                ' Keeps the sheet at least one row past index i; with RowCount 10, reaching i = 9
                ' raises it to 11.
                If i >= Spread.RowCount - 1 Then Spread.RowCount += 1
                ' Rows go to their stored SrNo position, not to their loop position; the loop
                ' index is used only when SrNo is null.
                Dim SrNo As Integer = IIf(IsDBNull(TblAccountSheet.Rows(i)("SrNo")) = True, i, TblAccountSheet.Rows(i)("SrNo").ToString)
                Spread.Cells(SrNo, 0).Text = TblAccountSheet.Rows(i)("LTo").ToString
                Spread.Cells(SrNo, 0).Tag = TblAccountSheet.Rows(i)("ToTag").ToString
                Spread.Cells(SrNo, 1).Text = TblAccountSheet.Rows(i)("LParticulars").ToString
                Spread.Cells(SrNo, 1).Tag = TblAccountSheet.Rows(i)("LPTag").ToString
                ' Val turns an empty or non-numeric stored amount into 0, and the next check then
                ' shows that 0 as a blank cell. The same pattern repeats for the other three
                ' amount columns.
                Spread.Cells(SrNo, 2).Value = Val(TblAccountSheet.Rows(i)("LAmt1").ToString)
                If Val(Spread.Cells(SrNo, 2).Value) = 0 Or Val(Spread.Cells(SrNo, 2).Value) = 0.0 Then
                    Spread.Cells(SrNo, 2).Text = ""
                End If
                Spread.Cells(SrNo, 2).Tag = TblAccountSheet.Rows(i)("LAmt1Tag").ToString
                Spread.Cells(SrNo, 3).Value = Val(TblAccountSheet.Rows(i)("LAmt2").ToString)
                If Val(Spread.Cells(SrNo, 3).Value) = 0 Or Val(Spread.Cells(SrNo, 3).Value) = 0.0 Then
                    Spread.Cells(SrNo, 3).Text = ""
                End If
                Spread.Cells(SrNo, 3).Tag = TblAccountSheet.Rows(i)("LAmt2Tag").ToString
                Spread.Cells(SrNo, 4).Text = TblAccountSheet.Rows(i)("RBy").ToString
                Spread.Cells(SrNo, 4).Tag = TblAccountSheet.Rows(i)("ByTag").ToString
                Spread.Cells(SrNo, 5).Text = TblAccountSheet.Rows(i)("RParticulars").ToString
                Spread.Cells(SrNo, 5).Tag = TblAccountSheet.Rows(i)("RPTag").ToString
                Spread.Cells(SrNo, 6).Value = Val(TblAccountSheet.Rows(i)("RAmt1").ToString)
                If Val(Spread.Cells(SrNo, 6).Value) = 0 Or Val(Spread.Cells(SrNo, 6).Value) = 0.0 Then
                    Spread.Cells(SrNo, 6).Text = ""
                End If
                Spread.Cells(SrNo, 6).Tag = TblAccountSheet.Rows(i)("RAmt1Tag").ToString
                Spread.Cells(SrNo, 7).Value = Val(TblAccountSheet.Rows(i)("RAmt2").ToString)
                If Val(Spread.Cells(SrNo, 7).Value) = 0 Or Val(Spread.Cells(SrNo, 7).Value) = 0.0 Then
                    Spread.Cells(SrNo, 7).Text = ""
                End If
                Spread.Cells(SrNo, 7).Tag = TblAccountSheet.Rows(i)("RAmt2Tag").ToString

            Next
        End If
        ' Tags hold a formatting code for each cell. Any tag that is neither empty nor "0X" is
        ' passed with its cell to FontBold. Only rows up to the last non-empty row are visited.
        For FormatRow As Integer = 0 To Spread.NonEmptyRowCount - 1
            If Spread.Cells(FormatRow, 0).Tag <> "" And Spread.Cells(FormatRow, 0).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 0).Tag, FormatRow, 0, True)      '01
            If Spread.Cells(FormatRow, 1).Tag <> "" And Spread.Cells(FormatRow, 1).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 1).Tag, FormatRow, 1, True)  '02
            If Spread.Cells(FormatRow, 2).Tag <> "" And Spread.Cells(FormatRow, 2).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 2).Tag, FormatRow, 2, True)  '03
            If Spread.Cells(FormatRow, 3).Tag <> "" And Spread.Cells(FormatRow, 3).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 3).Tag, FormatRow, 3, True)  '04
            If Spread.Cells(FormatRow, 4).Tag <> "" And Spread.Cells(FormatRow, 4).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 4).Tag, FormatRow, 4, True)  '05
            If Spread.Cells(FormatRow, 5).Tag <> "" And Spread.Cells(FormatRow, 5).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 5).Tag, FormatRow, 5, True)  '06
            If Spread.Cells(FormatRow, 6).Tag <> "" And Spread.Cells(FormatRow, 6).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 6).Tag, FormatRow, 6, True)  '07
            If Spread.Cells(FormatRow, 7).Tag <> "" And Spread.Cells(FormatRow, 7).Tag <> "0X" Then FontBold(Spread, Spread.Cells(FormatRow, 7).Tag, FormatRow, 7, True)  '08
        Next

        'Load Final Formula 
        StrSql = "Select * from FinAccountSheetFormula where AssesseeNo='" & SqlTextLiteral(intAssesseeNo.ToString) & "' AND FY='" & SqlTextLiteral(cboFY.Text) & "' AND AccountID='" & SqlTextLiteral(strAccountID) & "'"

        ' This query takes the year from the cboFY combo box, not from the strYear argument, and
        ' it quotes the assessee number as text.
        TblAccountSheet = New DataTable
        TblAccountSheet = GetTable(StrSql)
        Dim GridRow As Short
        Dim GridCol As Short
        Dim strFormula As String = ""
        ' Set before any formula is assigned, so the stored formula strings are read in A1
        ' notation.
        Spread.ReferenceStyle = Model.ReferenceStyle.A1
        If TblAccountSheet.Rows.Count > 0 Then
            For j As Short = 0 To TblAccountSheet.Rows.Count - 1
                ' Val turns a non-numeric ColName or RowName into index 0.
                GridCol = Val(TblAccountSheet.Rows(j)("ColName").ToString)
                GridRow = Val(TblAccountSheet.Rows(j)("RowName").ToString)
                strFormula = TblAccountSheet.Rows(j)("AccountFormula").ToString

                Dim AccountSheetCellFormula As New FarPoint.Win.BevelBorder(BevelBorderType.Lowered, Color.Black, Color.Black, 1, False, False, True, True)
                Dim GridCell As FarPoint.Win.Spread.Cell
                ' Contains is case-sensitive and matches anywhere in the formula text. If it finds
                ' "C" or "G", the border goes on the cell to the left (same row, column - 1);
                ' otherwise it goes on the cell above (row - 1). Example: formula "D3+D4" at row
                ' 10, column 3 puts the border on cell (9, 3).
                If strFormula.Contains("C") Then
                    GridCell = Spread.Cells(GridRow, GridCol - 1)
                ElseIf strFormula.Contains("G") Then
                    GridCell = Spread.Cells(GridRow, GridCol - 1)
                Else
                    GridCell = Spread.Cells(GridRow - 1, GridCol)
                End If
                GridCell.Border = AccountSheetCellFormula
                Spread.Cells(GridRow, GridCol).Formula = strFormula
            Next
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b. Nothing comes back as an empty string.
    ''' </summary>
    Private Shared Function SqlTextLiteral(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Shows the options form with its account-name panel at a fixed position and size, and sets
    ''' that form's blnAccountName flag.
    ''' </summary>
    Private Sub btnParticulars2_Click(sender As Object, e As EventArgs)
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.pnlAccountName.Location = New Point(7, 44)
        frmOptions.pnlAccountName.Size = New Point(553, 344)
        frmOptions.pnlAccountName.BringToFront()
        frmOptions.pnlAccountName.Visible = True
        frmOptions.blnAccountName = True
    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the last cell; moving forward appends a row so entry
    ''' can go on.
    ''' </summary>
    Private Sub sprDepChart2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDepChart2.Advance
        If e.AdvanceNext = True Then
            sprDepChart2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDepChart2_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprDepChart2.ButtonClicked
        ' A row is recalculated only when its column 1 already has text.
        If sprDepChart2_Sheet1.Cells(e.Row, 1).Text <> "" Then DepreciationCompanyAct(e.Row)
    End Sub

    Private Sub sprDepChart2_Change(sender As Object, e As ChangeEventArgs) Handles sprDepChart2.Change
        ' While chkeditdep is checked, the row is left as the user typed it. Totals are recomputed
        ' either way.
        If chkeditdep.Checked = False Then
            If IsDate(sprDepChart2_Sheet1.Cells(e.Row, 3).Text) Then DepreciationCompanyAct(e.Row)
        End If
        TotDepCompanyAct()
    End Sub

    ''' <summary>
    ''' Blanks every total box and then adds up columns 4, 5, 6, 8, 11, 15 and 16 of each non-empty
    ''' row. Each running total is read back with Val, so an empty box starts at 0. Example: column
    ''' 4 values of 1000 and 500 leave txtComPurchase showing 1500.
    ''' </summary>
    Private Sub TotDepCompanyAct()
        txtComAddition.Text = ""
        txtComDep.Text = ""
        txtComNetBlock.Text = ""
        txtComPurchase.Text = ""
        txtComSale.Text = ""
        txtComSalvage.Text = ""
        txtComWDV.Text = ""

        For row As Short = 0 To sprDepChart2_Sheet1.NonEmptyRowCount - 1
            txtComPurchase.Text = Val(txtComPurchase.Text) + Val(sprDepChart2_Sheet1.Cells(row, 4).Value)
            txtComWDV.Text = Val(txtComWDV.Text) + Val(sprDepChart2_Sheet1.Cells(row, 5).Value)
            txtComAddition.Text = Val(txtComAddition.Text) + Val(sprDepChart2_Sheet1.Cells(row, 6).Value)
            txtComSalvage.Text = Val(txtComSalvage.Text) + Val(sprDepChart2_Sheet1.Cells(row, 8).Value)
            txtComSale.Text = Val(txtComSale.Text) + Val(sprDepChart2_Sheet1.Cells(row, 11).Value)
            txtComDep.Text = Val(txtComDep.Text) + Val(sprDepChart2_Sheet1.Cells(row, 15).Value)
            txtComNetBlock.Text = Val(txtComNetBlock.Text) + Val(sprDepChart2_Sheet1.Cells(row, 16).Value)
        Next
    End Sub

    Private Sub sprDepChart2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDepChart2.ComboCloseUp
        ' A combo choice like "Plant | 15" is split at the pipe: "15" goes to column 7 and "Plant"
        ' stays in column 1. Column 7 has to be written first, because once column 1 is
        ' overwritten the pipe is gone.
        If e.Column = 1 And sprDepChart2_Sheet1.Cells(e.Row, 1).Text.Contains("|") Then
            sprDepChart2_Sheet1.Cells(e.Row, 7).Text = Trim(sprDepChart2_Sheet1.Cells(e.Row, 1).Text.Split("|")(1))
            sprDepChart2_Sheet1.Cells(e.Row, 1).Text = Trim(sprDepChart2_Sheet1.Cells(e.Row, 1).Text.Split("|")(0))
        End If
        ' Runs for every combo close-up, whatever the column.
        DepreciationCompanyAct(e.Row)
    End Sub

    Private Sub btnBalanceSheet_Click(sender As Object, e As EventArgs) Handles btnBalanceSheet.Click
        pnlBS.Dock = DockStyle.Fill
        pnlBS.BringToFront()
        PanelVisibleFalse(btnBalanceSheet)
        pnlBS.Visible = True

        Panel1.Height = 36

        ' col is a form-level field; 6 is the column the code below fills.
        col = 6

        ' When chkDepAutoPopulate is checked, the panel is shown but no values are filled in.
        If chkDepAutoPopulate.Checked = True Then Exit Sub

        If intPANStatusType = 0 Then
            ' The pair of rows to fill depends on the sheet layout for each intPANStatusType. Both
            ' cells are filled only when both are zero, so a value the user entered is never
            ' overwritten. Focus moves only when a fill happens.
            If Val(sprBalSheetInd_Sheet1.Cells(29, col).Value) = 0 And Val(sprBalSheetInd_Sheet1.Cells(30, col).Value) = 0 Then

                sprBalSheetInd_Sheet1.Cells(29, col).Value = Val(PopulateGrossBlock(strFY.ToString))
                sprBalSheetInd_Sheet1.Cells(30, col).Value = Val(PopulateDepreciationValue(strFY.ToString))
                sprBalSheetInd.Focus()
                sprBalSheetInd_Sheet1.SetActiveCell(1, col)
            End If
        ElseIf intPANStatusType = 1 Then
            If Val(sprBSComp_Sheet1.Cells(96, col).Value) = 0 And Val(sprBSComp_Sheet1.Cells(97, col).Value) = 0 Then

                sprBSComp_Sheet1.Cells(96, col).Value = Val(PopulateGrossBlock(strFY.ToString))
                sprBSComp_Sheet1.Cells(97, col).Value = Val(PopulateDepreciationValue(strFY.ToString))
                sprBSComp.Focus()
                sprBSComp_Sheet1.SetActiveCell(3, col)
            End If
        Else
            If Val(sprBSFirm_Sheet1.Cells(36, col).Value) = 0 And Val(sprBSFirm_Sheet1.Cells(37, col).Value) = 0 Then

                sprBSFirm_Sheet1.Cells(36, col).Value = Val(PopulateGrossBlock(strFY.ToString))
                sprBSFirm_Sheet1.Cells(37, col).Value = Val(PopulateDepreciationValue(strFY.ToString))
                sprBSFirm.Focus()
                sprBSFirm_Sheet1.SetActiveCell(2, col)
            End If
        End If
    End Sub

    Private Sub btnPLAccount_Click(sender As Object, e As EventArgs) Handles btnPLAccount.Click
        ' This is a plain string comparison, which works because the year prefix has a fixed
        ' width: "2019-20" passes, "2017-18" does not.
        If cboFY.Text >= "2018-19" Then
            ' The form must stop being top-level before it can be added to Panel2's controls. It
            ' is then sized to match this form.
            frmPL_2019.TopLevel = False
            frmPL_2019.Parent = Panel2
            frmPL_2019.FormBorderStyle = FormBorderStyle.None
            Panel2.Width = Me.Width
            Panel2.Height = Me.Height
            frmPL_2019.Width = Panel2.Width
            frmPL_2019.Height = Panel2.Height
            Panel2.Controls.Add(frmPL_2019)
            frmPL_2019.Show()
            frmPL_2019.Visible = True
            frmPL_2019.BringToFront()
            frmPL_2019.BringToFront()
            If intPANStatusType = 0 Then
                ' Unlike the older path, this writes the depreciation even if the cell already
                ' holds a value. The change handlers are then called with Nothing for both
                ' arguments, in the order manufacturing, trading, P&L, so they must cope with a
                ' null sender and null event args.
                If chkDepAutoPopulate.Checked = False Then frmPL_2019.sprPLAccountInd_Sheet1.Cells(94, 6).Value = Val(PopulateDepreciationValue(strFY.ToString))
                frmPL_2019.sprManu_Ac_Ind_Change(Nothing, Nothing)
                frmPL_2019.spr_Trading_Ind_Change(Nothing, Nothing)
                frmPL_2019.sprPLAccountInd_Change(Nothing, Nothing)

            ElseIf intPANStatusType = 1 Then

            Else
                ' The firm branch also calls the two Ind handlers for manufacturing and trading,
                ' then its own P&L handler. Status type 1 does nothing on this path.
                If chkDepAutoPopulate.Checked = False Then frmPL_2019.sprPLFirm_Sheet1.Cells(99, 6).Value = Val(PopulateDepreciationValue(strFY.ToString))
                frmPL_2019.sprManu_Ac_Ind_Change(Nothing, Nothing)
                frmPL_2019.spr_Trading_Ind_Change(Nothing, Nothing)
                frmPL_2019.sprPLFirm_Change(Nothing, Nothing)

            End If
        Else
            ' Years before 2018-19 use the P&L panel inside this form.
            pnlPL.Dock = DockStyle.Fill
            pnlPL.BringToFront()
            PanelVisibleFalse(btnPLAccount)
            pnlPL.Visible = True
            Panel1.Height = 36
            col = 6
            If chkDepAutoPopulate.Checked = True Then Exit Sub

            If intPANStatusType = 0 Then
                ' Each status type has its own depreciation row (134, 135 or 143), filled only
                ' while it is zero. Focus and the active cell are set whether or not a fill
                ' happened.
                If Val(sprPLAccountInd_Sheet1.Cells(134, col).Value) = 0 Then sprPLAccountInd_Sheet1.Cells(134, col).Value = Val(PopulateDepreciationValue(strFY.ToString))
                sprPLAccountInd.Focus()
                sprPLAccountInd_Sheet1.SetActiveCell(2, col)
            ElseIf intPANStatusType = 1 Then
                If Val(sprPLComp_Sheet1.Cells(135, col).Value) = 0 Then sprPLComp_Sheet1.Cells(135, col).Value = Val(PopulateDepreciationValue(strFY.ToString))
                sprPLComp.Focus()
                sprPLComp_Sheet1.SetActiveCell(2, col)
            Else
                If Val(sprPLFirm_Sheet1.Cells(143, col).Value) = 0 Then sprPLFirm_Sheet1.Cells(143, col).Value = Val(PopulateDepreciationValue(strFY.ToString))
                sprPLFirm.Focus()
                sprPLFirm_Sheet1.SetActiveCell(2, col)

            End If
        End If
    End Sub
End Class
