' A profit and loss entry screen built on FarPoint Spread grids. Clicking a button cell in the
' trading grid opens the grbBSDetail panel. ShowPLAccountBox shapes that panel's grid for the
' chosen head, then saved rows from FinAmountDetails are loaded and totalled by
' sprBSDetails_Change. Edits to the manufacturing grid recompute its subtotals, copy the result
' into the trading grid and re-run the trading grid's change handler. Form-level state
' (intPANStatusType, lblHD, cboBusinessPL19, sprActiveSheet) links the handlers, and
' intPANStatusType picks which P&L sheet is cleared and which save routine runs.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    Private Sub spr_Trading_Ind_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr_Trading_Ind.ButtonClicked
        ' Passing True to ClearRange clears only the data of the old detail rows; ShowPLAccountBox
        ' clears again, formatting included.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = spr_Trading_Ind_Sheet1.ActiveRowIndex
        ' Stores the column just to the right of the clicked button cell, together with the active
        ' row, for use outside this handler.
        intDetailColNo = e.Column + 1
        If spr_Trading_Ind_Sheet1.Cells(e.Row, e.Column).Tag = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If

        strDetailsAcType = "PL"
        sprActiveSheet = spr_Trading_Ind_Sheet1
        ' Must run before the query is built, because it sets lblHD.Text, which the query uses as
        ' its Header filter.
        ShowPLAccountBox("Profit and Loss Account", spr_Trading_Ind_Sheet1.Cells(e.Row, e.Column).Tag)
        sprBSDetails.SetViewportTopRow(0, 0)
        ' Single quotes in the business name are doubled so the name stays inside its SQL literal.
        StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString &
                    "' and FY='" & strFY & "' and Header='" & lblHD.Text & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' and AccountType='PL'"
        Dim dtDetailEntry As DataTable
        dtDetailEntry = Connect.GetTable(StrSql)
        For intRow As Integer = 0 To dtDetailEntry.Rows.Count - 1
            ' Grows the grid once the index reaches its last row, keeping one blank row after the
            ' loaded data. With 5 grid rows and 6 records, rows grow to 6 at index 4 and to 7 at
            ' index 5.
            If intRow >= sprBSDetails_Sheet1.Rows.Count - 1 Then sprBSDetails_Sheet1.Rows.Count += 1
            sprBSDetails_Sheet1.Cells(intRow, 0).Text = dtDetailEntry.Rows(intRow).Item("Discription").ToString
            sprBSDetails_Sheet1.Cells(intRow, 1).Value = dtDetailEntry.Rows(intRow).Item("Amount").ToString
        Next
        ' Called directly, with Nothing for both arguments, which the handler never reads, so
        ' txtBSTotal matches the rows just loaded.
        sprBSDetails_Change(Nothing, Nothing)
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub
    Private Sub sprBSDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSDetails.Advance
        ' When the user moves forward past the end, a row is appended so entry can continue.
        If e.AdvanceNext = True Then
            sprBSDetails_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprBSDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSDetails.Change
        ' Sums column 1 down to the last non-empty row. Val turns blank cells into 0, so amounts
        ' 100, blank and -250 give -150.
        txtBSTotal.Text = 0
        Dim intRow As Integer
        For intRow = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            txtBSTotal.Text = Val(txtBSTotal.Text) + Val(sprBSDetails_Sheet1.Cells(intRow, 1).Value)
        Next
    End Sub
    Private Sub ShowPLAccountBox(ByVal strTemp As String, ByVal strTemp1 As String)
        ' Passing False clears formatting as well as data, so cell types left by an earlier head
        ' are reset before being rebuilt below.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)

        txtBSTotal.Text = ""
        grbBSDetail.Text = strTemp
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New Point(231, 130)
        grbBSDetail.Size = New Point(454, 254)
        lblHD.Text = strTemp1
        sprBSDetails.Width = 429
        ' Resets to two columns, because the bad debts layout may have left ten.
        sprBSDetails_Sheet1.Columns.Count = 2
        ' Amount cells hold whole numbers between -99,999,999,999 and 99,999,999,999 and show
        ' negatives in parentheses.
        Dim objtypedecimal As New NumberCellType
        objtypedecimal.DecimalPlaces = 0
        objtypedecimal.MaximumValue = 99999999999D
        objtypedecimal.MinimumValue = -99999999999D
        objtypedecimal.NegativeFormat = NegativeFormat.Parentheses

        ' UCase makes the match ignore case, so the tag text may use any capitalisation.
        Select Case UCase(strTemp1)
            Case "ANY OTHER INCOME-PL ACCOUNT", "OTHER OPERATING REVENUES-TRADING", "OTHER DIRECT EXPENSES-TRADING", "OTHER EXPENCES-PL ACCOUNT"
                Dim CellType As ComboBoxCellType
                CellType = New ComboBoxCellType
                CellType.ListOffset = 0
                CellType.ListWidth = 0
                CellType.MaxDrop = 20
                CellType.Editable = True
                ' Suggestions come from every PL description saved for the assessee, in any year
                ' or business. Because the combo is editable, free text is still allowed.
                StrSql = "Select distinct Discription from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString &
                  "' and AccountType='PL' order by Discription"
                Dim dtDetailEntry As DataTable
                dtDetailEntry = Connect.GetTable(StrSql)
                ' With no rows the bound is -1, which gives an empty array and an empty list.
                Dim ComboList(dtDetailEntry.Rows.Count - 1) As String
                Dim intRow As Short
                For intRow = 0 To dtDetailEntry.Rows.Count - 1
                    ComboList(intRow) = dtDetailEntry.Rows(intRow).Item("Discription").ToString
                Next
                CellType.Items = ComboList

                ' Add additional items based on assessment year for Any Other Income - PL Account
                If strAY >= "2026-27" And UCase(strTemp1) = "ANY OTHER INCOME-PL ACCOUNT" Then
                    ' The strAY test compares text, which orders correctly only for years written
                    ' in the same "YYYY-YY" form. These fixed items are appended after the saved
                    ' descriptions, so a description already saved may appear twice.
                    Dim additionalItems() As String = {"Other", "Liabilities written back", "Amount of interest due or received from partnership firm", "Amount of remuneration due or received from partnership firm"}
                    Dim combinedItems As String() = ComboList.Concat(additionalItems).ToArray()
                    CellType.Items = combinedItems
                    sprBSDetails_Sheet1.Columns(0).CellType = CellType
                Else
                    sprBSDetails_Sheet1.Columns(0).CellType = CellType
                End If
                sprBSDetails_Sheet1.Columns(1).CellType = objtypedecimal
            ' A ten-column layout: name, amount, six address fields with State and Country as
            ' editable lists, then PIN. The panel is widened, and the grid is sized to fit inside
            ' it.
            Case "BAD DEBTS MORE THAN 1 LAKH-PL ACCOUNT"
                Dim objtext As New TextCellType
                sprBSDetails_Sheet1.Columns.Count = 10
                sprBSDetails_Sheet1.Columns(0).Label = "Name"
                sprBSDetails_Sheet1.Columns(0).CellType = objtext
                sprBSDetails_Sheet1.Columns(0).Width = 100
                sprBSDetails_Sheet1.Columns(1).Label = "Amount"
                sprBSDetails_Sheet1.Columns(1).CellType = objtypedecimal
                sprBSDetails_Sheet1.Columns(2).Label = "Flat/Door/Block No."
                sprBSDetails_Sheet1.Columns(2).CellType = objtext
                sprBSDetails_Sheet1.Columns(2).Width = 150
                sprBSDetails_Sheet1.Columns(3).Label = "Name of Premises/Building/VIllage"
                sprBSDetails_Sheet1.Columns(3).CellType = objtext
                sprBSDetails_Sheet1.Columns(3).Width = 150
                sprBSDetails_Sheet1.Columns(4).Label = "Road/Street/Post Office"
                sprBSDetails_Sheet1.Columns(4).CellType = objtext
                sprBSDetails_Sheet1.Columns(4).Width = 100
                sprBSDetails_Sheet1.Columns(5).Label = "Area/Locality"
                sprBSDetails_Sheet1.Columns(5).CellType = objtext
                sprBSDetails_Sheet1.Columns(5).Width = 100
                sprBSDetails_Sheet1.Columns(6).Label = "Town/City/District"
                sprBSDetails_Sheet1.Columns(6).CellType = objtext
                sprBSDetails_Sheet1.Columns(6).Width = 100
                sprBSDetails_Sheet1.Columns(7).Label = "State"
                Dim objcellstateType As New ComboBoxCellType
                objcellstateType.Items = arrStateList
                objcellstateType.MaxDrop = 10
                objcellstateType.ListOffset = 0
                objcellstateType.ListWidth = 0
                objcellstateType.Editable = True
                sprBSDetails_Sheet1.Columns(7).CellType = objcellstateType
                sprBSDetails_Sheet1.Columns(7).Width = 100
                sprBSDetails_Sheet1.Columns(8).Label = "Country"
                Dim objcellCountryType As New ComboBoxCellType
                objcellCountryType.Items = arrCountryList
                objcellCountryType.MaxDrop = 10
                objcellCountryType.ListOffset = 0
                objcellCountryType.ListWidth = 0
                objcellCountryType.Editable = True
                sprBSDetails_Sheet1.Columns(8).CellType = objcellCountryType
                sprBSDetails_Sheet1.Columns(8).Width = 100
                sprBSDetails_Sheet1.Columns(9).Label = "PIN"
                sprBSDetails_Sheet1.Columns(9).CellType = objtext
                sprBSDetails_Sheet1.Columns(9).Width = 50
                grbBSDetail.Size = New Point(912, 300)
                grbBSDetail.Location = New Point(150, 221)
                sprBSDetails_Sheet1.ColumnHeader.Rows(0).Height = 40
                sprBSDetails.Width = grbBSDetail.Width - 10
            Case Else
                ' Any other head gets free-text descriptions in column 0 and amounts in column 1.
                Dim objtext As New TextCellType
                sprBSDetails_Sheet1.Columns(0).CellType = objtext
                sprBSDetails_Sheet1.Columns(1).CellType = objtypedecimal
        End Select
    End Sub
    Public Sub sprManu_Ac_Ind_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprManu_Ac_Ind.Change
        ' Column 6 holds amounts. The order matters: row 19 adds the subtotals in rows 3, 10 and
        ' 18 computed just above, and row 24 uses rows 19 and 23.
        sprManu_Ac_Ind_Sheet1.Cells(3, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(10, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(18, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(19, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(3, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(10, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(18, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(23, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value)
        ' For example, 500 in row 19 and 120 in row 23 give 380, which is then copied into row 40
        ' of the trading grid.
        sprManu_Ac_Ind_Sheet1.Cells(24, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(19, 6).Value) - Val(sprManu_Ac_Ind_Sheet1.Cells(23, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(40, 6).Value = Val(sprManu_Ac_Ind_Sheet1.Cells(24, 6).Value)
        ' Re-runs the trading grid's handler so that its totals include the copied figure.
        spr_Trading_Ind_Change(Nothing, Nothing)
    End Sub
    Private Sub picAddBussName_Click(sender As Object, e As EventArgs) Handles picAddBussName.Click
        ' Existing figures are cleared before any name is asked for, so they are gone even if the
        ' input box is cancelled.
        ClearSheetData()
        cboBusinessPL19.Text = Nothing
        Dim strBusinessName As String = InputBox("Enter the name of Business ", "TaxPro Financial Desktop", "")
        ' Apostrophes are removed rather than escaped. A blank or cancelled entry returns an empty
        ' string and adds nothing.
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then
            cboBusinessPL19.Items.Add(strBusinessName)
            cboBusinessPL19.Text = strBusinessName
        End If

    End Sub
    Sub ClearSheetData()
        Dim intRow As Integer
        Dim sprPLSpreadDesign As New FarPoint.Win.Spread.SheetView
        ' Values 0, 1 and 2 pick the individual, company or firm P&L sheet. Any other value keeps
        ' the new empty SheetView, whose loop does nothing.
        Select Case intPANStatusType
            Case = 0
                sprPLSpreadDesign = sprPLAccountInd_Sheet1
            Case = 1
                sprPLSpreadDesign = sprPLComp_Sheet1
            Case = 2
                sprPLSpreadDesign = sprPLFirm_Sheet1
        End Select

        ' Only columns 6 and 7 are cleared, down to the last non-empty row, so the labels in the
        ' other columns remain.
        For intRow = 0 To sprPLSpreadDesign.NonEmptyRowCount - 1
            sprPLSpreadDesign.Cells(intRow, 6).Value = Nothing
            sprPLSpreadDesign.Cells(intRow, 7).Value = Nothing
        Next

        For intRow = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1
            sprManu_Ac_Ind_Sheet1.Cells(intRow, 6).Value = Nothing
            sprManu_Ac_Ind_Sheet1.Cells(intRow, 7).Value = Nothing
        Next

        For intRow = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 1
            spr_Trading_Ind_Sheet1.Cells(intRow, 6).Value = Nothing
            spr_Trading_Ind_Sheet1.Cells(intRow, 7).Value = Nothing
        Next
    End Sub
    Private Sub btnSavePL_Click(sender As Object, e As EventArgs) Handles btnSavePL.Click
        ' Dispatches on the same status codes as ClearSheetData; any other value saves nothing.
        Select Case intPANStatusType
            Case 0
                SavePLIndOrHUF()
            Case 1
                SavePLCompany()
            Case 2
                SavePLFirm()
        End Select
    End Sub
End Class
