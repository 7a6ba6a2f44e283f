' Turns four grids into an XML schedule and keeps the form's running totals in step as the user
' types. Each TextChanged handler reads its inputs with Val, so blank or non-numeric text counts
' as 0, and writes a derived box. Writing a box raises that box's own TextChanged, so one edit
' cascades down a chain: for example from txtTotalSTCG through txtCGIncome, txtTotal,
' txtBalanceAftSetOff, txtGrossTotalIncome and txtBalanceTotalIncome to txtAggregateIncome, or
' from the tax boxes to txtAggregateLiability. Several results are floored at 0 where the code
' tests for a negative difference. The grid Advance handlers add rows on demand, and
' GenerateSchedule80G later reads those same grids up to their non-empty row count.
Imports System.IO
Imports ElvaTec
Imports MySql.Data.MySqlClient

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one Schedule80G element to the caller's writer, with STRVAR prepended to every
    ''' element name. Each of the four grids becomes its own child block only when it has non-empty
    ''' rows, so an empty grid leaves no element at all. Grid columns map as 0 name, 1 address, 2
    ''' city, 3 state, 4 PIN, 5 PAN, 6 donation and 7 eligible amount.
    ''' </summary>
    Private Sub GenerateSchedule80G(ByRef textWriter As Xml.XmlTextWriter, STRVAR As String)
        Dim i As Integer
        ' The WriteEndElement at the end closes this element, so every block below must balance
        ' its own start and end calls or later elements nest in the wrong place.
        textWriter.WriteStartElement(STRVAR + "Schedule80G")

        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "Don100Percent")
            ' Rows 0 through NonEmptyRowCount - 1 are read; with 3 filled rows the loop runs for i
            ' = 0, 1 and 2.
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "DoneeWithPan")
                textWriter.WriteElementString(STRVAR + "DoneeWithPanName", spr80GA_Sheet1.Cells(i, 0).Text)
                ' PAN sits in column 5 but is written right after the name and ahead of the
                ' address, so element order and column order differ.
                textWriter.WriteElementString(STRVAR + "DoneePAN", spr80GA_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR + "AddressDetail")
                textWriter.WriteElementString(STRVAR + "AddrDetail", spr80GA_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR + "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(i, 2).Text)
                ' The state cell text passes through EncodeState before output rather than being
                ' written as typed.
                textWriter.WriteElementString(STRVAR + "StateCode", EncodeState(spr80GA_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR + "PinCode", spr80GA_Sheet1.Cells(i, 4).Text)
                ' Closes AddressDetail; the following WriteEndElement closes DoneeWithPan, so the
                ' two amounts land inside the donee element.
                textWriter.WriteEndElement()
                ' Val turns the cell value into a number, which is then written as text; a cell
                ' holding "5000" is written as 5000.
                textWriter.WriteElementString(STRVAR + "DonationAmt", Val(spr80GA_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR + "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next
            ' Block totals come from the form's total boxes, not from summing the rows written
            ' above, so they match the rows only if those boxes are current.
            textWriter.WriteElementString(STRVAR + "TotDon100Percent", Val(txtTotal80GA.Text))
            textWriter.WriteElementString(STRVAR + "TotEligibleDon100Percent", Val(txtElgAmtTotal80GA.Text))
            textWriter.WriteEndElement()
        End If

        ' Same row layout as the first block under different wrapper and total names; all four
        ' grids are read with the same column positions.
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "Don50PercentNoApprReqd")
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "DoneeWithPan")
                textWriter.WriteElementString(STRVAR + "DoneeWithPanName", spr80GB_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR + "DoneePAN", spr80GB_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR + "AddressDetail")
                textWriter.WriteElementString(STRVAR + "AddrDetail", spr80GB_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR + "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR + "StateCode", EncodeState(spr80GB_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR + "PinCode", spr80GB_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR + "DonationAmt", Val(spr80GB_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR + "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR + "TotDon50PercentNoApprReqd", Val(txtTotal80GB.Text))
            textWriter.WriteElementString(STRVAR + "TotEligibleDon50Percent", Val(txtElgAmtTotal80GB.Text))
            textWriter.WriteEndElement()
        End If

        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "Don100PercentApprReqd")
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "DoneeWithPan")
                textWriter.WriteElementString(STRVAR + "DoneeWithPanName", spr80GC_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR + "DoneePAN", spr80GC_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR + "AddressDetail")
                textWriter.WriteElementString(STRVAR + "AddrDetail", spr80GC_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR + "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR + "StateCode", EncodeState(spr80GC_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR + "PinCode", spr80GC_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR + "DonationAmt", Val(spr80GC_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR + "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR + "TotDon100PercentApprReqd", Val(txtTotal80GC.Text))
            textWriter.WriteElementString(STRVAR + "TotEligibleDon100PercentApprReqd", Val(txtElgAmtTotal80GC.Text))
            textWriter.WriteEndElement()
        End If

        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "Don50PercentApprReqd")
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "DoneeWithPan")
                textWriter.WriteElementString(STRVAR + "DoneeWithPanName", spr80GD_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR + "DoneePAN", spr80GD_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR + "AddressDetail")
                textWriter.WriteElementString(STRVAR + "AddrDetail", spr80GD_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR + "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR + "StateCode", EncodeState(spr80GD_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR + "PinCode", spr80GD_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR + "DonationAmt", Val(spr80GD_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR + "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR + "TotDon50PercentApprReqd", Val(txtTotal80GD.Text))
            textWriter.WriteElementString(STRVAR + "TotEligibleDon50PercentApprReqd", Val(txtElgAmtTotal80GD.Text))
            textWriter.WriteEndElement()
        End If
        ' The grand totals are written even when all four grids are empty, taking whatever the two
        ' total boxes hold.
        textWriter.WriteElementString(STRVAR + "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        textWriter.WriteElementString(STRVAR + "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))

        textWriter.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Owner-draws each tab header: the selected tab in bold navy inside its bounds, the others in
    ''' black with the form font at a computed point.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim TabControlObject As TabControl = CType(sender, TabControl)
        Dim g As Graphics = e.Graphics
        Dim tabFont As String = TabControlObject.TabPages(e.Index).Text
        ' tabFont holds the tab's caption, not a font; its measured height drives the vertical
        ' offset below.
        Dim strTabText As SizeF = g.MeasureString(tabFont, TabControlObject.Font)
        Dim x As Integer = e.Bounds.Left + 6
        ' Centres the caption vertically: with Top 2, Height 20 and text height 14, y = 2 + (20 -
        ' 14) / 2 = 5. The division gives a Double that is converted to Integer on assignment.
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - strTabText.Height) / 2
        If TabControlObject.SelectedIndex = e.Index Then
            Dim mystring As StringFormat = New StringFormat
            mystring.Alignment = StringAlignment.Near
            mystring.LineAlignment = StringAlignment.Center
            Dim f As Font = New Font(TabControl1.Font, FontStyle.Bold)
            ' Drawing into the full bounds with LineAlignment Center lets the StringFormat do the
            ' vertical centring, so x and y are not used on this path.
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, f, Brushes.Navy, e.Bounds, New StringFormat(mystring))
        Else
            g.DrawString(tabFont, Me.Font, Brushes.Black, x, y)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the co-owner group box. Each time it is shown it is moved to 11,56, brought to the
    ''' front of its siblings so it covers controls in that area, and sized 568 by 229; hiding
    ''' leaves its position and size unchanged.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(sender As Object, e As EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.Location = New Point(11, 56)
            grpITR2CoOwnProperty.BringToFront()
            grpITR2CoOwnProperty.Size = New Size(568, 229)
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When the user advances past the end, one row is inserted at index NonEmptyRowCount, right
    ''' after the last row holding data; with 4 filled rows the new row is index 4.
    ''' </summary>
    Private Sub sprSalary_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext Then
            Me.sprSalary_Sheet1.AddRows(Me.sprSalary_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same add-on-advance rule for the first donation grid, whose rows GenerateSchedule80G reads
    ''' up to NonEmptyRowCount.
    ''' </summary>
    Private Sub spr80GA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then
            Me.spr80GA_Sheet1.AddRows(Me.spr80GA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then
            Me.spr80GB_Sheet1.AddRows(Me.spr80GB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then
            Me.spr80GC_Sheet1.AddRows(Me.spr80GC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then
            Me.spr80GD_Sheet1.AddRows(Me.spr80GD_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprMinorIncome_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext Then
            Me.sprMinorIncome_Sheet1.AddRows(Me.sprMinorIncome_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            Me.sprIncChargebleIT3_Sheet1.AddRows(Me.sprIncChargebleIT3_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the advance-tax grid, so the grid only grows when the user moves past its end.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then
            Me.sprAdvanceTax_Sheet1.AddRows(Me.sprAdvanceTax_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTDS16_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext Then
            Me.sprTDS16_Sheet1.AddRows(Me.sprTDS16_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub sprTDS16A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then
            Me.sprTDS16A_Sheet1.AddRows(Me.sprTDS16A_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' A change to any of the four parts rebuilds txtTotalSTCG; 10000, 5000, 0 and a blank box give
    ''' 15000, since Val of blank is 0.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGSpecialRateDTAA.TextChanged, txtSTCGAppRate.TextChanged, txtSTCG30Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text) + Val(txtSTCGSpecialRateDTAA.Text)
    End Sub

    ''' <summary>
    ''' The sum of three parts; its change feeds txtCGIncome through the next handler.
    ''' </summary>
    Private Sub txtLTCGwithIndex_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG10Per.TextChanged, txtLTCGSpecialRateDTAA.TextChanged, txtLTCG20Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGSpecialRateDTAA.Text)
    End Sub

    ''' <summary>
    ''' A negative txtTotalSTCG is forced to 0 first; that assignment raises this handler again, so
    ''' txtCGIncome is built with 0 in place of the negative value. txtTotalSTCG -8000 and txtLTCG
    ''' 12000 give 12000, not 4000.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        If Val(txtTotalSTCG.Text) < 0 Then txtTotalSTCG.Text = 0
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' This handler and the next compute the same three-part sum, so a change to any of the three
    ''' boxes refreshes txtTotalOtherSourceIncome.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    Private Sub txtIncSplRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Negative boxes are rewritten as 0 before txtTotal is summed, so one negative head cannot
    ''' reduce the others: txtSalIncome 500000 with txtHPIncome -20000 gives 500000. txtSalIncome
    ''' itself is not floored.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtHPIncome.TextChanged, txtCGIncome.TextChanged
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))
        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' Current-year losses come off txtTotal with a floor of 0: 400000 less 50000 gives 350000,
    ''' while 400000 less 500000 gives 0.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' Brought-forward losses are set off next with the same floor, producing txtGrossTotalIncome.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        If Val(Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' txtDeductionChapVIA is subtracted; a non-negative result passes through
    ''' RoundNumberToNearest10 and Math.Round before display, a negative one shows 0. txtSplIncome
    ''' only triggers the recomputation and does not enter the figure.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged, txtSplIncome.TextChanged, txtGrossTotalIncome.TextChanged
        If Val(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)))


        End If
    End Sub

    ''' <summary>
    ''' Filled only when txtBalanceTotalIncome less txtSchSITotalIncome exceeds 250001, and then
    ''' txtAgriIncome is added: 300000 less 40000 is 260000, giving 260000 plus txtAgriIncome, while
    ''' a difference of 250001 or less gives 0.
    ''' </summary>
    Private Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSchSITotalIncome.TextChanged, txtAgriIncome.TextChanged, txtBalanceTotalIncome.TextChanged
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250001 Then
            txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
        Else
            txtAggregateIncome.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Normal-rate tax plus special-rate tax minus txtRebate, with no floor, so the result can be
    ''' negative.
    ''' </summary>
    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
    End Sub

    ''' <summary>
    ''' strAY is compared as a string, so "2018-19" takes the first branch and "2016-17" the second.
    ''' The first branch starts from the after-rebate amount and adds txtTotSurcharge; the second
    ''' starts from the pre-rebate amount and adds txtSurcharge.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
        If strAY >= "2017-18" Then
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtEduCess.Text) + Val(txtSurcharge.Text)
        End If
    End Sub
    ''' <summary>
    ''' Changing txtRebate87A recomputes only the after-rebate figure in this handler.
    ''' </summary>
    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    ''' <summary>
    ''' The three relief boxes are summed; the change reaches txtNetTaxLiability through
    ''' txtTotalRelief_TextChanged.
    ''' </summary>
    Private Sub txtRelief89_TextChanged(sender As Object, e As EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    ''' <summary>
    ''' Net liability is gross less relief when positive, else 0: gross 12000 with relief 15000
    ''' gives 0. The next handler repeats this so an edit on either side refreshes it.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        If Val(Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)) > 0 Then
            txtNetTaxLiability.Text = Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)
        Else
            txtNetTaxLiability.Text = 0
        End If
    End Sub
    Private Sub txtTotalRelief_TextChanged(sender As Object, e As EventArgs) Handles txtTotalRelief.TextChanged
        If Val(Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)) > 0 Then
            txtNetTaxLiability.Text = Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)
        Else
            txtNetTaxLiability.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' The four interest boxes are summed; the change reaches txtAggregateLiability through
    ''' txtTotalInterest_TextChanged.
    ''' </summary>
    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged, txtInt234F.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)
    End Sub

    ''' <summary>
    ''' Net tax plus interest; two handlers compute it so a change to either input refreshes it.
    ''' </summary>
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub
    Private Sub txtTotalInterest_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    ''' <summary>
    ''' A plain sum of the four paid boxes, with no floor.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtSATaxPaid.TextChanged, txtTCSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ''' <summary>
    ''' The four source boxes are summed, and the result drives the split in the next handler.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    ''' <summary>
    ''' The special-rate part is copied to txtIncSplRate, which raises its own handler and refreshes
    ''' txtTotalOtherSourceIncome. txtTotalSec57 is subtracted from the balance while txtOSDed58 and
    ''' txtOSDed59 are added: gross 100000 and special 20000 give balance 80000, and txtTotalSec57
    ''' 5000 with the other two blank gives 75000.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged, txtOSDed58.TextChanged, txtOSDed59.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub

    ''' <summary>
    ''' Recomputes the same figure when the deduction side changes; txtOSDed58 and txtOSDed59 are
    ''' wired to both this handler and the previous one.
    ''' </summary>
    Private Sub txtTotalSec57_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSec57.TextChanged, txtOSDed58.TextChanged, txtOSDed59.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub

    ''' <summary>
    ''' txtTotalSec57 is expenses plus depreciation, and its change flows into txtIncomeFrmOthSrc
    ''' through the previous handler.
    ''' </summary>
    Private Sub txtExpensesSec57_TextChanged(sender As Object, e As EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub
End Class
