Partial Class frmForm10E
    Inherits System.Windows.Forms.Form

    Private Sub frmForm10E_Load(sender As System.Object, e As System.EventArgs)
        ' Any error shows a message and resumes at L0, which exits the handler, so every step
        ' after the failing one is skipped.
        On Error GoTo L1
        Dim StrSql As String = ""

        btn10E_Click(sender, e)

        TextBackColor(Panel1)
        MouseLeaveEvent(btn10E)
        MouseLeaveEvent(btnAnnexureI)
        MouseLeaveEvent(btnAnnexureII)
        MouseLeaveEvent(btnAnnexureIIA)
        MouseLeaveEvent(btnAnnexureIII)
        MouseLeaveEvent(btnAnnexureIV)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnUpload)
        MouseLeaveEvent(btnClose)
        TextBackColor(txtYear)

        lblFY.Text = strAY
        txtAY.Text = strAY
        txtYear.Text = strAYLeft

        cboState.Items.AddRange(arrStateList)

        ' Only row 0 is read; with no assessee row, the name, address, PAN and status fields are
        ' left untouched.
        If dtAssessee.Rows.Count > 0 Then
            txtName.Text = dtAssessee.Rows(0).Item("AssesseeName").ToString()
            txtVerificationName.Text = dtAssessee.Rows(0).Item("AssesseeName").ToString()

            txtFlat.Text = dtAssessee.Rows(0).Item("PAFlat").ToString()
            txtPeremises.Text = dtAssessee.Rows(0).Item("PAPremises").ToString().Trim()
            txtRoad.Text = dtAssessee.Rows(0).Item("PARoad").ToString().Trim()
            txtArea.Text = dtAssessee.Rows(0).Item("PAArea").ToString().Trim()
            ' Town and district are appended directly to each other in one box.
            txtTown.Text = dtAssessee.Rows(0).Item("PATown").ToString().Trim() & dtAssessee.Rows(0).Item("PADistrict").ToString().Trim()
            txtPin.Text = dtAssessee.Rows(0).Item("PAPin").ToString().Trim()
            cboState.Text = dtAssessee.Rows(0).Item("PAState").ToString().Trim()

            txtPAN.Text = dtAssessee.Rows(0).Item("PAN").ToString()
            cboResStatus.Text = dtAssessee.Rows(0).Item("ResidentialStatus").ToString()
        End If

        ' The annexure grids must be filled before the empty checks below, or every checkbox would
        ' be ticked.
        CheckForm10E()
        CheckForm10EAnnexureTable()

        FillAnnexureDetails()

        GraduityDetails()

        ' Checkbox index 0 follows sprTable_Sheet1, which FillAnnexureDetails fills with the
        ' arrears rows; indexes 1 to 4 follow Annexures II, IIA, III and IV.
        If sprTable_Sheet1.NonEmptyRowCount = 0 Then
            chkAnnexure.SetItemChecked(0, True)
        End If
        If sprAnnexureII_Sheet1.NonEmptyRowCount = 0 Then
            chkAnnexure.SetItemChecked(1, True)
        End If
        If sprAnnexureIIA_Sheet1.NonEmptyRowCount = 0 Then
            chkAnnexure.SetItemChecked(2, True)
        End If
        If sprAnnexureIII_Sheet1.NonEmptyRowCount = 0 Then
            chkAnnexure.SetItemChecked(3, True)
        End If
        If sprAnnexureIV_Sheet1.NonEmptyRowCount = 0 Then
            chkAnnexure.SetItemChecked(4, True)
        End If

        SetSpreadAlternatingRowColor(sprAnnexureI_Sheet1)
        SetSpreadAlternatingRowColor(sprTable_Sheet1)

L0:
        Exit Sub
