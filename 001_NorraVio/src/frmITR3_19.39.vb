' Loads one assessee's saved data into this return-filing form. The data comes from the shared
' tables dtAssesseeInfo and dtOption, and from queries keyed on TPITRMod1.intAssesseeNo and
' TPITRMod1.strAY. FillFromDataBase first fills the personal, verification, intermediary and
' address fields. It then splits bank accounts between a domestic grid and a foreign grid, sets
' the residency sub-status and fills the director and unlisted-share grids. It ends by calling the
' per-schedule fill methods in a fixed sequence. Small handlers split a picked business-activity
' entry across two columns and enlarge or shrink the deduction grid as it gains or loses focus.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.IE

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything from the assessee row is read from row 0 of dtAssesseeInfo, so that table must
    ''' already hold the selected assessee before this runs.
    ''' </summary>
    Private Sub FillFromDataBase()
        ' Both counters start at 0 and are shared by the Bank and SchBBank loops, so SchBBank
        ' accounts are appended below the Bank accounts in each grid rather than overwriting them.
        Dim intRow As Int16
        Dim intRowForeign As Int16
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            ' For an HUF the verification block takes the authorised signatory's PAN, name and
            ' father's name, and the capacity defaults to Karta.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                ' An empty AuthCap gives "K-Karta", and a stored plain "Karta" is rewritten to
                ' "K-Karta" on the next line; any other stored value is kept as it is.
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString = "", "K-Karta", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString)
                If cboCapacity.Text = "Karta" Then
                    cboCapacity.Text = "K-Karta"
                End If
            Else
                ' A RepFlag of exactly "True" makes the representative sign the verification; any
                ' other value, blank included, uses the assessee's own name, father's name and
                ' PAN.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
                End If
                ' The form date is always today in dd/MM/yyyy, whatever was saved before.
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString = "", "S-Self", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString)
            End If

            ' dtOption holds KeyName/KeyValue pairs and each key is looked up on its own. A
            ' missing key leaves its text box unchanged, and only the first match is used if a key
            ' repeats.
            If dtOption.Rows.Count > 0 Then
                If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                    txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString
                End If
                If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                    txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString
                End If
                If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                    txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0).Item("KeyValue").ToString
                    ' Only a non-blank intermediary name ticks chkERI; a blank name leaves the box
                    ' as it already was.
                    If txtIntemediaryName.Text.Trim <> "" Then chkERI.Checked = True
                End If
                If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                    txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0).Item("KeyValue").ToString
                End If
            End If

            ' A blank or "False" ResAddressFlag loads the PA columns into the address fields, and
            ' any other value loads the RA columns.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString
            End If
            ' A blank or all-space country name falls back to "India".
            If Trim(dtAssesseeInfo.Rows(0).Item("CountryName").ToString) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0).Item("CountryName").ToString
            Else
                cboCountry.Text = "India"
            End If

            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString
            ' A RepFlag of "True" selects rdoYes and fills the representative's name, address and
            ' PAN; otherwise rdoNo is selected and those fields are left untouched.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                rdoNo.Checked = True
            End If
        End If

        Dim dt As New DataTable
        ' Reads every Bank row for the current assessee; each row goes to exactly one of the two
        ' grids.
        TPITRMod1.strsql = "select * from Bank where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & ""
        dt = Connect.GetTable(TPITRMod1.strsql)
        For intM As Int16 = 0 To dt.Rows.Count - 1
            ' A SWIFT code longer than two characters marks a foreign account. A blank code or a
            ' two-character code leaves the row in the domestic grid.
            If Len((dt.Rows(intM).Item("SWIFTCode").ToString)) > 2 Then
                ' The grid grows once the write index reaches its last row, so one empty row
                ' always stays below the data. With RowCount 5, writing index 4 first raises
                ' RowCount to 6.
                If intRowForeign >= sprBankForeign_Sheet1.RowCount - 1 Then
                    sprBankForeign_Sheet1.RowCount += 1
                End If
                sprBankForeign_Sheet1.Cells(intRowForeign, 0).Text = Trim(dt.Rows(intM).Item("SWIFTCode").ToString)
                sprBankForeign_Sheet1.Cells(intRowForeign, 1).Text = dt.Rows(intM).Item("BankName").ToString
                sprBankForeign_Sheet1.Cells(intRowForeign, 2).Text = dt.Rows(intM).Item("AccountNumber").ToString
                sprBankForeign_Sheet1.Cells(intRowForeign, 3).Text = dt.Rows(intM).Item("CountryName").ToString
                intRowForeign = intRowForeign + 1
            Else
                If intRow >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount += 1
                End If
                sprSchBA_Sheet1.Cells(intRow, 0).Text = Trim(dt.Rows(intM).Item("IFSCCode").ToString)
                sprSchBA_Sheet1.Cells(intRow, 1).Text = dt.Rows(intM).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(intRow, 2).Text = dt.Rows(intM).Item("AccountNumber").ToString
                ' When the Bank table holds a single row, that account is flagged "Yes" whatever
                ' its ECS value. The count includes foreign rows, so with two or more rows only
                ' ECS = "Y" gives "Yes".
                If dt.Rows.Count = 1 Then
                    sprSchBA_Sheet1.Cells(intRow, 3).Text = "Yes"
                Else
                    If dt.Rows(intM).Item("ECS").ToString = "Y" Then
                        sprSchBA_Sheet1.Cells(intRow, 3).Text = "Yes"
                    Else
                        sprSchBA_Sheet1.Cells(intRow, 3).Text = "No"
                    End If
                End If
                intRow = intRow + 1
            End If
        Next
        TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & ""
        dt1 = New DataTable
        dt1 = Connect.GetTable(TPITRMod1.strsql)
        ' Here both grids are grown before the row is classified, so each SchBBank row may add a
        ' spare row to the grid it is not written into.
        For intM = 0 To dt1.Rows.Count - 1
            If intRow >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount += 1
            End If
            If intRowForeign >= sprBankForeign_Sheet1.RowCount - 1 Then
                sprBankForeign_Sheet1.RowCount += 1
            End If
            If Len(Trim(dt1.Rows(intM).Item("SWIFTCode").ToString)) > 2 Then
                sprBankForeign_Sheet1.Cells(intRowForeign, 0).Text = Trim(dt1.Rows(intM).Item("SWIFTCode").ToString)
                sprBankForeign_Sheet1.Cells(intRowForeign, 1).Text = dt1.Rows(intM).Item("BankName").ToString
                sprBankForeign_Sheet1.Cells(intRowForeign, 2).Text = dt1.Rows(intM).Item("AccountNumber").ToString
                sprBankForeign_Sheet1.Cells(intRowForeign, 3).Text = dt1.Rows(intM).Item("CountryName").ToString
                intRowForeign = intRowForeign + 1
            Else
                ' Domestic SchBBank rows take their code from the IFSC column, are written through
                ' Value, and get no column-3 flag.
                sprSchBA_Sheet1.Cells(intRow, 0).Value = dt1.Rows(intM).Item("IFSC").ToString
                sprSchBA_Sheet1.Cells(intRow, 1).Value = dt1.Rows(intM).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(intRow, 2).Value = dt1.Rows(intM).Item("AccountNumber").ToString
                intRow = intRow + 1
            End If
        Next

        Dim strstatus As String

        ' Residency sub-status is loaded only for non-HUF assessees, from the row for the current
        ' assessment year. Single quotes in the year are doubled so the literal stays valid.
        If cboStatus.Text <> "HUF" Then
            TPITRMod1.strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and AY='" & Replace(TPITRMod1.strAY, "'", "''") & "'"
            dt = New DataTable
            dt = Connect.GetTable(TPITRMod1.strsql)
            If dt.Rows.Count > 0 Then
                strstatus = dt.Rows(0).Item("SubResStatus").ToString
                ' Both "section 6(1)(c)" and "729 Days section 6(6)(a)" select index 1. Every
                ' other value, including an unknown one, selects index 0.
                Select Case strstatus
                    Case "section 6(1)(a)"
                        cboSubResident.SelectedIndex = 0
                    Case "section 6(1)(c)"
                        cboSubResident.SelectedIndex = 1
                    Case "section 6(6)(a)"
                        cboSubResident.SelectedIndex = 0
                    Case "729 Days section 6(6)(a)"
                        cboSubResident.SelectedIndex = 1
                    Case Else
                        cboSubResident.SelectedIndex = 0
                End Select
                cboNonResJuri.Text = dt.Rows(0).Item("Non_Res_Juri").ToString
                txtNonResTIN.Text = dt.Rows(0).Item("Non_Res_TIN").ToString
                txtNonResPeriod.Text = dt.Rows(0).Item("Non_Res_POI_TotPeriod").ToString
                txtNonResTIN2.Text = dt.Rows(0).Item("Non_Res_POI_TIN").ToString
            End If
        End If

        ' An AssDirector of "No" sets both combos to "No" first. The grid checks below can still
        ' turn either one to "Yes" if matching rows exist.
        If dtAssesseeInfo.Rows(0).Item("AssDirector").ToString = "No" Then
            cboUnlisted.Text = "No"
            cboDirector.Text = "No"
        End If

        TPITRMod1.strsql = "select * from Ass_Company_Dir where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and AY='" & Replace(TPITRMod1.strAY, "'", "''") & "' order by RowID"
        dt.Clear()
        dt = Connect.GetTable(TPITRMod1.strsql)
        ' Director rows are written from grid row 0 in RowID order, with the same growth rule as
        ' the bank grids.
        For intRc = 0 To dt.Rows.Count - 1
            If intRc >= sprDirector_Sheet1.RowCount - 1 Then
                sprDirector_Sheet1.RowCount += 1
            End If
            sprDirector_Sheet1.Cells(intRc, 0).Text = dt.Rows(intRc).Item("DirName").ToString
            sprDirector_Sheet1.Cells(intRc, 1).Text = dt.Rows(intRc).Item("ComType").ToString
            sprDirector_Sheet1.Cells(intRc, 2).Text = dt.Rows(intRc).Item("DirPAN").ToString
            sprDirector_Sheet1.Cells(intRc, 3).Text = dt.Rows(intRc).Item("ShareType").ToString

            sprDirector_Sheet1.Cells(intRc, 4).Text = dt.Rows(intRc).Item("DirDIN").ToString
        Next
        ' Any director row actually loaded forces the director combo to "Yes", overriding an
        ' earlier "No".
        If sprDirector_Sheet1.NonEmptyRowCount > 0 Then
            cboDirector.Text = "Yes"
        End If

        TPITRMod1.strsql = "select * from Ass_UnlistedShares where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and AY='" & Replace(TPITRMod1.strAY, "'", "''") & "' order by RowID"
        dt.Clear()
        dt = Connect.GetTable(TPITRMod1.strsql)
        For intRc = 0 To dt.Rows.Count - 1
            If intRc >= sprUnlisted_Sheet1.RowCount - 1 Then
                sprUnlisted_Sheet1.RowCount += 1
            End If
            sprUnlisted_Sheet1.Cells(intRc, 0).Text = dt.Rows(intRc).Item("ComName").ToString
            sprUnlisted_Sheet1.Cells(intRc, 1).Text = dt.Rows(intRc).Item("ComType").ToString
            sprUnlisted_Sheet1.Cells(intRc, 2).Text = dt.Rows(intRc).Item("ComPAN").ToString

            ' The numeric and date columns from here on are set through Value instead of Text.
            sprUnlisted_Sheet1.Cells(intRc, 3).Value = dt.Rows(intRc).Item("OP_Shares").ToString
            sprUnlisted_Sheet1.Cells(intRc, 4).Value = dt.Rows(intRc).Item("OP_CostAqu").ToString
            sprUnlisted_Sheet1.Cells(intRc, 5).Value = dt.Rows(intRc).Item("Acq_Shares").ToString
            sprUnlisted_Sheet1.Cells(intRc, 6).Value = dt.Rows(intRc).Item("Acq_Date").ToString
            sprUnlisted_Sheet1.Cells(intRc, 7).Value = dt.Rows(intRc).Item("Acq_FVPS").ToString
            sprUnlisted_Sheet1.Cells(intRc, 8).Value = dt.Rows(intRc).Item("Acq_IssuePriceShare").ToString
            sprUnlisted_Sheet1.Cells(intRc, 9).Value = dt.Rows(intRc).Item("Acq_PurchasePrice").ToString
            sprUnlisted_Sheet1.Cells(intRc, 10).Value = dt.Rows(intRc).Item("ST_Shares").ToString
            sprUnlisted_Sheet1.Cells(intRc, 11).Value = dt.Rows(intRc).Item("ST_SalesPrice").ToString
            sprUnlisted_Sheet1.Cells(intRc, 12).Value = dt.Rows(intRc).Item("CB_Shares").ToString
            sprUnlisted_Sheet1.Cells(intRc, 13).Value = dt.Rows(intRc).Item("CB_Acquisition").ToString
        Next
        If sprUnlisted_Sheet1.NonEmptyRowCount > 0 Then
            cboUnlisted.Text = "Yes"
        End If

        ' If neither combo was set by the steps above and AssDirector is not "No", both default to
        ' "Yes". For example, a blank AssDirector with no director or unlisted rows ends as
        ' "Yes"/"Yes".
        If cboUnlisted.Text = "" And cboDirector.Text = "" And dtAssesseeInfo.Rows(0).Item("AssDirector").ToString <> "No" Then
            cboUnlisted.Text = "Yes"
            cboDirector.Text = "Yes"
        End If


        dt.Dispose()

        ' The schedule fills run in this order. BPSetOff reads cell (98, 5) of the business-profit
        ' grid, so it runs after FillScheduleBP and FillScheduleCYLA_BFLA_CFL_UD have executed.
        FillScheduleSalary_HP_OS()

        FillScheduleBS()

        FillSchedulePL()

        FillScheduleBP()

        FillScheduleCG()

        FillExemptIncome()

        FillScheduleCYLA_BFLA_CFL_UD()

        BPSetOff(sprSchBP_Sheet1.Cells(98, 5).Value)

        FillSchedule_SI_SPI_IP()

        FillDepreciation()

        FillDeductionDetails()

        FillDonations()

        FillOtherSchedule()

        FillScheduleTDS()

        FillAuditorDetails_OI_QD()

        FillAMTCFromComputation()

        FillTaxDetails()

        ' The change handler is invoked directly with Nothing for both arguments, so it has to
        ' work without a sender or event data.
        sprOtherExemptDetails_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A picked entry is expected as pipe-separated text. "a | b | c" puts "c" in column 0 and "b"
    ''' in column 1. Text containing a pipe but fewer than three parts makes Split(...)(2) throw,
    ''' and text without a pipe is left as is.
    ''' </summary>
    Private Sub sprBusinessActivity_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessActivity.ComboCloseUp
        Dim strind As String
        strind = sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text
        If strind.Contains("|") Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strind, "|")(2))
            sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strind, "|")(1))
        End If
    End Sub

    ''' <summary>
    ''' Entering the deduction grid enlarges it through MaximiseSpread.
    ''' </summary>
    Private Sub sprDeduction_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDeduction.Enter
        MaximiseSpread(sprDeduction)
    End Sub

    ''' <summary>
    ''' Leaving the deduction grid shrinks it back through MinimisedSprad, undoing the enlargement
    ''' made on Enter.
    ''' </summary>
    Private Sub sprDeduction_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDeduction.Leave
        MinimisedSprad(sprDeduction)
    End Sub


End Class
