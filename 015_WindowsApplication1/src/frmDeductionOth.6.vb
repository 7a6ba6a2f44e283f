' Saves and recalculates the 80D health-insurance deduction for the current assessee, and pushes
' the result into the deduction grid on frmDeduction. The TextChanged handlers keep each group
' total capped as the user types and warn when the combined preventive check-up amounts run high.
' Calculation80D fills the allowed amount for the older single-row layout whenever cbo80DHealth
' changes. btn80DSave_Click first deletes the assessee's Deduction80D rows for strAY. It then
' writes either detailed rows or up to three summary inserts, depending on strAY. Finally it
' updates the int80CCERow row of frmDeduction, re-totals that grid, warns on mismatches and closes
' the panel.
Imports WindowsApplication1.BriteRexMain
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Windows.Forms.ToolStripControlHost
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

#Region "80D Health Insurance"
    ''' <summary>
    ''' Every branch starts from a clean slate: all Deduction80D rows for this assessee and strAY
    ''' are removed before anything is written. Saving twice therefore replaces the data instead of
    ''' duplicating it.
    ''' </summary>
    Private Sub btn80DSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80DSave.Click
        StrSql = "Delete from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Call RunSql(StrSql)

        Select Case strAY
            ' strAY is compared as a string, so this ordering depends on the fixed text layout of
            ' the strAY values.
            Case Is >= "2020-21"
                ' This runs after the delete, so the filter finds nothing left for this assessee.
                ' The rows built below are the whole set written back by UpdateDataSet with this
                ' same query.
                StrSql = "Select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                Dim dtTemp As DataTable
                dtTemp = GetTable(StrSql)

                Dim dr As DataRow

                ' The two senior-citizen flag rows are always written, even when every amount is
                ' zero. They carry only the combo text and the Show80DinSOI choice, with no
                ' PremiumAmt.
                dr = dtTemp.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("Desc80D") = "SeniorCitizenFlag"
                dr("PremiumDesc") = cboSeniorCitizenFlag.Text
                dr("Show80DinSOI") = IIf(chkShow80D.Checked, True, False)
                dtTemp.Rows.Add(dr)

                dr = dtTemp.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                dr("Desc80D") = "ParentsSeniorCitizenFlag"
                dr("PremiumDesc") = cboParentsSeniorCitizenFlag.Text
                dr("Show80DinSOI") = IIf(chkShow80D.Checked, True, False)
                dtTemp.Rows.Add(dr)

                ' txtSelfAndFamily is the capped group total kept by the TextChanged handler. A
                ' group's three rows are saved only when that total is nonzero. For example,
                ' premium 20000 and check-up 3000 give rows SelfAndFamily 23000, SelfFamilyHI
                ' 20000 and SelfFamilyPHC 3000.
                If Val(txtSelfAndFamily.Text) <> 0 Then

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfAndFamily"
                    dr("PremiumAmt") = Val(txtSelfAndFamily.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfFamilyHI"
                    dr("PremiumAmt") = Val(txtHealthInsPremSlfFam.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfFamilyPHC"
                    dr("PremiumAmt") = Val(txtPrevHlthChckUpSlfFam.Text)
                    dtTemp.Rows.Add(dr)

                End If

                ' Senior self-and-family group: the total row plus separate rows for premium,
                ' preventive check-up and medical expenditure. All four are skipped when the
                ' capped total is zero.
                If Val(txtSelfAndFamilySeniorCitizen.Text) <> 0 Then

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfFamilySen"
                    dr("PremiumAmt") = Val(txtSelfAndFamilySeniorCitizen.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfFamilySenHI"
                    dr("PremiumAmt") = Val(txtHlthInsPremSlfFamSrCtzn.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfFamilySenPHC"
                    dr("PremiumAmt") = Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "SelfFamilySenME"
                    dr("PremiumAmt") = Val(txtMedicalExpSlfFamSrCtzn.Text)
                    dtTemp.Rows.Add(dr)

                End If


                ' Parents group, saved with Desc80D values spelled "Perent…". Code that reads
                ' these rows back has to match that exact text.
                If Val(txtParents.Text) <> 0 Then

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "Perent"
                    dr("PremiumAmt") = Val(txtParents.Text)
                    dtTemp.Rows.Add(dr)


                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "PerentHI"
                    dr("PremiumAmt") = Val(txtHlthInsPremParents.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "PerentPHC"
                    dr("PremiumAmt") = Val(txtPrevHlthChckUpParents.Text)
                    dtTemp.Rows.Add(dr)

                End If

                ' Senior-parents group, saved with the same four-row pattern as the senior
                ' self-and-family group.
                If Val(txtParentsSeniorCitizen.Text) <> 0 Then

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "PerentSen"
                    dr("PremiumAmt") = Val(txtParentsSeniorCitizen.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "PerentSenHI"
                    dr("PremiumAmt") = Val(txtHlthInsPremParentsSrCtzn.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "PerentSenPHC"
                    dr("PremiumAmt") = Val(txtPrevHlthChckUpParentsSrCtzn.Text)
                    dtTemp.Rows.Add(dr)

                    dr = dtTemp.NewRow
                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY.ToString
                    dr("Desc80D") = "PerentSenME"
                    dr("PremiumAmt") = Val(txtMedicalExpParentsSrCtzn.Text)
                    dtTemp.Rows.Add(dr)

                End If


                ' The loop walks rows 0 to NonEmptyRowCount-1, so it assumes the insurer grid's
                ' filled rows sit together at the top. Columns map as: 0 is the Desc80D category,
                ' 1 is the insurer, 2 is the policy number, 3 is the premium.
                If spr80DHealthIns_Sheet1.NonEmptyRowCount > 0 Then

                    For i As Int16 = 0 To spr80DHealthIns_Sheet1.NonEmptyRowCount - 1
                        dr = dtTemp.NewRow
                        dr("AssesseeNo") = intAssesseeNo.ToString
                        dr("AY") = strAY.ToString
                        dr("Desc80D") = spr80DHealthIns_Sheet1.Cells(i, 0).Value
                        dr("InsurerName") = spr80DHealthIns_Sheet1.Cells(i, 1).Text
                        dr("PolicyNo") = spr80DHealthIns_Sheet1.Cells(i, 2).Text
                        dr("PremiumAmt") = Val(spr80DHealthIns_Sheet1.Cells(i, 3).Value)
                        dtTemp.Rows.Add(dr)
                    Next

                End If

                ' All rows built above are written in a single call, after the delete has already
                ' run.
                Call UpdateDataSet(StrSql, dtTemp)
                Dim btnType80C80D As ButtonCellType
                btnType80C80D = New ButtonCellType
                ' Under the new tax regime the 80D row shows and allows zero. Otherwise the button
                ' shows the claimed amount and column 3 shows the eligible amount.
                If strAY >= "2021-22" And blnNewTaxRegime = True Then
                    btnType80C80D.Text = 0
                    frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnType80C80D
                    frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0

                Else
                    ' This is the sum of the ten individual component boxes rather than the four
                    ' capped group totals. The button caption can therefore exceed the capped
                    ' figures shown on this form.
                    btnType80C80D.Text = Val(txtHealthInsPremSlfFam.Text) + Val(txtPrevHlthChckUpSlfFam.Text) + Val(txtHlthInsPremSlfFamSrCtzn.Text) +
                          Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtMedicalExpSlfFamSrCtzn.Text) + Val(txtHlthInsPremParents.Text) +
                          Val(txtPrevHlthChckUpParents.Text) + Val(txtHlthInsPremParentsSrCtzn.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) +
                          Val(txtMedicalExpParentsSrCtzn.Text)
                    frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnType80C80D
                    ' Column 3 of the int80CCERow row holds the allowed figure that the total loop
                    ' below adds up.
                    frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtEligibleAmountOfDedn.Text)
                End If

                Call ShowMessage("Data Saved Successfully.")

                ' The grand total is rebuilt from scratch by summing column 3 of every non-empty
                ' frmDeduction row, so an earlier 80D figure is not counted twice.
                frmDeduction.txtDeductibleAmtTotal.Text = 0
                For id As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(id, 3).Value)
                Next


            Case Else

                ' Older layout: one insert per category, and only for strictly positive amounts.
                ' Apostrophes in the combo text are doubled so the text stays inside its SQL
                ' quotes.
                If Val(txt80DHealth.Text) > 0 Then
                    StrSql = "Insert into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Mediclaim Insurance Premium','" & Replace(cbo80DHealth.Text, "'", "''") & "'," & Val(txt80DHealth.Text).ToString & ") "
                    Call RunSql(StrSql)
                End If

                If Val(txt80DMedical.Text) > 0 Then
                    StrSql = "Insert into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Medical Expenditure','" & Replace(cbo80DMedical.Text, "'", "''") & "'," & Val(txt80DMedical.Text).ToString & ") "
                    Call RunSql(StrSql)
                End If

                If Val(txt80DPreventive.Text) > 0 Then
                    StrSql = "Insert into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Preventive Health CheckUp','" & Replace(cbo80DPreventive.Text, "'", "''") & "'," & Val(txt80DPreventive.Text).ToString & ") "
                    Call RunSql(StrSql)
                End If


                Dim btnType80C80D As ButtonCellType
                btnType80C80D = New ButtonCellType
                ' Column 2 shows the claimed total and column 3 the amount from Calculation80D.
                ' Column 4 carries the chosen health-insurance category.
                btnType80C80D.Text = Val(txtTotal80DDeduction.Text)
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnType80C80D
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtAllow80DDeduction.Text)
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 4).Text = cbo80DHealth.Text

                Call ShowMessage("Data Saved Successfully.")


                ' The grand total is re-summed here too, just as in the newer branch.
                frmDeduction.txtDeductibleAmtTotal.Text = 0
                For id As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                    frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(id, 3).Value)
                Next
        End Select

        ' These checks run after the rows are already saved, so they only warn and do not stop the
        ' save. The ElseIf chain reports only the first group whose premium differs from its
        ' insurer-detail total.
        If Val(txtHealthInsPremSlfFam.Text) <> Val(txtTolSelfHI.Text) Then
            ShowErrorMessage("Self and Family Health Insurance amount is not matched with Insurance Details")
        ElseIf Val(txtHlthInsPremSlfFamSrCtzn.Text) <> Val(txtTolSelfSenHI.Text) Then
            ShowErrorMessage("Self and Family(Senior citizen) Health Insurance amount is not matched with Insurance Details")
        ElseIf Val(txtHlthInsPremParents.Text) <> Val(txtTolParHI.Text) Then
            ShowErrorMessage("Parents Health Insurance amount is not matched with Insurance Details")
        ElseIf Val(txtHlthInsPremParentsSrCtzn.Text) <> Val(txtTolParSenfHI.Text) Then
            ShowErrorMessage("Parents(Senior citizen) Health Insurance amount is not matched with Insurance Details")
        End If


        ' Focus moves to the first empty row of frmDeduction's grid before this panel is closed.
        ' btn80DClose_Click is called directly with Nothing for both arguments.
        frmDeduction.sprDeduction.Focus()
        frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount, 0)
        btn80DClose_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the allowed amount as the medical-expenditure part plus the insurance-and-preventive
    ''' part, each capped by the chosen category. The overall result is capped as well. dMedical80D
    ''' is reused: it first holds the medical cap, then the insurance cap.
    ''' </summary>
    Private Sub Calculation80D()
        Dim dMedical80D As Double = 0
        Dim dMedicalUsed80D As Double = 0
        Dim dHealthUsed80D As Double = 0

        Select Case strAY
            ' Example: medical 40000 under "Self and Family…" is capped at 50000, so 40000 is
            ' used. Preventive 7000 is cut to 5000. Health 22000 under "Parents" gives
            ' 22000+5000=27000, which is above 25000, so 25000 is added. The result is 65000.
            Case Is >= "2019-20"
                Select Case cbo80DMedical.Text
                    Case "Self and Family (including senior and very senior citizen)"
                        dMedical80D = 50000
                    Case "Parents (including senior and very senior citizen)"
                        dMedical80D = 50000
                    Case "Self and Family including parents (including senior and very senior citizen)"
                        ' This combined category doubles the medical cap only when
                        ' labSeniorCitizen reads "Senior Citizen" or "V.Senior Citizen".
                        If labSeniorCitizen = "Senior Citizen" Or labSeniorCitizen = "V.Senior Citizen" Then
                            dMedical80D = 100000
                        Else
                            dMedical80D = 50000
                        End If
                    Case Else
                        dMedical80D = 50000
                End Select

                dMedicalUsed80D = IIf(Val(txt80DMedical.Text) > dMedical80D, dMedical80D, Val(txt80DMedical.Text))

                ' Preventive check-up counts at most 5000, and less when less was entered.
                dHealthUsed80D = 5000

                If Val(txt80DPreventive.Text) < dHealthUsed80D Then dHealthUsed80D = Val(txt80DPreventive.Text)

                Select Case cbo80DHealth.Text
                    Case "Self(Senior citizen) and Family"
                        dMedical80D = 50000
                    Case "Parents"
                        dMedical80D = 25000
                    Case "Parents(Senior citizen)"
                        dMedical80D = 50000
                    Case "Self and Family including Parents"
                        dMedical80D = 50000
                    Case "Self and Family including Senior Citizen Parents"
                        dMedical80D = 75000
                    Case "Self (Senior Citizen) and Family including Senior Citizen Parents"
                        dMedical80D = 100000
                    Case Else
                        dMedical80D = 25000
                End Select

                ' Insurance premium and preventive amount share one cap. Once their sum passes it,
                ' exactly the cap is added.
                If Val(txt80DHealth.Text) + dHealthUsed80D > dMedical80D Then
                    dMedicalUsed80D = dMedicalUsed80D + dMedical80D
                Else
                    dMedicalUsed80D = dMedicalUsed80D + Val(txt80DHealth.Text) + dHealthUsed80D
                End If

                ' The final figure is limited to 100000.
                txtAllow80DDeduction.Text = IIf(dMedicalUsed80D > 100001, 100000, dMedicalUsed80D)


            ' Same steps with smaller caps. Example: medical 30000 under "Self and Family…" keeps
            ' 30000. Health 50000 plus preventive 2000 gives 52000, which is within the 55000 cap,
            ' so 52000 is added. That makes 82000, which is above 60001, so the result is 60000.
            Case Else
                Select Case cbo80DMedical.Text
                    Case "Self and Family (including senior and very senior citizen)"
                        dMedical80D = 30000
                    Case "Parents (including senior and very senior citizen)"
                        dMedical80D = 30000
                    Case "Self and Family including parents (including senior and very senior citizen)"
                        dMedical80D = 60000
                    Case Else
                        dMedical80D = 30000
                End Select

                dMedicalUsed80D = IIf(Val(txt80DMedical.Text) > dMedical80D, dMedical80D, Val(txt80DMedical.Text))

                dHealthUsed80D = 5000

                If Val(txt80DPreventive.Text) < dHealthUsed80D Then dHealthUsed80D = Val(txt80DPreventive.Text)

                Select Case cbo80DHealth.Text
                    Case "Self(Senior citizen) and Family"
                        dMedical80D = 30000
                    Case "Parents"
                        dMedical80D = 25000
                    Case "Parents(Senior citizen)"
                        dMedical80D = 30000
                    Case "Self and Family including Parents"
                        dMedical80D = 50000
                    Case "Self and Family including Senior Citizen Parents"
                        dMedical80D = 55000
                    Case "Self (Senior Citizen) and Family including Senior Citizen Parents"
                        dMedical80D = 60000
                    Case Else
                        dMedical80D = 25000
                End Select

                If Val(txt80DHealth.Text) + dHealthUsed80D > dMedical80D Then
                    dMedicalUsed80D = dMedicalUsed80D + dMedical80D
                Else
                    dMedicalUsed80D = dMedicalUsed80D + Val(txt80DHealth.Text) + dHealthUsed80D
                End If


                txtAllow80DDeduction.Text = IIf(dMedicalUsed80D > 60001, 60000, dMedicalUsed80D)

        End Select
    End Sub

    ''' <summary>
    ''' The allowed amount is recalculated whenever the cbo80DHealth selection changes.
    ''' </summary>
    Private Sub cbo80DHealth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo80DHealth.SelectedIndexChanged
        Call Calculation80D()
    End Sub

    ''' <summary>
    ''' This handler is shared by both boxes. Writing 5000 back into the check-up box raises this
    ''' handler again, but the second pass finds 5000 and makes no further change. Example: premium
    ''' 22000 and check-up 6000 become 5000, sum 27000, capped total 25000.
    ''' </summary>
    Private Sub txtHealthInsPremSlfFam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrevHlthChckUpSlfFam.TextChanged, txtHealthInsPremSlfFam.TextChanged
        If Val(txtPrevHlthChckUpSlfFam.Text) >= 5001 Then txtPrevHlthChckUpSlfFam.Text = 5000
        txtSelfAndFamily.Text = (Val(txtHealthInsPremSlfFam.Text) + Val(txtPrevHlthChckUpSlfFam.Text))
        If Val(txtSelfAndFamily.Text) >= 25001 Then txtSelfAndFamily.Text = 25000
        PreventiveHealthCheck()
    End Sub


    ''' <summary>
    ''' Senior self-and-family total adds premium, check-up and medical expenditure, capped at
    ''' 50000. The check-up is first clamped to 5000, as above.
    ''' </summary>
    Private Sub txtHlthInsPremSlfFamSrCtzn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHlthInsPremSlfFamSrCtzn.TextChanged, txtPrevHlthChckUpSlfFamSrCtzn.TextChanged, txtMedicalExpSlfFamSrCtzn.TextChanged
        If Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001 Then txtPrevHlthChckUpSlfFamSrCtzn.Text = 5000
        txtSelfAndFamilySeniorCitizen.Text = (Val(txtHlthInsPremSlfFamSrCtzn.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtMedicalExpSlfFamSrCtzn.Text))
        If Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001 Then txtSelfAndFamilySeniorCitizen.Text = 50000
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' Opens the reference page in whatever the shell uses for web links.
    ''' </summary>
    Private Sub lbl80DOnline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl80DOnline.LinkClicked
        Dim str80DLink As String
        str80DLink = "https://www.incometaxindia.gov.in/Pages/tools/deduction-under-section-80d.aspx"
        Process.Start(str80DLink)
    End Sub

    ''' <summary>
    ''' Parents total uses the same 5000 check-up clamp and 25000 group cap as the self-and-family
    ''' handler.
    ''' </summary>
    Private Sub txtHlthInsPremParents_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHlthInsPremParents.TextChanged, txtPrevHlthChckUpParents.TextChanged
        If Val(txtPrevHlthChckUpParents.Text) >= 5001 Then txtPrevHlthChckUpParents.Text = 5000
        txtParents.Text = (Val(txtHlthInsPremParents.Text) + Val(txtPrevHlthChckUpParents.Text))
        If Val(txtParents.Text) >= 25001 Then txtParents.Text = 25000
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' Senior-parents total uses the three-part sum and 50000 cap, like the senior self-and-family
    ''' handler.
    ''' </summary>
    Private Sub txtHlthInsPremParentsSrCtzn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHlthInsPremParentsSrCtzn.TextChanged, txtPrevHlthChckUpParentsSrCtzn.TextChanged, txtMedicalExpParentsSrCtzn.TextChanged
        If Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001 Then txtPrevHlthChckUpParentsSrCtzn.Text = 5000
        txtParentsSeniorCitizen.Text = (Val(txtHlthInsPremParentsSrCtzn.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Val(txtMedicalExpParentsSrCtzn.Text))
        If Val(txtParentsSeniorCitizen.Text) >= 50001 Then txtParentsSeniorCitizen.Text = 50000
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' Adds the four preventive check-up boxes across all groups and only warns. No value is
    ''' changed, so each box may still hold up to 5000 on its own.
    ''' </summary>
    Private Sub PreventiveHealthCheck()
        If Val(txtPrevHlthChckUpSlfFam.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) _
            + Val(txtPrevHlthChckUpParents.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) > 5001 Then
            ShowErrorMessage("Maximum Amount of Preventive health check up upto Rs. 5,000")
        End If
    End Sub
#End Region

End Class
