' Saves and reloads one assessee's details for one assessment year: a director grid, an
' unlisted-shares grid, a secondary-adjustment tax summary with its payment grid, and a set of
' key/value flags. Each save runs the same steps. It deletes the stored rows matching
' intAssesseeNo and strAY, then selects the now-empty table to get its columns. It builds one new
' row per grid row or control and passes the table to Connect.UpdateDataSet with that same select
' text. The shared StrSql field carries each query from step to step, so it must not change
' between GetTable and UpdateDataSet. Change handlers keep derived grid cells and totals in step
' with user input.
Option Explicit On
Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

#Region "Unlisted Shares Details"

    Private Sub btnSaveUnlisted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveUnlisted.Click

        ''Unlisted Shares Details
        Dim drUnlisted As DataRow
        ' Saving replaces rather than merges: every stored director row for this assessee and year
        ' is removed first, and the grid's current contents become the full set.
        StrSql = "Delete from Ass_Company_Dir where AssesseeNo=" & _
            intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        ' After the delete this select returns no rows, but it gives dtUnlisted the table's
        ' columns so that NewRow has the right shape; StrSql must still hold this text when
        ' UpdateDataSet is called.
        StrSql = "select * from Ass_Company_Dir where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtUnlisted As DataTable = Connect.GetTable(StrSql)
        ' Each grid row from index 0 to NonEmptyRowCount - 1 becomes one database row, with cells
        ' read as plain text.
        For inti As Int16 = 0 To sprDirector_Sheet1.NonEmptyRowCount - 1
            drUnlisted = dtUnlisted.NewRow
            drUnlisted("AssesseeNo") = intAssesseeNo.ToString
            drUnlisted("AY") = strAY
            drUnlisted("DirName") = sprDirector_Sheet1.Cells(inti, 0).Text
            drUnlisted("ComType") = sprDirector_Sheet1.Cells(inti, 1).Text
            drUnlisted("DirPAN") = sprDirector_Sheet1.Cells(inti, 2).Text
            drUnlisted("ShareType") = sprDirector_Sheet1.Cells(inti, 3).Text
            drUnlisted("DirDIN") = sprDirector_Sheet1.Cells(inti, 4).Text()
            ' RowID is 1-based grid position, for example grid row 0 gets RowID 1;
            ' LoadDirectorDetails orders by RowID so rows come back in the order they were
            ' entered.
            drUnlisted("RowID") = (inti + 1).ToString
            dtUnlisted.Rows.Add(drUnlisted)
        Next
        Connect.UpdateDataSet(StrSql, dtUnlisted)
        ' The shares grid is saved with the same delete, select and rebuild steps as the director
        ' grid, reusing StrSql and the table variable.
        StrSql = "Delete from Ass_UnlistedShares where AssesseeNo=" & _
            intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        StrSql = "select * from Ass_UnlistedShares where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtUnlisted = New DataTable
        dtUnlisted = Connect.GetTable(StrSql)
        For inti As Int16 = 0 To sprUnlisted_Sheet1.NonEmptyRowCount - 1
            drUnlisted = dtUnlisted.NewRow
            drUnlisted("AssesseeNo") = intAssesseeNo.ToString
            drUnlisted("AY") = strAY
            drUnlisted("ComName") = sprUnlisted_Sheet1.Cells(inti, 0).Text
            drUnlisted("ComType") = sprUnlisted_Sheet1.Cells(inti, 1).Text
            drUnlisted("ComPAN") = sprUnlisted_Sheet1.Cells(inti, 2).Text
            ' Numeric cells go through Val, so an empty or non-numeric cell is stored as 0 instead
            ' of raising an error.
            drUnlisted("OP_Shares") = Val(sprUnlisted_Sheet1.Cells(inti, 3).Value)
            drUnlisted("OP_CostAqu") = Val(sprUnlisted_Sheet1.Cells(inti, 4).Value)
            drUnlisted("Acq_Shares") = Val(sprUnlisted_Sheet1.Cells(inti, 5).Value)
            ' The acquisition date is stored as the cell's display text, not parsed into a date
            ' value.
            drUnlisted("Acq_Date") = sprUnlisted_Sheet1.Cells(inti, 6).Text
            drUnlisted("Acq_FVPS") = Val(sprUnlisted_Sheet1.Cells(inti, 7).Value)
            drUnlisted("Acq_IssuePriceShare") = Val(sprUnlisted_Sheet1.Cells(inti, 8).Value)
            drUnlisted("Acq_PurchasePrice") = Val(sprUnlisted_Sheet1.Cells(inti, 9).Value)
            drUnlisted("ST_Shares") = Val(sprUnlisted_Sheet1.Cells(inti, 10).Value)
            drUnlisted("ST_SalesPrice") = Val(sprUnlisted_Sheet1.Cells(inti, 11).Value)
            drUnlisted("CB_Shares") = Val(sprUnlisted_Sheet1.Cells(inti, 12).Value)
            drUnlisted("CB_Acquisition") = Val(sprUnlisted_Sheet1.Cells(inti, 13).Value)
            drUnlisted("RowID") = (inti + 1).ToString
            dtUnlisted.Rows.Add(drUnlisted)
        Next
        Connect.UpdateDataSet(StrSql, dtUnlisted)
        dtUnlisted.Dispose()
        MsgBox("Data saved Successfully..")
    End Sub


    ''' <summary>
    ''' Copies director and share rows from the assessee picked in the combo for the current year.
    ''' Without a selection it only prompts and puts focus back on the combo.
    ''' </summary>
    Private Sub btnDirAntAssessee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirAntAssessee.Click
        If cboAnotherAssessee.SelectedIndex <> -1 Then
            LoadDirectorDetails(CType(cboAnotherAssessee.SelectedValue, Integer), strAY)
        Else
            MsgBox("Please select Assessee Name.")
            cboAnotherAssessee.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes stored rows into both grids starting at row 0 and does not clear them first, so grid
    ''' rows past the number loaded keep whatever they already held. Used both for another assessee
    ''' in the same year and for this assessee's previous year.
    ''' </summary>
    Private Sub LoadDirectorDetails(ByVal intDir As Integer, ByVal strAYDir As String)
        Dim dtUnlisted As DataTable
        StrSql = "select * from Ass_Company_Dir where AssesseeNo=" & intDir.ToString & _
            " and AY='" & strAYDir & "' order by RowID"
        dtUnlisted = Connect.GetTable(StrSql)
        For inti As Int16 = 0 To dtUnlisted.Rows.Count - 1
            ' Grows the grid so one row is always left after the last filled one. For example,
            ' with RowCount 3 and four rows to load: at inti 2 the test 2 >= 2 raises RowCount to
            ' 4, and at inti 3 the test 3 >= 3 raises it to 5.
            If inti >= sprDirector_Sheet1.RowCount - 1 Then
                sprDirector_Sheet1.RowCount += 1
            End If
            sprDirector_Sheet1.Cells(inti, 0).Text = dtUnlisted.Rows(inti).Item("DirName").ToString
            sprDirector_Sheet1.Cells(inti, 1).Text = dtUnlisted.Rows(inti).Item("ComType").ToString
            sprDirector_Sheet1.Cells(inti, 2).Text = dtUnlisted.Rows(inti).Item("DirPAN").ToString
            sprDirector_Sheet1.Cells(inti, 3).Text = dtUnlisted.Rows(inti).Item("ShareType").ToString
            sprDirector_Sheet1.Cells(inti, 4).Text = dtUnlisted.Rows(inti).Item("DirDIN").ToString
        Next

        StrSql = "select * from Ass_UnlistedShares where AssesseeNo=" & intDir.ToString & _
            " and AY='" & strAYDir & "' order by RowID"
        dtUnlisted = New DataTable
        dtUnlisted = Connect.GetTable(StrSql)
        For inti As Int16 = 0 To dtUnlisted.Rows.Count - 1
            If inti >= sprUnlisted_Sheet1.RowCount - 1 Then
                sprUnlisted_Sheet1.RowCount += 1
            End If
            sprUnlisted_Sheet1.Cells(inti, 0).Text = dtUnlisted.Rows(inti).Item("ComName").ToString
            sprUnlisted_Sheet1.Cells(inti, 1).Text = dtUnlisted.Rows(inti).Item("ComType").ToString
            sprUnlisted_Sheet1.Cells(inti, 2).Text = dtUnlisted.Rows(inti).Item("ComPAN").ToString
            ' When the year loaded equals the form's year, the opening shares and cost come from
            ' the stored opening columns. When another year is loaded, as with the previous-year
            ' button, they are taken from that year's closing columns, so last year's closing
            ' balance becomes this year's opening balance.
            If strAY = strAYDir Then
                sprUnlisted_Sheet1.Cells(inti, 3).Value = dtUnlisted.Rows(inti).Item("OP_Shares").ToString
                sprUnlisted_Sheet1.Cells(inti, 4).Value = dtUnlisted.Rows(inti).Item("OP_CostAqu").ToString
            Else
                sprUnlisted_Sheet1.Cells(inti, 3).Value = dtUnlisted.Rows(inti).Item("CB_Shares").ToString
                sprUnlisted_Sheet1.Cells(inti, 4).Value = dtUnlisted.Rows(inti).Item("CB_Acquisition").ToString
            End If
            sprUnlisted_Sheet1.Cells(inti, 5).Value = dtUnlisted.Rows(inti).Item("Acq_Shares").ToString
            sprUnlisted_Sheet1.Cells(inti, 6).Value = dtUnlisted.Rows(inti).Item("Acq_Date").ToString
            sprUnlisted_Sheet1.Cells(inti, 7).Value = dtUnlisted.Rows(inti).Item("Acq_FVPS").ToString
            sprUnlisted_Sheet1.Cells(inti, 8).Value = dtUnlisted.Rows(inti).Item("Acq_IssuePriceShare").ToString
            sprUnlisted_Sheet1.Cells(inti, 9).Value = dtUnlisted.Rows(inti).Item("Acq_PurchasePrice").ToString
            sprUnlisted_Sheet1.Cells(inti, 10).Value = dtUnlisted.Rows(inti).Item("ST_Shares").ToString
            sprUnlisted_Sheet1.Cells(inti, 11).Value = dtUnlisted.Rows(inti).Item("ST_SalesPrice").ToString
            ' The stored closing columns are copied as they are; they are only recomputed when
            ' sprUnlisted_Change runs for the row.
            sprUnlisted_Sheet1.Cells(inti, 12).Value = dtUnlisted.Rows(inti).Item("CB_Shares").ToString
            sprUnlisted_Sheet1.Cells(inti, 13).Value = dtUnlisted.Rows(inti).Item("CB_Acquisition").ToString

        Next
        dtUnlisted.Dispose()
    End Sub

    ''' <summary>
    ''' Loads this assessee's own rows from strPrevAY, carrying closing balances into the opening
    ''' columns through the year check in LoadDirectorDetails.
    ''' </summary>
    Private Sub btnDirPreYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirPreYear.Click

        LoadDirectorDetails(intAssesseeNo, strPrevAY)
    End Sub

    ''' <summary>
    ''' Recomputes the closing columns 12 and 13 after any other cell in the row changes. Edits to
    ''' columns 12 or 13 themselves are skipped, so a typed closing value stays until another cell
    ''' in that row changes.
    ''' </summary>
    Private Sub sprUnlisted_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprUnlisted.Change
        If e.Column = 12 Or e.Column = 13 Then
        Else
            ' Closing shares equal opening (col 3) plus acquired (col 5) minus sold (col 10). For
            ' example, 100 + 50 - 30 gives 120.
            sprUnlisted_Sheet1.Cells(e.Row, 12).Value = Val(sprUnlisted_Sheet1.Cells(e.Row, 3).Value) + Val(sprUnlisted_Sheet1.Cells(e.Row, 5).Value) - Val(sprUnlisted_Sheet1.Cells(e.Row, 10).Value)
            ' Closing cost equals opening cost (col 4) plus acquired shares times col 9, rounded
            ' to 2 places, minus sale price (col 11). For example, 5000 + 50 * 20 - 900 gives
            ' 5100.
            sprUnlisted_Sheet1.Cells(e.Row, 13).Value = Val(sprUnlisted_Sheet1.Cells(e.Row, 4).Value) + (Math.Round(Val(sprUnlisted_Sheet1.Cells(e.Row, 5).Value) * Val(sprUnlisted_Sheet1.Cells(e.Row, 9).Value), 2)) - Val(sprUnlisted_Sheet1.Cells(e.Row, 11).Value)
            ' A negative closing cost is clamped to zero. For example, 5000 + 1000 - 7000 gives
            ' -1000, which is stored as 0.
            If Val(sprUnlisted_Sheet1.Cells(e.Row, 13).Value) < 0 Then
                sprUnlisted_Sheet1.Cells(e.Row, 13).Value = 0
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Sets the item list of the column 3 dropdown in the PTI grid according to the year. For years
    ''' before 2020-21 it uses the shorter list and hides columns 0, 6 and 7.
    ''' </summary>
    Private Sub SchedulePTIItem()
        Dim strArrl() As String
        ' This is a plain string comparison, which orders years correctly only while every AY
        ' keeps the same "YYYY-YY" shape. For example, "2019-20" sorts before "2020-21".
        If strAY >= "2020-21" Then
            strArrl = New String() {"House Property", "STCG_Sec111A", "STCG_Others", "LTCG_Sec112A", "LTCG_Others", "Dividend", "Others", "Sec23FBB", "SectionBIncomeExmptDetails", "SectionCIncomeExmptDetails"}
        Else
            strArrl = New String() {"House Property", "Short Term Capital Gain", "Long Term Capital Gain", "Sec23FBB", "Other Sources", "SectionBIncomeExmptDetails", "SectionCIncomeExmptDetails"}
            sprPTI_Sheet1.Columns(0).Visible = False
            sprPTI_Sheet1.Columns(6).Visible = False
            sprPTI_Sheet1.Columns(7).Visible = False
        End If

        ' The combo cell is editable, so a user can type a value outside the list;
        ' single-character auto search jumps to the first item starting with the typed letter.
        ' MaxDrop of 12 is larger than either list (10 or 7 items).
        Dim ctler As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ctler.Items = strArrl
        ctler.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ctler.Editable = True
        ctler.ListWidth = 0
        ctler.MaxDrop = 12
        sprPTI_Sheet1.Columns(3).CellType = ctler

    End Sub

