' Fills this form's business-detail grids and controls from three sources: the previous assessment
' year's database rows, a prefill JSON file, and live recalculation while a row is edited. The
' copy handlers look up rows by the shared intAssesseeNo and strPrevAY values and write them into
' sheets or controls. Where a sheet has its own change handler, they then call it once. The
' prefill handler reads a file chosen by the user, deserializes it, and fills the key-person,
' shareholder, holding, subsidiary, accounting and auditor sections separately, each guarded by a
' check on its node. The remaining handlers keep one grid's derived columns in step and resize
' grids to the selected tab's width.
Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the previous year's goods-traded, raw-material and finished-product lines for the
    ''' current assessee into three sheets, one query and one loop per sheet. Rows are written from
    ''' index 0 downward; rows already on a sheet beyond the number copied keep their earlier
    ''' content, and an empty result leaves a sheet's cells untouched apart from the change-handler
    ''' call.
    ''' </summary>
    Private Sub btnCopyQDetails_Click(sender As Object, e As EventArgs) Handles btnCopyQDetails.Click

        ' Doubling single quotes keeps a quote inside strPrevAY from ending the SQL string
        ' literal; the assessee number is numeric and is inserted as it is.
        StrSql = "select * from Form3CDGoodsTraded where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString.Replace("'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        For i As Int16 = 0 To dt.Rows.Count - 1
            ' The sheet grows just before the last existing row is reached, so if it starts with
            ' at least one row, a blank row stays below the copied data. With 2 rows, i = 0 fits,
            ' and i = 1 meets 1 >= 1 and raises the count to 3.
            If i >= sprTrading_Sheet1.RowCount - 1 Then
                sprTrading_Sheet1.RowCount += 1

            End If
            sprTrading_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ItemName").ToString
            sprTrading_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("UnitOfMeasure").ToString
            ' The same closing stock goes into columns 2 and 5 of the trading sheet; the
            ' raw-material and finished-product sheets below use columns 2 and 6 instead.
            sprTrading_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ClosingStock").ToString
            sprTrading_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("ClosingStock").ToString
        Next
        ' Calls the sheet's change handler directly with no sender or event arguments, so that
        ' handler must not rely on either; it runs once, after every copied row is in place.
        sprTrading_Change(Nothing, Nothing)
        dt.Clear()

        dt = New DataTable
        ' Same pattern as the goods-traded block, run against the raw-material table, with closing
        ' stock mirrored into column 6.
        StrSql = "select * from Form3CDRawMaterials where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString.Replace("'", "''") & "'"
        dt = Connect.GetTable(StrSql)
        For i As Int16 = 0 To dt.Rows.Count - 1
            If i >= sprRawManufacturing_Sheet1.RowCount - 1 Then
                sprRawManufacturing_Sheet1.RowCount += 1

            End If
            sprRawManufacturing_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ItemName").ToString
            sprRawManufacturing_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("UnitOfMeasure").ToString
            sprRawManufacturing_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ClosingStock").ToString
            sprRawManufacturing_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("ClosingStock").ToString
        Next
        sprRawManufacturing_Change(Nothing, Nothing)
        dt.Clear()

        dt = New DataTable
        ' Finished-product lines follow the raw-material layout, with closing stock in columns 2
        ' and 6.
        StrSql = "select * from Form3CDFinishedProducts where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.ToString.Replace("'", "''") & "'"
        dt = Connect.GetTable(StrSql)
        For i As Int16 = 0 To dt.Rows.Count - 1
            If i >= sprFinishedManufacturing_Sheet1.RowCount - 1 Then
                sprFinishedManufacturing_Sheet1.RowCount += 1

            End If
            sprFinishedManufacturing_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ItemName").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("UnitOfMeasure").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ClosingStock").ToString
            sprFinishedManufacturing_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("ClosingStock").ToString
        Next
        sprFinishedManufacturing_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Recomputes the derived columns of the edited row only. Column 3 is column 1 minus column 2.
    ''' Columns 4 to 6 are derived only when chkDDTAuto is checked; otherwise they keep what the
    ''' user typed. Columns 7, 9 and 11 are rebuilt from their inputs on every edit. Val turns empty
    ''' or non-numeric cells into 0, so a blank input counts as zero rather than raising an error.
    ''' </summary>
    Private Sub sprBBSDetails_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBBSDetails.EditChange
        sprBBSDetails_Sheet1.Cells(e.Row, 3).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 1).Value) - Val(sprBBSDetails_Sheet1.Cells(e.Row, 2).Value)
        If chkDDTAuto.Checked = True Then
            ' Math.Round rounds halves to the nearest even whole number here, so 12.5 becomes 12
            ' and 13.5 becomes 14.
            sprBBSDetails_Sheet1.Cells(e.Row, 4).Value = Math.Round(Val(sprBBSDetails_Sheet1.Cells(e.Row, 3).Value) * 0.2)
            sprBBSDetails_Sheet1.Cells(e.Row, 5).Value = Math.Round(Val(sprBBSDetails_Sheet1.Cells(e.Row, 4).Value) * 0.12)
            ' Worked example with column 1 = 5000 and column 2 = 1000: column 3 = 4000, column 4 =
            ' round(4000 × 0.2) = 800, column 5 = round(800 × 0.12) = 96, and with dblCessRate =
            ' 0.04, column 6 = round(896 × 0.04) = round(35.84) = 36.
            sprBBSDetails_Sheet1.Cells(e.Row, 6).Value = Math.Round((Val(sprBBSDetails_Sheet1.Cells(e.Row, 4).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 5).Value)) * dblCessRate)
        End If
        ' Continuing the example, column 7 = 800 + 96 + 36 = 932. Column 9 adds column 8 to that,
        ' and column 11 subtracts column 10 from column 9. The order matters because each line
        ' reads a cell written by the line before it.
        sprBBSDetails_Sheet1.Cells(e.Row, 7).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 4).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 5).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 6).Value)
        sprBBSDetails_Sheet1.Cells(e.Row, 9).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 7).Value) + Val(sprBBSDetails_Sheet1.Cells(e.Row, 8).Value)
        sprBBSDetails_Sheet1.Cells(e.Row, 11).Value = Val(sprBBSDetails_Sheet1.Cells(e.Row, 9).Value) - Val(sprBBSDetails_Sheet1.Cells(e.Row, 10).Value)
    End Sub

    ''' <summary>
    ''' Runs on a click of the tab strip. The audit-report picture is hidden first and shown again
    ''' only on the first two tabs. Grids on tabs 3 to 7 are stretched to their container's width
    ''' minus 50 pixels. Tab 2, and any index above 7, only hides the picture.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        picFillfromAuditReport.Visible = False
        If TabControl1.SelectedIndex = 0 Or TabControl1.SelectedIndex = 1 Then
            picFillfromAuditReport.Visible = True

        ElseIf TabControl1.SelectedIndex = 3 Then
            sprHolding.Width = TabPage4.Width - 50
            sprSubsidiary.Width = TabPage4.Width - 50

        ElseIf TabControl1.SelectedIndex = 4 Then
            ' This tab sizes its grids from pnlBusinessOrganisation rather than from its tab page,
            ' so the panel's width decides theirs.
            sprAmalgamatedCpy.Width = pnlBusinessOrganisation.Width - 50
            sprAmalgamatingDetails.Width = pnlBusinessOrganisation.Width - 50
            sprDemergedCpy.Width = pnlBusinessOrganisation.Width - 50
            sprResultingCpy.Width = pnlBusinessOrganisation.Width - 50
        ElseIf TabControl1.SelectedIndex = 5 Then
            sprKeyPersons.Width = TabPage6.Width - 50
            sprOwnership.Width = TabPage6.Width - 50
            sprFrnCompImmediatePrntCompDtls.Width = TabPage6.Width - 50
            sprFrnCompUltimatePrntCompDtls.Width = TabPage6.Width - 50
        ElseIf TabControl1.SelectedIndex = 6 Then
            sprShareholderInfo.Width = TabPage7.Width - 50
        ElseIf TabControl1.SelectedIndex = 7 Then
            sprDDTDetails.Width = TabPage8.Width - 50
            sprBBSDetails.Width = TabPage8.Width - 50
        End If
    End Sub

    ''' <summary>
    ''' Copies the company-nature answers from the previous year's row for this assessee into the
    ''' matching controls. Only the first returned row is read, and when no row exists every control
    ''' keeps its current value. Each field goes through ToString, so a database null becomes an
    ''' empty string.
    ''' </summary>
    Private Sub btnCopyNature_Click(sender As Object, e As EventArgs) Handles btnCopyNature.Click
        StrSql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY.Replace("'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            cboIsPublicSectorCpy.Text = dt.Rows(0).Item("IsPublicSectorCpy").ToString
            cboIsCpyOwnedByRBI.Text = dt.Rows(0).Item("IsCpyOwnedByRBI").ToString
            cboIsCpyNotLessThan40Per.Text = dt.Rows(0).Item("IsCpyNotLessThan40Per").ToString
            cboIsPublicSectorCpy3.Text = dt.Rows(0).Item("IsPublicSectorCpy3").ToString
            cboIsBankingCpy.Text = dt.Rows(0).Item("IsBankingCpy").ToString
            cboIsRandDRegisteredCpy.Text = dt.Rows(0).Item("IsRandDRegisteredCpy").ToString
            cboisNonBankingFinInst.Text = dt.Rows(0).Item("isNonBankingFinInst").ToString
            cboCompanyUnlistedFlag.Text = dt.Rows(0).Item("CompanyUnlistedFlag").ToString
            cboSchSH1.Text = dt.Rows(0).Item("CompanySH1Flag").ToString
            cboSchAL1.Text = dt.Rows(0).Item("CompanyAL1Flag").ToString
            cboSchAL2.Text = dt.Rows(0).Item("CompanyAL2Flag").ToString
            cbo90A1.Text = dt.Rows(0).Item("ResidentSec90").ToString
            cboRegistratedLaw.Text = dt.Rows(0).Item("RegistratedLaw").ToString
            cboIAS.Text = dt.Rows(0).Item("FinancialStmtFlag").ToString
            cboIsIfsc.Text = dt.Rows(0).Item("IsIfsc").ToString
            cboSec581AFlag.Text = dt.Rows(0).Item("Sec581AFlag").ToString
            cboStartUpDPIITFlag.Text = dt.Rows(0).Item("StartUpDPIITFlag").ToString
            txtRecgnNumAllottedByDPIIT.Text = dt.Rows(0).Item("RecgnNumAllottedByDPIIT").ToString
            cboInterMinisterialCertFlag.Text = dt.Rows(0).Item("InterMinisterialCertFlag").ToString
            txtCertificationNumber.Text = dt.Rows(0).Item("InterMinisterialCert").ToString
            cboForm2AccordPara5DPIITFlag.Text = dt.Rows(0).Item("Form2AccordPara5DPIITFlag").ToString
            ' The stored value is written through ToString, so the text the masked box receives
            ' depends on the column's type and the current culture's formatting.
            mskDateOfFilingForm2.Text = dt.Rows(0).Item("DateOfFilingForm2").ToString

        End If
    End Sub

    ''' <summary>
    ''' Imports a prefill JSON file chosen by the user. Cancelling the dialog ends the method with
    ''' no message, and so does a file whose lastFiledITR node is missing. Otherwise the sections
    ''' below are filled one after another, and the success message is shown at the end.
    ''' </summary>
    Private Sub picPrefil_Click(sender As Object, e As EventArgs)
        Dim Opf As New OpenFileDialog
        Opf.Filter = "Json File (*.json)|*.json"
        Opf.FilterIndex = 0
        If Opf.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim fcnt As Integer = 0

        Dim MyDeserializedClass As New BriteRex.API21.ITR6Prefill.Rootobject
        Dim contents As String = System.IO.File.ReadAllText(Opf.FileName())
        ' The whole file is read into memory and deserialized in one step; the result replaces the
        ' object created on the declaration line.
        MyDeserializedClass = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.ITR6Prefill.Rootobject)(contents)

        If MyDeserializedClass.lastFiledITR Is Nothing Then
            Exit Sub
        End If

        If Not IsNothing(MyDeserializedClass.lastFiledITR.partAGEN2For6) Then
            Dim fcount As Int16

            If Not IsNothing(MyDeserializedClass.lastFiledITR.partAGEN2For6.KeyPersons) Then
                ' Setting the row count to 0 and then 2 discards earlier key-person rows and
                ' starts from two blank rows. The growth check below then adds one row at a time,
                ' so n imported persons leave n + 1 rows.
                sprKeyPersons_Sheet1.RowCount = 0
                sprKeyPersons_Sheet1.RowCount = 2
                fcount = 0
                For Each Items In MyDeserializedClass.lastFiledITR.partAGEN2For6.KeyPersons
                    If fcount >= sprKeyPersons_Sheet1.RowCount - 1 Then
                        sprKeyPersons_Sheet1.RowCount += 1
                    End If
                    sprKeyPersons_Sheet1.Cells(fcount, 0).Text = Items.PersonName
                    sprKeyPersons_Sheet1.Cells(fcount, 1).Text = Items.KeyPerPAN
                    sprKeyPersons_Sheet1.Cells(fcount, 2).Value = Items.Designation
                    sprKeyPersons_Sheet1.Cells(fcount, 3).Text = Items.DirectorIdNo
                    sprKeyPersons_Sheet1.Cells(fcount, 4).Text = Items.AddressDetailWithZipCode.addrDetail
                    sprKeyPersons_Sheet1.Cells(fcount, 5).Text = Items.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprKeyPersons_Sheet1.Cells(fcount, 6).Text = BriteRexMain.DecodeState(Items.AddressDetailWithZipCode.stateCode)
                    sprKeyPersons_Sheet1.Cells(fcount, 7).Text = Items.AddressDetailWithZipCode.pinCode
                    ' Only country code 91 is shown, as INDIA-91; any other code leaves the
                    ' country column blank.
                    sprKeyPersons_Sheet1.Cells(fcount, 8).Text = IIf(Items.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", "")

                    fcount += 1
                Next
            End If

            If Not IsNothing(MyDeserializedClass.lastFiledITR.partAGEN2For6.ShareHolderInfo) Then
                sprShareholderInfo_Sheet1.RowCount = 0
                sprShareholderInfo_Sheet1.RowCount = 2
                fcount = 0
                For Each Items In MyDeserializedClass.lastFiledITR.partAGEN2For6.ShareHolderInfo
                    If fcount >= sprShareholderInfo_Sheet1.RowCount - 1 Then
                        sprShareholderInfo_Sheet1.RowCount += 1
                    End If
                    sprShareholderInfo_Sheet1.Cells(fcount, 0).Text = Items.ShareHolderInfoName
                    sprShareholderInfo_Sheet1.Cells(fcount, 1).Text = Items.AddressDetailWithZipCode.addrDetail
                    sprShareholderInfo_Sheet1.Cells(fcount, 2).Text = Items.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprShareholderInfo_Sheet1.Cells(fcount, 3).Text = BriteRexMain.DecodeState(Items.AddressDetailWithZipCode.stateCode)
                    sprShareholderInfo_Sheet1.Cells(fcount, 4).Text = Items.AddressDetailWithZipCode.pinCode
                    sprShareholderInfo_Sheet1.Cells(fcount, 7).Text = IIf(Items.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", "")
                    sprShareholderInfo_Sheet1.Cells(fcount, 6).Text = Items.ShareHolderPAN
                    ' The percentage is stored as a fraction, so a share of 25.5 in the file
                    ' becomes 0.255 in the cell; Val reads an empty or non-numeric value as 0.
                    sprShareholderInfo_Sheet1.Cells(fcount, 5).Value = (Val(Items.PercentageOfShare) / 100)
                    fcount += 1
                Next
            End If



            If Not IsNothing(MyDeserializedClass.lastFiledITR.partAGEN2For6.HoldingStatus) Then
                fcount = 0
                ' Visual Basic treats Nothing as equal to an empty string here, so a missing flag
                ' and an empty flag both leave the combo unchanged. Otherwise the flag is
                ' one-based, so "2" selects index 1.
                If Not MyDeserializedClass.lastFiledITR.partAGEN2For6.HoldingStatus.NatOfCompFlg = "" Then
                    cboCompanyNature.SelectedIndex = CInt(MyDeserializedClass.lastFiledITR.partAGEN2For6.HoldingStatus.NatOfCompFlg) - 1
                End If

                ' Unlike the key-person and shareholder sheets, the holding and subsidiary sheets
                ' are not reset first. Imported rows overwrite from the top, and any later rows
                ' keep their earlier content. HoldingCompDetail has no null check of its own, so
                ' it must be present whenever HoldingStatus is.
                For Each Items In MyDeserializedClass.lastFiledITR.partAGEN2For6.HoldingStatus.HoldingCompDetail
                    If fcount >= sprHolding_Sheet1.RowCount - 1 Then
                        sprHolding_Sheet1.RowCount += 1
                    End If
                    sprHolding_Sheet1.Cells(fcount, 0).Text = Items.CompDetails.CompName
                    sprHolding_Sheet1.Cells(fcount, 1).Text = Items.CompDetails.CompPAN
                    sprHolding_Sheet1.Cells(fcount, 2).Text = Items.CompDetails.AddressDetailWithZipCode.addrDetail
                    sprHolding_Sheet1.Cells(fcount, 3).Text = Items.CompDetails.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprHolding_Sheet1.Cells(fcount, 4).Text = BriteRexMain.DecodeState(Items.CompDetails.AddressDetailWithZipCode.stateCode)
                    sprHolding_Sheet1.Cells(fcount, 5).Text = Items.CompDetails.AddressDetailWithZipCode.pinCode
                    sprHolding_Sheet1.Cells(fcount, 5).Text = Items.CompDetails.AddressDetailWithZipCode.pinCode
                    sprHolding_Sheet1.Cells(fcount, 7).Text = IIf(Items.CompDetails.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", "")
                    ' The share percentage is divided by 100 and assigned to Text, so 60 in the
                    ' file is written as the text 0.6.
                    sprHolding_Sheet1.Cells(fcount, 6).Text = Val(Items.CompDetails.CompSharePercent) / 100

                    fcount += 1
                Next
                ' The counter restarts at 0 so that subsidiary rows fill their own sheet from the
                ' top.
                fcount = 0
                For Each Items In MyDeserializedClass.lastFiledITR.partAGEN2For6.HoldingStatus.SubsidiaryCompDetail
                    If fcount >= sprSubsidiary_Sheet1.RowCount - 1 Then
                        sprSubsidiary_Sheet1.RowCount += 1
                    End If
                    sprSubsidiary_Sheet1.Cells(fcount, 0).Text = Items.CompDetails.CompName
                    sprSubsidiary_Sheet1.Cells(fcount, 1).Text = Items.CompDetails.CompPAN
                    sprSubsidiary_Sheet1.Cells(fcount, 2).Text = Items.CompDetails.AddressDetailWithZipCode.addrDetail
                    sprSubsidiary_Sheet1.Cells(fcount, 3).Text = Items.CompDetails.AddressDetailWithZipCode.cityOrTownOrDistrict
                    sprSubsidiary_Sheet1.Cells(fcount, 4).Text = BriteRexMain.DecodeState(Items.CompDetails.AddressDetailWithZipCode.stateCode)
                    sprSubsidiary_Sheet1.Cells(fcount, 5).Text = Items.CompDetails.AddressDetailWithZipCode.pinCode
                    sprSubsidiary_Sheet1.Cells(fcount, 5).Text = Items.CompDetails.AddressDetailWithZipCode.pinCode
                    sprSubsidiary_Sheet1.Cells(fcount, 7).Text = IIf(Items.CompDetails.AddressDetailWithZipCode.countryCode = 91, "INDIA-91", "")
                    sprSubsidiary_Sheet1.Cells(fcount, 6).Text = Val(Items.CompDetails.CompSharePercent) / 100

                    fcount += 1
                Next
            End If
        End If
        If Not IsNothing(MyDeserializedClass.lastFiledITR.partAOI) Then
            ' Any method other than MERC, including a missing one, is shown as Cash.
            If MyDeserializedClass.lastFiledITR.partAOI.MethodOfAcct = "MERC" Then
                sprBusinessOI_Sheet1.Cells(0, 1).Text = "Mercantile"
            Else
                sprBusinessOI_Sheet1.Cells(0, 1).Text = "Cash"
            End If
            ' IIf yields True or False, which becomes the text True or False in the cell; only an
            ' exact Y counts as True.
            sprBusinessOI_Sheet1.Cells(1, 1).Text = IIf(MyDeserializedClass.lastFiledITR.partAOI.ChangeInAcctMethFlg = "Y", True, False)
            sprBusinessOI_Sheet1.Cells(4, 1).Text = MyDeserializedClass.lastFiledITR.partAOI.MethodOfValClgStk.ValRawMaterial
            sprBusinessOI_Sheet1.Cells(5, 1).Text = MyDeserializedClass.lastFiledITR.partAOI.MethodOfValClgStk.ValFinishedGoods
        End If
        ' Auditor details can come from two nodes that fill the same cells. When both are present,
        ' the auditInfo block below runs second and its values replace these.
        If Not IsNothing(MyDeserializedClass.form3CD.Auditinfo) Then
            sprAuditorDetails_Sheet1.Cells(1, 1).Value = IIf(MyDeserializedClass.form3CD.Auditinfo.LiableSec44ABflg = "Y", True, False)
            sprAuditorDetails_Sheet1.Cells(2, 1).Value = IIf(MyDeserializedClass.form3CD.Auditinfo.AuditAccountantFlg = "Y", True, False)
            sprAuditorDetails_Sheet1.Cells(5, 1).Text = MyDeserializedClass.form3CD.Auditinfo.AuditorName
            sprAuditorDetails_Sheet1.Cells(6, 1).Text = MyDeserializedClass.form3CD.Auditinfo.AuditorMemNo
            ' A date is copied only when IsDate can parse it, and it is then rewritten as
            ' day/month/year. An unparseable or missing date leaves the cell's previous text in
            ' place.
            If IsDate(MyDeserializedClass.form3CD.Auditinfo.AuditDate) Then
                sprAuditorDetails_Sheet1.Cells(9, 1).Text = Format(CDate(MyDeserializedClass.form3CD.Auditinfo.AuditDate), "dd/MM/yyyy")
            End If
            If IsDate(MyDeserializedClass.form3CD.Auditinfo.AuditReportFurnishDate) Then
                sprAuditorDetails_Sheet1.Cells(10, 1).Text = Format(CDate(MyDeserializedClass.form3CD.Auditinfo.AuditReportFurnishDate), "dd/MM/yyyy")
            End If
            sprAuditorDetails_Sheet1.Cells(11, 1).Text = MyDeserializedClass.form3CD.Auditinfo.AudFrmRegNo
            sprAuditorDetails_Sheet1.Cells(23, 1).Text = MyDeserializedClass.form3CD.Auditinfo.Udin
            sprAuditorDetails_Sheet1.Cells(22, 1).Text = MyDeserializedClass.form3CD.Auditinfo.AckNum44AB

        End If
        ' Same cell positions as the form3CD block, read from auditInfo.AuditDetails. Text fields
        ' here overwrite the earlier values even when the new value is empty, while dates
        ' overwrite them only when they parse.
        If Not IsNothing(MyDeserializedClass.auditInfo) Then

            sprAuditorDetails_Sheet1.Cells(1, 1).Value = IIf(MyDeserializedClass.auditInfo.AuditDetails.LiableSec44ABflg = "Y", True, False)
            sprAuditorDetails_Sheet1.Cells(2, 1).Value = IIf(MyDeserializedClass.auditInfo.AuditDetails.AuditAccountantFlg = "Y", True, False)
            sprAuditorDetails_Sheet1.Cells(5, 1).Text = MyDeserializedClass.auditInfo.AuditDetails.AuditorName
            sprAuditorDetails_Sheet1.Cells(6, 1).Text = MyDeserializedClass.auditInfo.AuditDetails.AuditorMemNo
            If IsDate(MyDeserializedClass.auditInfo.AuditDetails.AuditDate) Then
                sprAuditorDetails_Sheet1.Cells(9, 1).Text = Format(CDate(MyDeserializedClass.auditInfo.AuditDetails.AuditDate), "dd/MM/yyyy")
            End If
            If IsDate(MyDeserializedClass.auditInfo.AuditDetails.AuditReportFurnishDate) Then
                sprAuditorDetails_Sheet1.Cells(10, 1).Text = Format(CDate(MyDeserializedClass.auditInfo.AuditDetails.AuditReportFurnishDate), "dd/MM/yyyy")
            End If
            sprAuditorDetails_Sheet1.Cells(11, 1).Text = MyDeserializedClass.auditInfo.AuditDetails.AudFrmRegNo
            sprAuditorDetails_Sheet1.Cells(23, 1).Text = MyDeserializedClass.auditInfo.AuditDetails.Udin
            sprAuditorDetails_Sheet1.Cells(22, 1).Text = MyDeserializedClass.auditInfo.AuditDetails.AckNum44AB

        End If
        ShowMessage("Prefil file Imported Successful... ")
    End Sub

End Class
