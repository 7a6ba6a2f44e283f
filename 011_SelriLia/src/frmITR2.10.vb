' Resets and initialises the frmITR2 return form, which keeps its data in many FarPoint spread
' grids and text controls spread across tab pages. ClearForm empties every grid and tab page and
' then restores the fixed cells that clearing wipes out, such as the "Details" button cells. The
' Load handler attaches the form to frmMain, sets up the shared state and country drop-down cell
' types, and picks a data source. If a saved return file exists it is imported; otherwise the form
' is filled from the database. Shared module state such as strAY, intAssesseeNo,
' strAssessmentYear, strAckNo and blnNonAck is read or set along the way, and the function keys
' route to the toolbar click handlers.
Imports FarPoint.Win.Spread
Imports System.Xml
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears entered data from every grid and tab page and puts the form back to its starting
    ''' selections. It ends by re-running the same year and combo set-up that the Load handler
    ''' performs.
    ''' </summary>
    Private Sub ClearForm()

        ' ClearRange with dataOnly True removes values but keeps cell formatting and cell types.
        ' The row and column counts come from NonEmpty*Count, so an empty sheet gives a zero-size
        ' range and nothing changes.
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        ' This grid is cleared from column 1 for four columns, so column 0 keeps its contents. For
        ' example, with 10 non-empty rows, columns 1 to 4 of rows 0 to 9 are cleared.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprMinorIncome_Sheet1.ClearRange(0, 0, sprMinorIncome_Sheet1.NonEmptyRowCount, sprMinorIncome_Sheet1.NonEmptyColumnCount, True)
        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16_Sheet1.ClearRange(0, 0, sprTDS16_Sheet1.NonEmptyRowCount, sprTDS16_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.NonEmptyRowCount, sprTenantDetails_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)
        sprPTI_Sheet1.ClearRange(0, 0, sprPTI_Sheet1.NonEmptyRowCount, sprPTI_Sheet1.NonEmptyColumnCount, True)
        ' Only direct children of each tab page are checked, so a spread nested inside a panel on
        ' a tab is not reached by this loop. Only the named spreads in the Select are reset here;
        ' every other spread is skipped by Case Else.
        For Each TabPageObj As TabPage In TabControl1.TabPages
            For Each Obj As Object In TabPageObj.Controls
                If (TypeOf Obj Is FpSpread) Then
                    Dim fpspreadObj As FpSpread = CType(Obj, FpSpread)
                    ' Despite their names, intcol is the first row the reset loop visits and
                    ' introw is the first column. For the listed grids the reset always starts at
                    ' row 0 and leaves the leading columns alone.
                    Dim intcol As Int32 = 0
                    Dim introw As Int32 = 0
                    Select Case CType(Obj, FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            introw = 1
                        Case "sprCGSetOffLOsses"
                            introw = 2
                        ' With introw = 4, columns 0 to 3 of sprSTCG and sprLTCG are kept, and
                        ' every non-empty row is reset from column 4 onward.
                        Case "sprSTCG", "sprLTCG"
                            introw = 4
                        Case "sprSchAL"
                            introw = 5
                        ' sprITR2Sch5A is cleared by hand and then skipped by Continue For, so the
                        ' general cell loop below never runs for it.
                        Case "sprITR2Sch5A"
                            fpspreadObj.ActiveSheet.Cells(0, 2).Text = ""
                            fpspreadObj.ActiveSheet.Cells(1, 2).Text = ""
                            intcol = 3
                            introw = 2
                            ' This clears rows 3 to 6 in columns 2 to 5, as data only.
                            fpspreadObj.ActiveSheet.ClearRange(3, 2, 4, 4, True)
                            Continue For
                        Case Else
                            Continue For
                    End Select
                    Dim intRowCounter As Integer
                    Dim intColCounter As Integer
                    ' The upper bound is NonEmptyRowCount - 1, so on an empty sheet the loop body
                    ' never runs.
                    For intRowCounter = intcol To fpspreadObj.ActiveSheet.NonEmptyRowCount - 1
                        For intColCounter = introw To fpspreadObj.ActiveSheet.NonEmptyColumnCount - 1
                            ' Checkbox cells are unticked by setting Value to False, because
                            ' blanking their text alone would not reset them.
                            If TypeOf fpspreadObj.ActiveSheet.Cells(intRowCounter, intColCounter).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                fpspreadObj.ActiveSheet.Cells(intRowCounter, intColCounter).Value = False
                            End If
                            ' Only cells without a formula are blanked. Cells with a formula keep
                            ' their formula, so their totals recompute from the cleared inputs.
                            If fpspreadObj.ActiveSheet.Cells(intRowCounter, intColCounter).Formula = "" Then
                                fpspreadObj.ActiveSheet.Cells(intRowCounter, intColCounter).Text = ""
                            End If
                        Next
                    Next
                End If
            Next
            ' This runs once per tab page, after that page's spreads have been handled.
            ClearControlText(TabPageObj)
        Next
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
        sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
        sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
        sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
        sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
        ' The reset loop blanked column 4 of sprSTCG and sprLTCG, which removed the "Details"
        ' buttons. These lines put the button cell type and value back on those fixed cells. One
        ' ButtonCellType instance is shared by all four cells.
        Dim ButtonCellTypeSTCGObj As New FarPoint.Win.Spread.CellType.ButtonCellType
        ButtonCellTypeSTCGObj.Text = "Details"
        sprSTCG_Sheet1.Cells(48, 4).CellType = ButtonCellTypeSTCGObj
        sprSTCG_Sheet1.Cells(48, 4).Value = "Details"
        sprSTCG_Sheet1.Cells(51, 4).CellType = ButtonCellTypeSTCGObj
        sprSTCG_Sheet1.Cells(51, 4).Value = "Details"
        ' Each LTCG detail panel is hidden and its deduction grid is emptied, so no stale detail
        ' survives for the next entry.
        pnlLTCG1.Visible = False
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG2.Visible = False
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG4.Visible = False
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG51.Visible = False
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        pnlLTCG52.Visible = False
        sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
        sprLTCG_Sheet1.Cells(67, 4).CellType = ButtonCellTypeSTCGObj
        sprLTCG_Sheet1.Cells(67, 4).Value = "Details"
        sprLTCG_Sheet1.Cells(70, 4).CellType = ButtonCellTypeSTCGObj
        sprLTCG_Sheet1.Cells(70, 4).Value = "Details"

        ' This is the same year set-up as in the Load handler. strAssessmentYear takes the first
        ' four characters of the year, so "2015-16" becomes "2015".
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' The form type is reset only when nothing is selected, so a chosen form type survives a
        ' clear.
        If cboFormType.Text = "" Then
            cboFormType.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' The DTAA total is copied as text into the relief box on every edit, with no numeric parsing.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = txtTotIncDTAAppl.Text
    End Sub

    ''' <summary>
    ''' Clicking sprOS2 records it in the shared activeSpread field so that later code can act on
    ''' the grid the user last pressed.
    ''' </summary>
    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    ''' <summary>
    ''' F2 to F11 each call the matching toolbar click handler, passing the KeyEventArgs on as a
    ''' plain EventArgs. Any other key is ignored.
    ''' </summary>
    Private Sub frmITR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Windows.Forms.Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Any runtime error from here on jumps to PROC_ERR, where it is logged and reported, and the
    ''' handler then exits without running the remaining set-up.
    ''' </summary>
    Private Sub frmITR2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo PROC_ERR
        MdiParent = frmMain
        WindowState = FormWindowState.Maximized
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' Unlike ClearForm, the Load handler always selects the first form type.
        cboFormType.SelectedIndex = 0

        cboState.Items.AddRange(arrStateList)
        ' One ComboBoxCellType instance holding the state list is shared by the salary column and
        ' all four donation grids. Editable = True lets users type a value that is not in the
        ' list.
        Dim cbocell As New ComboBoxCellType
        cbocell.Items = arrStateList
        cbocell.MaxDrop = 10
        cbocell.ListOffset = 0
        cbocell.ListWidth = 0
        cbocell.Editable = True
        sprSalary_Sheet1.Columns(4).CellType = cbocell
        spr80GA_Sheet1.Columns(3).CellType = cbocell
        spr80GB_Sheet1.Columns(3).CellType = cbocell
        spr80GC_Sheet1.Columns(3).CellType = cbocell
        spr80GD_Sheet1.Columns(3).CellType = cbocell
        ' A second shared cell type holds the country list for column 0 of the foreign-income, FA,
        ' DTAA and tax-relief grids.
        Dim cbocellcountry As New ComboBoxCellType
        cbocellcountry.Items = arrCountryList
        cbocellcountry.MaxDrop = 10
        cbocellcountry.ListOffset = 0
        cbocellcountry.ListWidth = 0
        cbocellcountry.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cbocellcountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cbocellcountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cbocellcountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cbocellcountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cbocellcountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cbocellcountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cbocellcountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cbocellcountry
        sprSTCG2_Sheet1.Columns(0).CellType = cbocellcountry
        sprDeduct8_Sheet1.Columns(0).CellType = cbocellcountry
        sprOS2_Sheet1.Columns(0).CellType = cbocellcountry

        GetSharedFolderPath()
        ' The default return path has no extension. For example, assessee 12 in year "2015-16"
        ' gives DBPath\ITR\ITR-2 12 2015-16.
        streReturnFile = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY

        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        TextBackColor(Panel1)
        ' For year 2015-16 the TCS, PTI and AL sections are hidden and the old-style checkbox is
        ' shown instead.
        If strAY = "2015-16" Then
            Label171.Visible = False
            sprTCS.Visible = False
            txtTotalTCS.Visible = False
            Label172.Visible = False
            Label45.Visible = False
            sprPTI.Visible = False
            txtSchPTIIncome.Visible = False
            txtSchPTITDS.Visible = False
            Label43.Visible = False
            sprSchAL.Visible = False
            Label173.Visible = False
            Label170.Visible = False
            Label174.Visible = False
            chkOldStyle.Visible = True
        End If

        ' These three tables are loaded once and kept in form-level fields for later use by other
        ' methods.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = Connect.GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & "" & ""
        dtAssesseeInfo = Connect.GetTable(strsql)
        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)

        ' When saving to the database is enabled, an available stored XML file replaces the
        ' default path built above.
        If blnSaveinDB Then
            Dim clssavexmltodb As New clsSaveXMLtoDB()
            clssavexmltodb.openDBfiles("ITR2", ".xml")
            If clssavexmltodb.isfileAvailable Then
                streReturnFile = clssavexmltodb.sFilePath
            End If
        End If


        ' Dir returns an empty string when the file does not exist. A saved file therefore takes
        ' priority over filling the form from the computation data.
        If Dir(streReturnFile) <> "" Then
            ' blnLoadFormITR is True only while ImportFromXML runs and is set back to False right
            ' after it.
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue

            FillFromDataBase()

            ' In the database path, TextBackColor is applied to every tab page. In the saved-file
            ' path only Panel1 gets it, from the call above.
            For Each tbpage In TabControl1.TabPages
                TextBackColor(tbpage)
            Next
        End If
        ' The caption tags are assigned after the data is loaded, so each grid gets them whichever
        ' source filled the form.
        sprSalary.Tag = " Details of Income from salary"
        sprHouseProperty.Tag = " Details of Income from House Property"
        sprCGDeduct.Tag = "Information about deduction claimed (In case of deduction u/s 54/54B/54EC/54F/54GB/115F give following details)"
        sprOSOther.Tag = " Others, Gross (excluding income from owning race horses)Mention the source"
        sprOS2.Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA"
        sprDeduction.Tag = " Deductions under Chapter VI-A(Section)"
        spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit"
        spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit"
        spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit"
        spr80GD.Tag = "Donations entitled for 50% deduction subject to qualifying limit"
        sprIncChargebleIT3.Tag = "Income chargeable to tax at special rates"
        sprAdvanceTax.Tag = "Details of Advance Tax and Self Assessment Tax Payments of Income-tax"
        sprTDS16.Tag = "Details of Tax Deducted at Source from Salary [ As per Form 16 issued by Employer(s)]"
        sprTDS16A.Tag = "Details of Tax Deducted at Source on Income [ As per Form 16A issued by Deductor(s)]"
        sprTDS26QB.Tag = "Sch TDS3 Details of Tax Deducted at source (TDS) on sale of Immovable Property u/s 194IA (For Seller of property)(Form 26QB)"
        sprITR2SchdTR.Tag = "Summary of tax relief claimed for taxes paid outside India"
        sprSchBA.Tag = "Other Bank Account Details  (Other Than Above)"
        sprMinorIncome.Tag = " Income of specified persons (spouse, minor, child etc) including in income of the assessee"
        sprITR2SchdFSI.Tag = " Details of Income form outside India and tax relief"
        sprSchITR2FAA.Tag = " Details of Foreign Bank Accounts"
        sprITR2SchFAB.Tag = "Details of Financial Interest in any Entity"
        sprITR2SchFAC.Tag = "Details of Immovable Property"
        sprITR2SchFAD.Tag = "Details of any other Asset in the nature of Investment"
        sprITR2SchFAE.Tag = "Details of account(s) in which you have signing authority and which has not been included in A to D above."
        sprITR2SchFAF.Tag = "Details of trusts, created under the laws of a country outside India, in which you are a trustee, beneficiary or settlor"
        sprITR2SchFAG.Tag = "Details of  any other income derived from any source"
        sprITR2CoOwnerProp.Tag = "Property wise Detail of Co-Owner"
        sprTenantDetails.Tag = "Property wise Detail of Tenant"
        sprSTCG1.Tag = "Amount deemed to be short term capital gains under sections 54B"
        sprSTCG2.Tag = "FOR NON-RESIDENTS- STCG included in A1-A6 but not chargeable to tax in India as per DTAA"
        sprDeduct1.Tag = "Deduction under section 54/54B/54EC/54F/54GB"
        sprDeduct2.Tag = "Deduction under section 54EC/54F"
        sprDeduct31.Tag = "Deduction under sections 54EC/54F"
        sprDeduct32.Tag = "Deduction under sections 54EC/54F"
        sprDeduct4.Tag = "Deduction under sections 54EC/54F"
        sprDeduct51.Tag = "Deduction under sections 54EC/54F"
        sprDeduct52.Tag = "Deduction under sections 54EC/54F"
        sprDeduct6.Tag = "Deduction under sections 54EC/54F"
        sprDeduct7.Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F"
        sprDeduct8.Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA"
        sprTCS.Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]"
        sprPTI.Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB"

        ' The parent caption is built from the year and the name fields after they are filled.
        ' Trim removes only outer spaces, so an empty middle name leaves two spaces between the
        ' first and last names.
        CType(frmMain, Form).Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        ' The e-filing password is taken from the first assessee row only if none is already
        ' cached. With no row, it stays empty.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim drAssesseReader As DataRow = dtAssesseeInfo.Rows(0)
                strefilingPwd = drAssesseReader("eFilePwd").ToString
            End If
        End If

        'Added on 21/07/2015 to get ack no and date
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        ' Only the first matching row of the original return supplies the acknowledgement number
        ' and date. If there is no row, strAckNo and strAckDate keep their previous values.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0)("AckNo").ToString
            strAckDate = dt1.Rows(0)("FilledOn").ToString
        End If

        ' blnNonAck is set to True only when the DonotOpenAck option's value is exactly "True". It
        ' is never set back to False here, so an earlier True carries over.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString() = "True" Then
                    blnNonAck = True
                End If
            End If
        End If
' PROC_EXIT is the single exit point, used both on normal completion and after an error has been
' reported.
PROC_EXIT:
        Exit Sub
' The error is logged under the "frmITR2 - Form_Load" label and reported. Resume PROC_EXIT then
' clears the error state and leaves the handler.
PROC_ERR:
        ClsError.LogError("frmITR2 - Form_Load")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

End Class
