' Drives the ITR-2 return form. On load it puts state and country lists into the combo cells of
' many spreadsheet columns, reads the assessee, tax-detail and option tables, and fills the form
' from a saved return file if one exists, otherwise from the computation database. In import mode
' it instead reads the first XML in the ImportXML folder, saves it to computation and ends the
' program. Keys F2 to F11 reuse the toolbar click handlers. Closing re-reads the return file keyed
' by the assessee's File_No.
Imports System.IO
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the saved return, built in Load as DBPath\ITR\ITR-2 &lt;assessee&gt; &lt;AY&gt;; for
    ''' example DBPath "C:\Data", assessee 5 and AY "2019-20" give "C:\Data\ITR\ITR-2 5 2019-20". A
    ''' path from the database copy can replace it.
    ''' </summary>
    Dim streReturnFile As String
    ''' <summary>
    ''' Set with strAckDate from the first ReturnInfo row of type Original; both stay empty when no
    ''' such row exists.
    ''' </summary>
    Dim strAckNo As String
    Dim strAckDate As String
    ''' <summary>
    ''' Taken from AssesseeInfo.eFilePwd in Load, and only while it is still empty.
    ''' </summary>
    Dim strefilingPwd As String
    Dim strITRName As String
    ''' <summary>
    ''' True while Load fills the form; cleared at the end of Load on every path except import,
    ''' which ends the program first.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' Set True when the ITOptions key DonotOpenAck has the value "True"; nothing here sets it back
    ''' to False.
    ''' </summary>
    Dim blnNonAck As Boolean
    Dim dt1 As DataTable

    ''' <summary>
    ''' Column 3 of this sheet gets the country combo in Load.
    ''' </summary>
    Friend WithEvents sprBankForeign_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Copies the text on every change, so the relief field always shows the same value as the DTAA
    ''' total.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = txtTotIncDTAAppl.Text
    End Sub

    ''' <summary>
    ''' Needs at least one row in dtAssesseeInfo, which Load fills; Rows(0) on an empty table
    ''' throws.
    ''' </summary>
    Private Sub frmITR2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim objReturn As New clsReturnFile
        objReturn.ReadFile(dtAssesseeInfo.Rows(0).Item("File_No").ToString)
    End Sub

    ''' <summary>
    ''' Each key from F2 to F11 calls one toolbar handler, passing the key arguments as the event
    ''' arguments; any other key is ignored.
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

    Private Sub frmITR2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fit to the screen
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        blnLoadFormITR = True
        ' Fills the exempt-item list before the header fields and grids are set up.
        AddExemptIteminList()

        ' ##### Header side Information
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1

        ' Keeps the first four characters of the AY; "2019-20" gives "2019".
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboReturnType.SelectedIndex = 0
        cboState.Items.AddRange(arrStateList)

        ' A single editable combo cell type holding the state list is shared by all the state
        ' columns below. Editable lets a user type a value that is not in the list, and MaxDrop
        ' shows ten entries at a time.
        Dim cmbType2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbType2.Items = arrStateList
        cmbType2.MaxDrop = 10
        cmbType2.ListOffset = 0
        cmbType2.ListWidth = 0
        cmbType2.Editable = True
        sprSalary_Sheet1.Columns(12).CellType = cmbType2
        spr80GA_Sheet1.Columns(3).CellType = cmbType2
        spr80GB_Sheet1.Columns(3).CellType = cmbType2
        spr80GC_Sheet1.Columns(3).CellType = cmbType2
        spr80GD_Sheet1.Columns(3).CellType = cmbType2
        spr80GGA_Sheet1.Columns(4).CellType = cmbType2
        sprImmovableAsset_Sheet1.Columns(6).CellType = cmbType2
        ' The house-property sheet is laid out in rows, so row 2 gets the state combo rather than
        ' a column.
        sprHouseProperty_Sheet1.Rows(2).CellType = cmbType2

        ' Same setup as the state combo, but with the country list, for country columns and row 20
        ' of the house-property sheet.
        Dim cmbType3 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbType3.Items = arrCountryList
        cmbType3.MaxDrop = 10
        cmbType3.ListOffset = 0
        cmbType3.ListWidth = 0
        cmbType3.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cmbType3
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cmbType3
        sprSchITR2FA2_Sheet1.Columns(0).CellType = cmbType3
        sprSchITR2FA3_Sheet1.Columns(0).CellType = cmbType3
        sprSchITR2FA4_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cmbType3
        sprITR2SchFAE_Sheet1.Columns(10).CellType = cmbType3
        sprSTCG2_Sheet1.Columns(2).CellType = cmbType3
        sprDeduct8_Sheet1.Columns(2).CellType = cmbType3
        sprOS2_Sheet1.Columns(2).CellType = cmbType3
        sprImmovableAsset_Sheet1.Columns(7).CellType = cmbType3
        sprBankForeign_Sheet1.Columns(3).CellType = cmbType3
        sprHouseProperty_Sheet1.Rows(20).CellType = cmbType3
        sprEmtDTAA_Sheet1.Columns(2).CellType = cmbType3
        cboNonResJuri.Items.AddRange(arrCountryList)

        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        TextBackColor(Panel1)

        ' Single quotes in the AY are doubled so the value stays one SQL string literal; the
        ' assessee number is put in unquoted.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtTaxDetails = GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)

        GetSharedFolderPath()
        strITRName = "ITR-2"
        ' No extension is added, so the saved file must match this name exactly for the Dir check
        ' below to find it.
        streReturnFile = "" & DBPath + "\" & "ITR" & "\" + strITRName + " " & intAssesseeNo & " " & strAY

        ' ########### To Generate Return from XML
        If blnImportITR = True Then
            ' Import mode takes the first *.xml in the ImportXML folder; First() throws if the
            ' folder holds none. After saving to computation, End stops the whole program, so the
            ' rest of Load never runs.
            Dim di As New IO.DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim diar1 = di.GetFiles("*.xml")
            Dim dra As System.IO.FileInfo = diar1.First()

            blnLoadFormITR = True
            ImportFromXML(dra.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If

        ' The return type is set to Original before any data is filled.
        cboReturnType.Text = "Original"

        ' ########### To show the return filed as per the selection of the Return type in master

        FillITRDetails("")

        ' When returns are kept in the database, an available stored copy replaces the file path
        ' built above.
        If blnSaveinDB = True Then
            Dim objrtn As New clsSaveXMLtoDB
            objrtn.OpenDBfiles("ITR2", ".xml")
            If objrtn.isfileAvailable = True Then
                streReturnFile = objrtn.sFilePath
            End If
        End If

        ' Dir returns "" for a missing file. A saved return is imported as it is; otherwise the
        ' form fills from computation, recolours every tab, and only on this path attaches the
        ' return-type change handler.
        If Dir(streReturnFile) <> "" Then
            ImportFromXML(streReturnFile)
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase_Bank_Sal_HP_OS()

            Dim tabpg As Object
            For Each tabpg In Me.TabControl1.TabPages
                TextBackColor(tabpg)
            Next
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
        blnLoadFormITR = False

        ' ############ to display massage box of the sheet

        ' ########### Year 2019
        sprSalary.Tag = " Details of Income from salary"
        sprHouseProperty.Tag = " Details of Income from House Property"
        sprOSOther.Tag = " Others, Gross (excluding income from owning race horses)Mention the source"
        sprOS2.Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA"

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
        sprDeduct7.Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F"
        sprDeduct8.Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA"

        sprTCS.Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]"
        sprPTI.Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB"

        '=================================================================================
        ' The code below reads the Application version from the Assembly Information

        Dim v1 As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString
        Dim v2 As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString
        Dim v3 As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString

        Dim s As String = v1.ToString & "." & v2 & "." & v3
        ' The MDI parent's title shows the AY, the trimmed full name and the version; the name
        ' fields are read after any fill above.
        frmMain.Text = "GalreRen IT " + strAY + " " + Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + s.ToString
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                With dtAssesseeInfo.Rows(0)
                    strefilingPwd = .Item("eFilePwd").ToString
                End With
            End If
        End If
        ' Only the first matching row is used for the acknowledgement number and date.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If

        ' The DonotOpenAck row is looked up by key, and only the first match counts.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then

                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If

            End If
        End If
        ' The form date defaults to today, as dd/MM/yyyy.
        mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' "Saved" loads each of the seven LTCG deduction tables from IT_TablePrint by its Description,
    ''' for this assessee, AY and ITR-2. Any other mode runs one query for AssesseeNo '-1' and gives
    ''' each table its own Copy of that result, so the tables share columns but not row objects.
    ''' </summary>
    Private Sub FillITRDetails(ByVal strMode As String)
        Select Case strMode
            Case "Saved"
                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_2dDed'"
                dtLTCG_2dDed = GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_3dDed'"
                dtLTCG_3dDed = GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_4eDed'"
                dtLTCG_4eDed = GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_5bDed'"
                dtLTCG_5bDed = GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_6dDed'"
                dtLTCG_6dDed = GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_7eDed'"
                dtLTCG_7eDed = GetTable(strsql)

                strsql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2' and Description='LTCG_9dDed'"
                dtLTCG_9dDed = GetTable(strsql)

            Case Else
                strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-2'"
                dtLTCG_2dDed = GetTable(strsql)
                dtLTCG_3dDed = dtLTCG_2dDed.Copy
                dtLTCG_4eDed = dtLTCG_2dDed.Copy
                dtLTCG_5bDed = dtLTCG_2dDed.Copy
                dtLTCG_6dDed = dtLTCG_2dDed.Copy
                dtLTCG_7eDed = dtLTCG_2dDed.Copy
                dtLTCG_9dDed = dtLTCG_2dDed.Copy
        End Select
    End Sub
End Class
