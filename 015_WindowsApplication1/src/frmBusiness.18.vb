' Event handlers for a partial Windows Forms class that collects business income, firm partner
' details and company tax-regime choices in FarPoint spreads and controls. Partner sheets are
' keyed by a short name held in cboCreateTable. Deleting partners runs SQL against BussPartner and
' then reloads the distinct names, using SqlClient or MySql types depending on blnIsMySql over the
' shared connections that OpenConnection prepares. Several handlers lock, unlock or recolour
' spread cells and then call CalculateBussIncome, whose behaviour depends on form-wide flags such
' as blnRecalBookProfit and blnLoadFromSave. The 115BA, 115BAA, 115BAB and total-turnover
' checkboxes are made exclusive because each one clears the other three when it is checked.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

#Region "Sub CreateTable"

    ''' <summary>
    ''' Starts a new partner sheet. A Yes keeps the current partner rows as a starting point, and No
    ''' clears them. The typed name has single quotes removed and is cut to 10 characters, so "Deed
    ''' Apr 2019" becomes "Deed Apr 2".
    ''' </summary>
    Private Sub btnCreateTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateTable.Click
        Dim strValue As String
        If MsgBox("Do you want to copy the existing partners detail to new sheet.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
        Else
            'clear partner's details sheet
            sprPartnersDetails_Sheet1.ClearRange(0, 0, sprPartnersDetails_Sheet1.RowCount, sprPartnersDetails_Sheet1.ColumnCount, True)
        End If
        ' The combo is shown and emptied before the prompt, so a cancelled or blank entry leaves
        ' no stale name on display.
        cboCreateTable.Visible = True
        cboCreateTable.Text = ""
        strValue = InputBox("Enter here the name of contitution ", "TaxPro IT")
        ' Quotes are stripped because this name is later placed inside quoted SQL literals, such
        ' as the PartenershipDate filter used when deleting.
        strValue = strValue.Replace("'", "")
        If Len(strValue) > 10 Then
            strValue = strValue.Substring(0, 10)
        End If
        ' InputBox returns an empty string on Cancel, so nothing is added. Items.Add does not
        ' check for duplicates, so entering the same name twice lists it twice.
        If strValue <> "" Then
            cboCreateTable.Text = strValue
            cboCreateTable.Items.Add(strValue)
        End If

    End Sub

    ''' <summary>
    ''' Only a real list selection loads a sheet. The active row of the salary/interest sheet is
    ''' passed as a 1-based number along with the chosen name.
    ''' </summary>
    Private Sub cboCreateTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCreateTable.SelectedIndexChanged
        If cboCreateTable.SelectedIndex = -1 Then Exit Sub
        LoadPartnersDetails(sprFirmSalInt_Sheet1.ActiveRowIndex + 1, cboCreateTable.Text)

    End Sub

#End Region

#Region "sub DeletePartners"

    ''' <summary>
    ''' Deletes partner rows for the current assessee and AY, clears the grid, and rebuilds the list
    ''' of sheet names from what remains.
    ''' </summary>
    Private Sub btnDeletePartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePartner.Click

        If MsgBox("Are you sure want to Delete All Partner's Data.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' With a blank name and more than one listed sheet, the filter still compares
            ' PartenershipDate with the blank text, so only rows with an empty name match. With
            ' zero or one listed sheet, every partner row for the assessee and AY is deleted.
            If Trim(cboCreateTable.Text) = "" Then
                If cboCreateTable.Items.Count > 1 Then
                    StrSql = "Delete FROM BussPartner " & _
                                  "WHERE AssesseeNo = " & intAssesseeNo.ToString & _
                                  " AND AY = '" & strAY & "' and PartenershipDate='" & cboCreateTable.Text.Replace("'", "''") & "' "
                Else
                    StrSql = "Delete FROM BussPartner " & _
                                  "WHERE AssesseeNo = " & intAssesseeNo.ToString & _
                                  " AND AY = '" & strAY & "' "
                End If

            Else
                ' A named sheet limits the delete to rows whose PartenershipDate equals that name,
                ' with embedded quotes doubled for the SQL literal.
                StrSql = "Delete FROM BussPartner " & _
                                 "WHERE AssesseeNo = " & intAssesseeNo.ToString & _
                                 " AND AY = '" & strAY & "' and PartenershipDate='" & cboCreateTable.Text.Replace("'", "''") & "' "
            End If

            ' The delete runs before the grid is cleared and the list is reloaded, so the reload
            ' query below sees the post-delete table.
            RunSql(StrSql)
            sprPartnersDetails_Sheet1.ClearRange(0, 0, sprPartnersDetails_Sheet1.RowCount, sprPartnersDetails_Sheet1.ColumnCount, False)

            'load partner table names
            StrSql = "SELECT distinct PartenershipDate" & _
                                 " FROM BussPartner" & _
                                 " WHERE AssesseeNo = " & intAssesseeNo.ToString & _
                                 " AND AY = '" & strAY & "' AND BussSrNo = " & (BussSrNo + 1).ToString
            ' Both branches run the same logic and differ only in provider types and connection
            ' object. Each calls OpenConnection before building its command.
            If blnIsMySql = False Then
                OpenConnection()
                Dim cmdReadPar As New SqlClient.SqlCommand(StrSql, cnTPIT)
                Dim ReadPartner As SqlClient.SqlDataReader
                ReadPartner = cmdReadPar.ExecuteReader
                ' The combo is emptied only after the reader opens. When no rows remain, the list
                ' stays empty and the combo's visibility is left as it was.
                cboCreateTable.Items.Clear()
                If ReadPartner.HasRows Then
                    Do While ReadPartner.Read
                        cboCreateTable.Items.Add(ReadPartner("PartenershipDate").ToString)
                    Loop
                    cboCreateTable.Visible = True
                End If
                ' The reader is closed so the shared connection can run the next command, because
                ' a connection allows only one open reader by default.
                ReadPartner.Close()
            Else
                OpenConnection()
                Dim cmdReadPar As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                Dim ReadPartner As MySql.Data.MySqlClient.MySqlDataReader
                ReadPartner = cmdReadPar.ExecuteReader
                cboCreateTable.Items.Clear()
                If ReadPartner.HasRows Then
                    Do While ReadPartner.Read
                        cboCreateTable.Items.Add(ReadPartner("PartenershipDate").ToString)
                    Loop
                    cboCreateTable.Visible = True
                End If
                ReadPartner.Close()
            End If

        End If
    End Sub

#End Region

#Region "Sub BusinessNamePanNo"

    ''' <summary>
    ''' Opens a tax help document from the public income-tax site with the system's default handler.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/tutorials/13.%20tax%20on%20presumptive%20basis%20in%20case%20of%20certain%20eligible%20businesses.pdf")
    End Sub

    ''' <summary>
    ''' Show on an already visible form only reactivates it, and BringToFront puts it above this
    ''' form.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        BPPYDetails.Show()
        BPPYDetails.BringToFront()
    End Sub

