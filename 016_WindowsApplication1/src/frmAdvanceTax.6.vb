' Part of the advance tax form that moves figures between the database and the form's text boxes
' and Spread sheets. LoadArrears fills the arrears sheet from SalArrears for the current assessee
' and year and adds the loaded amounts onto three total boxes. The copy button fills the income
' boxes either from the previous year's TaxDetails and CGSetoff rows or from the previous year's
' AdvanceTaxCalcDetails row. Button1 clears those same boxes and the capital gain sheet, and
' Button2 deletes the paid-challan records and blanks their sheet. Every query is built in the
' shared StrSql with intAssesseeNo and strAY or strPrevAY.
Imports FarPoint.Win.Spread

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    Private Sub LoadArrears()
        Dim DTTemp As DataTable
        ' Pulls every arrears row for the current assessee and assessment year.
        StrSql = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        DTTemp = Connect.GetTable(StrSql)
        Dim i As Int16
        For i = 0 To DTTemp.Rows.Count - 1
            ' Grows the sheet one row at a time, inserting above its last row. The test compares
            ' the fixed record count with the growing row count. With 6 records and a 5-row sheet
            ' it adds rows at counts 5, 6 and 7, then stops once the sheet has 8 rows.
            If DTTemp.Rows.Count >= (sprArrears_Sheet1.RowCount - 1) Then
                sprArrears_Sheet1.AddRows(sprArrears_Sheet1.RowCount - 1, 1)
            End If
            sprArrears_Sheet1.Cells(i, 0).Text = DTTemp.Rows(i)("PreviousYear").ToString
            sprArrears_Sheet1.Cells(i, 1).Text = DTTemp.Rows(i)("AssmentYear").ToString
            sprArrears_Sheet1.Cells(i, 2).Value = DTTemp.Rows(i)("TaxableIncome").ToString
            sprArrears_Sheet1.Cells(i, 3).Value = DTTemp.Rows(i)("Arrears").ToString
            sprArrears_Sheet1.Cells(i, 4).Value = DTTemp.Rows(i)("ContributionAmount").ToString
            sprArrears_Sheet1.Cells(i, 5).Value = DTTemp.Rows(i)("TotalIncome").ToString
            sprArrears_Sheet1.Cells(i, 6).Value = DTTemp.Rows(i)("Rebate").ToString
            sprArrears_Sheet1.Cells(i, 7).Value = DTTemp.Rows(i)("Relief").ToString
            sprArrears_Sheet1.Cells(i, 8).Value = DTTemp.Rows(i)("TaxColEAftRebate").ToString
            sprArrears_Sheet1.Cells(i, 9).Value = DTTemp.Rows(i)("TaxColCAftRebate").ToString
            sprArrears_Sheet1.Cells(i, 10).Value = DTTemp.Rows(i)("TotalArrears").ToString
            ' The totals add to whatever the boxes already hold rather than replacing it. Val
            ' turns blank or non-numeric text into 0, so record amounts 100 and 250 give 350 when
            ' the box starts empty.
            txtTotArrears.Text = Val(txtTotArrears.Text) + Val(sprArrears_Sheet1.Cells(i, 3).Value)
            txtTotalArr80C.Text = Val(txtTotalArr80C.Text) + Val(sprArrears_Sheet1.Cells(i, 4).Value)
            txtArrearsDiff.Text = Val(txtArrearsDiff.Text) + Val(sprArrears_Sheet1.Cells(i, 10).Value)
        Next
    End Sub
    Private Sub LinkLabel1_MouseHover(sender As Object, e As EventArgs) Handles lnkMsg.MouseHover
        lblMsg.Visible = True
        ' Enlarges and moves the help label over the form while the pointer rests on the link;
        ' MouseLeave hides it again.
        lblMsg.Size = New System.Drawing.Point(825, 330)
        lblMsg.Location = New System.Drawing.Point(11, 40)
    End Sub
    Private Sub LinkLabel1_MouseLeave(sender As Object, e As EventArgs) Handles lnkMsg.MouseLeave
        lblMsg.Visible = False
    End Sub
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' The message is the only effect here, because both branches below need one option to be
        ' checked.
        If rdoTaxdetail.Checked = False And rdoAdvanceTax.Checked = False Then
            ShowMessage("Please select any one option to copy data from previous year..")
        End If
        If rdoTaxdetail.Checked = True Then
            ' Tax details are looked up by strPrevAY, while the advance-tax branch derives its own
            ' prior-year key from strAY.
            StrSql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"
            Dim DT As DataTable
            DT = Connect.GetTable(StrSql)
            If DT.Rows.Count > 0 Then
                txtSalIncome.Text = DT.Rows(0)("SalIncome").ToString
                ' Standard deduction is always reset to zero on this path rather than copied.
                txtStdDed.Text = 0
                txtHPIncome.Text = DT.Rows(0)("HPIncome").ToString
                ' The combined business box holds ordinary plus speculation profit, e.g. 100 and
                ' 20 give 120. The two parts also go to their own boxes below.
                txtBussIncome.Text = Val(DT.Rows(0)("BussIncome").ToString) + Val(DT.Rows(0)("SpeculationProfit").ToString)
                txtBusinessIncome.Text = DT.Rows(0)("BussIncome").ToString
                txtSpeculationBusiness.Text = DT.Rows(0)("SpeculationProfit").ToString
                ' Capital gain income is the sum of the five short- and long-term columns stored
                ' separately in TaxDetails.
                txtCGIncome.Text = Val(DT.Rows(0)("STCG111A").ToString) + Val(DT.Rows(0)("STCG30").ToString) + Val(DT.Rows(0)("STCGOther").ToString) + Val(DT.Rows(0)("LTCG10").ToString) + Val(DT.Rows(0)("LTCG20").ToString)
                txtOtherSource.Text = DT.Rows(0)("OthIncome").ToString
                txtCasualIncome.Text = DT.Rows(0)("CasualIncome").ToString
                txtRaceHorse.Text = DT.Rows(0)("RaceHorsesProfit").ToString
                txtClubingIncome.Text = DT.Rows(0)("ClubbingIncome").ToString
                txtDedcution.Text = DT.Rows(0)("Deduction").ToString
                txtAgri.Text = DT.Rows(0)("AgriIncome").ToString
                txtTDS.Text = DT.Rows(0)("TaxCredit").ToString
                DT.Clear()
            End If
            Dim DT1 As New DataTable
            StrSql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY & "'"
            DT1 = Connect.GetTable(StrSql)
            If DT1.Rows.Count > 0 Then
                ' Set-off records go into sheet rows in order, and only columns 1 to 7 are
                ' written. No rows are added here, so the sheet must already have at least one row
                ' per record.
                For i As Integer = 0 To DT1.Rows.Count - 1
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Val(DT1.Rows(i)("Income").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Val(DT1.Rows(i)("STCG15").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Val(DT1.Rows(i)("STCG30").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Val(DT1.Rows(i)("STCGApp").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Val(DT1.Rows(i)("LTCG10").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value = Val(DT1.Rows(i)("LTCG20").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value = Val(DT1.Rows(i)("CGafterSetOff").ToString)
                Next
            End If
        Else
            If rdoAdvanceTax.Checked = True Then
                ' The prior-year key is built by taking one off each numeric part of strAY.
                ' Leading digits 1234 with trailing digits 35 give the key 1233-34.
                StrSql = "Select * from AdvanceTaxCalcDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & (Val(Strings.Left(strAY, 4)) - 1).ToString & "-" & (Val(Strings.Right(strAY, 2)) - 1).ToString & "'"
                Dim DT As DataTable
                DT = Connect.GetTable(StrSql)
                If DT.Rows.Count > 0 Then
                    txtSalIncome.Text = DT.Rows(0)("SalaryIncome").ToString
                    txtHPIncome.Text = DT.Rows(0)("HPIncome").ToString
                    ' Unlike the tax-details path, this row supplies the combined business figure
                    ' directly and also fills the taxable income box. It leaves TDS, standard
                    ' deduction and the capital gain sheet unchanged.
                    txtBussIncome.Text = DT.Rows(0)("BusinessIncome").ToString
                    txtBusinessIncome.Text = DT.Rows(0)("BusinessProfession").ToString
                    txtSpeculationBusiness.Text = DT.Rows(0)("SpeculationBusiness").ToString
                    txtCGIncome.Text = DT.Rows(0)("CGIncome").ToString
                    txtOtherSource.Text = DT.Rows(0)("OtherSourceIncome").ToString
                    txtCasualIncome.Text = DT.Rows(0)("CasualIncome").ToString
                    txtRaceHorse.Text = DT.Rows(0)("RaceHorseIncome").ToString
                    txtClubingIncome.Text = DT.Rows(0)("ClubingIncome").ToString
                    txtDedcution.Text = DT.Rows(0)("Dedcution").ToString
                    txtAgri.Text = DT.Rows(0)("AgriIncome").ToString
                    txtTaxableIncome.Text = DT.Rows(0)("TaxableIncome").ToString
                    DT.Clear()
                End If
            End If

        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the external calculator page with the system's default handler.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/pages/tools/advance-tax-calculator.aspx")
    End Sub
    ''' <summary>
    ''' Clears exactly the boxes the copy button can fill except TDS and standard deduction, then
    ''' zeroes columns 1 to 7 of every capital gain row. Column 0 is left as is.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txtSalIncome.Text = ""
        txtHPIncome.Text = ""
        txtBussIncome.Text = ""
        txtBusinessIncome.Text = ""
        txtSpeculationBusiness.Text = ""
        txtCGIncome.Text = ""
        txtOtherSource.Text = ""
        txtCasualIncome.Text = ""
        txtRaceHorse.Text = ""
        txtClubingIncome.Text = ""
        txtDedcution.Text = ""
        txtAgri.Text = ""
        txtTaxableIncome.Text = ""
        For i As Int16 = 0 To sprCapitalGainBreakUp_Sheet1.RowCount - 1
            sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value = 0
        Next
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ShowDialogMSG("Do you want to delete Details of Advance Tax Challan Paid from the below sheet?") = DialogResult.Yes Then
            ' Only challans matching the fixed challan number and payment type codes for this
            ' assessee and year are removed.
            StrSql = "Delete From Challan Where ChallanNo = '280' AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND TypeOfPayment = '100'"
            Connect.RunSql(StrSql)
            ' The sheet is blanked only after the delete has run, covering rows 0 through
            ' NonEmptyRowCount in columns 0 to 5.
            For i As Int16 = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount
                sprAdvanceTax_Sheet1.Cells(i, 0).Value = ""  'S. NO
                sprAdvanceTax_Sheet1.Cells(i, 1).Text = ""  'CHALLAN NO
                sprAdvanceTax_Sheet1.Cells(i, 2).Value = "" 'AMT PAID
                sprAdvanceTax_Sheet1.Cells(i, 3).Value = ""
                sprAdvanceTax_Sheet1.Cells(i, 4).Value = ""
                sprAdvanceTax_Sheet1.Cells(i, 5).Value = ""
            Next i
        End If
    End Sub

End Class
