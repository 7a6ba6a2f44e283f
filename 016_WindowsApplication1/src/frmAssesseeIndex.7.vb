' Moves per-assessee data between database tables and the FarPoint spreadsheet grids on the
' assessee index form, and reacts to changes of group, assessment year and toolbar icons.
' SaveAuditDetails writes the audit grid back to AuditReportInfo. LoadTaxDetails fills the first
' visible panel (income, tax, audit report or bank) from dtTaxDetails or from fresh queries, then
' rebinds the return-history grid in every case. All queries are built in the shared strSql from
' the form-level intAssesseeNo and strAY, so both must be set before these routines run. Choosing
' a new assessment year recomputes the year-derived globals and reloads the assessee list unless
' the form is still loading.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports System.IO

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves by delete-then-insert, so the stored audit rows always mirror the grid. Grid columns 0
    ''' to 6 map by position to AY, FilledBy, FilledOn, Form, AckNo, status and FillingType, so
    ''' reordering grid columns would store values under the wrong fields. Every value is trimmed
    ''' text.
    ''' </summary>
    Public Sub SaveAuditDetails()
        Dim dtAuditReportInfo As New DataTable
        Dim drNewAuditReportInfo As DataRow

        ' Clearing the old rows first keeps repeated saves from duplicating records. If the grid
        ' is empty, the loop adds nothing and the assessee ends up with no audit rows.
        StrSql = "Delete from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        RunSql(StrSql)


        ' Runs just after the delete, so this select returns no rows. It supplies the column
        ' schema for NewRow. strSql still holds it at the end, where it is passed to UpdateDataSet
        ' with the filled table.
        StrSql = "Select * from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        dtAuditReportInfo = GetTable(StrSql)
        ' NonEmptyRowCount reaches the last row holding data, so a blank row between filled rows
        ' is still saved with empty text; three filled rows give a loop over 0 to 2.
        For intCnt As Integer = 0 To sprAuditReport_Sheet1.NonEmptyRowCount - 1
            drNewAuditReportInfo = dtAuditReportInfo.NewRow
            drNewAuditReportInfo("AssesseeNo") = intAssesseeNo.ToString
            drNewAuditReportInfo("AY") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 0).Text)
            drNewAuditReportInfo("FilledBy") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 1).Text)
            drNewAuditReportInfo("FilledOn") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 2).Text)
            drNewAuditReportInfo("Form") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 3).Text)
            drNewAuditReportInfo("AckNo") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 4).Text)
            drNewAuditReportInfo("status") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 5).Text)
            drNewAuditReportInfo("FillingType") = Trim(sprAuditReport_Sheet1.Cells(intCnt, 6).Text)
            dtAuditReportInfo.Rows.Add(drNewAuditReportInfo)
        Next
        UpdateDataSet(StrSql, dtAuditReportInfo)

    End Sub

    ''' <summary>
    ''' Reads the IncomeHeads row for the current assessee and year and ticks the matching head
    ''' checkboxes on frmIncomeHead. Only the first row is looked at. Val turns "1" into 1 (ticked),
    ''' and "0" or empty text into 0 (left unticked).
    ''' </summary>
    Public Sub LoadIncomeHeadPresent(flag As Integer)
        frmIncomeHead.Visible = False

        strSql = "Select * from IncomeHeads where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtIncomeHead = GetTable(strSql)
        ' All five boxes are cleared first so ticks from a previous assessee or year do not
        ' survive when the new row is missing or holds zeros.
        frmIncomeHead.chkSalary.Checked = False
        frmIncomeHead.chkHP.Checked = False
        frmIncomeHead.chkBP.Checked = False
        frmIncomeHead.chkCG.Checked = False
        frmIncomeHead.chkOS.Checked = False

        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("Sal").ToString) = 1 Then
                frmIncomeHead.chkSalary.Checked = True
            End If
        End If

        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("HP").ToString) = 1 Then
                frmIncomeHead.chkHP.Checked = True
            End If
        End If
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("BP").ToString) = 1 Then
                frmIncomeHead.chkBP.Checked = True
            End If
        End If
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("OS").ToString) = 1 Then
                frmIncomeHead.chkOS.Checked = True
            End If
        End If

        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0).Item("CG").ToString) = 1 Then
                frmIncomeHead.chkCG.Checked = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' The ElseIf chain fills only the first visible group box, in the order income, tax, audit
    ''' report, bank. The income and tax panels read the first row of dtTaxDetails, which the caller
    ''' must already have loaded. The bank and audit panels query their own tables.
    ''' </summary>
    Private Sub LoadTaxDetails()
        Dim dtAuditReportInfo As New DataTable

        If grbIncome.Visible = True Then
            If dtTaxDetails.Rows.Count > 0 Then

                ' salary income
                sprIncomeDetails_Sheet1.Cells(0, 1).Text = Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString)

                'house property income
                sprIncomeDetails_Sheet1.Cells(1, 1).Text = Val(dtTaxDetails.Rows(0).Item("HPIncome").ToString)

                ' business or profession income
                sprIncomeDetails_Sheet1.Cells(2, 1).Text = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)

                ' short term capital gain @ 15%
                sprIncomeDetails_Sheet1.Cells(3, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)

                ' short term capital gain @ 30%
                sprIncomeDetails_Sheet1.Cells(4, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString)

                ' short term capital gain @ Other
                sprIncomeDetails_Sheet1.Cells(5, 1).Text = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)

                ' long term capital gain @ 10%
                sprIncomeDetails_Sheet1.Cells(6, 1).Text = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)

                ' long term capital gain @ 20%
                sprIncomeDetails_Sheet1.Cells(7, 1).Text = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)

                'specified profit
                sprIncomeDetails_Sheet1.Cells(8, 1).Text = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)

                ' other income
                sprIncomeDetails_Sheet1.Cells(0, 3).Text = Val(dtTaxDetails.Rows(0).Item("OthIncome").ToString)

                ' speculation profit
                sprIncomeDetails_Sheet1.Cells(1, 3).Text = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)

                ' casual income
                sprIncomeDetails_Sheet1.Cells(2, 3).Text = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)

                ' race horses profit
                sprIncomeDetails_Sheet1.Cells(3, 3).Text = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)

                ' clubbing income
                sprIncomeDetails_Sheet1.Cells(4, 3).Text = Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)


                'Deduction
                sprIncomeDetails_Sheet1.Cells(5, 3).Text = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)

                'Returned Income
                sprIncomeDetails_Sheet1.Cells(6, 3).Text = Val(dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString)

                'Agricultural Income
                sprIncomeDetails_Sheet1.Cells(7, 3).Text = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)

                ' tax on total income
                sprIncomeDetails_Sheet1.Cells(8, 3).Text = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)

            End If
        ElseIf grbTax.Visible = True And dtTaxDetails.Rows.Count > 0 Then
            ' In the tax grid, column 1 holds the liability side and column 3 holds payments and
            ' the balance. Val turns empty text into 0 before display.
            sprTax_Sheet1.Cells(0, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString))

            ' The next row is computed on screen from these two cells rather than read from the
            ' table, so both must be written first; 50000 tax and 10000 LTCG tax give 60000.
            sprTax_Sheet1.Cells(1, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString))

            'Tax On Total Income + LTCG Tax=Total Tax Liability
            sprTax_Sheet1.Cells(2, 1).Text = Val(sprTax_Sheet1.Cells(1, 1).Value) + Val(sprTax_Sheet1.Cells(0, 1).Value)

            sprTax_Sheet1.Cells(3, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxAfterRebate").ToString))

            sprTax_Sheet1.Cells(4, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("Surcharge").ToString), 0, Val(dtTaxDetails.Rows(0).Item("Surcharge").ToString))

            sprTax_Sheet1.Cells(5, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("EduCess").ToString), 0, Val(dtTaxDetails.Rows(0).Item("EduCess").ToString))

            'Tax Liability + Surcharge + Ecess=Tax Payable on total income
            sprTax_Sheet1.Cells(6, 1).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPlusCess").ToString))

            sprTax_Sheet1.Cells(0, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TDSTCS").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString))

            sprTax_Sheet1.Cells(1, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxAfterTDS").ToString))

            sprTax_Sheet1.Cells(2, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString))

            sprTax_Sheet1.Cells(3, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString), 0, Val(dtTaxDetails.Rows(0).Item("NetTaxPayable").ToString))

            sprTax_Sheet1.Cells(4, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("InterestPayable").ToString), 0, Val(dtTaxDetails.Rows(0).Item("InterestPayable").ToString))

            sprTax_Sheet1.Cells(5, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPayable").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SAPayable").ToString))

            sprTax_Sheet1.Cells(6, 3).Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString))
        ElseIf grbAuditReport.Visible = True Then
            ' The audit grid is data-bound rather than filled cell by cell. Turning off
            ' DataAutoCellTypes and DataAutoSizeColumns keeps the designed cell types and column
            ' widths when the DataSource is assigned.
            strSql = "select AY,FilledBY,FilledOn,Form,AckNo,status,FillingType from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
            dtAuditReportInfo.Clear()
            dtAuditReportInfo = New DataTable
            dtAuditReportInfo = GetTable(strSql)
            sprAuditReport_Sheet1.DataAutoCellTypes = False
            sprAuditReport_Sheet1.DataAutoSizeColumns = False

            ' BindDataColumn maps each grid column to a query column by name, keeping the same
            ' seven-column order that SaveAuditDetails reads back.
            If dtAuditReportInfo.Rows.Count > 0 Then
                sprAuditReport_Sheet1.DataSource = (dtAuditReportInfo)
                sprAuditReport_Sheet1.BindDataColumn(0, "AY")
                sprAuditReport_Sheet1.BindDataColumn(1, "FilledBY")
                sprAuditReport_Sheet1.BindDataColumn(2, "FilledOn")
                sprAuditReport_Sheet1.BindDataColumn(3, "Form")
                sprAuditReport_Sheet1.BindDataColumn(4, "AckNo")
                sprAuditReport_Sheet1.BindDataColumn(5, "status")
                sprAuditReport_Sheet1.BindDataColumn(6, "FillingType")
            Else
                ' With no stored rows, the grid is emptied and given one blank row for entry.
                sprAuditReport_Sheet1.RowCount = 0
                sprAuditReport_Sheet1.RowCount += 1
            End If

            ' grbBank
        ElseIf grbBank.Visible = True Then
            ' Wipes values left from the previous assessee. The final True clears data only and
            ' keeps formatting. NonEmptyRowCount limits the range to rows that hold values.
            sprBank_Sheet1.ClearRange(0, 0, sprBank_Sheet1.NonEmptyRowCount, sprBank_Sheet1.ColumnCount, True)
            Dim dtBankDetails As DataTable
            strSql = "select *  from Bank where AssesseeNo='" & intAssesseeNo.ToString & "'"
            dtBankDetails = GetTable(strSql)

            'load banks details 
            For I As Integer = 0 To dtBankDetails.Rows.Count - 1
                'add row in sprBank
                If I >= sprBank_Sheet1.RowCount - 1 Then
                    ' Adds a row when the index reaches the last grid row, so one spare empty row
                    ' stays at the bottom; with RowCount 5 and I = 4, the grid grows to 6 rows.
                    sprBank_Sheet1.RowCount += 1
                End If
                sprBank_Sheet1.Cells(I, 0).Value = dtBankDetails.Rows(I).Item("BankName").ToString
                sprBank_Sheet1.Cells(I, 1).Value = dtBankDetails.Rows(I).Item("BranchAddress").ToString
                sprBank_Sheet1.Cells(I, 2).Value = dtBankDetails.Rows(I).Item("City").ToString
                sprBank_Sheet1.Cells(I, 3).Value = dtBankDetails.Rows(I).Item("AccountNumber").ToString
                sprBank_Sheet1.Cells(I, 4).Value = dtBankDetails.Rows(I).Item("AccountType").ToString
                sprBank_Sheet1.Cells(I, 5).Value = dtBankDetails.Rows(I).Item("ECS").ToString
                sprBank_Sheet1.Cells(I, 6).Value = dtBankDetails.Rows(I).Item("BSRCode").ToString
                sprBank_Sheet1.Cells(I, 7).Value = dtBankDetails.Rows(I).Item("MICRCode").ToString
                sprBank_Sheet1.Cells(I, 8).Value = dtBankDetails.Rows(I).Item("IFSCCode").ToString
                ' Cash deposited goes through Val so an empty or null field shows as 0, while the
                ' other columns keep their text.
                sprBank_Sheet1.Cells(I, 9).Value = Val(dtBankDetails.Rows(I).Item("CashDeposited").ToString)
                sprBank_Sheet1.Cells(I, 10).Value = dtBankDetails.Rows(I).Item("SWIFTCode").ToString
                sprBank_Sheet1.Cells(I, 11).Value = dtBankDetails.Rows(I).Item("CountryName").ToString
            Next

            'Bank  Details in Schedule BA
            sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.ColumnCount, True)

            dtBankDetails = New DataTable
            ' Schedule BA uses a separate table, SchBBank, filtered the same way by assessee
            ' number.
            strSql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
            dtBankDetails = GetTable(strSql)

            For I As Integer = 0 To dtBankDetails.Rows.Count - 1
                'Add Row in sprSchBA
                If I >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount += 1
                End If

                sprSchBA_Sheet1.Cells(I, 0).Text = dtBankDetails.Rows(I).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(I, 1).Text = dtBankDetails.Rows(I).Item("AccountNumber").ToString
                ' The stored value "Cash/Credit" is shown as "Cash Credit". Any other balance text
                ' is copied unchanged.
                If dtBankDetails.Rows(I).Item("BalanceAmount").ToString = "Cash/Credit" Then
                    sprSchBA_Sheet1.Cells(I, 2).Text = "Cash Credit"
                Else
                    sprSchBA_Sheet1.Cells(I, 2).Text = dtBankDetails.Rows(I).Item("BalanceAmount").ToString
                End If
                sprSchBA_Sheet1.Cells(I, 3).Text = dtBankDetails.Rows(I).Item("IFSC").ToString
                sprSchBA_Sheet1.Cells(I, 4).Text = Val(dtBankDetails.Rows(I).Item("CashDeposited").ToString)
                sprSchBA_Sheet1.Cells(I, 5).Value = dtBankDetails.Rows(I).Item("SWIFTCode").ToString
                sprSchBA_Sheet1.Cells(I, 6).Value = dtBankDetails.Rows(I).Item("CountryName").ToString

            Next
            dtBankDetails.Dispose()
        End If

        ' Runs whichever panel was filled above. Setting RowCount to 0 and then 1 drops rows from
        ' the previous assessee before the query result is bound, newest assessment year first.
        sprReturnDetails_Sheet1.RowCount = 0
        sprReturnDetails_Sheet1.RowCount = 1
        strSql = "select AY,FilledOn,ITR,Type,AckNo,status,RetFileSec,ReceiptNo,ReceiptDate,WithinDueDate,Audited,AssesseeLock from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " order by AY desc"
        dtAuditReportInfo = New DataTable
        dtAuditReportInfo = GetTable(strSql)

        sprReturnDetails_Sheet1.DataAutoCellTypes = False
        sprReturnDetails_Sheet1.DataAutoSizeColumns = False

        If dtAuditReportInfo.Rows.Count > 0 Then
            sprReturnDetails_Sheet1.DataSource = (dtAuditReportInfo)
        Else
            ' With no history the grid ends up with two blank rows, one from the reset above and
            ' one added here.
            sprReturnDetails_Sheet1.RowCount += 1
        End If

        'Load Return 
        If lblReturn.Text = "" Then
            ' Calls the change handler directly with Nothing for both arguments, so that handler
            ' must not rely on sender or e.
            sprReturnDetails_Change(Nothing, Nothing)
        End If
        dtAuditReportInfo.Dispose()

    End Sub


    ''' <summary>
    ''' For the fixed list entries the list is simply reloaded. For a real group, cboSubGroup's
    ''' handler is detached while LoadAssesseeList runs, so sub-group changes made during the load
    ''' do not trigger a second reload. It is reattached afterwards; the remove and add must stay
    ''' paired.
    ''' </summary>
    Private Sub cboGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroup.SelectedIndexChanged
        If cboGroup.Text = "" Or cboGroup.Text = "All" Or cboGroup.Text = "(Marked for SMS)" Or cboGroup.Text = "(Marked for Call)" Or cboGroup.Text = "(Others)" Or cboGroup.Text = "(Hidden Assessee)" Then
            LoadAssesseeList()
        Else
            RemoveHandler cboSubGroup.SelectedIndexChanged, AddressOf cboSubGroup_SelectedIndexChanged
            LoadAssesseeList()
            AddHandler cboSubGroup.SelectedIndexChanged, AddressOf cboSubGroup_SelectedIndexChanged
        End If
    End Sub


    ''' <summary>
    ''' The "Previous Year" entry starts an older executable from the folder returned by
    ''' GetKeyValue, then puts the combo back to strAY. If that reselects an item, this handler runs
    ''' again and leaves at the equality check below.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        If cboAY.Text = "Previous Year" Then
            Dim strTP2014Path = GetKeyValue("Software\Chartered Information System\Shared", "TPIT Path")

            If System.IO.File.Exists(strTP2014Path & "\GalreRen IT 2014.exe") = True Then
                Process.Start(strTP2014Path & "\GalreRen IT 2014.exe")
                ShowMessage("Dear User, Upto A.Y. 2014-15 you have to work in Old software." & " Please wait Old software is opening.")
            Else
                ShowErrorMessage("GalreRen IT 2014 file is not found in ( " & strTP2014Path & " ) folder." & "Please Install Old software or Contact to GalreRen Support help desk.")
            End If
            cboAY.Text = strAY

        Else
            ' Selecting the year already in use does nothing, which also stops the re-entry caused
            ' by resetting cboAY.
            If strAY = cboAY.Text Then
                Exit Sub
            Else
                strAY = cboAY.Text
                strAYLeft = Left(strAY, 4)
                strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Right(strAYLeft, 2)
                strFinancialYear = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Right(strAYLeft, 2)
                dtAYBeginDate = "01/04/" & strAYLeft

                ' When the license year is "2022" and the type is LIC_W_EFILING_GL, the type is
                ' changed to LIC_W_EFILING for the session and the feature announcement is shown
                ' once per year change.
                If LicenseAY = "2022" And LicenseType = License_Type.LIC_W_EFILING_GL Then
                    LicenseType = License_Type.LIC_W_EFILING
                    ShowMessage("We Are Very Happy To Announce That Now You Can Use IT Platinum Version Up To AY 2019-20 Without Any Upgradation Charges." & vbNewLine & "Features -" & vbNewLine & "•" & vbTab & "Audit Report (3CB/3CD)" & vbNewLine & "•" & vbTab & "Advanced Tax Calculator" & vbNewLine & "•" & vbTab & "Quick Links (For Login On Departmental Website )" & vbNewLine & "•" & vbTab & "26AS Imported Automatically" & vbNewLine & "•" & vbTab & "Copy Data From Previous Year " & vbNewLine & "•" & vbTab & "P & L / BS Can Create In Horizontal Format")
                End If

                ' The renewal check runs only when 2023-24 is picked and the license year is not
                ' "2023".
                If cboAY.Text = "2023-24" And LicenseAY <> "2023" Then
                    CheckRenewalDetails()
                End If

                ' Years are compared as strings, which works because the "YYYY-YY" format sorts
                ' like the year; "2019-20" is less than "2020-21".
                If strAY <= "2020-21" Then
                    chkNewTaxRegime.Visible = False
                    blnNewTaxRegime = False
                End If

                ' blnFormLoad stops the list from being loaded while the form is still
                ' initialising.
                If blnFormLoad = False Then
                    LoadAssesseeList()
                End If


                If strAY >= "2019-20" Then
                    lblIDS.Text = "Update All Assessee"
                    ToolTip1.SetToolTip(lblIDS, "Set Yes / No for 'Director in a company or has invested in unlisted equity shares'")
                End If

                ' Called last so it sees the newly set strAY.
                SetReportTableName_EducessRate()

            End If
        End If
    End Sub

    ''' <summary>
    ''' For the listed license types, if the selected year sorts after LicenseAY, offers to open the
    ''' renewal form. It then forces the year combo to index 1 whatever the answer is, which raises
    ''' cboAY_SelectedIndexChanged again for that year.
    ''' </summary>
    Private Sub CheckRenewalDetails()
        'Check License Details

        If ((LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL Or LicenseType = License_Type.LIC_WO_EFILING_GL Or LicenseType = License_Type.DEMO_EXPIRED) And strAY > LicenseAY) Then
            Dim strMessage As String
            strMessage = "GalreRen IT AY " & strAY & " could not found in your License Details. Please confirm by login with TPCRN and Password on www.vendor.example" & vbNewLine & vbNewLine & "For more details contact Example Software Pvt. Ltd." & vbNewLine & vbNewLine & "Ph. No. (000) 0000000 (100 Lines) ; sales@vendor.example" & vbNewLine & vbNewLine & "Do you want to send renewal request."
            If MsgBox(strMessage, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                frmRenewalDetails.Show()
                frmRenewalDetails.BringToFront()
            End If
            cboAY.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Opens the salary form only when the assessee is not locked, an assessee is selected
    ''' (intAssesseeNo above 0) and its status is "Individual". It then hides this form while the
    ''' salary form is in use.
    ''' </summary>
    Private Sub picSalary_Click(sender As Object, e As EventArgs) Handles picSalary.Click
        If Check_LockAssessee() = True Then Exit Sub
        If intAssesseeNo <= 0 Then
            ShowMessage("Please Select Assessee Name from list after that click here")
            Exit Sub
        End If

        If strAssesseeStatus <> "Individual" Then
            ShowMessage("Income under the head 'Salary' not applicable for selected Assessee PAN Status.")
            Exit Sub
        End If

        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Each tick grows openCtrl by 15 pixels until it reaches OpenHeight. Ticks are counted in
    ''' intToptoBottom, and nothing changes after 100 ticks, so the counter must be reset before
    ''' reuse. The height can overshoot by up to 14; with OpenHeight 100, it goes from 90 to 105.
    ''' </summary>
    Private Sub open_Tick(sender As Object, e As EventArgs) Handles open.Tick

        If intToptoBottom < 100 Then
            If openCtrl.Height < OpenHeight Then
                openCtrl.Height += 15
            End If
            openCtrl.BringToFront()
            intToptoBottom += 1
        End If
    End Sub

    ''' <summary>
    ''' Although named PicCalling, this handles PicOptions.Click. It shows the options form and
    ''' restores it to Normal in case it was minimised.
    ''' </summary>
    Private Sub PicCalling_Click(sender As Object, e As EventArgs) Handles PicOptions.Click
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.WindowState = FormWindowState.Normal
    End Sub

End Class