#End Region

#Region "Sub BusinessSpread"

    ''' <summary>
    ''' For statuses whose upper-cased text ends in FIRM, checking the box unlocks rows 1 to the
    ''' last row of the business sheet. Row 0 is left as it was, and unchecking does not lock the
    ''' rows again. Other statuses only get a reminder message.
    ''' </summary>
    Private Sub chkIsIncludeInPL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsIncludeInPL.CheckedChanged
        If UCase(strAssesseeStatus).EndsWith("FIRM") Then
            If chkIsIncludeInPL.Checked Then
                With sprBusiness_Sheet1
                    Dim row As FarPoint.Win.Spread.Row
                    row = .Rows(1, .RowCount - 1)
                    row.Locked = False
                End With
            End If

        Else
            If chkIsIncludeInPL.Checked Then
                ShowMessage("Please ensure that the speculative business income is entered under Sl. No. 12b of Schedule Trading Account or Trading-Ind AS Account.")
            End If

        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Pages/tools/partners-remuneration.aspx")
    End Sub

    ''' <summary>
    ''' Checked: columns 4 and 5 of the first firm salary/interest row are unlocked and turned white
    ''' for manual book-profit entry. Unchecked: blnRecalBookProfit is cleared before
    ''' CalculateBussIncome runs, so the calculation runs with the flag off, and then the cells are
    ''' locked and greyed again.
    ''' </summary>
    Private Sub ChkEditBookProfit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEditBookProfit.CheckedChanged
        If ChkEditBookProfit.Checked Then
            LinkRecalBF.Visible = True
            sprFirmSalInt_Sheet1.Cells(0, 4).Locked = False
            sprFirmSalInt_Sheet1.Cells(0, 5).Locked = False
            sprFirmSalInt_Sheet1.Cells(0, 4).BackColor = Color.White
            sprFirmSalInt_Sheet1.Cells(0, 5).BackColor = Color.White

        Else
            LinkRecalBF.Visible = False
            blnRecalBookProfit = False
            CalculateBussIncome(-1, -1)
            sprFirmSalInt_Sheet1.Cells(0, 4).Locked = True
            sprFirmSalInt_Sheet1.Cells(0, 5).Locked = True
            sprFirmSalInt_Sheet1.Cells(0, 4).BackColor = Color.LightGray
            sprFirmSalInt_Sheet1.Cells(0, 5).BackColor = Color.LightGray

        End If

    End Sub

    Private Sub btnAOPBOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAOPBOI.Click
        frmAOP_BOI.Show()
        frmAOP_BOI.BringToFront()
    End Sub

    ''' <summary>
    ''' Fills the first partner row from the assessee's authorised signatory name and PAN and marks
    ''' it Individual. This happens only when the first cell is empty, so existing entries are never
    ''' overwritten.
    ''' </summary>
    Private Sub picVeriPAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picVeriPAN.Click
        'if authrised signataory then fetch data of signatory
        If sprPartnersDetails_Sheet1.Cells(0, 0).Text = "" Then
            sprPartnersDetails_Sheet1.Cells(0, 0).Text = Trim(dtAssessee.Rows(0)("AuthName").ToString)
            sprPartnersDetails_Sheet1.Cells(0, 1).Text = Trim(dtAssessee.Rows(0)("AuthPAN").ToString)
            sprPartnersDetails_Sheet1.Cells(0, 14).Text = "Individual"
        End If

    End Sub

    ''' <summary>
    ''' Applies a manually edited book profit. It does anything only while editing is enabled. The
    ''' cells are locked first, then blnRecalBookProfit is set True so that CalculateBussIncome runs
    ''' with the flag on. The edit checkbox stays checked, so the link stays visible.
    ''' </summary>
    Private Sub LinkRecalBF_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkRecalBF.LinkClicked
        If ChkEditBookProfit.Checked Then
            sprFirmSalInt_Sheet1.Cells(0, 4).Locked = True
            sprFirmSalInt_Sheet1.Cells(0, 5).Locked = True
            sprFirmSalInt_Sheet1.Cells(0, 4).BackColor = Color.LightGray
            sprFirmSalInt_Sheet1.Cells(0, 5).BackColor = Color.LightGray
            blnRecalBookProfit = True
            CalculateBussIncome(-1, -1) 'Recalculate Book Profit

        End If

    End Sub

    ''' <summary>
    ''' Sets off a business loss against speculation profit first and specified-business profit
    ''' second. Results are written into the set-off sheet: column 1 holds original profits and
    ''' column 2 holds amounts used.
    ''' </summary>
    Private Sub chkBPSetOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lngSplPL As Long
        ' Example: business -50000, speculation 30000, specified 40000. The loss is 50000.
        ' Speculation absorbs 30000 and drops to 0. Specified absorbs the remaining 20000 and
        ' drops to 20000. Business income becomes 0.
        If Val(txtBussIncome.Text) < 0 And (Val(txtSpeculationProfit.Text) > 0 Or Val(txtSpecifiedProfit.Text) > 0) Then
            lngSplPL = -Val(txtBussIncome.Text)
            sprSetoff_Sheet1.Cells(0, 2).Value = lngSplPL
            sprSetoff_Sheet1.Cells(1, 1).Value = Val(txtSpeculationProfit.Text)
            sprSetoff_Sheet1.Cells(2, 1).Value = Val(txtSpecifiedProfit.Text)
            If Val(txtSpeculationProfit.Text) > 0 Then
                If Val(txtSpeculationProfit.Text) >= lngSplPL Then
                    txtSpeculationProfit.Text = Val(txtSpeculationProfit.Text) - lngSplPL
                    sprSetoff_Sheet1.Cells(1, 2).Value = lngSplPL
                    lngSplPL = 0
                Else
                    lngSplPL = lngSplPL - Val(txtSpeculationProfit.Text)
                    sprSetoff_Sheet1.Cells(1, 2).Value = Val(txtSpeculationProfit.Text)
                    txtSpeculationProfit.Text = 0
                End If
            End If
            If Val(txtSpecifiedProfit.Text) > 0 Then
                If Val(txtSpecifiedProfit.Text) >= lngSplPL Then
                    txtSpecifiedProfit.Text = Val(txtSpecifiedProfit.Text) - lngSplPL
                    sprSetoff_Sheet1.Cells(2, 2).Value = lngSplPL
                    lngSplPL = 0
                Else
                    lngSplPL = lngSplPL - Val(txtSpecifiedProfit.Text)
                    sprSetoff_Sheet1.Cells(2, 2).Value = Val(txtSpecifiedProfit.Text)
                    txtSpecifiedProfit.Text = 0
                End If
            End If

            ' Any loss left after both set-offs is shown again as a negative business income;
            ' otherwise the income becomes 0.
            txtBussIncome.Text = IIf(lngSplPL > 0, -lngSplPL, 0)

        ElseIf Val(txtSpeculationProfit.Text) > 0 Or Val(txtSpecifiedProfit.Text) > 0 Then

            sprSetoff_Sheet1.Cells(1, 1).Value = Val(txtSpeculationProfit.Text)
            sprSetoff_Sheet1.Cells(2, 1).Value = Val(txtSpecifiedProfit.Text)
        End If
    End Sub

    ''' <summary>
    ''' blnCntrl is set before TsbNext_Click runs, so that handler executes with the flag on. The
    ''' deduction form is then shown and this form is hidden rather than closed.
    ''' </summary>
    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' The caption switches between profit before and after partner interest and salary. The
    ''' recalculation is skipped while blnLoadFromSave is True, so setting the box while loading
    ''' saved data does not trigger CalculateBussIncome.
    ''' </summary>
    Private Sub chkFirmMultiBuss_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFirmMultiBuss.CheckedChanged
        If chkFirmMultiBuss.Checked Then
            chkFirmMultiBuss.Text = "Enter Net Profit/Loss before Interest and Salary to the Partners."
        Else
            chkFirmMultiBuss.Text = "Enter Net Profit/Loss after Interest and Salary to the Partners."
        End If
        If blnLoadFromSave = False Then

            CalculateBussIncome(-1, -1)
        End If
    End Sub

    Private Sub sprBusiness_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprBusiness.TextTipFetch
        Dim strToolTip As String = ""
        ' The tip text is set on the whole spread through ToolTip1 only when column 3 is fetched.
        ' Nothing here resets it afterwards.
        If e.Column = 3 Then

            strToolTip = " A person carrying on business :- If the total sales, turnover or gross receipt in business for the previous year(s) relevent to the assessment year exceed " & vbCrLf & _
                            " or exceeds Rs. 1 crore (the limit of Rs. 1 crore is applicable from assessment years 2013-14 onwords, it was Rs. 40 lakh up to the assessment year" & vbCrLf & _
                            " 2010-11 and Rs 60 Lakh for the assessment year 2011-12 and 2012-13)." & vbCrLf & vbCrLf & _
                            " A person carrying on profession :- If the  gross receipts in profession for the previous year(s) relevent to the assessment year exceed or exceeds Rs. 25 Lakh " & vbCrLf & _
                            " (the limit of Rs. 25 Lakh is applicable from assessment years 2013-14 onwords, it was Rs. 10 lakh up to the assessment year  2010-11 and Rs 15 Lakh for the " & vbCrLf & _
                            " assessment year 2011-12 and 2012-13)." & vbCrLf & vbCrLf & _
                            " A person covered under section 44AD, 44AE, 44AF, 44BB or 44BBB :- If such person claims that the profits and gains from the business are lower than" & vbCrLf & _
                            " the profits and gains computed under these sections (irrespective of his turnover)." & vbCrLf & vbCrLf & _
                            " A person covered under section 44AD :-If such person claims that the profits and gains from the business are lower than the profits and gains computed in" & vbCrLf & _
                            " accordance with provisions of section 44AD(1) and if his income exceeds the maximum amount which is not chargeable to tax(applicable from assessment years 2011-12)."
            ToolTip1.SetToolTip(sprBusiness, strToolTip)
        End If
    End Sub

    Private Sub sprFirmSalInt_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprFirmSalInt.TextTipFetch
        Dim strToolTip As String = ""
        If e.Column = 4 Then
            ' Assessment years are compared as "YYYY-YY" strings, which order correctly by year.
            ' For example, "2025-26" >= "2025-26" is True, while "2024-25" gives False and so gets
            ' the older text.
            If strAY >= "2025-26" Then
                strToolTip = "From A.Y. 2025-26 Salary Allowable," & vbCrLf & _
                                "If Book Profit is Negative then Rs. 3,00,000." & vbCrLf & _
                                "In Case of Positive On first 6 Lakhs of Book Profit Rs. 300,000 or 90% of Book Profit," & vbCrLf & _
                               "whichever is more. On balance of Book Profit 60% of Book Profit"
            Else
                strToolTip = "From A.Y. 2010-11 Salary Allowable," & vbCrLf & _
                                "If Book Profit is Negative then Rs. 1,50,000." & vbCrLf & _
                                "In Case of Positive On first 3 Lakhs of Book Profit Rs. 1,50,000 or 90% of Book Profit," & vbCrLf & _
                               "whichever is more. On balance of Book Profit 60% of Book Profit"
            End If
            ToolTip1.SetToolTip(sprFirmSalInt, strToolTip)
        End If
    End Sub

    ''' <summary>
    ''' Checking 115BA clears the other three regime boxes and hides total turnover. It then
    ''' validates business codes and the incorporation date. Any failed check unchecks the box,
    ''' which re-enters this handler through the Else branch and makes total turnover visible again.
    ''' </summary>
    Private Sub chk115BA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk115BA.CheckedChanged
        If chk115BA.Checked Then
            ShowMessage("For Section 115BA - This option should be exercised by electronically furnishing Form No.10-IB. ")
            chkTotalTurnOver.Checked = False
            chk115BAA.Checked = False
            chk115BAB.Checked = False
            chkTotalTurnOver.Visible = False
            Dim intRow As Int16
            ' NonEmptyRowCount bounds the scan, and the first row whose code in column 7 fails the
            ' AY rule stops it. Up to 2017-18 codes must start with "01", and from 2018-19 with
            ' "04".
            For intRow = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                If sprBusiness_Sheet1.Cells(intRow, 7).Text.StartsWith("01") = False And strAY <= "2017-18" Then
                    chk115BA.Checked = False
                    ShowMessage("The Company is not engaged in any Business other than the Business of Manufacture or Production of any article or thing and Research in Relation to (or Distribution of) such article or thing Manufactured or Produced by it.")
                    Exit For
                End If
                If sprBusiness_Sheet1.Cells(intRow, 7).Text.StartsWith("04") = False And strAY >= "2018-19" Then
                    chk115BA.Checked = False
                    ShowMessage("The Company is not engaged in any Business other than the Business of Manufacture or Production of any article or thing and Research in Relation to (or Distribution of) such article or thing Manufactured or Produced by it.")
                    Exit For
                End If

            Next
            ' The date check runs even after a failed code check, so both messages can appear. The
            ' incorporation date comes from the Assessee Index form. A missing or unparsable date,
            ' or one before 1 March 2016, rejects the option.
            If IsDate(frmAssesseeIndex.txtDOB.Text) Then
                If CDate((frmAssesseeIndex.txtDOB.Text)) < New Date(2016, 3, 1) Then
                    ShowMessage("The Company has been set-up and Registered on or after March 1,2016.")
                    chk115BA.Checked = False
                End If
            Else
                ShowMessage("Enter Date of Incorporation in Assessee Index.")
                chk115BA.Checked = False
            End If

        Else
            chkTotalTurnOver.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Hovering shows the 115BA conditions in a label at a fixed position and size on top of other
    ''' controls; MouseLeave hides it again.
    ''' </summary>
    Private Sub chk115BA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk115BA.MouseHover
        lbl115BA.Visible = True
        lbl115BA.BringToFront()
        lbl115BA.Location = New Point(13, 532)
        lbl115BA.Size = New Point(860, 145)
        lbl115BA.Text = " Section 115BA has been inserted with effect form the Assessment Year 2017-18. The following conditions should be satisfied ." & vbCrLf & _
        "1.The Assessee is a Domestic Company." & vbCrLf & _
        "2.The Company is not engaged in any Business other than the Business of Manufacture or Production of any article or " & vbCrLf & _
        "  thing and Research in Relation to (or Distribution of) such article or thing Manufactured or Produced by it." & vbCrLf & _
        "3.The Company has been set-up and Registered on or after March 1,2016." & vbCrLf & _
        "4.Total Income of the Company is computed without claiming additional Depreciation and Deduction U/S 10AA,32AC," & vbCrLf & _
        "  32AD,33AB,33ABA,35(1)(ii)/(iia)/(iii)/35(2AA)/(2AB),35AC,35AD,35CCC,35CCD, sectoins 80H to 80TT (not being section 80JJAA)." & vbCrLf & _
        "5.Total income of the Company is calculated without adjusting Brought Forward Loss form any earlier year (if such loss pertains to any " & vbCrLf & _
        "  Deduction under the aforeaid sections). Moreover, such Loss will not be Carried Forward."

    End Sub

    Private Sub chk115BA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk115BA.MouseLeave
        lbl115BA.Visible = False
    End Sub
