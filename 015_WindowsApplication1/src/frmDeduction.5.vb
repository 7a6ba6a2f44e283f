' Helpers of the deduction form that total the deduction grid, reset and rerun loss set-off, and
' fit each deduction row with a fixed choice list. TotDedCal reads each row's section name in
' column 0 and amount in column 3. It keeps two running totals: all deductions, and those that
' also count under the new tax regime. OtherInfoCombo sets the cell types of columns 4 and 6, and
' sometimes column 1, for one row. All of them branch on the shared fields strAY,
' strAssesseeStatus and blnSeniorCitizen, and they compare assessment years as strings.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports System.Data.OleDb


Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the grid into two text boxes, storing the totals as text and reading them back with Val
    ''' on each pass.
    ''' </summary>
    Private Sub TotDedCal()
        Dim intR As Short
        ' Both totals are zeroed first so that repeated calls recompute the totals instead of
        ' adding to old ones.
        txtDeductibleAmtTotal.Text = 0
        txtNewTaxRegime.Text = 0
        For intR = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Val yields 0 for a blank or non-numeric cell, so such rows add nothing. For example,
            ' rows of 150000 and 25000 give a total of 175000.
            txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(intR, 3).Value)

            ' Assessment years compare correctly as strings because they share the fixed "YYYY-YY"
            ' shape. For example, "2022-23" fails the "2024-25" test, so an 80CCD(2) row with that
            ' year drops to the ElseIf branch and is added there.
            If strAY >= "2024-25" And (sprDeduction_Sheet1.Cells(intR, 0).Text = "80CCD(2) - Employer Contribution to New Pension Scheme" _
                Or sprDeduction_Sheet1.Cells(intR, 0).Text = "80LA(1A) - Certain Income Of International Financial Services Centre" _
                Or sprDeduction_Sheet1.Cells(intR, 0).Text = "80JJAA - Deduction for additional wages") _
                Or sprDeduction_Sheet1.Cells(intR, 0).Text = "80CCH(2)-Deduction pertaining to contribution by the Central Government" Then
                ' Each branch adds the same column 3 amount. Only the first matching branch runs,
                ' so a row is counted at most once in the new-regime total.
                txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprDeduction_Sheet1.Cells(intR, 3).Value)

            ElseIf strAY >= "2021-22" And (sprDeduction_Sheet1.Cells(intR, 0).Text = "80CCD(2) - Employer Contribution to New Pension Scheme" _
            Or sprDeduction_Sheet1.Cells(intR, 0).Text = "80LA(1A) - Certain Income Of International Financial Services Centre" _
                Or sprDeduction_Sheet1.Cells(intR, 0).Text = "80JJAA - Deduction for additional wages") Then
                txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprDeduction_Sheet1.Cells(intR, 3).Value)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Blanks column 12 for grid rows 2 to 13 and then calls the set-off routines, so they start
    ''' from empty cells rather than earlier results.
    ''' </summary>
    Public Sub ReSetOffLosses()
        For intRow As Int16 = 2 To 13 Step 1
            sprBfLosses_Sheet1.Cells(intRow, 12).Value = ""
        Next
        DisplayAndSetOffCurrLoss()
        ' The new-regime routine runs only from assessment year 2021-22 onward, and only when the
        ' assessee status is Individual or HUF.
        If (strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF")) Then
            DisplayAndSetOffCurrLoss_NewRegime()

        End If
    End Sub

    ''' <summary>
    ''' Builds a dropdown for row intR according to the section code strCode. Column 6 is hidden at
    ''' the start of every call, so it stays visible only for an 80DDB row from 2025-26 onward.
    ''' </summary>
    Private Sub OtherInfoCombo(ByVal strCode As String, ByVal intR As Int16)
        sprDeduction_Sheet1.Columns(6).Visible = False
        ' New cell type objects are made on each call, so every row gets its own item list.
        Dim cmbOtherInfo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim cmbsubHead As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim txtOtherInfo As New FarPoint.Win.Spread.CellType.TextCellType

        cmbOtherInfo.ListWidth = 0
        cmbOtherInfo.MaxDrop = 20
        ' With Editable set to False, the cell accepts only items from the list and no typed text.
        cmbOtherInfo.Editable = False
        cmbsubHead.ListWidth = 0
        cmbsubHead.MaxDrop = 20
        cmbsubHead.Editable = False


        Select Case strCode
            Case "80D"
                ' For 80D, the choices depend on the sub-head text in column 1 of the same row.
                Select Case sprDeduction_Sheet1.Cells(intR, 1).Text
                    Case "Medical Expenditure"
                        cmbOtherInfo.Editable = False
                        cmbOtherInfo.Items = {"Self(Senior citizen) and family", "Parents(Senior citizen)", "Self(Senior citizen) and family (Senior citizen) including senior citizen parents"}
                        sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo
                        ' The default choice follows blnSeniorCitizen. The preventive check-up
                        ' case below sets no default text.
                        If blnSeniorCitizen = True Then
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self(Senior citizen) and family (Senior citizen) including senior citizen parents"
                        Else
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self(Senior citizen) and family"
                        End If
                    Case "Preventive Health CheckUp"
                        cmbOtherInfo.Items = {"Self and family", "Parent", "Self and family and Parents"}
                        sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo
                    Case Else
                        cmbOtherInfo.Items = {"Self and Family", "Self (Senior citizen) and Family", "Parents", "Parents (Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"}
                        sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo
                        If blnSeniorCitizen = True Then
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self (Senior citizen) and Family"
                        Else
                            sprDeduction_Sheet1.Cells(intR, 4).Text = "Self and Family"

                        End If
                End Select

            Case "80DDB"

                ' From 2025-26 onward, column 6 is shown with the disease list and column 4 gets
                ' its list, but neither cell receives a default text.
                If strAY >= "2025-26" Then
                    sprDeduction_Sheet1.Columns(6).Visible = True
                    cmbOtherInfo.Items = {"Self or dependent", "Senior Citizen - Self or dependent"}

                    cmbsubHead.Items = {"a : Dementia", "b : Dystonia Musculorum Deformans", "c : Motor Neuron Disease", "d : Ataxia", "e : Chorea", "f : Hemiballismus", "g : Aphasia", "h : Parkinsons Disease", "i : Malignant Cancers", "j : Full Blown Acquired Immuno-Deficiency Syndrome (AIDS)", "k : Chronic Renal failure", "l : Hematological disorders", "m : Hemophilia", "n : Thalassaemia"}

                    sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo

                    sprDeduction_Sheet1.Cells(intR, 6).CellType = cmbsubHead

                ElseIf strAY >= "2019-20" Then
                    cmbOtherInfo.Items = {"Self or dependent", "Senior Citizen - Self or dependent"}
                    sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo
                    If blnSeniorCitizen = True Then
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Senior Citizen - Self or dependent"
                    Else
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Self or dependen"
                    End If
                Else
                    ' Years before 2019-20 offer a third, super senior citizen choice. The default
                    ' choice is set the same way as in the branch above.
                    cmbOtherInfo.Items = {"Self or dependent", "Senior Citizen - Self or dependent", "Super Senior Citizen - Self or dependent"}
                    sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo
                    If blnSeniorCitizen = True Then
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Senior Citizen - Self or dependent"
                    Else
                        sprDeduction_Sheet1.Cells(intR, 4).Text = "Self or dependen"
                    End If
                End If

            Case "80P"
                cmbOtherInfo.Items = {"Sec.80P(2)(a)(i) Banking/Credit Facilities to its members", "Sec.80P(2)(a)(ii) Cottage Industry", "Sec.80P(2)(a)(iii) Marketing of Agricultural produce grown by its members", "Sec.80P(2)(a)(iv) Purchase of Agricultural Implements, seeds, livestocks or other articles intended for agriculture for the purpose of supplying to its members.", "Sec.80P(2)(a)(v) Processing , without the aid of power, of the agricultural Produce of its members.", "Sec.80P(2)(a)(vi) Collective disposal of Labour of its members", "Sec.80P(2)(a)(vii) Fishing or allied activities for the purpose of supplying to its members.", "Sec.80P(2)(b)Primary cooperative society enagaged in supplying Milk, oilseeds, fruits or vegetables raised or grown by its members to Federal cooperative society enagaged in supplying Milk, oilseeds, fruits or vegetables/Government or local authority/Government Company / corporation established by or under a Central, State or Provincial Act", "Sec.80P(2)(c)(i)Consumer Cooperative Society Other than specified in 80P(2a) or 80P(2b)", "Sec.80P(2)(c)(ii)Other Cooperative Society engaged in activities Other than specified in 80P(2a) or 80P(2b)", "Sec.80P(2)(d)Interest/Dividend from Investment in other co-operative society", "Sec.80P(2)(e)Income from Letting of godowns / warehouses for storage, processing / facilitating the marketing of commodities", "Sec.80P(2)(f)Others"}
                sprDeduction_Sheet1.Cells(intR, 4).CellType = cmbOtherInfo

            Case Else
                ' The column 1 value is read before the cell type is replaced and written back
                ' afterward, so the row keeps its text under the plain text cell type.
                Dim xCrp As String = sprDeduction_Sheet1.Cells(intR, 1).Value
                sprDeduction_Sheet1.Cells(intR, 1).CellType = txtOtherInfo
                sprDeduction_Sheet1.Cells(intR, 1).Text = xCrp

        End Select
    End Sub

End Class
