' Writes the Schedule 80G donation section of the return XML from four donation grids and their
' total boxes, and drives the form's interactive behaviour: owner-drawn tab captions, a co-owner
' panel toggle, grids that grow a row when the user moves past the end, and a chain of TextChanged
' handlers that recompute income and tax figures. The handlers form a cascade: assigning a
' computed box's Text raises that box's own TextChanged, which recomputes the next figure down.
' The chain runs from capital gains and other-source income through total income, set-offs, gross
' total income, balance and aggregate income, to tax payable and gross tax liability. Changing a
' box near the top can therefore rewrite every figure below it in one pass.
Imports NorraVio.TPITRMod1
Imports NorraVio.clsCreateXMLITR3
Imports System.IO
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Math

Partial Public Class frmITR2_19

    ''' <summary>
    ''' Opens one Schedule80G element and closes it again before returning, so the caller's nesting
    ''' stays balanced. STRVAR is prepended to every element name. The four grids are handled the
    ''' same way, each in its own block. The per-category wrapper, its donee rows and its four
    ''' category totals are written only when that grid has non-empty rows. The four grand totals at
    ''' the end are written every time.
    ''' </summary>
    Private Sub GenerateSchedule80G(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        textWriter.WriteStartElement(STRVAR & "Schedule80G")

        Dim Ctr As Integer
        ' Rows 0 through NonEmptyRowCount - 1 are read. A blank row inside that range is still
        ' written as a DoneeWithPan, with empty text fields.
        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100Percent")
            For Ctr = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")

                ' Columns map as 0 name, 5 PAN, 1 address, 2 city, 3 state, 4 PIN, 6 cash, 7 other
                ' mode, 8 total, 9 eligible. Elements are written in output order, not column
                ' order. The state text goes through EncodeState rather than being written raw.
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GA_Sheet1.Cells(Ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GA_Sheet1.Cells(Ctr, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GA_Sheet1.Cells(Ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(Ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GA_Sheet1.Cells(Ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GA_Sheet1.Cells(Ctr, 4).Text)
                textWriter.WriteEndElement()

                ' Val turns each cell value into a Double, which is then written as its string
                ' form. So 1500 becomes "1500", and text with a leading number such as "12abc"
                ' becomes "12".
                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GA_Sheet1.Cells(Ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GA_Sheet1.Cells(Ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GA_Sheet1.Cells(Ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(Ctr, 9).Value))

                textWriter.WriteEndElement()

            Next Ctr
            ' Category totals come from the text boxes, not from summing the rows above. Whatever
            ' fills those boxes has to keep them consistent with the grid.
            textWriter.WriteElementString(STRVAR & "TotDon100PercentCash", Val(txtCashDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100Percent", Val(txtAmtDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100Percent", Val(txtELgAmtDonationA.Text))
            textWriter.WriteEndElement()
        End If

        ' Same layout as the first block, fed by the second grid and the B total boxes.
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentNoApprReqd")
            For Ctr = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")

                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GB_Sheet1.Cells(Ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GB_Sheet1.Cells(Ctr, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GB_Sheet1.Cells(Ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(Ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GB_Sheet1.Cells(Ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GB_Sheet1.Cells(Ctr, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GB_Sheet1.Cells(Ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GB_Sheet1.Cells(Ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GB_Sheet1.Cells(Ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(Ctr, 9).Value))

                textWriter.WriteEndElement()

            Next Ctr
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50Percent", Val(txtELgAmtDonationB.Text))
            textWriter.WriteEndElement()
        End If

        ' Same layout again, fed by the third grid and the C total boxes.
        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100PercentApprReqd")

            For Ctr = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GC_Sheet1.Cells(Ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GC_Sheet1.Cells(Ctr, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GC_Sheet1.Cells(Ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(Ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GC_Sheet1.Cells(Ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GC_Sheet1.Cells(Ctr, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GC_Sheet1.Cells(Ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GC_Sheet1.Cells(Ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GC_Sheet1.Cells(Ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(Ctr, 9).Value))

                textWriter.WriteEndElement()

            Next Ctr

            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqd", Val(txtAmtDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100PercentApprReqd", Val(txtELgAmtDonationC.Text))
            textWriter.WriteEndElement()
        End If

        ' Same layout for the fourth grid and the D total boxes.
        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentApprReqd")
            For Ctr = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")

                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GD_Sheet1.Cells(Ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GD_Sheet1.Cells(Ctr, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GD_Sheet1.Cells(Ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(Ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GD_Sheet1.Cells(Ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GD_Sheet1.Cells(Ctr, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GD_Sheet1.Cells(Ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GD_Sheet1.Cells(Ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GD_Sheet1.Cells(Ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(Ctr, 9).Value))

                textWriter.WriteEndElement()
            Next Ctr
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
            textWriter.WriteEndElement()
        End If

        ' Written even when all four grids are empty, so Schedule80G always contains at least
        ' these four totals.
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        textWriter.WriteElementString(STRVAR & "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))

        textWriter.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Paints each tab caption itself, and runs only when the tab control's DrawMode is owner-draw.
    ''' The selected tab is drawn bold navy, left-aligned and vertically centred in its bounds by
    ''' the StringFormat. Other tabs are drawn black at a point 6 pixels in from the left. Their y
    ''' is centred by hand: with Top 2, Height 20 and a text height of 13, y = 2 + 3.5 = 5.5, which
    ''' the Integer assignment rounds to 6.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabCtrl As TabControl = CType(sender, TabControl)
        Dim g As Graphics = e.Graphics
        Dim tabName As String = tabCtrl.TabPages(e.Index).Text
        Dim sizeF As SizeF = g.MeasureString(tabName, tabCtrl.Font)
        Dim x As Integer = e.Bounds.Left + 6
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2

        If tabCtrl.SelectedIndex = e.Index Then
            Dim stringFormat As StringFormat = New StringFormat()
            stringFormat.Alignment = StringAlignment.Near
            stringFormat.LineAlignment = StringAlignment.Center
            Dim normalFont As Font = New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, normalFont, Brushes.Navy, e.Bounds, New StringFormat(stringFormat))
        Else
            ' Font here is the form's own Font property, not the tab control's, though the text
            ' was measured with the tab control's font.
            g.DrawString(tabName, Font, Brushes.Black, x, y)
        End If
    End Sub


    ''' <summary>
    ''' Acts as a toggle for the co-owner group box. When showing it, the box is placed at (11, 56),
    ''' brought in front of sibling controls and sized to 568 x 229 so it overlays the page. A
    ''' second click only hides it again.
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
    ''' Advance fires when the user moves past the edge of the sheet. When the move is forward, a
    ''' row is appended so entry can continue without a preset row count. The other grids below use
    ''' the same pattern.
    ''' </summary>
    Private Sub sprSalary_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext = True Then
            sprSalary_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other grids, this one inserts the new row directly after the last non-empty row
    ''' instead of appending at the end. For example, with 3 filled rows and RowCount 5, AddRows(3,
    ''' 1) inserts at index 3 and RowCount becomes 6.
    ''' </summary>
    Private Sub spr80GB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprMinorIncome_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext = True Then
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprIncChargebleIT3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext = True Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAdvanceTax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS16_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext = True Then
            sprTDS16_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS16A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums the four short-term gain boxes, with blank or non-numeric text counting as 0. Assigning
    ''' the result raises txtTotalSTCG.TextChanged, which continues the chain.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCG30Per.TextChanged, txtSTCGAppRate.TextChanged, txtSTCGSpecialRateDTAA.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text) + Val(txtSTCGSpecialRateDTAA.Text)
    End Sub

    ''' <summary>
    ''' Sums the three long-term boxes. The result is not floored at zero.
    ''' </summary>
    Private Sub txtLTCGwithIndex_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG20Per.TextChanged, txtLTCG10Per.TextChanged, txtLTCGSpecialRateDTAA.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGSpecialRateDTAA.Text)
    End Sub

    ''' <summary>
    ''' A negative short-term total is shown as 0. Writing the 0 re-enters this handler, which then
    ''' finds a non-negative value and sets capital gains income to STCG plus LTCG.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        If Val(txtTotalSTCG.Text) < 0 Then txtTotalSTCG.Text = 0
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' Other-source total = other income + special-rate income + race horse income. The separate
    ''' handler below applies the same formula when only the special-rate box changes.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    Private Sub txtIncSplRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)

    End Sub

    ''' <summary>
    ''' Floors other sources, house property and capital gains at zero, then totals them with
    ''' salary, which is not floored. Each clamp re-enters this handler, since those boxes are in
    ''' its Handles list. The recursion ends because assigning text equal to the current text raises
    ''' no TextChanged. For example, salary 500000 and house property -200000 give house property 0
    ''' and a total of 500000.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtCGIncome.TextChanged, txtHPIncome.TextChanged, txtSalIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))
        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)

    End Sub

    ''' <summary>
    ''' Subtracts current-year losses from the total, floored at 0. For example, 300000 - 350000
    ''' shows 0, and 300000 - 50000 shows 250000.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' Subtracts brought-forward losses from the balance after set-off, floored at 0 the same way.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        If Val(Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' Subtracts Chapter VI-A deductions and passes the result through RoundNumberToNearest10 and
    ''' Math.Round. A change in txtSplIncome only triggers the recompute; its value does not enter
    ''' the formula.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged, txtSplIncome.TextChanged, txtDeductionChapVIA.TextChanged
        If Val(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)))
        End If
    End Sub

    ''' <summary>
    ''' Aggregate income is the balance minus Schedule SI income plus agricultural income, but only
    ''' when the balance minus SI income exceeds 250000. Otherwise it is 0. For example, 400000 -
    ''' 100000 = 300000 &gt; 250000 gives 300000 + 50000 agri = 350000, while a difference of
    ''' exactly 250000 gives 0. The AMT total income box always mirrors the balance.
    ''' </summary>
    Private Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceTotalIncome.TextChanged, txtSchSITotalIncome.TextChanged, txtAgriIncome.TextChanged
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250000 Then
            txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
        Else
            txtAggregateIncome.Text = 0
        End If
        txtAMTTotInc.Text = Val(txtBalanceTotalIncome.Text)
    End Sub

    ''' <summary>
    ''' Tax payable = normal-rate tax + special-rate tax - rebate. It is not floored, so it can go
    ''' negative.
    ''' </summary>
    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
    End Sub

    ''' <summary>
    ''' strAY is compared as a string, which orders correctly only while every year keeps the same
    ''' "YYYY-YY" shape. From 2017-18 on, gross liability is built on the post-87A figure plus total
    ''' surcharge and cess. Earlier years use tax payable plus cess and the separate surcharge box.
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
    ''' Keeps the post-rebate figure current when only the 87A rebate changes.
    ''' </summary>
    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub
    ''' <summary>
    ''' Total relief is the sum of the three relief boxes, with blanks counting as 0.
    ''' </summary>
    Private Sub txtRelief89_TextChanged(sender As Object, e As EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

End Class
