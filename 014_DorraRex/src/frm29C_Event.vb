' Holds the event-driven code of form frm29C. It loads a saved Form 29C JSON file into the form's
' controls, and it wires up the buttons, tab and grid events. ImportJson reads the file and, if it
' finds a top-level "Form29c" key, hands the file to Import21Json for the nested layout; otherwise
' it fills the controls from a flat object. Editing the clause 12 grid recomputes
' txtTotAmountClause. That change, like edits to the income and deduction boxes, recomputes
' txtAdjustedTotalInc through a shared TextChanged handler.
Imports System.IO
Imports System.Drawing.Imaging
Imports FarPoint.Win.Spread
Imports Newtonsoft.Json
Imports BriteRex.API21

Partial Public Class frm29C
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the form from a JSON file whose fields sit under a Form29c member. It re-reads the
    ''' file itself, so ImportJson passes only the path.
    ''' </summary>
    Private Sub Import21Json(FileName As String)
        ' With Resume Next, any failing statement is skipped and the next one runs. A missing
        ' field or a bad value therefore leaves that control unchanged, and the remaining controls
        ' still fill.
        On Error Resume Next
        Dim i As Short
        Dim strFileText As String = File.ReadAllText(FileName)
        Dim rootDeserialized As BriteRex.API21.Form29C21MainJson = New BriteRex.API21.Form29C21MainJson()
        rootDeserialized = JsonConvert.DeserializeObject(Of BriteRex.API21.Form29C21MainJson)(strFileText)


        cboTitle.Text = rootDeserialized.Form29c.salutaion1
        txtPAN.Text = rootDeserialized.Form29c.verPan
        txtConcernName.Text = rootDeserialized.Form29c.verName

        cboAssCountry.Text = GetC_Code_N(rootDeserialized.Form29c.countryCd)
        txtAssFlat.Text = rootDeserialized.Form29c.addrLine1Txt
        cboAssRoadStreet.Text = rootDeserialized.Form29c.addrLine1Txt
        ' The text returned by GetC_Code_N for the country code decides the address branch: Indian
        ' postal fields when it equals "INDIA-91", the foreign fields otherwise.
        If cboAssCountry.Text = "INDIA-91" Then
            txtAssPIN.Text = rootDeserialized.Form29c.pinCd
            If Len(txtAssPIN.Text) = 6 Then
                ' The PIN lookup runs only for a six-character PIN and before the lines below. The
                ' JSON values assigned afterwards therefore replace whatever text the lookup put
                ' in these controls.
                Call clsPinMaster.GetPinCodeDetails(txtAssPIN.Text, cboAssAreaLocality, cboAssRoadStreet, txtAssTown, cboAssState)
            End If
            txtAssPremises.Text = rootDeserialized.Form29c.postOfficeCd
            cboAssAreaLocality.Text = rootDeserialized.Form29c.localityCd
            txtAssTown.Text = rootDeserialized.Form29c.districtCd
            cboAssState.Text = DecodeState(rootDeserialized.Form29c.stateCd)
        Else
            txtAssPIN.Text = rootDeserialized.Form29c.zipCd
            txtAssPremises.Text = rootDeserialized.Form29c.forgnPo
            cboAssAreaLocality.Text = rootDeserialized.Form29c.forgnArea
            txtAssTown.Text = rootDeserialized.Form29c.forgnDistrict
            cboAssState.Text = rootDeserialized.Form29c.forgnState
        End If

        If IsNothing(rootDeserialized.Form29c.form29cSectorDetails) = False Then
            ' Each sector entry overwrites the two selections, so only the last entry in the list
            ' remains selected.
            For Each objForm29CSectorDetails In rootDeserialized.Form29c.form29cSectorDetails
                cboEngBusiness1.SelectedIndex = Val(objForm29CSectorDetails.sector)
                ' Drops the first three characters of the sub-sector code, parses the rest as a
                ' number and subtracts one for the zero-based index. For example, a remainder of 5
                ' selects index 4.
                cboEngBusiness2.SelectedIndex = CDbl(objForm29CSectorDetails.form29cSubSectorDetails.subSector.Remove(0, 3)) - 1
            Next
        End If

        cboProfitBookingYear.Text = rootDeserialized.Form29c.yearEnd
        txtPoint1.Text = rootDeserialized.Form29c.salutaion2
        txtPoint2.Text = rootDeserialized.Form29c.salutaion3
        txtPoint3.Text = rootDeserialized.Form29c.salutaion4
        txtPoint4.Text = rootDeserialized.Form29c.salutaion5

        txtReasons.Text = rootDeserialized.Form29c.matterStated
        CboCAName.Text = rootDeserialized.Form29c.nameOfTheSignatory
        txtCAPremises.Text = rootDeserialized.Form29c.address2
        txtmembership.Text = rootDeserialized.Form29c.membershipNumber
        txtFirmRegNo.Text = rootDeserialized.Form29c.firmRegistrationNumber
        txtPlace.Text = rootDeserialized.Form29c.place

        If IsDate(rootDeserialized.Form29c.date) Then Datecurrent.Text = Format(CDate(rootDeserialized.Form29c.date), "dd/MM/yyyy")
        If IsDate(rootDeserialized.Form29c.dateOfAudit) Then dateOfAudit.Text = Format(CDate(rootDeserialized.Form29c.dateOfAudit), "dd/MM/yyyy")

        ' These assignments replace the name and PAN set from the verName and verPan fields near
        ' the top. The later assignments win.
        txtConcernName.Text = rootDeserialized.Form29c.nameOftheAssessee
        txtPAN.Text = rootDeserialized.Form29c.pan

        ' Replaces the sub-sector text chosen in the sector loop above.
        cboEngBusiness2.Text = rootDeserialized.Form29c.sector

        If Len(rootDeserialized.Form29c.assessmentYear) >= 4 Then
            ' Builds the two-year form from the starting year. For example, "2021" takes its last
            ' two digits 21, adds one and becomes "2021-22".
            txtAY.Text = rootDeserialized.Form29c.assessmentYear & "-" & Int(CDbl(Microsoft.VisualBasic.Right(rootDeserialized.Form29c.assessmentYear, 2)) + 1).ToString
        End If
        txtTotalIncOfAssessee.Text = rootDeserialized.Form29c.totalIncomeOfAssessee
        txtIncomeTaxPayable.Text = rootDeserialized.Form29c.incomeTaxPayable


        Dim objForm29CDedDetls As BriteRex.API21.Form29CMainJson.form29cDedDetlJson
        For Each item As BriteRex.API21.Form29CMainJson.form29cDedDetlJson In sprPartAClause12_Sheet1.Cells(i, 0).Value = objForm29CDedDetls.sectionUndrDedcnClaimed
            sprPartAClause12_Sheet1.Cells(i, 1).Value = item.sectionUndrDesc
            sprPartAClause12_Sheet1.Cells(i, 2).Value = item.amount
        Next
        txtDeducUs10aa.Text = rootDeserialized.Form29c.amountDeduction
        txtDeducUs35ad.Text = rootDeserialized.Form29c.deductionClaimed35AD
        ' Setting the deduction boxes above already fired the TextChanged handler that sums into
        ' this box. This line, coming last, replaces that computed sum with the file's value.
        txtAdjustedTotalInc.Text = rootDeserialized.Form29c.adjustedTotalIncome
        cboTaxrate.Text = rootDeserialized.Form29c.alternateMinimumTax
        txtMinAltrnteTax.Text = rootDeserialized.Form29c.detailProvidedAnnx
    End Sub

    ''' <summary>
    ''' Entry point for importing. It sends any file containing the quoted key "Form29c" to
    ''' Import21Json; any other file is read as the flat layout.
    ''' </summary>
    Private Sub ImportJson(ByVal FileName As String)
        On Error Resume Next
        Dim i As Short
        Dim strFileText As String = File.ReadAllText(FileName)
        If strFileText.Contains("""Form29c""") Then
            Call Import21Json(FileName)
            Exit Sub
        End If
        ' Held as Object, so the member accesses below are late-bound and are resolved at run
        ' time.
        Dim rootDeserialized As Object = New BriteRex.API21.Form29CMainJson()
        rootDeserialized = JsonConvert.DeserializeObject(Of BriteRex.API21.Form29CMainJson)(strFileText)

        ' A file without CreationInfo is treated as not a Form 29C file, and the form is left
        ' untouched.
        If rootDeserialized.CreationInfo Is Nothing Then
            Exit Sub
        End If
        cboTitle.Text = rootDeserialized.salutaion1
        cboAssCountry.Text = GetC_Code_N(rootDeserialized.countryCd)
        txtAssFlat.Text = rootDeserialized.addrLine1Txt
        txtAssPremises.Text = rootDeserialized.addrLine1Txt
        If cboAssCountry.Text = "INDIA-91" Then
            txtAssPIN.Text = rootDeserialized.pinCd
            ' Runs the PIN box's Leave handler directly, as if focus had left it. The
            ' SelectedValue assignments below then act on whatever that handler loaded into the
            ' lists.
            txtAssPIN_Leave(Nothing, Nothing)
            cboAssRoadStreet.SelectedValue = rootDeserialized.postOfficeCd
            cboAssAreaLocality.SelectedValue = rootDeserialized.localityCd
            txtAssTown.SelectedValue = rootDeserialized.districtCd
            cboAssState.SelectedValue = rootDeserialized.stateCd
        Else
            txtAssPIN.Text = rootDeserialized.zipCd
            txtAssPremises.Text = rootDeserialized.forgnPo
            cboAssAreaLocality.Text = rootDeserialized.forgnArea
            txtAssTown.Text = rootDeserialized.forgnDistrict
            cboAssState.Text = rootDeserialized.forgnState
        End If

        If IsNothing(rootDeserialized.form29cSectorDetails) = False Then
            For Each objForm29CSectorDetails As BriteRex.API21.Form29CMainJson.form29cSectorDetailsJson In rootDeserialized.form29cSectorDetails
                Dim i1 As Integer
                ' FindString returns the first item whose text starts with the given string, or -1
                ' if none does. An unmatched sector falls back to the first item.
                i1 = cboEngBusiness1.FindString(objForm29CSectorDetails.sector)
                If i1 >= 0 Then
                    cboEngBusiness1.SelectedIndex = i1
                Else
                    cboEngBusiness1.SelectedIndex = 0
                End If

                For Each objForm29CSubSectorDetails As BriteRex.API21.Form29CMainJson.form29cSubSectorDetailsJson In rootDeserialized.form29cSectorDetails.form29cSubSectorDetails
                    Dim i2 As Integer
                    ' Uses the same prefix match as the sector: index 0 if no item starts with the
                    ' sub-sector text.
                    i2 = cboEngBusiness2.FindString(objForm29CSubSectorDetails.subSector)
                    If i2 >= 0 Then
                        cboEngBusiness2.SelectedIndex = i2
                    Else
                        cboEngBusiness2.SelectedIndex = 0
                    End If
                Next
            Next
        End If

        ' The assessment year gets the same "2021" to "2021-22" expansion as in Import21Json.
        cboProfitBookingYear.Text = rootDeserialized.yearEnd
        txtPoint1.Text = rootDeserialized.salutaion2
        If Len(rootDeserialized.assessmentYear) >= 4 Then
            txtAY.Text = rootDeserialized.assessmentYear & "-" & Int(CDbl(Microsoft.VisualBasic.Right(rootDeserialized.assessmentYear, 2)) + 1).ToString
        End If
        txtPoint2.Text = rootDeserialized.salutaion3
        txtPoint3.Text = rootDeserialized.salutaion4
        txtPoint4.Text = rootDeserialized.salutaion5

        txtReasons.Text = rootDeserialized.matterStated
        CboCAName.Text = rootDeserialized.nameOfTheSignatory
        txtCAPremises.Text = rootDeserialized.address2
        txtmembership.Text = rootDeserialized.membershipNumber
        txtFirmRegNo.Text = rootDeserialized.firmRegistrationNumber
        txtPlace.Text = rootDeserialized.place

        If IsDate(rootDeserialized.date) Then Datecurrent.Text = Format(CDate(rootDeserialized.date), "dd/MM/yyyy")
        If IsDate(rootDeserialized.dateOfAudit) Then dateOfAudit.Text = Format(CDate(rootDeserialized.dateOfAudit), "dd/MM/yyyy")

        txtConcernName.Text = rootDeserialized.nameOftheAssessee
        txtPAN.Text = rootDeserialized.pan

        cboEngBusiness2.Text = rootDeserialized.sector

        txtTotalIncOfAssessee.Text = rootDeserialized.totalIncomeOfAssessee
        txtIncomeTaxPayable.Text = rootDeserialized.incomeTaxPayable

        Dim objForm29CDedDetls As BriteRex.API21.Form29CMainJson.form29cDedDetlJson
        For Each item As BriteRex.API21.Form29CMainJson.form29cDedDetlJson In sprPartAClause12_Sheet1.Cells(i, 0).Value = objForm29CDedDetls.sectionUndrDedcnClaimed
            sprPartAClause12_Sheet1.Cells(i, 1).Value = item.sectionUndrDesc
            sprPartAClause12_Sheet1.Cells(i, 2).Value = item.amount
        Next
        txtDeducUs10aa.Text = rootDeserialized.amountDeduction
        txtDeducUs35ad.Text = rootDeserialized.deductionClaimed35AD
        ' As in the other import, this box is assigned after the boxes that feed its TextChanged
        ' sum, so the file's value is what remains.
        txtAdjustedTotalInc.Text = rootDeserialized.adjustedTotalIncome
        cboTaxrate.Text = rootDeserialized.alternateMinimumTax
        txtMinAltrnteTax.Text = rootDeserialized.detailProvidedAnnx
    End Sub


    ''' <summary>
    ''' Application.Exit asks all forms to close. End then stops the process at once.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Application.Exit()
        End
    End Sub

    Private Sub btnFillMaster_Click(sender As Object, e As EventArgs) Handles btnFillMaster.Click
        Call LoadMasterData()
    End Sub

    Private Sub btnCheckWithValidator_Click(sender As Object, e As EventArgs) Handles btnCheckWithValidator.Click
        ' Asks the validator to check the form as "29C"; the second argument is passed empty.
        Dim o As New JsonValidationSW
        Call o.ITRSelection("29C", "")
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' The wait cursor covers only the PreviewData call. The default cursor comes back once it
        ' returns.
        Me.Cursor = Cursors.WaitCursor
        Call PreviewData()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Every button below follows the same hover pattern: hovering copies btnGreen's background
    ''' image, and leaving restores btnViolet's.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnCheckWithValidator_MouseHover(sender As Object, e As EventArgs) Handles btnCheckWithValidator.MouseHover
        btnCheckWithValidator.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnCheckWithValidator_MouseLeave(sender As Object, e As EventArgs) Handles btnCheckWithValidator.MouseLeave
        btnCheckWithValidator.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnFillMaster_MouseHover(sender As Object, e As EventArgs) Handles btnFillMaster.MouseHover
        btnFillMaster.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnFillMaster_MouseLeave(sender As Object, e As EventArgs) Handles btnFillMaster.MouseLeave
        btnFillMaster.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnGenerateXML_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnGenerateJson.MouseHover
        btnGenerateJson.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnGenerateXML_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnGenerateJson.MouseLeave
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnImportXML_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnImportJson.MouseHover
        btnImportJson.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnImportXML_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnImportJson.MouseLeave
        btnImportJson.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPreview.MouseHover
        btnPreview.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPreview.MouseLeave
        btnPreview.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub sprPartAClause12_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) _
        Handles sprPartAClause12.Advance
        ' Moving forward from the last cell adds a row, so the grid grows as entries are typed.
        If e.AdvanceNext Then
            sprPartAClause12_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPartAClause12_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) _
        Handles sprPartAClause12.Change
        ' Resetting to 0 first makes the loop a full recount rather than an increment. Each
        ' assignment also fires the adjusted-total TextChanged handler.
        txtTotAmountClause.Text = 0
        Dim lngAssesstTDS As Short
        ' Sums column 2 over rows up to the last non-empty one. Val turns blank or non-numeric
        ' cells into 0, so 1000, an empty cell and 250.5 total 1250.5.
        For lngAssesstTDS = 0 To sprPartAClause12_Sheet1.NonEmptyRowCount - 1
            txtTotAmountClause.Text = Val(txtTotAmountClause.Text) +
                                      Val(sprPartAClause12_Sheet1.Cells(lngAssesstTDS, 2).Value)
        Next
    End Sub

    Private Sub txtTotalIncOfAssessee_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles txtTotalIncOfAssessee.TextChanged, txtTotAmountClause.TextChanged, txtDeducUs10aa.TextChanged,
        txtDeducUs35ad.TextChanged
        ' Shared handler for the four boxes listed. Any edit recomputes the sum, for example
        ' 500000 + 20000 + 0 + 10000 = 530000, and Val counts an empty box as 0.
        txtAdjustedTotalInc.Text = Val(txtTotalIncOfAssessee.Text) + Val(txtTotAmountClause.Text) +
                                   Val(txtDeducUs10aa.Text) + Val(txtDeducUs35ad.Text)
    End Sub

    Private Sub DeleteRow_Click(sender As Object, e As EventArgs) Handles DeleteRow.Click
        ' The row removed depends on which control has focus when the menu item is clicked.
        DeleteRows(Me.ActiveControl)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles TabControl1.SelectedIndexChanged
        ' Validation runs only when the third tab, index 2, is selected.
        If TabControl1.SelectedIndex = 2 Then Call CheckValidation()
    End Sub

    Private Sub sprPartAClause12_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) _
        Handles sprPartAClause12.ComboCloseUp
        ' After a combo pick in column 0, the trimmed text after the first hyphen is copied to
        ' column 1. For example, "80C - Deduction" gives "Deduction". With more hyphens only the
        ' second piece is kept, so "A-B-C" gives "B".
        If sprPartAClause12_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            sprPartAClause12_Sheet1.Cells(e.Row, 1).Text =
                Trim(Split(sprPartAClause12_Sheet1.Cells(e.Row, 0).Text, "-")(1))
        End If
        ' Moves to column 1 and sends a Tab so focus moves past the filled description.
        sprPartAClause12_Sheet1.SetActiveCell(e.Row, 1)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartAClause12_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) _
         Handles sprPartAClause12.EditChange
        ' Recomputes the total on every keystroke in a cell, not only when the edit is committed.
        ' The Change handler ignores its arguments, so passing Nothing is enough.
        Call sprPartAClause12_Change(Nothing, Nothing)
    End Sub

    Private Sub MaximiseSpread(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        ' Triples the height and brings the control to the front, so the enlarged grid overlays
        ' its neighbours while focused.
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()
    End Sub

    Private Sub MinimisedSprad(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        ' Undoes MaximiseSpread. A height of 100 becomes 300 on Enter and 100 again on Leave, so
        ' Enter and Leave must stay paired.
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

    Private Sub sprPartAClause12_Enter(sender As Object, e As EventArgs) Handles sprPartAClause12.Enter
        MaximiseSpread(sprPartAClause12)
    End Sub

    Private Sub sprPartAClause12_Leave(sender As Object, e As EventArgs) Handles sprPartAClause12.Leave
        MinimisedSprad(sprPartAClause12)
    End Sub
End Class