#Region "Tax Payable on Secondary Adj u/s 92 CE"

    ''' <summary>
    ''' Adds a row when the user advances past the last cell, so payment entry can continue without
    ''' a separate add-row action.
    ''' </summary>
    Private Sub sprTPSAPaymentDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTPSAPaymentDetails.Advance
        If e.AdvanceNext Then
            sprTPSAPaymentDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The computed boxes are also in the Handles list, so writing to them re-enters this handler,
    ''' which recomputes from the same primary amount. Worked example: 1000 gives tax 180, surcharge
    ''' Round(21.6) = 22, cess Round(0.04 * 202 = 8.08) = 8, and total 210. Math.Round here rounds
    ''' halves to the even number, for example 2.5 becomes 2.
    ''' </summary>
    Private Sub txtAmtPrimaryAdjUs92CE_2A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmtPrimaryAdjUs92CE_2A.TextChanged, txtAdditionalIncTax18PercAbove.TextChanged, txtSurcharge12Perc.TextChanged, txtHealthEducationCess.TextChanged, txtTotalAdditionalTax.TextChanged
        ' The Yes/No flag follows the amount alone: any positive value gives Yes, and zero, empty
        ' or negative gives No.
        If Val(txtAmtPrimaryAdjUs92CE_2A.Text) > 0 Then
            cboTPSA.Text = "Yes"
        Else
            cboTPSA.Text = "No"
        End If
        txtAdditionalIncTax18PercAbove.Text = Math.Round(Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18)
        txtSurcharge12Perc.Text = Math.Round(Val(txtAdditionalIncTax18PercAbove.Text) * 0.12)
        txtHealthEducationCess.Text = Math.Round(Val((Val(txtSurcharge12Perc.Text) + Val(txtAdditionalIncTax18PercAbove.Text)) * 0.04))
        txtTotalAdditionalTax.Text = Val(txtAdditionalIncTax18PercAbove.Text) + Val(txtSurcharge12Perc.Text) + Val(txtHealthEducationCess.Text)
        ' Net payable is not floored, so it goes negative when taxes paid exceed the total; with a
        ' total of 210 and 250 paid it is -40.
        txtNetTaxPayable.Text = Val(txtTotalAdditionalTax.Text) - Val(txtTaxesPaid.Text)
    End Sub

    ''' <summary>
    ''' Saves the summary as a single inserted row after deleting the old one, then saves the
    ''' payment grid with the delete, select and rebuild steps. Every numeric field passes through
    ''' Val, so blank boxes are written as 0.
    ''' </summary>
    Private Sub btnSaveTSPA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTSPA.Click
        StrSql = "Delete from ScheduleTSPADtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        StrSql = "Insert into ScheduleTSPADtls " & _
            "(AssesseeNo,AY,AmtPrimaryAdjUs92CE_2A,AdditionalIncTax18PercAbove,Surcharge12Perc,HealthEducationCess,TotalAdditionalTax,TaxesPaid,NetTaxPayable)" & _
            "values(" & intAssesseeNo.ToString & ",'" & _
            strAY & "'," & _
            Val(txtAmtPrimaryAdjUs92CE_2A.Text).ToString & "," & _
            Val(txtAdditionalIncTax18PercAbove.Text).ToString & "," & _
            Val(txtSurcharge12Perc.Text).ToString & "," & _
            Val(txtHealthEducationCess.Text).ToString & "," & _
            Val(txtTotalAdditionalTax.Text).ToString & "," & _
            Val(txtTaxesPaid.Text).ToString & "," & _
            Val(txtNetTaxPayable.Text).ToString & ")"

        Connect.RunSql(StrSql)

        StrSql = "Delete from ScheduleTSPA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Connect.RunSql(StrSql)
        StrSql = "select * from ScheduleTSPA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim drScheduleTSPA As DataRow
        Dim dtScheduleTSPA As DataTable = Connect.GetTable(StrSql)

        ' One database row per grid row up to NonEmptyRowCount; only the amount is converted with
        ' Val, and the date and other fields are kept as text.
        For inti As Int16 = 0 To sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1
            drScheduleTSPA = dtScheduleTSPA.NewRow
            drScheduleTSPA("AssesseeNo") = intAssesseeNo.ToString
            drScheduleTSPA("AY") = strAY
            drScheduleTSPA("BankName") = sprTPSAPaymentDetails_Sheet1.Cells(inti, 0).Text
            drScheduleTSPA("BranchName") = sprTPSAPaymentDetails_Sheet1.Cells(inti, 1).Text
            drScheduleTSPA("BSRCode") = sprTPSAPaymentDetails_Sheet1.Cells(inti, 2).Text
            drScheduleTSPA("DepositDate") = sprTPSAPaymentDetails_Sheet1.Cells(inti, 3).Text
            drScheduleTSPA("ChallanSrNo") = sprTPSAPaymentDetails_Sheet1.Cells(inti, 4).Text
            drScheduleTSPA("Amount") = Val(sprTPSAPaymentDetails_Sheet1.Cells(inti, 5).Value)
            dtScheduleTSPA.Rows.Add(drScheduleTSPA)
        Next
        Connect.UpdateDataSet(StrSql, dtScheduleTSPA)
    End Sub

    ''' <summary>
    ''' Re-adds column 5 of all payment rows on each edit, then recomputes net payable with the same
    ''' formula as the tax handler.
    ''' </summary>
    Private Sub sprTPSAPaymentDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTPSAPaymentDetails.EditChange
        ' Clearing the box first makes the running sum start from Val("") = 0 instead of adding
        ' onto the previous total.
        txtTaxesPaid.Text = ""
        For intj As Int16 = 0 To sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1
            txtTaxesPaid.Text = Val(txtTaxesPaid.Text) + Val(sprTPSAPaymentDetails_Sheet1.Cells(intj, 5).Value)
        Next
        txtNetTaxPayable.Text = Val(txtTotalAdditionalTax.Text) - Val(txtTaxesPaid.Text)

    End Sub

#End Region

#Region "Active Spread"

    ''' <summary>
    ''' Each handler in this region points the shared activeSpread field at the grid the mouse went
    ''' down on, so code that reads that field acts on the most recently clicked grid.
    ''' </summary>
    Private Sub sprFF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFF.MouseDown
        activeSpread = sprFF
    End Sub

    Private Sub sprFG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFG.MouseDown
        activeSpread = sprFG
    End Sub

    Private Sub sprFE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFE.MouseDown
        activeSpread = sprFE
    End Sub

    Private Sub sprPTI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub

    Private Sub sprPortuguese_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPortuguese.MouseDown
        activeSpread = sprPortuguese
    End Sub

    Private Sub sprSchICDS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    Private Sub sprTPSAPaymentDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTPSAPaymentDetails.MouseDown
        activeSpread = sprTPSAPaymentDetails
    End Sub


#End Region

#Region "Entities which are having their Venture Capital Fund"

    ''' <summary>
    ''' Stores 17 settings as key/value rows: DescDtls holds a fixed key string and DescValue holds
    ''' the text of the matching control. The delete removes every ITRGenInfo row for this assessee
    ''' and year, including any keys not written again here.
    ''' </summary>
    Private Sub btnITR5Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnITR5Info.Click
        StrSql = "Delete from ITRGenInfo where AssesseeNo=" & _
            intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "select * from ITRGenInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        Dim dtITR5Info As DataTable = Connect.GetTable(StrSql)
        Dim drITR5Info As DataRow
        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        ' The key string is the only link between a stored value and its control, so changing a
        ' key here breaks reading back values saved under the old key.
        drITR5Info("DescDtls") = "PvtDiscTrustShareFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustShareFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "PvtDiscTrustBusIncFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustBusIncFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "PvtDiscTrustWillFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustWillFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "PvtDiscTrustBasicFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustBasicFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "PvtDiscTrustReceivableFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustReceivableFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "PvtDiscTrustRelativesFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustRelativesFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "PvtDiscTrustBusProfFlg"
        drITR5Info("DescValue") = cboPvtDiscTrustBusProfFlg.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "ForeignExchangeFlag"
        drITR5Info("DescValue") = cboForeignExchangeFlag.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "NRIPE"
        drITR5Info("DescValue") = cboNRIPE.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "Sec115UB"
        drITR5Info("DescValue") = cboSec115UB.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        ' Free-text fields are stored exactly as typed, including an empty string when nothing was
        ' entered.
        drITR5Info("DescDtls") = "RecgnNumAllottedByDPIIT"
        drITR5Info("DescValue") = txtRecgnNumAllottedByDPIIT.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "BusinessTrustFlag"
        drITR5Info("DescValue") = cboBusinessTrustFlag.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "StartUpDPIITFlag"
        drITR5Info("DescValue") = cboStartUpDPIITFlag.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "InterMinisterialCertFlag"
        drITR5Info("DescValue") = cboInterMinisterialCertFlag.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "CertificationNumber"
        drITR5Info("DescValue") = txtCertificationNumber.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        ' The key stored here differs from the control name cboMSMEFlag; lookups must use
        ' "RecognizedasMSME".
        drITR5Info("DescDtls") = "RecognizedasMSME"
        drITR5Info("DescValue") = cboMSMEFlag.Text
        dtITR5Info.Rows.Add(drITR5Info)

        drITR5Info = dtITR5Info.NewRow
        drITR5Info("AssesseeNo") = intAssesseeNo.ToString
        drITR5Info("AY") = strAY
        drITR5Info("DescDtls") = "MSMERegistrationNo"
        drITR5Info("DescValue") = txtMSMERegistrationNo.Text
        dtITR5Info.Rows.Add(drITR5Info)

        Connect.UpdateDataSet(StrSql, dtITR5Info)
        ShowMessage("Data Saved Successfully..")

    End Sub

    ''' <summary>
    ''' The certification number can be edited only while the flag is "Yes". Making the box
    ''' read-only does not clear it, so an earlier number is still saved by btnITR5Info_Click.
    ''' </summary>
    Private Sub cboInterMinisterialCertFlag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInterMinisterialCertFlag.SelectedIndexChanged
        If cboInterMinisterialCertFlag.Text = "Yes" Then
            txtCertificationNumber.ReadOnly = False
        Else
            txtCertificationNumber.ReadOnly = True
        End If
    End Sub

#End Region

End Class
