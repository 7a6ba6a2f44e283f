' Drives a profit and loss entry screen made of several spreadsheet grids, chosen by the
' assessee's PAN status type (0, 1 or 2) held in DorraRex. Loading fills the business-name combo,
' guarantees it a selection and then runs the matching loader. ShowSpreadSheet displays one grid
' at a time. Edits in the trading grid are totalled and carried into row 0 of the matching profit
' and loss grid, whose change handler is then called directly. A button in the individual grid
' fills a detail grid from the database and records in DorraRex fields which cell the detail
' belongs to.
Imports System.Data
Imports FarPoint.Win.Spread
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    Private Sub frmPL_2019_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' blnFormload stays True for the whole load, so handlers that check it can tell
        ' programmatic fills from user edits. It is reset only on the last line, so an exception
        ' part-way leaves it True.
        blnFormload = True

        rdoManufacturing.Checked = True
        Me.Text = "Profit & Loss A/c F.Y. " & DorraRex.strFY.ToString & " " & DorraRex.dtAssessee.Rows(0).Item("AssesseeName").ToString.ToString
        ' Row 43 is one of the rows carried into the profit and loss grid by
        ' spr_Trading_Ind_Change.
        spr_Trading_Ind_Sheet1.Rows(42).Visible = True
        spr_Trading_Ind_Sheet1.Rows(43).Visible = True
        ' Only status types 0, 1 and 2 fill names here. Any other value leaves the combo empty and
        ' skips the fallback below, so it gets no selection.
        If DorraRex.intPANStatusType = 0 Then
            FillPLBusinessName("FinPLIndOrHUF")
        ElseIf DorraRex.intPANStatusType = 1 Then
            FillPLBusinessName("FinPLCompany")
        ElseIf DorraRex.intPANStatusType = 2 Then
            FillPLBusinessName("FinPLFirm")
        End If
        If cboBusinessPL19.Items.Count > 0 Then
            cboBusinessPL19.SelectedIndex = 0
        Else
            ' No stored business names were found, so one entry is made from the assessee row:
            ' OfficeName for type 0, AssesseeName for 1 and 2. Single quotes are stripped because
            ' the combo text is later put inside SQL literals.
            If DorraRex.intPANStatusType = 0 Then
                cboBusinessPL19.Items.Add(DorraRex.dtAssessee.Rows(0).Item("OfficeName").ToString.Replace("'", ""))
                cboBusinessPL19.SelectedIndex = 0
            ElseIf DorraRex.intPANStatusType = 1 Then
                cboBusinessPL19.Items.Add(DorraRex.dtAssessee.Rows(0).Item("AssesseeName").ToString.Replace("'", ""))
                cboBusinessPL19.SelectedIndex = 0
            ElseIf DorraRex.intPANStatusType = 2 Then
                cboBusinessPL19.Items.Add(DorraRex.dtAssessee.Rows(0).Item("AssesseeName").ToString.Replace("'", ""))
                cboBusinessPL19.SelectedIndex = 0
            End If
        End If

        ' The loader runs after the combo has its selection, with blnFormload still True.
        Select Case DorraRex.intPANStatusType
            Case 0
                LoadPLIndOrHUF(DorraRex.strFY)
            Case 1
                LoadPLCompany(DorraRex.strFY)
            Case 2
                LoadPLFirm(DorraRex.strFY)
        End Select
        blnFormload = False
    End Sub

    ''' <summary>
    ''' Every grid is hidden first, so at most one is visible afterwards. "Manu" and "Trading" use
    ''' the same grids for every status type. Only "PL" differs: sprPLAccountInd for type 0,
    ''' sprPLComp for 1, sprPLFirm for 2. An unknown sheet name or status type leaves all grids
    ''' hidden.
    ''' </summary>
    Private Sub ShowSpreadSheet(ByVal strSheetName As String)
        sprManu_Ac_Ind.Visible = False
        spr_Trading_Ind.Visible = False
        sprPLAccountInd.Visible = False
        sprPLComp.Visible = False
        sprPLFirm.Visible = False

        Select Case DorraRex.intPANStatusType
            Case 0
                Select Case strSheetName
                    Case "Manu"
                        sprManu_Ac_Ind.Location = New Point(0, 10)
                        ' The Point converts to a Size 50 pixels smaller than Panel1 each way; a
                        ' 900x600 panel gives 850x550.
                        sprManu_Ac_Ind.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        sprManu_Ac_Ind.Visible = True
                    Case "Trading"
                        spr_Trading_Ind.Location = New Point(0, 10)
                        spr_Trading_Ind.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        spr_Trading_Ind.Visible = True
                    Case "PL"
                        sprPLAccountInd.Location = New Point(0, 10)
                        sprPLAccountInd.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        sprPLAccountInd.Visible = True
                End Select

            Case 1
                Select Case strSheetName
                    Case "Manu"
                        sprManu_Ac_Ind.Location = New Point(0, 10)
                        sprManu_Ac_Ind.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        sprManu_Ac_Ind.Visible = True
                    Case "Trading"
                        spr_Trading_Ind.Location = New Point(0, 10)
                        spr_Trading_Ind.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        spr_Trading_Ind.Visible = True
                    Case "PL"
                        sprPLComp.Location = New Point(0, 10)
                        sprPLComp.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        sprPLComp.Visible = True
                End Select

            Case 2
                Select Case strSheetName
                    Case "Manu"
                        sprManu_Ac_Ind.Location = New Point(0, 10)
                        sprManu_Ac_Ind.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        sprManu_Ac_Ind.Visible = True
                    Case "Trading"
                        spr_Trading_Ind.Location = New Point(0, 10)
                        spr_Trading_Ind.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        spr_Trading_Ind.Visible = True
                    Case "PL"
                        sprPLFirm.Location = New Point(0, 10)
                        sprPLFirm.Size = New System.Drawing.Point(Panel1.Width - 50, Panel1.Height - 50)
                        sprPLFirm.Visible = True
                End Select

        End Select
    End Sub
    'Calculate Trading A/c Sheet 
    Public Sub spr_Trading_Ind_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr_Trading_Ind.Change
        ' Amounts live in column 6. Val turns empty or non-numeric cells into 0, so blank rows
        ' count as zero.
        spr_Trading_Ind_Sheet1.Cells(5, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(2, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(3, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(4, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(16, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(8, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(9, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(10, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(11, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(12, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(13, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(14, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(15, 6).Value)
        ' Row 17 reads the row 5 and row 16 totals written just above, and row 19 reads row 17.
        ' Each subtotal must be written before a later line reads it, or stale values are used.
        spr_Trading_Ind_Sheet1.Cells(17, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(5, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(6, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(16, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(19, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(17, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(18, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(26, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(23, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(24, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(25, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(39, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(28, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(29, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(30, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(31, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(32, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(33, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(34, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(35, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(36, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(37, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(38, 6).Value)
        ' Row 41 is row 19 less rows 20, 21, 26, 39 and 40. Example: row 19 = 1000, row 20 = 100,
        ' row 26 = 300, row 39 = 200, the rest blank, gives 400.
        spr_Trading_Ind_Sheet1.Cells(41, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(19, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(20, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(21, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(26, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(39, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(40, 6).Value)

        ' Row 41 plus rows 43 and 45 becomes row 0 of the status type's profit and loss grid. That
        ' grid's change handler is then called with Nothing arguments, so it must not rely on
        ' sender or e.
        Select Case DorraRex.intPANStatusType
            Case 0
                sprPLAccountInd_Sheet1.Cells(0, 6).Value = Val(spr_Trading_Ind_Sheet1.Cells(41, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(43, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(45, 6).Value)
                sprPLAccountInd_Change(Nothing, Nothing)

            Case 1
                sprPLComp_Sheet1.Cells(0, 6).Value = Val(spr_Trading_Ind_Sheet1.Cells(41, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(43, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(45, 6).Value)
                sprPLComp_Change(Nothing, Nothing)

            Case 2
                sprPLFirm_Sheet1.Cells(0, 6).Value = Val(spr_Trading_Ind_Sheet1.Cells(41, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(43, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(45, 6).Value)
                sprPLFirm_Change(Nothing, Nothing)
        End Select
    End Sub

    Private Sub sprPLAccountInd_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccountInd.ButtonClicked
        ' With dataOnly True, only cell data is cleared and the grid's formatting is kept, so rows
        ' from an earlier detail view do not linger.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        DorraRex.intDetailRowNo = sprPLAccountInd_Sheet1.ActiveRowIndex
        ' The stored column is the one to the right of the clicked button's column.
        DorraRex.intDetailColNo = e.Column + 1
        ' The clicked cell's Tag names the account. The bad-debts account relabels the first
        ' detail column as PAN.
        If Me.sprPLAccountInd_Sheet1.Cells(e.Row, e.Column).Tag = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        DorraRex.strDetailsAcType = "PL"
        DorraRex.sprActiveSheet = sprPLAccountInd_Sheet1
        ShowPLAccountBox("Profit and Loss Account", sprPLAccountInd_Sheet1.Cells(e.Row, e.Column).Tag)
        sprBSDetails.SetViewportTopRow(0, 0)
        ' The test uses lblHD as it stands after ShowPLAccountBox has run. The bad-debts header
        ' reads ten columns from IT_TablePrint. Any other header reads description and amount
        ' pairs from FinAmountDetails.
        If lblHD.Text = "Bad debts more than 1 lakh-PL Account" Then
            ' Doubling single quotes keeps a business name with an apostrophe from ending the SQL
            ' literal early.
            DorraRex.StrSql = "Select * from IT_TablePrint where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and AY='" & DorraRex.strFY & "' and Description='PLBaddbts' and ITRType='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
            Dim dtData As DataTable = Connect.GetTable(DorraRex.StrSql)
            For i As Int16 = 0 To dtData.Rows.Count - 1
                ' The grid grows whenever the index reaches its last row, so one blank row always
                ' follows the data. A 5-row grid given 7 records grows at i = 4, 5 and 6 to 8
                ' rows, leaving row 7 empty.
                If i >= sprBSDetails_Sheet1.RowCount - 1 Then
                    sprBSDetails_Sheet1.RowCount += 1
                End If
                sprBSDetails_Sheet1.Cells(i, 0).Text = dtData.Rows(i).Item("Col1").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Text = dtData.Rows(i).Item("Col2").ToString
                sprBSDetails_Sheet1.Cells(i, 2).Text = dtData.Rows(i).Item("Col3").ToString
                sprBSDetails_Sheet1.Cells(i, 3).Text = dtData.Rows(i).Item("Col4").ToString
                sprBSDetails_Sheet1.Cells(i, 4).Text = dtData.Rows(i).Item("Col5").ToString
                sprBSDetails_Sheet1.Cells(i, 5).Text = dtData.Rows(i).Item("Col6").ToString
                sprBSDetails_Sheet1.Cells(i, 6).Text = dtData.Rows(i).Item("Col7").ToString
                sprBSDetails_Sheet1.Cells(i, 7).Text = dtData.Rows(i).Item("Col8").ToString
                sprBSDetails_Sheet1.Cells(i, 8).Text = dtData.Rows(i).Item("Col9").ToString
                sprBSDetails_Sheet1.Cells(i, 9).Text = dtData.Rows(i).Item("Col10").ToString
            Next
        Else
            ' The header and business name have quotes doubled before they go into the filter. The
            ' assessee number is compared as a quoted string here.
            DorraRex.StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & DorraRex.strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' and AccountType='PL'"
            Dim dtData As DataTable = Connect.GetTable(DorraRex.StrSql)
            For Rowno As Integer = 0 To dtData.Rows.Count - 1
                If Rowno >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                    sprBSDetails_Sheet1.Rows.Count += 1
                End If
                sprBSDetails_Sheet1.Cells(Rowno, 0).Text = dtData.Rows(Rowno).Item("Discription").ToString
                ' The amount goes into Value as text and is not converted first.
                sprBSDetails_Sheet1.Cells(Rowno, 1).Value = dtData.Rows(Rowno).Item("Amount").ToString
            Next
        End If
        ' After filling, the detail grid's change logic runs once with Nothing arguments. The grid
        ' then takes focus with its first cell active, ready for entry.
        sprBSDetails_Change(Nothing, Nothing)
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

End Class