L1:
        MsgBox("Error at frmForm10E:frmForm10E_Load" & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    Private Sub FillCompensationDtls()
    End Sub

    ''' <summary>
    ''' Chooses the target annexure for compensation rows. It uses IIA when the SalPerk row shows at
    ''' least 15 years of service, and III otherwise or when no row exists.
    ''' </summary>
    Private Sub GraduityDetails()
        Dim blnVisible As Boolean = False
        StrSql = "select GratuityRec,PeriodServiceY,TotArrears from SalPerk where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        Dim dtPerk As DataTable = Connect.GetTable(StrSql)
        If dtPerk.Rows.Count > 0 Then
            If Val(dtPerk.Rows(0).Item("PeriodServiceY").ToString()) >= 15 Then
                txtGratuityAnxIIA.Text = Val(dtPerk.Rows(0).Item("GratuityRec").ToString())
                ' Total income is IncomeAfterSetOff plus LTCGAfterSetOff from row 0 of
                ' dtTaxDetails. The tax figure comes from the tax detail form's tax-plus-cess box.
                txtTotalIncAnxIIA.Text = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString()) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString())
                txtTaxAnxIIA.Text = Val(frmTaxDetail.txtTaxPlusCess.Text)
                If Val(txtTotalIncAnxIIA.Text) > 0 Then
                    ' The average rate is a fraction, not a percentage: tax 50000 over income
                    ' 500000 gives 0.1.
                    txtAvgRateAnxIIA.Text = Val(txtTaxAnxIIA.Text) / Val(txtTotalIncAnxIIA.Text)
                Else
                    txtAvgRateAnxIIA.Text = 0
                End If
                ' Continuing the example, gratuity 200000 times 0.1 gives a tax payable of 20000,
                ' rounded to a whole number.
                txtTaxPayableAnxIIA.Text = Math.Round(Val(txtGratuityAnxIIA.Text) * Val(txtAvgRateAnxIIA.Text))
            Else
                blnVisible = True
            End If
        Else
            blnVisible = True
        End If

        If blnVisible = True Then
            ' FillCompensationDtls has an empty body, so this call changes nothing.
            FillCompensationDtls()
        End If

        StrSql = "Select TaxableAY,TaxableIncome,TaxableCompensation,TaxPayable,AverageTaxRate from SalCompensation where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "' order by TaxableAY"
        Dim dtComp As DataTable
        dtComp = New DataTable
        dtComp = Connect.GetTable(StrSql)
        For i As Int16 = 0 To dtComp.Rows.Count - 1
            ' Rows whose TaxableAY has four or fewer characters are skipped. Grid rows are indexed
            ' by the data row number, so a skipped row leaves a blank grid row.
            If dtComp.Rows(i).Item("TaxableAY").ToString().Length > 4 Then
                If blnVisible = True Then
                    ' The grid grows once the index reaches its last row, keeping one spare row.
                    ' With RowCount 3, i = 2 raises it to 4.
                    If i >= sprAnnexureIII_Sheet1.RowCount - 1 Then
                        sprAnnexureIII_Sheet1.RowCount += 1
                    End If
                    sprAnnexureIII_Sheet1.Cells(i, 0).Text = dtComp.Rows(i).Item("TaxableAY").ToString()
                    sprAnnexureIII_Sheet1.Cells(i, 1).Text = Val(dtComp.Rows(i).Item("TaxableIncome").ToString())
                    sprAnnexureIII_Sheet1.Cells(i, 2).Text = Val(dtComp.Rows(i).Item("TaxableCompensation").ToString())
                    sprAnnexureIII_Sheet1.Cells(i, 3).Text = Val(dtComp.Rows(i).Item("TaxPayable").ToString())
                    sprAnnexureIII_Sheet1.Cells(i, 4).Text = Val(dtComp.Rows(i).Item("AverageTaxRate").ToString())
                Else
                    If i >= sprAnnexureIIA_Sheet1.RowCount - 1 Then
                        sprAnnexureIIA_Sheet1.RowCount += 1
                    End If
                    sprAnnexureIIA_Sheet1.Cells(i, 0).Text = dtComp.Rows(i).Item("TaxableAY").ToString()
                    sprAnnexureIIA_Sheet1.Cells(i, 1).Text = Val(dtComp.Rows(i).Item("TaxableIncome").ToString())
                    sprAnnexureIIA_Sheet1.Cells(i, 2).Text = Val(dtComp.Rows(i).Item("TaxableCompensation").ToString())
                    sprAnnexureIIA_Sheet1.Cells(i, 3).Text = Val(dtComp.Rows(i).Item("TaxPayable").ToString())
                    sprAnnexureIIA_Sheet1.Cells(i, 4).Text = Val(dtComp.Rows(i).Item("AverageTaxRate").ToString())
                End If
            End If
        Next

        ' Item 10 is the sum of column 4 (the average tax rate) over the non-empty IIA rows; Val
        ' turns blank or non-numeric cells into 0.
        txtItem10AnxIIA.Text = "0"
        For i = 0 To sprAnnexureIIA_Sheet1.NonEmptyRowCount - 1
            txtItem10AnxIIA.Text = Val(txtItem10AnxIIA.Text) + Val(sprAnnexureIIA_Sheet1.Cells(i, 4).Value)
        Next i

        ' The change handler is called directly so that Annexure III recomputes after the
        ' programmatic fill.
        sprAnnexureIII_Change(Nothing, Nothing)
    End Sub

    Private Sub FillAnnexureDetails()
        '----------------Fill Annexure I details
        StrSql = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        Dim dtArrears As DataTable = Connect.GetTable(StrSql)
        ' Each SalArrears row fills one grid row in query order, using the same spare-row growth
        ' rule as the compensation grids.
        For i As Int16 = 0 To dtArrears.Rows.Count - 1
            If i >= sprTable_Sheet1.RowCount - 1 Then
                sprTable_Sheet1.RowCount += 1
            End If
            sprTable_Sheet1.Cells(i, 0).Text = dtArrears.Rows(i).Item("PreviousYear").ToString()
            sprTable_Sheet1.Cells(i, 1).Value = dtArrears.Rows(i).Item("TaxableIncome").ToString()
            sprTable_Sheet1.Cells(i, 2).Value = dtArrears.Rows(i).Item("Arrears").ToString()
            sprTable_Sheet1.Cells(i, 3).Value = dtArrears.Rows(i).Item("TotalIncome").ToString()
            sprTable_Sheet1.Cells(i, 4).Value = dtArrears.Rows(i).Item("TaxColCAftRebate").ToString()
            sprTable_Sheet1.Cells(i, 5).Value = dtArrears.Rows(i).Item("TaxColEAftRebate").ToString()
            sprTable_Sheet1.Cells(i, 6).Value = dtArrears.Rows(i).Item("TotalArrears").ToString()
        Next
        ' A synthetic change event at cell 0,0 makes the table recompute its totals from the
        ' loaded arrears.
        sprTable_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTable), 0, 0))
    End Sub

End Class
