' Handles the health-cover deduction entry stored in the Deduction80D table: it keeps capped
' subtotals as the user types, works out an allowed amount for older assessment years, and saves
' the figures. Saving first deletes the assessee's rows for strAY. It then either adds one row per
' category through a DataTable passed to UpdateDataSet, or, for older years, runs direct inserts.
' Afterwards it writes the totals into the int80CCERow row of frmDeduction's grid, re-sums that
' form's deductible total and calls the close handler. The TextChanged and cboSeniorCitizenFlag
' handlers maintain the subtotal boxes that the save reads to decide which categories to store.
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    Private Sub btn80DSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80DSave.Click

        ' Deleting first makes a save replace the assessee's rows for this strAY instead of adding
        ' duplicates next to the earlier ones.
        StrSql = "Delete from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        ' strAY is compared as a string, so the branch depends on the year strings sharing one
        ' fixed format. At or after the threshold, rows carry category keys. Before it, rows carry
        ' free descriptions from the combo boxes.
        If strAY >= "2020-21" Then
            ' Because the matching rows were just deleted, this select returns no rows. DA is used
            ' only as an empty table with the right columns to add new rows to.
            StrSql = "Select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            Dim DA As DataTable = GetTable(StrSql)
            Dim DR As DataRow
            ' Both flag rows are written on every save, even when a combo is blank. They keep the
            ' combo text in PremiumDesc and leave PremiumAmt unset.
            DR = DA.NewRow
            DR("AssesseeNo") = intAssesseeNo.ToString
            DR("AY") = strAY.ToString
            DR("Desc80D") = "SeniorCitizenFlag"
            DR("PremiumDesc") = cboSeniorCitizenFlag.Text
            DA.Rows.Add(DR)

            DR = DA.NewRow
            DR("AssesseeNo") = intAssesseeNo.ToString
            DR("AY") = strAY.ToString
            DR("Desc80D") = "ParentsSeniorCitizenFlag"
            DR("PremiumDesc") = cboParentsSeniorCitizenFlag.Text
            DA.Rows.Add(DR)

            ' A category is stored only when its subtotal box is nonzero. Its component boxes are
            ' then stored as separate rows even if they are zero. For example, a premium of 20000
            ' with no checkup gives SelfAndFamily 20000, SelfFamilyHI 20000 and SelfFamilyPHC 0.
            If Val(txtSelfAndFamily.Text) <> 0 Then
                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfAndFamily"
                DR("PremiumAmt") = Val(txtSelfAndFamily.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfFamilyHI"
                DR("PremiumAmt") = Val(txtHealthInsPremSlfFam.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfFamilyPHC"
                DR("PremiumAmt") = Val(txtPrevHlthChckUpSlfFam.Text)
                DA.Rows.Add(DR)
            End If

            ' The senior-citizen group adds a fourth row for medical expenditure, matching the
            ' three inputs summed into txtSelfAndFamilySeniorCitizen.
            If Val(txtSelfAndFamilySeniorCitizen.Text) <> 0 Then
                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfFamilySen"
                DR("PremiumAmt") = Val(txtSelfAndFamilySeniorCitizen.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfFamilySenHI"
                DR("PremiumAmt") = Val(txtHlthInsPremSlfFamSrCtzn.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfFamilySenPHC"
                DR("PremiumAmt") = Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "SelfFamilySenME"
                DR("PremiumAmt") = Val(txtMedicalExpSlfFamSrCtzn.Text)
                DA.Rows.Add(DR)
            End If

            ' The Desc80D strings in these blocks are the stored keys, so any change to their text
            ' changes what ends up in the table.
            If Val(txtParents.Text) <> 0 Then
                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "Perent"
                DR("PremiumAmt") = Val(txtParents.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "PerentHI"
                DR("PremiumAmt") = Val(txtHlthInsPremParents.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "PerentPHC"
                DR("PremiumAmt") = Val(txtPrevHlthChckUpParents.Text)
                DA.Rows.Add(DR)
            End If

            If Val(txtParentsSeniorCitizen.Text) <> 0 Then
                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "PerentSen"
                DR("PremiumAmt") = Val(txtParentsSeniorCitizen.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "PerentSenHI"
                DR("PremiumAmt") = Val(txtHlthInsPremParentsSrCtzn.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "PerentSenPHC"
                DR("PremiumAmt") = Val(txtPrevHlthChckUpParentsSrCtzn.Text)
                DA.Rows.Add(DR)

                DR = DA.NewRow
                DR("AssesseeNo") = intAssesseeNo.ToString
                DR("AY") = strAY.ToString
                DR("Desc80D") = "PerentSenME"
                DR("PremiumAmt") = Val(txtMedicalExpParentsSrCtzn.Text)
                DA.Rows.Add(DR)
            End If

            ' Hands the select text and the filled table to UpdateDataSet, which writes the added
            ' rows back to Deduction80D.
            UpdateDataSet(StrSql, DA)

            ' In column 2 of the 80D grid row, a button cell shows the claimed amount. Column 3
            ' holds the amount that counts toward the total.
            Dim objetct As New FarPoint.Win.Spread.CellType.ButtonCellType

            ' When strAY is at or past the later threshold and the new regime is chosen, the row
            ' is zeroed even though the detail rows above were still saved.
            If strAY >= "2021-22" And blnNewTaxRegime Then
                objetct.Text = 0
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = objetct
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0
            Else
                ' The button text sums the ten raw component boxes, not the capped subtotals. It
                ' can therefore exceed the column 3 figure taken from txtEligibleAmountOfDedn.
                objetct.Text = Val(txtHealthInsPremSlfFam.Text) + Val(txtPrevHlthChckUpSlfFam.Text) + Val(txtHlthInsPremSlfFamSrCtzn.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtMedicalExpSlfFamSrCtzn.Text) + Val(txtHlthInsPremParents.Text) + Val(txtPrevHlthChckUpParents.Text) + Val(txtHlthInsPremParentsSrCtzn.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Val(txtMedicalExpParentsSrCtzn.Text)
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = objetct
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtEligibleAmountOfDedn.Text)
            End If

            ShowMessage("Data Saved Successfully.")

            ' The total is rebuilt from scratch by resetting it to 0 and adding Val of column 3
            ' for rows 0 to NonEmptyRowCount - 1. This way the new 80D figure replaces, rather
            ' than adds to, its previous value.
            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For intRow As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(intRow, 3).Value)
            Next
        Else
            ' Only amounts above zero produce a row. The combo text has backslashes doubled and
            ' single quotes doubled before it is embedded in the SQL literal.
            If Val(txt80DHealth.Text) > 0 Then
                StrSql = "Insert into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Mediclaim Insurance Premium','" & cbo80DHealth.Text.Replace("\", "\\").Replace("'", "''") & "'," & Val(txt80DHealth.Text).ToString & ") "
                RunSql(StrSql)
            End If

            If Val(txt80DMedical.Text) > 0 Then
                StrSql = "Insert into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Medical Expenditure','" & cbo80DMedical.Text.Replace("\", "\\").Replace("'", "''") & "'," & Val(txt80DMedical.Text).ToString & ") "
                RunSql(StrSql)
            End If

            If Val(txt80DPreventive.Text) > 0 Then
                StrSql = "Insert into Deduction80D (AssesseeNo,AY,Desc80D,PremiumDesc,PremiumAmt)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Preventive Health CheckUp','" & cbo80DPreventive.Text.Replace("\", "\\").Replace("'", "''") & "'," & Val(txt80DPreventive.Text).ToString & ") "
                RunSql(StrSql)
            End If

            Dim objetct As New FarPoint.Win.Spread.CellType.ButtonCellType
            ' The older layout shows txtTotal80DDeduction on the button, puts the allowed amount
            ' from Calculation80D in column 3, and puts the health-cover description in column 4.
            objetct.Text = Val(txtTotal80DDeduction.Text)
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = objetct
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtAllow80DDeduction.Text)
            frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 4).Text = cbo80DHealth.Text
            ShowMessage("Data Saved Successfully.")

            frmDeduction.txtDeductibleAmtTotal.Text = 0
            For intRow As Int16 = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
                frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(intRow, 3).Value)
            Next
        End If


        ' Calls the close button's handler directly, with Nothing for both arguments, so the form
        ' closes after either branch.
        btn80DClose_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Computes txtAllow80DDeduction. Medical expenditure is capped by one limit. Premium plus
    ''' preventive checkup is capped by a second limit. The sum of the two is capped again overall.
    ''' The limits are chosen from the category text in the two combo boxes, and unmatched text
    ''' falls to the Case Else limit.
    ''' </summary>
    Private Sub Calculation80D()
        Dim dblLimitMedi As Double = 0
        Dim dblEligibleMedi As Double = 0
        Dim dblPerHealthChkAmt As Double = 0

        If strAY >= "2019-20" Then
            ' This first value of dblLimitMedi applies only to medical expenditure. It is
            ' overwritten before the premium limit is chosen.
            Select Case cbo80DMedical.Text
                Case "Self and Family (including senior and very senior citizen)"
                    dblLimitMedi = 50000
                Case "Parents (including senior and very senior citizen)"
                    dblLimitMedi = 50000
                Case "Self and Family including parents (including senior and very senior citizen)"
                    ' The combined category gets the higher limit only when labSeniorCitizen
                    ' exactly equals one of these two strings.
                    If labSeniorCitizen = "Senior Citizen" Or labSeniorCitizen = "V.Senior Citizen" Then
                        dblLimitMedi = 100000
                    Else
                        dblLimitMedi = 50000
                    End If
                Case Else
                    dblLimitMedi = 50000
            End Select

            If Val(txt80DMedical.Text) > dblLimitMedi Then
                dblEligibleMedi = dblLimitMedi
            Else
                dblEligibleMedi = Val(txt80DMedical.Text)
            End If

            ' The preventive checkup counts at most 5000: for example, 7000 entered gives 5000,
            ' and 3000 entered gives 3000.
            dblPerHealthChkAmt = 5000
            If Val(txt80DPreventive.Text) < dblPerHealthChkAmt Then
                dblPerHealthChkAmt = Val(txt80DPreventive.Text)
            End If

            ' This limit applies jointly to the premium and the capped checkup amount, not to the
            ' premium alone.
            Select Case cbo80DHealth.Text
                Case "Self(Senior citizen) and Family"
                    dblLimitMedi = 50000
                Case "Parents"
                    dblLimitMedi = 25000
                Case "Parents(Senior citizen)"
                    dblLimitMedi = 50000
                Case "Self and Family including Parents"
                    dblLimitMedi = 50000
                Case "Self and Family including Senior Citizen Parents"
                    dblLimitMedi = 75000
                Case "Self (Senior Citizen) and Family including Senior Citizen Parents"
                    dblLimitMedi = 100000
                Case Else
                    dblLimitMedi = 25000
            End Select
            ' Worked case: medical 60000 with the Parents medical category gives 50000. Checkup
            ' 7000 becomes 5000. Premium 22000 plus 5000 is 27000, which is over the Parents limit
            ' of 25000, so 25000 is added. The result is 75000.
            If Val(txt80DHealth.Text) + dblPerHealthChkAmt > dblLimitMedi Then
                dblEligibleMedi = dblEligibleMedi + dblLimitMedi
            Else
                dblEligibleMedi = dblEligibleMedi + Val(txt80DHealth.Text) + dblPerHealthChkAmt
            End If

            ' The combined figure is capped at 100000 before it is shown, so large amounts in both
            ' parts cannot exceed that ceiling.
            txtAllow80DDeduction.Text = IIf(dblEligibleMedi > 100001, 100000, dblEligibleMedi)

        Else
            ' Before the threshold year the structure is the same but the limits are lower. For
            ' example, the combined medical category allows 60000 whatever the senior-citizen
            ' status.
            Select Case cbo80DMedical.Text
                Case "Self and Family (including senior and very senior citizen)"
                    dblLimitMedi = 30000
                Case "Parents (including senior and very senior citizen)"
                    dblLimitMedi = 30000
                Case "Self and Family including parents (including senior and very senior citizen)"
                    dblLimitMedi = 60000
                Case Else
                    dblLimitMedi = 30000
            End Select

            If Val(txt80DMedical.Text) > dblLimitMedi Then
                dblEligibleMedi = dblLimitMedi
            Else
                dblEligibleMedi = Val(txt80DMedical.Text)
            End If

            dblPerHealthChkAmt = 5000
            If Val(txt80DPreventive.Text) < dblPerHealthChkAmt Then
                dblPerHealthChkAmt = Val(txt80DPreventive.Text)
            End If

            Select Case cbo80DHealth.Text
                Case "Self(Senior citizen) and Family"
                    dblLimitMedi = 30000
                Case "Parents"
                    dblLimitMedi = 25000
                Case "Parents(Senior citizen)"
                    dblLimitMedi = 30000
                Case "Self and Family including Parents"
                    dblLimitMedi = 50000
                Case "Self and Family including Senior Citizen Parents"
                    dblLimitMedi = 55000
                Case "Self (Senior Citizen) and Family including Senior Citizen Parents"
                    dblLimitMedi = 60000
                Case Else
                    dblLimitMedi = 25000
            End Select
            If Val(txt80DHealth.Text) + dblPerHealthChkAmt > dblLimitMedi Then
                dblEligibleMedi = dblEligibleMedi + dblLimitMedi
            Else
                dblEligibleMedi = dblEligibleMedi + Val(txt80DHealth.Text) + dblPerHealthChkAmt
            End If

            ' With these limits the overall cap is 60000. For example, 30000 medical plus a 60000
            ' premium limit would show 60000.
            txtAllow80DDeduction.Text = IIf(dblEligibleMedi > 60001, 60000, dblEligibleMedi)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the allowed amount whenever the health-cover category changes, because that
    ''' selection decides the premium limit.
    ''' </summary>
    Private Sub cbo80DHealth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo80DHealth.SelectedIndexChanged
        Calculation80D()
    End Sub

    ''' <summary>
    ''' Runs when either component box changes. It rebuilds the non-senior self-and-family subtotal
    ''' and caps both the checkup and the subtotal.
    ''' </summary>
    Private Sub txtHealthInsPremSlfFam_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHealthInsPremSlfFam.TextChanged, txtPrevHlthChckUpSlfFam.TextChanged
        ' Assigning 5000 raises TextChanged again, so this handler re-enters once with the capped
        ' value before the outer call carries on.
        If Val(txtPrevHlthChckUpSlfFam.Text) >= 5001 Then
            txtPrevHlthChckUpSlfFam.Text = 5000
        End If
        ' For example, a 22000 premium plus a 7000 checkup: the checkup becomes 5000, the sum is
        ' 27000, and the subtotal is stored as 25000.
        txtSelfAndFamily.Text = Val(txtHealthInsPremSlfFam.Text) + Val(txtPrevHlthChckUpSlfFam.Text)
        If Val(txtSelfAndFamily.Text) >= 25001 Then
            txtSelfAndFamily.Text = 25000
        End If
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' The senior self-and-family subtotal adds medical expenditure as a third input and caps the
    ''' sum at 50000. The checkup is still capped at 5000.
    ''' </summary>
    Private Sub txtHlthInsPremSlfFamSrCtzn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHlthInsPremSlfFamSrCtzn.TextChanged, txtPrevHlthChckUpSlfFamSrCtzn.TextChanged, txtMedicalExpSlfFamSrCtzn.TextChanged
        If Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001 Then
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 5000
        End If
        txtSelfAndFamilySeniorCitizen.Text = Val(txtHlthInsPremSlfFamSrCtzn.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtMedicalExpSlfFamSrCtzn.Text)
        If Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001 Then
            txtSelfAndFamilySeniorCitizen.Text = 50000
        End If
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' Opens a fixed web page through Process.Start with a URL string, leaving it to the system's
    ''' default handler.
    ''' </summary>
    Private Sub lbl80DOnline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl80DOnline.LinkClicked
        Dim newURL As String = ""
        newURL = "https://www.incometaxindia.gov.in/Pages/tools/deduction-under-section-80d.aspx"
        System.Diagnostics.Process.Start(newURL)
    End Sub

    ''' <summary>
    ''' Mirrors the self-and-family handler for parents: checkup capped at 5000, premium plus
    ''' checkup capped at 25000.
    ''' </summary>
    Private Sub txtHlthInsPremParents_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHlthInsPremParents.TextChanged, txtPrevHlthChckUpParents.TextChanged
        If Val(txtPrevHlthChckUpParents.Text) >= 5001 Then
            txtPrevHlthChckUpParents.Text = 5000
        End If
        txtParents.Text = Val(txtHlthInsPremParents.Text) + Val(txtPrevHlthChckUpParents.Text)
        If Val(txtParents.Text) >= 25001 Then
            txtParents.Text = 25000
        End If
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' Mirrors the senior self-and-family handler for senior parents: three inputs summed and
    ''' capped at 50000.
    ''' </summary>
    Private Sub txtHlthInsPremParentsSrCtzn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHlthInsPremParentsSrCtzn.TextChanged, txtPrevHlthChckUpParentsSrCtzn.TextChanged, txtMedicalExpParentsSrCtzn.TextChanged
        If Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001 Then
            txtPrevHlthChckUpParentsSrCtzn.Text = 5000
        End If
        txtParentsSeniorCitizen.Text = Val(txtHlthInsPremParentsSrCtzn.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Val(txtMedicalExpParentsSrCtzn.Text)
        If Val(txtParentsSeniorCitizen.Text) >= 50001 Then
            txtParentsSeniorCitizen.Text = 50000
        End If
        PreventiveHealthCheck()
    End Sub

    ''' <summary>
    ''' Each category caps its own checkup, so this check sums the checkups across all four
    ''' categories and only warns the user. It does not change any box.
    ''' </summary>
    Private Sub PreventiveHealthCheck()
        If Val(txtPrevHlthChckUpSlfFam.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtPrevHlthChckUpParents.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) > 5001 Then
            ShowErrorMessage("Maximum Amount of Preventive health check up upto Rs. 5,000")
        End If
    End Sub

    ''' <summary>
    ''' Yes enables the senior inputs and zeroes and disables the non-senior ones. No does the
    ''' reverse. Any other text disables and zeroes both sets. Each zeroing raises that box's
    ''' TextChanged handler, which recomputes the matching subtotal.
    ''' </summary>
    Private Sub cboSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSeniorCitizenFlag.SelectedIndexChanged
        If cboSeniorCitizenFlag.Text = "Yes" Then
            txtHlthInsPremSlfFamSrCtzn.Enabled = True
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = True
            txtMedicalExpSlfFamSrCtzn.Enabled = True
            txtHealthInsPremSlfFam.Enabled = False
            txtPrevHlthChckUpSlfFam.Enabled = False
            txtHealthInsPremSlfFam.Text = 0
            txtPrevHlthChckUpSlfFam.Text = 0
        ElseIf cboSeniorCitizenFlag.Text = "No" Then
            txtHlthInsPremSlfFamSrCtzn.Enabled = False
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = False
            txtMedicalExpSlfFamSrCtzn.Enabled = False
            txtHlthInsPremSlfFamSrCtzn.Text = 0
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 0
            txtMedicalExpSlfFamSrCtzn.Text = 0
            txtHealthInsPremSlfFam.Enabled = True
            txtPrevHlthChckUpSlfFam.Enabled = True
        Else
            txtHlthInsPremSlfFamSrCtzn.Enabled = False
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = False
            txtMedicalExpSlfFamSrCtzn.Enabled = False
            txtHealthInsPremSlfFam.Enabled = False
            txtPrevHlthChckUpSlfFam.Enabled = False
            txtHlthInsPremSlfFamSrCtzn.Text = 0
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 0
            txtMedicalExpSlfFamSrCtzn.Text = 0
            txtHealthInsPremSlfFam.Text = 0
            txtPrevHlthChckUpSlfFam.Text = 0
        End If
    End Sub
End Class