#End Region

    ''' <summary>
    ''' Warns when a row's 44AD/44ADA button caption does not match its nature-of-business code. A
    ''' code starting with "06" suits only 44ADA. The check runs only when a code is present and
    ''' column 6 is not active. It reads the column 5 cell type as a ButtonCellType, so that cell
    ''' must carry a button type. It only shows messages and changes nothing.
    ''' </summary>
    Private Sub Sec44ADAApplicability(ByVal intRow As Integer)
        If sprBusiness_Sheet1.Cells(intRow, 7).Text <> "" And sprBusiness_Sheet1.ActiveColumnIndex <> 6 Then
            If (CType(sprBusiness_Sheet1.Cells(intRow, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44ADA Details" And _
                         sprBusiness_Sheet1.Cells(intRow, 7).Text.StartsWith("06") = False) Then
                ShowMessage("The provisions of Section 44ADA is applicable only to Professionals with nature of business codes of 0601 to 0607.")
            ElseIf (CType(sprBusiness_Sheet1.Cells(intRow, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44AD Details" And _
                            sprBusiness_Sheet1.Cells(intRow, 7).Text.StartsWith("06") = True) Then
                ShowMessage("The provisions of Section 44AD is not applicable for Professionals with nature of business codes of 0601 to 0607.")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both arguments are passed as Nothing, so btnTaxDetails_Click is reached without a sender or
    ''' event data.
    ''' </summary>
    Private Sub TsbReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbReturn.Click
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' EditChange fires while the cell is being edited, so edits to the amount column 4 recalculate
    ''' through BusinessSpreadChange as the user types. The common add/less button is shown only
    ''' when more than one row holds data. blnRecalculate marks that totals need recomputing.
    ''' </summary>
    Private Sub sprBusiness_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusiness.EditChange
        If e.Column = 4 Then

            Call BusinessSpreadChange(e.Row, e.Column)
        End If
        If sprBusiness_Sheet1.NonEmptyRowCount > 1 Then
            btnCommonAddLess.Visible = True
        Else
            btnCommonAddLess.Visible = False
        End If
        blnRecalculate = True
    End Sub

    Private Sub btnBussMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBussMaster.Click
        frmBusinessMasterCode.Show()
        frmBusinessMasterCode.BringToFront()
    End Sub

    ''' <summary>
    ''' Pulls current-FY totals from the financial statement tables into the business sheet. Val
    ''' turns an empty text result into 0.
    ''' </summary>
    Private Sub picFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFin.Click
        Dim lngProfitBeforeTax As Double = 0
        Dim lngSalaryRenumeration As Double = 0
        Dim lngInterestAmountInindia As Double = 0
        ' Individuals and HUFs read the FBTPaid sum from FinPLIndOrHUF into the same variable that
        ' later fills the profit cell.
        If dtAssessee.Rows(0)("status").ToString = "Individual" Or dtAssessee.Rows(0)("status").ToString = "HUF" Then
            StrSql = "Select SUM(FBTPaid) AS FBTPaid FROM FinPLIndOrHUF" & _
                                " Where AssesseeNo=" & intAssesseeNo.ToString & _
                                 " AND FY='" & strFinancialYear.ToString & "'"
            lngProfitBeforeTax = Val(GetSqlvalue(StrSql, Nothing).ToString)

        ElseIf dtAssessee.Rows(0)("status").ToString = "Private Company" Or dtAssessee.Rows(0)("status").ToString = "Public Company" _
            Or dtAssessee.Rows(0)("status").ToString = "Foreign Company" Then

            StrSql = "Select SUM(ProfitBeforeTax) AS ProfitBeforeTax FROM FinPLCompany" & _
                          " Where AssesseeNo=" & intAssesseeNo.ToString & _
                          " AND FY='" & strFinancialYear.ToString & "'"
            lngProfitBeforeTax = Val(GetSqlvalue(StrSql, Nothing).ToString)

            StrSql = "Select SUM(ProfitBeforeTax) AS ProfitBeforeTax FROM FinIASPL" & _
                          " Where AssesseeNo=" & intAssesseeNo.ToString & _
                          " AND FY='" & strFinancialYear.ToString & "'"
            lngProfitBeforeTax = lngProfitBeforeTax + Val(GetSqlvalue(StrSql, Nothing).ToString)

        Else 'firm
            ' Firms also read salary and interest totals. Only nonzero totals overwrite the salary
            ' column 3 and interest column 1 of the firm sheet. CalculateBussIncome then runs
            ' before the profit is written into the business sheet below.
            StrSql = "Select SUM(ProfitBeforeTax) AS ProfitBeforeTax FROM FinPLFirm" & _
                                " Where AssesseeNo=" & intAssesseeNo.ToString & _
                                 " AND FY='" & strFinancialYear.ToString & "'"
            lngProfitBeforeTax = Val(GetSqlvalue(StrSql, Nothing).ToString)
            'Salary Renumeration
            StrSql = "Select SUM(SalaryRenumeration) AS SalaryRenumeration FROM FinPLFirm" & _
                                " Where AssesseeNo=" & intAssesseeNo.ToString & _
                                 " AND FY='" & strFinancialYear.ToString & "'"
            lngSalaryRenumeration = Val(GetSqlvalue(StrSql, Nothing).ToString)

            'Interest Amount In India
            StrSql = "Select SUM(InterestAmountInindia) AS InterestAmountInindia FROM FinPLFirm" & _
                                " Where AssesseeNo=" & intAssesseeNo.ToString & _
                                 " AND FY='" & strFinancialYear.ToString & "'"
            lngInterestAmountInindia = Val(GetSqlvalue(StrSql, Nothing).ToString)

            If lngInterestAmountInindia <> 0 Then
                sprFirmSalInt_Sheet1.Cells(0, 1).Text = lngInterestAmountInindia
            End If
            If lngSalaryRenumeration <> 0 Then
                sprFirmSalInt_Sheet1.Cells(0, 3).Text = lngSalaryRenumeration
            End If
            CalculateBussIncome(-1, -1)
        End If
        ' Every status ends here. The result goes into the first business row's amount column and
        ' into the business income box.
        sprBusiness_Sheet1.Cells(0, 4).Text = lngProfitBeforeTax
        txtBussIncome.Text = lngProfitBeforeTax
    End Sub
    Private Sub lbl115dtls_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl115dtls.LinkClicked
        ' Opens the special-regimes help document through explorer in a maximised window.
        Shell("explorer https://incometaxindia.gov.in/tutorials/74.special-regimes-for-taxation.pdf", vbMaximizedFocus)

    End Sub

    ''' <summary>
    ''' Checking 115BAA unchecks the other three regime boxes. Their handlers do nothing on
    ''' unchecking, except 115BA, which shows total turnover again.
    ''' </summary>
    Private Sub chk115BAA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk115BAA.CheckedChanged
        If chk115BAA.Checked Then
            ShowMessage("For Section 115BAA - This option should be exercised by electronically furnishing Form No.10-IC")
            chk115BA.Checked = False
            chk115BAB.Checked = False
            chkTotalTurnOver.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same exclusivity as 115BAA, for 115BAB.
    ''' </summary>
    Private Sub chk115BAB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk115BAB.CheckedChanged
        If chk115BAB.Checked Then
            ShowMessage("For Section 115BAB - This option should be exercised by electronically furnishing Form No.10-ID.")
            chk115BA.Checked = False
            chk115BAA.Checked = False
            chkTotalTurnOver.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Checking total turnover clears all three 115B options. Unchecking it changes nothing.
    ''' </summary>
    Private Sub chkTotalTurnOver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTotalTurnOver.CheckedChanged
        If chkTotalTurnOver.Checked Then
            chk115BA.Checked = False
            chk115BAA.Checked = False
            chk115BAB.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' "Yes" clears and disables the three threshold questions. Clearing cboExceed1Crore also fires
    ''' its handler, which disables the other two in either AY branch. Any other answer re-enables
    ''' all three, whatever cboExceed1Crore holds.
    ''' </summary>
    Private Sub cboDeemedSecApp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDeemedSecApp.SelectedIndexChanged
        If cboDeemedSecApp.Text = "Yes" Then
            cboExceed1Crore.SelectedIndex = -1
            cboAgregateReceive.SelectedIndex = -1
            cboAgregateExp.SelectedIndex = -1
            cboExceed1Crore.Enabled = False
            cboAgregateReceive.Enabled = False
            cboAgregateExp.Enabled = False
        Else
            cboExceed1Crore.Enabled = True
            cboAgregateReceive.Enabled = True
            cboAgregateExp.Enabled = True

        End If
    End Sub

    Private Sub cboExceed1Crore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExceed1Crore.SelectedIndexChanged
        ' From AY 2026-27 the two aggregate questions are enabled by the second item (index 1)
        ' rather than by the text "Yes". Any other choice, including no selection, disables them.
        If strAY >= "2026-27" Then 'Fianace Act, 2025
            If cboExceed1Crore.SelectedIndex = 1 Then

                cboAgregateReceive.Enabled = True
                cboAgregateExp.Enabled = True
            Else
                cboAgregateReceive.Enabled = False
                cboAgregateExp.Enabled = False
            End If
        Else
            If cboExceed1Crore.Text = "Yes" Then
                cboAgregateReceive.Enabled = True
                cboAgregateExp.Enabled = True
            Else
                cboAgregateReceive.Enabled = False
                cboAgregateExp.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnSh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSh.Click
        ' The SH/AL form opens only after the user confirms with Yes.
        If ShowDialogMSG("Schedules SH and AL are applicable only to unlisted companies. Do you want to continue?") = Windows.Forms.DialogResult.Yes Then

            frmSchSH_AL.Show()
            frmSchSH_AL.BringToFront()
        End If
    End Sub

    Private Sub btnGST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGST.Click
        frmGST.Show()
        frmGST.BringToFront()
    End Sub

End Class
