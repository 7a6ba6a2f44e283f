' Fills the business and other-details form from three sources: the previous assessment year's
' saved rows in the database, a JSON prefill file chosen by the user, and sums over the current
' year's audit-report tables. Database reads build SQL text from the shared assessee number and
' year fields. They pass it to GetTable or Connect.GetSqlvalue, then copy values cell by cell into
' spreadsheet grids, combo boxes and text boxes. After a grid is bulk-filled, its change handler
' is called directly with Nothing arguments so derived cells are recomputed once. The DDT grid's
' edit handler recalculates one row's chained totals while a cell is edited, and the tab click
' handler resizes grids to their page when a tab is chosen.
Imports BriteRex.API21
Imports Newtonsoft.Json
Imports System.IO

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies item names, units and closing stock from the previous assessment year (strPrevAY)
    ''' into the trading, raw-material and finished-product grids, one table per grid. Rows are
    ''' written from row 0 over whatever the grid already holds.
    ''' </summary>
    Private Sub btnCopyQDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyQDetails.Click
        ' An Int16 counter caps each loop at 32767 rows; a larger table would overflow it.
        Dim intCnt As Int16

        ' The assessee number goes into the query as a bare number and the year inside quotes.
        StrSql = "select * from Form3CDGoodsTraded where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        Dim itr As DataTable
        itr = GetTable(StrSql)

        ' An empty result skips the loop body, so the grid keeps its rows, but its change handler
        ' below still runs.
        For intCnt = 0 To itr.Rows.Count - 1
            ' Keeps one spare row after the row being written: with RowCount 2, writing row 0 adds
            ' nothing, while writing row 1 (1 >= 1) grows the grid to 3.
            If intCnt >= sprTrading_Sheet1.RowCount - 1 Then
                sprTrading_Sheet1.RowCount += 1
            End If
            sprTrading_Sheet1.Cells(intCnt, 0).Text = itr.Rows(intCnt).Item("ItemName").ToString
            sprTrading_Sheet1.Cells(intCnt, 1).Text = itr.Rows(intCnt).Item("UnitOfMeasure").ToString
            sprTrading_Sheet1.Cells(intCnt, 2).Text = itr.Rows(intCnt).Item("ClosingStock").ToString
            ' The prior year's closing stock is written to both column 2 and column 5; the
            ' manufacturing grids below use columns 2 and 6 instead.
            sprTrading_Sheet1.Cells(intCnt, 5).Text = itr.Rows(intCnt).Item("ClosingStock").ToString

        Next
        ' Calls the trading grid's change handler once, with Nothing for sender and args, so
        ' anything it derives from the filled cells is refreshed; that handler has to accept
        ' Nothing for both.
        sprTrading_Change(Nothing, Nothing)

        itr.Clear()
        itr = New DataTable
        StrSql = "select * from Form3CDRawMaterials where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        itr = GetTable(StrSql)

        ' Same fill as the trading grid, except that closing stock also goes to column 6 here.
        For intCnt = 0 To itr.Rows.Count - 1
            If intCnt >= sprRawManufacturing_Sheet1.RowCount - 1 Then
                sprRawManufacturing_Sheet1.RowCount += 1
            End If
            sprRawManufacturing_Sheet1.Cells(intCnt, 0).Text = itr.Rows(intCnt).Item("ItemName").ToString
            sprRawManufacturing_Sheet1.Cells(intCnt, 1).Text = itr.Rows(intCnt).Item("UnitOfMeasure").ToString
            sprRawManufacturing_Sheet1.Cells(intCnt, 2).Text = itr.Rows(intCnt).Item("ClosingStock").ToString
            sprRawManufacturing_Sheet1.Cells(intCnt, 6).Text = itr.Rows(intCnt).Item("ClosingStock").ToString
        Next
        ' Refreshes the raw-material grid's derived cells once, after all its rows are written.
        sprRawManufacturing_Change(Nothing, Nothing)

        itr.Clear()
        itr = New DataTable
        ' Finished products use the same column layout as raw materials.
        StrSql = "select * from Form3CDFinishedProducts where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString & "'"
        itr = GetTable(StrSql)

        For intCnt = 0 To itr.Rows.Count - 1
            If intCnt >= sprFinishedManufacturing_Sheet1.RowCount - 1 Then
                sprFinishedManufacturing_Sheet1.RowCount += 1
            End If
            sprFinishedManufacturing_Sheet1.Cells(intCnt, 0).Text = itr.Rows(intCnt).Item("ItemName").ToString
            sprFinishedManufacturing_Sheet1.Cells(intCnt, 1).Text = itr.Rows(intCnt).Item("UnitOfMeasure").ToString
            sprFinishedManufacturing_Sheet1.Cells(intCnt, 2).Text = itr.Rows(intCnt).Item("ClosingStock").ToString
            sprFinishedManufacturing_Sheet1.Cells(intCnt, 6).Text = itr.Rows(intCnt).Item("ClosingStock").ToString
        Next
        sprFinishedManufacturing_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Recomputes one row of the DDT grid whenever a cell in it is edited. Column 3 is column 1
    ''' minus column 2. When auto mode is on, columns 4 to 6 are derived from it in a chain, and
    ''' columns 7, 9 and 11 are then sums and differences. Val turns blank or non-numeric cells into
    ''' 0, so a partly filled row still computes.
    ''' </summary>
    Private Sub sprBBSDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBBSDetails.EditChange

        sprBBSDetails_Sheet1.Cells(e.Row, 3).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 1).Value) - Val(sprBBSDetails_Sheet1.Cells(e.Row, 2).Value)

        If chkDDTAuto.Checked = True Then ' if user wants auto calculate DDT payable
            ' Example: 1000 in column 1 and 200 in column 2 give 800 in column 3 and 160 here.
            ' Then Math.Round(160 * 0.12) = 19 goes in column 5, and column 6 is (160 + 19) times
            ' the shared cess rate, rounded. Math.Round sends halves to the nearest even whole
            ' number.
            sprBBSDetails_Sheet1.Cells(e.Row, 4).Value = Math.Round(Val(sprBBSDetails_Sheet1.Cells(e.Row, 3).Value) * 0.2)
            sprBBSDetails_Sheet1.Cells(e.Row, 5).Value = Math.Round(Val(sprBBSDetails_Sheet1.Cells(e.Row, 4).Value) * 0.12)
            sprBBSDetails_Sheet1.Cells(e.Row, 6).Value = Math.Round((Val(sprBBSDetails_Sheet1.Cells(e.Row, 4).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 5).Value)) * BriteRexMain.dblCessRate)
        End If

        ' Column 7 adds columns 4 to 6 whether they were auto-computed or typed by hand, so with
        ' auto mode off the user's own values flow through; in the example above it is 160 + 19 +
        ' column 6.
        sprBBSDetails_Sheet1.Cells(e.Row, 7).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 4).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 5).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 6).Value)
        sprBBSDetails_Sheet1.Cells(e.Row, 9).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 7).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 8).Value)

        ' Each step reads the cell written just before it (7 feeds 9, 9 feeds 11), so these lines
        ' must stay in this order.
        sprBBSDetails_Sheet1.Cells(e.Row, 11).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 9).Value) - Val(sprBBSDetails_Sheet1.Cells(e.Row, 10).Value)

    End Sub

    ''' <summary>
    ''' Shows the audit-report fill button only on the first tab. For tabs 3 to 7 it sets each
    ''' grid's width to its container's width less 50, measured at click time.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Hiding first means every tab other than 0 leaves the button hidden.
        picFillfromAuditReport.Visible = False
        If TabControl1.SelectedIndex = 0 Then
            picFillfromAuditReport.Visible = True
        ElseIf TabControl1.SelectedIndex = 3 Then
            sprHolding.Width = TabPage4.Width - 50
            sprSubsidiary.Width = TabPage4.Width - 50

        ElseIf TabControl1.SelectedIndex = 4 Then ' Business / Trade Organisation
            ' Tab 4 sizes its grids against the panel rather than the tab page.
            sprAmalgamatedCpy.Width = pnlBusinessOrganisation.Width - 50
            sprAmalgamatingDetails.Width = pnlBusinessOrganisation.Width - 50
            sprDemergedCpy.Width = pnlBusinessOrganisation.Width - 50
            sprResultingCpy.Width = pnlBusinessOrganisation.Width - 50

        ElseIf TabControl1.SelectedIndex = 5 Then ' Other info
            sprKeyPersons.Width = TabPage6.Width - 50
            sprOwnership.Width = TabPage6.Width - 50
            sprFrnCompImmediatePrntCompDtls.Width = TabPage6.Width - 50
            sprFrnCompUltimatePrntCompDtls.Width = TabPage6.Width - 50

        ElseIf TabControl1.SelectedIndex = 6 Then
            sprShareholderInfo.Width = TabPage7.Width - 50

        ElseIf TabControl1.SelectedIndex = 7 Then 'DDT

            sprDDTDetails.Width = TabPage8.Width - 50
            sprBBSDetails.Width = TabPage8.Width - 50

        End If

    End Sub

    ''' <summary>
    ''' Copies the previous year's nature-of-company answers into the combo boxes and text fields.
    ''' Only the first matching row is used; with no row, the controls keep their current values.
    ''' </summary>
    Private Sub btnCopyNature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyNature.Click
        StrSql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
        Dim itr As DataTable
        itr = GetTable(StrSql)
        If itr.Rows.Count > 0 Then
            cboIsPublicSectorCpy.Text = itr.Rows(0).Item("IsPublicSectorCpy").ToString
            cboIsCpyOwnedByRBI.Text = itr.Rows(0).Item("IsCpyOwnedByRBI").ToString
            cboIsCpyNotLessThan40Per.Text = itr.Rows(0).Item("IsCpyNotLessThan40Per").ToString
            cboIsPublicSectorCpy3.Text = itr.Rows(0).Item("IsPublicSectorCpy3").ToString
            cboIsBankingCpy.Text = itr.Rows(0).Item("IsBankingCpy").ToString
            cboIsRandDRegisteredCpy.Text = itr.Rows(0).Item("IsRandDRegisteredCpy").ToString
            cboisNonBankingFinInst.Text = itr.Rows(0).Item("isNonBankingFinInst").ToString
            cboCompanyUnlistedFlag.Text = itr.Rows(0).Item("CompanyUnlistedFlag").ToString
            cboSchSH1.Text = itr.Rows(0).Item("CompanySH1Flag").ToString
            cboSchAL1.Text = itr.Rows(0).Item("CompanyAL1Flag").ToString
            cboSchAL2.Text = itr.Rows(0).Item("CompanyAL2Flag").ToString
            cbo90A1.Text = itr.Rows(0).Item("ResidentSec90").ToString
            cboRegistratedLaw.Text = itr.Rows(0).Item("RegistratedLaw").ToString
            cboIAS.Text = itr.Rows(0).Item("FinancialStmtFlag").ToString
            cboIsIfsc.Text = itr.Rows(0).Item("IsIfsc").ToString
            cboSec581AFlag.Text = itr.Rows(0).Item("Sec581AFlag").ToString
            cboStartUpDPIITFlag.Text = itr.Rows(0).Item("StartUpDPIITFlag").ToString
            txtRecgnNumAllottedByDPIIT.Text = itr.Rows(0).Item("RecgnNumAllottedByDPIIT").ToString
            cboInterMinisterialCertFlag.Text = itr.Rows(0).Item("InterMinisterialCertFlag").ToString
            txtCertificationNumber.Text = itr.Rows(0).Item("InterMinisterialCert").ToString
            cboForm2AccordPara5DPIITFlag.Text = itr.Rows(0).Item("Form2AccordPara5DPIITFlag").ToString
            mskDateOfFilingForm2.Text = itr.Rows(0).Item("DateOfFilingForm2").ToString

        End If

    End Sub

    ''' <summary>
    ''' Imports a JSON prefill file and copies key persons, shareholders, holding and subsidiary
    ''' companies, accounting methods and auditor details into the form. Each section is filled only
    ''' when its part of the file is present.
    ''' </summary>
    Private Sub picPrefil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrefil.Click
        Dim dgbResult As System.Windows.Forms.DialogResult
        Dim intCnt As Int32 = 0
        Dim _ITR As New ITR6Prefill.Rootobject

        Dim fileDialog As New OpenFileDialog()
        fileDialog.Filter = "Json File (*.json)|*.json"
        fileDialog.FilterIndex = 0
        dgbResult = fileDialog.ShowDialog()

        ' Only Cancel stops the import; any other dialog result goes on to read the chosen file.
        If dgbResult = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim strData As String = System.IO.File.ReadAllText(fileDialog.FileName)
        ' The file is mapped onto the prefill object; a malformed file throws here before any
        ' control is changed.
        _ITR = JsonConvert.DeserializeObject(Of ITR6Prefill.Rootobject)(strData)

        ' Without the last-filed return section nothing is imported and no message is shown.
        If _ITR.lastFiledITR Is Nothing Then Exit Sub

        If Not IsNothing(_ITR.lastFiledITR.partAGEN2For6) Then
            If Not IsNothing(_ITR.lastFiledITR.partAGEN2For6.KeyPersons) Then
                ' Setting RowCount to 0 and then 2 drops all existing key-person rows and starts
                ' from two blank ones, so the import replaces rather than merges.
                sprKeyPersons_Sheet1.RowCount = 0
                sprKeyPersons_Sheet1.RowCount = 2
                intCnt = 0
                For Each Keyperson In _ITR.lastFiledITR.partAGEN2For6.KeyPersons
                    ' With this growth rule, n persons leave the grid with n + 1 rows, or two rows
                    ' if there are none.
                    If intCnt >= sprKeyPersons_Sheet1.RowCount - 1 Then
                        sprKeyPersons_Sheet1.RowCount += 1
                    End If
                    sprKeyPersons_Sheet1.Cells(intCnt, 0).Text = Keyperson.PersonName
                    sprKeyPersons_Sheet1.Cells(intCnt, 1).Text = Keyperson.KeyPerPAN
                    sprKeyPersons_Sheet1.Cells(intCnt, 2).Value = Keyperson.Designation
                    sprKeyPersons_Sheet1.Cells(intCnt, 3).Text = Keyperson.DirectorIdNo
                    sprKeyPersons_Sheet1.Cells(intCnt, 4).Text = Keyperson.AddressDetailWithZipCode.addrDetail
                    sprKeyPersons_Sheet1.Cells(intCnt, 5).Text = Keyperson.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprKeyPersons_Sheet1.Cells(intCnt, 6).Text = DecodeState(Keyperson.AddressDetailWithZipCode.stateCode)
                    sprKeyPersons_Sheet1.Cells(intCnt, 7).Text = CStr(Keyperson.AddressDetailWithZipCode.pinCode)
                    ' Only country code 91 is written as "INDIA-91"; any other code leaves the
                    ' cell blank.
                    sprKeyPersons_Sheet1.Cells(intCnt, 8).Text = CStr(IIf(Keyperson.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", ""))
                    intCnt = intCnt + 1
                Next
            End If

            If Not IsNothing(_ITR.lastFiledITR.partAGEN2For6.ShareHolderInfo) Then
                ' Shareholders replace the grid's rows the same way key persons do.
                sprShareholderInfo_Sheet1.RowCount = 0
                sprShareholderInfo_Sheet1.RowCount = 2
                intCnt = 0
                For Each ShareHolder In _ITR.lastFiledITR.partAGEN2For6.ShareHolderInfo

                    If intCnt >= sprShareholderInfo_Sheet1.RowCount - 1 Then
                        sprShareholderInfo_Sheet1.RowCount += 1
                    End If

                    sprShareholderInfo_Sheet1.Cells(intCnt, 0).Text = ShareHolder.ShareHolderInfoName
                    sprShareholderInfo_Sheet1.Cells(intCnt, 1).Text = ShareHolder.AddressDetailWithZipCode.addrDetail
                    sprShareholderInfo_Sheet1.Cells(intCnt, 2).Text = ShareHolder.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprShareholderInfo_Sheet1.Cells(intCnt, 3).Text = DecodeState(ShareHolder.AddressDetailWithZipCode.stateCode)
                    sprShareholderInfo_Sheet1.Cells(intCnt, 4).Text = CStr(ShareHolder.AddressDetailWithZipCode.pinCode)
                    ' Columns are not filled in order: country goes to column 7, PAN to column 6
                    ' and share percentage to column 5.
                    sprShareholderInfo_Sheet1.Cells(intCnt, 7).Text = CStr(IIf(ShareHolder.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", ""))
                    sprShareholderInfo_Sheet1.Cells(intCnt, 6).Text = ShareHolder.ShareHolderPAN
                    ' The percentage is stored as a fraction: 25.5 becomes 0.255. Val reads a
                    ' leading number and gives 0 for blank text.
                    sprShareholderInfo_Sheet1.Cells(intCnt, 5).Value = Val(ShareHolder.PercentageOfShare) / 100

                    intCnt = intCnt + 1
                Next

            End If
            ' The holding and subsidiary grids are not reset first, so rows are overwritten from
            ' row 0 and any rows beyond the imported count keep their earlier contents.
            If Not IsNothing(_ITR.lastFiledITR.partAGEN2For6.HoldingStatus) Then
                intCnt = 0
                If _ITR.lastFiledITR.partAGEN2For6.HoldingStatus.NatOfCompFlg <> "" Then
                    ' The file's nature flag counts from one while the combo index counts from
                    ' zero: "1" selects index 0 and "3" selects index 2. A non-numeric flag makes
                    ' CInt throw.
                    cboCompanyNature.SelectedIndex = CInt(_ITR.lastFiledITR.partAGEN2For6.HoldingStatus.NatOfCompFlg) - 1
                End If
                For Each HoldingCpy In _ITR.lastFiledITR.partAGEN2For6.HoldingStatus.HoldingCompDetail

                    If intCnt >= sprHolding_Sheet1.RowCount - 1 Then
                        sprHolding_Sheet1.RowCount += 1
                    End If
                    sprHolding_Sheet1.Cells(intCnt, 0).Text = HoldingCpy.CompDetails.CompName
                    sprHolding_Sheet1.Cells(intCnt, 1).Text = HoldingCpy.CompDetails.CompPAN
                    sprHolding_Sheet1.Cells(intCnt, 2).Text = HoldingCpy.CompDetails.AddressDetailWithZipCode.addrDetail
                    sprHolding_Sheet1.Cells(intCnt, 3).Text = HoldingCpy.CompDetails.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprHolding_Sheet1.Cells(intCnt, 4).Text = DecodeState(HoldingCpy.CompDetails.AddressDetailWithZipCode.stateCode)
                    sprHolding_Sheet1.Cells(intCnt, 5).Text = CStr(HoldingCpy.CompDetails.AddressDetailWithZipCode.pinCode)
                    sprHolding_Sheet1.Cells(intCnt, 5).Text = CStr(HoldingCpy.CompDetails.AddressDetailWithZipCode.pinCode)
                    sprHolding_Sheet1.Cells(intCnt, 7).Text = CStr(IIf(HoldingCpy.CompDetails.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", ""))
                    ' The share percentage is written as the text of a fraction, so 51 becomes
                    ' "0.51".
                    sprHolding_Sheet1.Cells(intCnt, 6).Text = CStr(Val(HoldingCpy.CompDetails.CompSharePercent) / 100)
                    intCnt = intCnt + 1
                Next
                intCnt = 0
                ' Subsidiaries follow the holding-company layout column for column.
                For Each SubsidaryCpy In _ITR.lastFiledITR.partAGEN2For6.HoldingStatus.SubsidiaryCompDetail

                    If intCnt >= sprSubsidiary_Sheet1.RowCount - 1 Then
                        sprSubsidiary_Sheet1.RowCount += 1
                    End If
                    sprSubsidiary_Sheet1.Cells(intCnt, 0).Text = SubsidaryCpy.CompDetails.CompName
                    sprSubsidiary_Sheet1.Cells(intCnt, 1).Text = SubsidaryCpy.CompDetails.CompPAN
                    sprSubsidiary_Sheet1.Cells(intCnt, 2).Text = SubsidaryCpy.CompDetails.AddressDetailWithZipCode.addrDetail
                    sprSubsidiary_Sheet1.Cells(intCnt, 3).Text = SubsidaryCpy.CompDetails.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprSubsidiary_Sheet1.Cells(intCnt, 4).Text = DecodeState(SubsidaryCpy.CompDetails.AddressDetailWithZipCode.stateCode)
                    sprSubsidiary_Sheet1.Cells(intCnt, 5).Text = CStr(SubsidaryCpy.CompDetails.AddressDetailWithZipCode.pinCode)
                    sprSubsidiary_Sheet1.Cells(intCnt, 5).Text = CStr(SubsidaryCpy.CompDetails.AddressDetailWithZipCode.pinCode)
                    sprSubsidiary_Sheet1.Cells(intCnt, 7).Text = CStr(IIf(SubsidaryCpy.CompDetails.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", ""))
                    sprSubsidiary_Sheet1.Cells(intCnt, 6).Text = CStr(Val(SubsidaryCpy.CompDetails.CompSharePercent) / 100)
                    intCnt = intCnt + 1
                Next
            End If

        End If

        If Not IsNothing(_ITR.lastFiledITR.partAOI) Then
            ' Any method code other than "MERC", including a blank one, is shown as Cash.
            If _ITR.lastFiledITR.partAOI.MethodOfAcct = "MERC" Then
                sprBusinessOI_Sheet1.Cells(0, 1).Text = "Mercantile"
            Else
                sprBusinessOI_Sheet1.Cells(0, 1).Text = "Cash"
            End If
            ' "Y" becomes the text "True"; anything else becomes "False".
            sprBusinessOI_Sheet1.Cells(1, 1).Text = CStr(IIf(_ITR.lastFiledITR.partAOI.ChangeInAcctMethFlg = "Y", True, False))
            sprBusinessOI_Sheet1.Cells(4, 1).Text = _ITR.lastFiledITR.partAOI.MethodOfValClgStk.ValRawMaterial
            sprBusinessOI_Sheet1.Cells(5, 1).Text = _ITR.lastFiledITR.partAOI.MethodOfValClgStk.ValFinishedGoods

        End If

        ''Auditor details
        If Not IsNothing(_ITR.form3CD.AuditInfo) Then
            ' Auditor name, membership number and firm registration number go to fixed rows 5, 6
            ' and 11 of the auditor grid.
            sprAuditorDetails_Sheet1.Cells(5, 1).Text = _ITR.form3CD.AuditInfo.AuditorName
            sprAuditorDetails_Sheet1.Cells(6, 1).Text = _ITR.form3CD.AuditInfo.AuditorMemNo
            sprAuditorDetails_Sheet1.Cells(11, 1).Text = _ITR.form3CD.AuditInfo.AudFrmRegNo
        End If


        ' The success message appears whenever the file parsed and had a last-filed section, even
        ' if every optional part was absent.
        ShowMessage("Prefil file Imported Successful... ")
    End Sub

    ''' <summary>
    ''' Fills rows 10 to 14 of the business grid with totals from five audit-report tables for the
    ''' current assessment year (strAY), not the previous year used by the copy buttons.
    ''' </summary>
    Private Sub picFillfromAuditReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFillfromAuditReport.Click

        StrSql = "select sum(Amount) from Form3CDItemSection28 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        ' Val turns a blank or non-numeric sum into 0, and the resulting number is assigned to
        ' Text through implicit conversion, so 1500 appears as "1500".
        sprBusinessOI_Sheet1.Cells(10, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "select sum(Amount) from Form3CDCreditDrawbacks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        sprBusinessOI_Sheet1.Cells(11, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "select sum(Amount) from Form3CDEscalationClaims where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        sprBusinessOI_Sheet1.Cells(12, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "select sum(Amount) from Form3CDOtherItemOfIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        sprBusinessOI_Sheet1.Cells(13, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        StrSql = "select sum(Amount) from Form3CDCapitalReceipt where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        sprBusinessOI_Sheet1.Cells(14, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        ' Runs the grid's change handler once, after all five sums are in, so anything derived
        ' from rows 10 to 14 is recomputed.
        sprBusinessOI_Change(Nothing, Nothing)

    End Sub
End Class
