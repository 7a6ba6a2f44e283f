' Part of a Windows Forms income-tax return form. It loads partner-firm rows from an XML return
' into a grid, maps function keys to the toolbar actions, and prepares the form when it opens. On
' load the form sets up its grids and switches between an ITR-2 and an ITR-3 layout by comparing
' the assessment-year string. It then reads tax details, assessee info and options from the
' database. Finally it fills the fields from a saved XML file when one exists, and from the
' computation data otherwise. The methods share form-level fields such as strAY, intAssesseeNo,
' strsql and the fetched DataTables.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports SelriLia.Validations

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the schedule root by prefix plus name and walks its children. Each PartnerFirmDetails
    ''' element with children fills one row of the partner grid, and the two total elements go to
    ''' textboxes. If the root node is absent, the method returns without touching the form.
    ''' </summary>
    Private Sub ImportScheduleIP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim TransNode As XmlNode
        Dim ChildNode As XmlNode
        ' Counts the firms imported so far and doubles as the target row. It starts at 0, so rows
        ' already in the grid are overwritten from the top rather than appended after.
        Dim intRowIncr As Integer = 0

        ' strVar is joined directly onto the node name, so it must carry any separator itself. The
        ' same prefix is stripped from child names below so that Select Case can compare bare
        ' names.
        TransNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TransNode Is Nothing Then
            Exit Sub
        End If

        If TransNode.HasChildNodes Then
            For i = 0 To TransNode.ChildNodes.Count - 1
                ChildNode = TransNode.ChildNodes.Item(i)
                If ChildNode Is Nothing Then
                    Continue For
                End If
                ' Replace removes every occurrence of strVar anywhere in the name, not just a
                ' leading one.
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "PartnerFirmDetails"
                        If ChildNode.HasChildNodes Then
                            For j = 0 To ChildNode.ChildNodes.Count - 1
                                Dim SubPartnerNode As XmlNode = ChildNode.ChildNodes.Item(j)
                                If SubPartnerNode Is Nothing Then
                                    Continue For
                                End If
                                ' intRowIncr does not change inside this inner loop, so only the
                                ' first sub-element of a firm can add a row. The grid therefore
                                ' grows by at most one row per firm. The check runs before the
                                ' name is matched, so a firm whose children are all unrecognised
                                ' still gets an empty row.
                                If intRowIncr >= (sprSchIFPartenerDetail_Sheet1.RowCount) Then
                                    sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                End If
                                Select Case SubPartnerNode.Name.Replace(strVar, "")
                                    Case "FirmName"
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 0).Text = SubPartnerNode.InnerText
                                    Case "FirmPAN"
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 1).Text = SubPartnerNode.InnerText
                                    Case "IsLiableToAudit"
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 2).Text = SubPartnerNode.InnerText
                                    Case "Sec92EFirmFlag"
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 3).Text = SubPartnerNode.InnerText
                                    Case "ProfitSharePercent"
                                        ' The percentage is scaled down by 100, so "50" is stored
                                        ' as 0.5. Val reads only the leading numeric part, which
                                        ' means non-numeric text becomes 0.
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 4).Text = Val(SubPartnerNode.InnerText) / 100
                                    Case "ProfitShareAmt"
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 5).Text = SubPartnerNode.InnerText
                                    Case "FirmCapBalOn31Mar"
                                        sprSchIFPartenerDetail_Sheet1.Cells(intRowIncr, 6).Text = SubPartnerNode.InnerText
                                End Select
                            Next
                            ' The counter advances only for firm elements that have children, and
                            ' childless ones consume no row. Because txtNumberOfFirms is rewritten
                            ' after every firm, it ends up holding the total count.
                            intRowIncr += 1
                            txtNumberOfFirms.Text = intRowIncr
                        End If

                    Case "TotalProfitShareAmt"
                        ' Both totals are copied as raw text, with no scaling or recomputation
                        ' from the rows.
                        txtTotalAmtOfShare.Text = ChildNode.InnerText

                    Case "TotalFirmCapBalOn31Mar"
                        txtCapitalBalance.Text = ChildNode.InnerText
                End Select

            Next
        End If

    End Sub 'ImportScheduleIP

    ''' <summary>
    ''' Each edit of the DTAA-applicable income is mirrored into the relief box, so the relief
    ''' always equals that text.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = txtTotIncDTAAppl.Text
    End Sub

    ''' <summary>
    ''' F2 to F11 call the same handlers as the toolbar picture buttons, passing the key event on as
    ''' their EventArgs. Any other key does nothing.
    ''' </summary>
    Private Sub frmITR3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        End If
    End Sub

    Private Sub frmITR3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        ' Takes the first four characters of the trimmed year, so "2017-18" gives "2017".
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        strAssessmentYear = Microsoft.VisualBasic.Mid(txtAY.Text, 1, 4)

        cboFormType.SelectedIndex = 0

        cboState.Items.AddRange(arrStateList)

        ' One cell-type instance is assigned to every state column below, so all of them share the
        ' same list and settings.
        Dim cbocstate As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbocstate.Items = arrStateList
        cbocstate.MaxDrop = 10
        cbocstate.ListOffset = 0
        cbocstate.ListWidth = 0
        cbocstate.Editable = True

        sprSalary_Sheet1.Columns(4).CellType = cbocstate
        spr80GA_Sheet1.Columns(3).CellType = cbocstate
        spr80GB_Sheet1.Columns(3).CellType = cbocstate
        spr80GC_Sheet1.Columns(3).CellType = cbocstate
        spr80GD_Sheet1.Columns(3).CellType = cbocstate
        sprImmovableAsset_Sheet1.Columns(6).CellType = cbocstate
        sprAOPDetails_Sheet1.Columns(7).CellType = cbocstate

        ' A single country cell type is likewise shared by all the country columns listed below.
        Dim cbocountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbocountry.Items = arrCountryList
        cbocountry.MaxDrop = 10
        cbocountry.ListOffset = 0
        cbocountry.ListWidth = 0
        cbocountry.Editable = True

        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cbocountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cbocountry
        sprITR2SchFAE_Sheet1.Columns(10).CellType = cbocountry

        sprSTCG2_Sheet1.Columns(0).CellType = cbocountry
        sprDeduct8_Sheet1.Columns(0).CellType = cbocountry
        sprOS2_Sheet1.Columns(0).CellType = cbocountry

        sprImmovableAsset_Sheet1.Columns(7).CellType = cbocountry
        sprAOPDetails_Sheet1.Columns(8).CellType = cbocountry

        sprBankForeign_Sheet1.Columns(2).CellType = cbocountry

        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        TextBackColor(Panel1)

        ' This default caption is kept for newer years and replaced in the older-year branch.
        Label128.Text = "Schedule AL -  Asset and Liablity at the end of the year  (Applicable in case where total income exceeds Rs. 50 lakh)"

        ' This is a string comparison. It orders years correctly only because the format is
        ' fixed-width "YYYY-YY": "2018-19" selects the ITR-2 layout and "2016-17" the ITR-3 one.
        ' strITRName chosen here also decides which saved file is looked for.
        If strAY >= "2017-18" Then
            sprSchAL.Visible = False
            lblITR.Text = "ITR-2"
            Me.Text = "FORM ITR 2"
            strITRName = "ITR-2"
            cboAadhar.Visible = False
            cboAccType.Visible = False
            Label201.Visible = False
            sprSchBA_Sheet1.Columns(3).Visible = False
            txtNoofBankAcc.Visible = False
            Label178.Visible = False

            Label295.Enabled = True
            Label294.Enabled = True
            Label293.Enabled = True
            txtOS115BBDA.Enabled = True
            txtOS115BBF.Enabled = True
            txtOS115BBE.Enabled = True
            sprOtherGross.Enabled = True

            cboBenefitUs115HFlg.Visible = True
            Label304.Visible = True
            sprSchBA_Sheet1.Columns(4).Visible = True
            txtCashDeposited.Visible = True
            Label301.Visible = True
            Label299.Visible = True
            sprBankForeign.Visible = True
            cboBankFlag.Visible = True
            Label155.Visible = True

            sprSetOffCY.Visible = False

        Else
            strITRName = "ITR-3"
            Label128.Text = "Schedule AL -  Asset and Liablity at the end of the year  (Applicable in case where total income exceeds Rs. 25 lakh)"
            Label171.Visible = False
            sprTCS.Visible = False
            txtTotalTCS.Visible = False
            Label172.Visible = False
            Label45.Visible = False
            sprPTI.Visible = False
            txtSchPTIIncome.Visible = False
            txtSchPTITDS.Visible = False
            Label43.Visible = False
            chkOldStyle.Visible = True
            txtShareProfitFirm.Enabled = True
            sprSchIFPartenerDetail_Sheet1.Columns(3).Visible = False
            sprImmovableAsset.Visible = False
            sprSchAL17.Visible = False
            sprAOPDetails.Visible = False

            Label297.Visible = False
            cboImmovableFlag.Visible = False
            Label298.Visible = False
            sprSetOffCY17.Visible = False

        End If

        ' Runs before DBPath is read. The path built here looks like "<DBPath>\ITR\ITR-3 12
        ' 2016-17" for assessee 12 and year 2016-17.
        GetSharedFolderPath()
        streReturnFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        ' These queries fetch the current assessee's tax rows for this year, their info row and
        ' every option row; the option rows are used at the end of load.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & "" + ""
        dtAssesseeInfo = GetTable(strsql)
        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)

        ' With database saving on, the folder path is replaced only when the helper reports that a
        ' file is available. Otherwise the folder path built above is kept.
        If blnSaveinDB = True Then
            Dim objsavedb As New clsSaveXMLtoDB
            objsavedb.openDBfiles("ITR3", ".xml")
            If objsavedb.isfileAvailable Then
                streReturnFile = objsavedb.sFilePath
            End If
        End If

        ' Dir returns an empty string when no file matches. blnLoadFormITR is True only while
        ' ImportFromXML runs and is cleared afterwards, so code that reads it can tell an import
        ' is in progress.
        If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False

            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red


        Else
            ' The per-tab text colouring runs only on this branch, while Panel1 was coloured
            ' earlier in both cases.
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()

            Dim ctl As Control
            For Each ctl In TabControl1.TabPages
                TextBackColor(ctl)
            Next ctl
        End If

        ' Each grid's Tag holds a descriptive caption for its section of the return.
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

        Dim VersionMajor As String
        Dim VersionMinor As String
        Dim VersionRevision As String
        Dim Version As String

        VersionMajor = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString
        VersionMinor = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString
        VersionRevision = Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString
        Version = VersionMajor.ToString & "." & VersionMinor & "." & VersionRevision

        ' This runs after filling, so the title shows the imported or computed name. Trim removes
        ' only the outer spaces, and an empty middle name still leaves a double space inside.
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text) & " " & Version.ToString

        ' The password is taken from the first AssesseeInfo row only when none is set already, and
        ' it stays unset if that table is empty.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim dr As DataRow = dtAssesseeInfo.Rows(0)
                strefilingPwd = dr.Item("eFilePwd").ToString
            End If
        End If

        ' Only the first original-return row supplies the acknowledgement number and date. With no
        ' such row, strAckNo and strAckDate keep whatever values they held before.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0)("AckNo").ToString
            strAckDate = dt1.Rows(0)("FilledOn").ToString
        End If
        ' blnNonAck is set only when the DonotOpenAck option's value is exactly "True". Nothing
        ' here sets it back to False, so an earlier True persists.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If

    End Sub 'frmITR3_Load


End Class
