' Drives a tax-return entry form made of many tabs and spread grids. On load it sets up the combo
' lists and grid cell types, reads tax, assessee and option rows from the database, and then fills
' the form either from a saved XML return file or from the computation data. Recalculation
' routines keep the loss and capital-gain grids consistent: edits to the three loss boxes re-run
' the remaining-loss row, and CGSetOff spreads each loss across the gain rows and copies totals
' into the summary grid and text boxes. The blnLoadFormITR flag stays True while loading and is
' cleared once filling ends. Tab headers are owner-drawn, with the selected tab in bold.
Imports System.IO
Imports System.IO.Path
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Math

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True while the load handler fills the form; set back to False once the saved or computed
    ''' data has been loaded.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' The first four characters of the assessment-year text box, used in the balance-sheet
    ''' caption.
    ''' </summary>
    Dim strAssessmentYear As String
    ''' <summary>
    ''' Path of the saved return, built from the shared folder, the assessee number and the year. It
    ''' is replaced by a path from clsSaveXMLtoDB when database saving is on and that file is
    ''' available.
    ''' </summary>
    Dim streReturnFile As String
    ''' <summary>
    ''' Taken with strAckDate from the first Original ReturnInfo row for this assessee and year.
    ''' Both stay unset when there is no such row.
    ''' </summary>
    Dim strAckNo As String
    Dim strAckDate As String
    ''' <summary>
    ''' Filled from AssesseeInfo.eFilePwd at the end of loading, and only while it is still empty.
    ''' </summary>
    Dim strefilingPwd As String
    Dim dt1 As DataTable

    Friend WithEvents cboAccountant As System.Windows.Forms.ComboBox
    Friend WithEvents cbo92E As System.Windows.Forms.ComboBox
    Friend WithEvents cboSec44AAYesNo As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Order matters here. Combo defaults and grid cell types are set first. The tax, assessee and
    ''' option tables are read before any filling. The return-type change handler is attached only
    ''' on the last line, so the selections and data filling done during load come before it is
    ''' wired here.
    ''' </summary>
    Private Sub frmITR516_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim balsheet As String
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        AddExemptIteminList()
        blnLoadFormITR = True
        ' Kept False during load. It is set True near the end only when the first TaxDetails row
        ' has a zero BussIncome.
        blnAutoCalculate = False

        txtAY.Text = TPITRMod1.strAY.Trim
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' Default selections. The yes/no style combos start on their second item.
        cboReturnType.SelectedIndex = 0
        cboStatus.SelectedIndex = 0
        cboSec44AAYesNo.SelectedIndex = 1
        cboSec44ABabYesNo.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cbo92E.SelectedIndex = 1
        cboMemberChange.SelectedIndex = 1

        ' One combo cell type holding the state list is shared by the state columns of several
        ' grids and by row 2 of the house-property grid. Editable lets a cell accept typed text as
        ' well as list picks.
        Dim cmbState As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbState.Items = arrStateList
        cmbState.MaxDrop = 10
        cmbState.ListOffset = 0
        cmbState.ListWidth = 0
        cmbState.Editable = True

        spr80GA_Sheet1.Columns(3).CellType = cmbState
        spr80GB_Sheet1.Columns(3).CellType = cmbState
        spr80GC_Sheet1.Columns(3).CellType = cmbState
        spr80GD_Sheet1.Columns(3).CellType = cmbState
        spr80GGA_Sheet1.Columns(4).CellType = cmbState
        spr80RA_Sheet1.Columns(3).CellType = cmbState
        sprMemberInfo_Sheet1.Columns(3).CellType = cmbState
        sprHouseProperty_Sheet1.Rows(2).CellType = cmbState

        cboState.Items.AddRange(arrStateList)

        ' Same set-up for countries. Most foreign schedules take the list in column 0, while FAE
        ' uses column 10 and the member grid uses column 12.
        Dim cmbCountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbCountry.Items = arrCountryList
        cmbCountry.MaxDrop = 10
        cmbCountry.ListOffset = 0
        cmbCountry.ListWidth = 0
        cmbCountry.Editable = True

        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cmbCountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cmbCountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cmbCountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cmbCountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cmbCountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cmbCountry
        sprITR2SchFAE_Sheet1.Columns(10).CellType = cmbCountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cmbCountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cmbCountry
        sprBankForeign_Sheet1.Columns(2).CellType = cmbCountry
        sprMemberInfo_Sheet1.Columns(12).CellType = cmbCountry

        sprSTCG4_Sheet1.Columns(2).CellType = cmbCountry
        sprDeduct9_Sheet1.Columns(2).CellType = cmbCountry
        sprOS2_Sheet1.Columns(2).CellType = cmbCountry
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY

        sprUnlisted.Width = TabPage1.Width - 30

        ' The year in the caption comes from strAssessmentYear. For example, an AY text of
        ' "2019-20" gives "2019".
        balsheet = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & "" & strAssessmentYear.ToString & "  OR DATE OF DISSOLUTION "
        lblBS.Text = balsheet

        lblpl.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString


        ' This caption reads the module-level strAY rather than the text box, again taking its
        ' first four characters.
        Label299.Text = "E.  Particulars of persons who were partners/ members in the firm/AOP/BOI or settlor/trustee/beneficiary in the trust on 31st day of March, " & Strings.Left(strAY, 4)

        PopulateAYInBFLosses19(sprBfCfLosses_Sheet1)

        AddBusinessCode()

        ' TaxDetails is filtered by both assessee and year, while AssesseeInfo is filtered by
        ' assessee only. Both tables are consulted later in this handler.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = Connect.GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)

        GetSharedFolderPath()
        ' The path carries no extension: it is the ITR folder plus "ITR-5 <assessee> <year>".
        streReturnFile = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY

        ' In import mode the first XML file in the ImportXML folder under the startup path is
        ' imported and saved to the computation. End then terminates the whole application, so
        ' nothing below runs. First throws when the folder holds no XML file.
        If blnImportITR = True Then
            Dim dinfo As New DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim arrfiles As FileInfo() = dinfo.GetFiles("*.xml")
            Dim file As FileInfo = arrfiles.First()
            blnLoadFormITR = True
            ImportFromXML(file.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If

        ' Lets each tab page scroll when its grids are larger than the visible area.
        For Each tabctrl As TabPage In TabControl1.TabPages
            tabctrl.AutoScroll = True
        Next

        FillITRDetails("")

        ' When database saving is on, an available file from clsSaveXMLtoDB takes priority over
        ' the folder path built above.
        If blnSaveinDB = True Then
            Dim objDB As New clsSaveXMLtoDB
            objDB.OpenDBfiles("ITR5", ".xml")
            If objDB.isfileAvailable = True Then
                streReturnFile = objDB.sFilePath
            End If
        End If

        ' Dir returns an empty string when the file is absent. A saved file therefore always wins
        ' over the computation data. The label shows red for saved data and blue for computed
        ' data, and only the computed path recolours the text boxes of every tab.
        If Dir(streReturnFile) <> "" Then
            ImportFromXML(streReturnFile)
            lblFillFrom.Text = ""
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = ""
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            For Each ctrlTab In TabControl1.TabPages
                TextBackColor(ctrlTab)
            Next
        End If
        ' The flag is cleared before the remaining settings are read, since those settings do not
        ' fill form data.
        blnLoadFormITR = False
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtOrgName.Text)

        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                With dtAssesseeInfo.Rows(0)
                    strefilingPwd = .Item("eFilePwd").ToString
                End With
            End If
        End If

        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0)("AckNo").ToString
            strAckDate = dt1.Rows(0)("FilledOn").ToString
        End If

        ' Val of an empty or non-numeric BussIncome gives 0, so a blank value also turns automatic
        ' calculation on.
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        ' blnNonAck is only ever set to True here. It is not reset when the option is missing or
        ' False.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If

        ' KeyValue is compared with the text "True". The key name is matched exactly as it is
        ' stored.
        If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'").Length > 0 Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'")(0).Item("KeyValue") = "True" Then
                chkAutoCalculatrDEM.Checked = True
            End If
        End If

        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Row 16 of the set-off grid holds each loss minus the amount already set off in row 15, for
    ''' columns 2 to 4. For example, a house-property loss of 50000 with 30000 in row 15 leaves
    ''' 20000. Val treats blank or non-numeric entries as 0.
    ''' </summary>
    Private Sub SchLossRemCYLA()
        sprCurrYearSetoff_Sheet1.Cells(16, 2).Value = Val(txtHPLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(15, 2).Value)
        sprCurrYearSetoff_Sheet1.Cells(16, 3).Value = Val(txtBPLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(15, 3).Value)
        sprCurrYearSetoff_Sheet1.Cells(16, 4).Value = Val(txtOSLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(15, 4).Value)
    End Sub

    ''' <summary>
    ''' Each of the three loss boxes re-runs the full recalculation on every keystroke.
    ''' </summary>
    Private Sub txtHPLoss_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHPLoss.TextChanged
        SchLossRemCYLA()
    End Sub

    Private Sub txtBPLoss_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBPLoss.TextChanged
        SchLossRemCYLA()
    End Sub

    Private Sub txtOSLoss_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOSLoss.TextChanged
        SchLossRemCYLA()
    End Sub

    ''' <summary>
    ''' Sums column 1 over rows 0 to NonEmptyRowCount-1 of the given sheet. It writes a button cell
    ''' into sprLTCG_Sheet1 at the given cell, whichever sheet was summed. A zero total shows the
    ''' caption "Details" with value 0. Otherwise the caption is the total, so rows of 1200 and 800
    ''' show a "2000" button with value 2000.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim TotalLTCG As Double = 0
        Dim dblValue As Double
        Dim ctrlButtontype As New FarPoint.Win.Spread.CellType.ButtonCellType

        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotalLTCG = TotalLTCG + Val(Spread.Cells(i, 1).Value)
        Next
        If TotalLTCG = 0 Then
            ctrlButtontype.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ctrlButtontype
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            dblValue = TotalLTCG
            ctrlButtontype.Text = dblValue
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ctrlButtontype
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = dblValue
        End If
    End Sub

    ''' <summary>
    ''' Works like TotalLTCGDetails but targets sprSTCG_Sheet1, and it is public.
    ''' </summary>
    Public Sub TotalSTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim TotalSTCG As Double = 0
        Dim dblValue As Double
        Dim ctrlButtontype As New FarPoint.Win.Spread.CellType.ButtonCellType
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotalSTCG = TotalSTCG + Val(Spread.Cells(i, 1).Value)
        Next
        If TotalSTCG = 0 Then
            ctrlButtontype.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ctrlButtontype
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            dblValue = TotalSTCG
            ctrlButtontype.Text = dblValue
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = ctrlButtontype
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = dblValue
        End If
    End Sub

    ''' <summary>
    ''' Exactly 100 is accepted. Any larger value, such as 150.5, shows the message and clears the
    ''' box.
    ''' </summary>
    Private Sub mskShareAOP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskShareAOP.TextChanged
        If Val(mskShareAOP.Text) > 100 Then
            MessageBox.Show("Percentage should be less than or equal to 100")
            mskShareAOP.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Row 0 holds the losses by column, and column 10 holds the gains in rows 1, 3, 5 and 6. Each
    ''' loss is set off greedily against the gain rows in a fixed order. The amount used goes into
    ''' the cell at that gain row and loss column, and both running amounts are reduced. Because the
    ''' gains are shared running values, later losses only see what earlier ones left.
    ''' </summary>
    Private Sub CGSetOff()
        Dim STCG15per As Double = 0
        Dim STCG30per As Double = 0
        Dim LTCG20per As Double = 0
        Dim OtherSTCG As Double = 0
        Dim STCG As Double = 0
        Dim STCG10per As Double = 0
        Dim STCG15per111A As Double = 0
        Dim STCG30per111A As Double = 0
        Dim LTCG20per112 As Double = 0
        Dim LTCGUnexempt As Double = 0

        ' Clears the previous set-off amounts so that cells not reached in this run do not keep
        ' stale values.
        For intRow As Integer = 1 To 7
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(intRow, 8).Text = ""
        Next

        ' Val turns blank loss cells into 0, so a missing loss skips its block.
        STCG15per111A = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        STCG30per111A = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        LTCG20per112 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        LTCGUnexempt = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        OtherSTCG = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
        STCG = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).Value)

        STCG10per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        STCG15per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        STCG30per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        LTCG20per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)

        ' The column-3 loss goes to row 3, then row 6, then row 5. For example, a loss of 10000
        ' against gains of 4000, 3000 and 5000 writes 4000, 3000 and 3000, leaving 2000 of the
        ' row-5 gain.
        If STCG15per111A > 0.0 Then
            If STCG15per > 0.0 Then
                ' When the gain covers the loss, the whole loss is used and drops to 0. Otherwise
                ' the gain is used up and the rest of the loss carries to the next row.
                If STCG15per >= STCG15per111A Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCG15per111A
                    STCG15per -= STCG15per111A
                    STCG15per111A = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCG15per
                    STCG15per111A -= STCG15per
                    STCG15per = 0.0
                End If
            End If
            If STCG15per111A > 0.0 Then
                If LTCG20per > 0.0 Then
                    If LTCG20per >= STCG15per111A Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = STCG15per111A
                        LTCG20per -= STCG15per111A
                        STCG15per111A = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = LTCG20per
                        STCG15per111A -= LTCG20per
                        LTCG20per = 0.0
                    End If
                End If
            End If
            If STCG15per111A > 0.0 Then
                If STCG30per > 0.0 Then
                    If STCG30per >= STCG15per111A Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCG15per111A
                        STCG30per -= STCG15per111A
                        STCG15per111A = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCG30per
                        STCG15per111A -= STCG30per
                        STCG30per = 0.0
                    End If
                End If
            End If
        End If
        ' The column-5 loss goes to row 6, then row 1, then row 5, in the same greedy way.
        If LTCG20per112 > 0.0 Then
            If LTCG20per112 > 0.0 Then
                If LTCG20per > 0.0 Then
                    If LTCG20per >= LTCG20per112 Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = LTCG20per112
                        LTCG20per -= LTCG20per112
                        LTCG20per112 = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = LTCG20per
                        LTCG20per112 -= LTCG20per
                        LTCG20per = 0.0
                    End If
                End If
            End If
            If STCG10per > 0.0 Then
                If STCG10per >= LTCG20per112 Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = LTCG20per112
                    STCG10per -= LTCG20per112
                    LTCG20per112 = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCG10per
                    LTCG20per112 -= STCG10per
                    STCG10per = 0.0
                End If
            End If
            If LTCG20per112 > 0.0 Then
                If STCG30per > 0.0 Then
                    If STCG30per >= LTCG20per112 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LTCG20per112
                        STCG30per -= LTCG20per112
                        LTCG20per112 = 0.0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = STCG30per
                        LTCG20per112 -= STCG30per
                        STCG30per = 0.0
                    End If
                End If
            End If
        End If

        ' The column-7 loss is set off only against what remains of row 6. If row 6 has nothing
        ' left, 0 is written instead.
        If OtherSTCG > 0.0 Then
            If LTCG20per > 0.0 Then
                If LTCG20per >= OtherSTCG Then
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = OtherSTCG
                    LTCG20per -= OtherSTCG
                    OtherSTCG = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = LTCG20per
                    OtherSTCG -= LTCG20per
                    LTCG20per = 0.0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = 0
            End If
        End If

        ' The column-8 loss is set off only against what remains of row 5, and 0 is written when
        ' nothing is left there.
        If STCG > 0.0 Then
            If STCG30per > 0.0 Then
                If STCG30per >= STCG Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = STCG
                    STCG30per -= STCG
                    STCG = 0.0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = STCG30per
                    STCG -= STCG30per
                    STCG30per = 0.0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = 0
            End If
        End If

        ' Copies column 10 of rows 1, 2, 3, 5 and 6 into rows 5, 6, 7, 9 and 10 of the
        ' current-year grid and into the summary text boxes. These are the grid values as read,
        ' not the running amounts reduced above.
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)

        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)

        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)

        sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)

        sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)

    End Sub

    ''' <summary>
    ''' Adds a row when the advance moves forward past the end, so typing on extends the grid.
    ''' </summary>
    Private Sub sprDeduct9_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext Then
            With sprDeduct9_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' The tab at index 29 runs CheckXMLFileForValidation(0) instead of resizing. Every other tab
    ''' passes its index, cast to Int16, to SetSpreadWidth.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 29 Then
            CheckXMLFileForValidation(0)
        Else
            SetSpreadWidth(CType(TabControl1.SelectedIndex, Int16))
        End If
    End Sub
    ''' <summary>
    ''' Draws each tab header itself. The selected tab gets bold navy text, near-aligned and
    ''' vertically centred within its bounds. Other tabs get black text in the form font, 6 pixels
    ''' in from the left. Their vertical position is centred by measuring the text: a height of 24
    ''' with text 14 high gives a top offset of 5.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabC As TabControl = DirectCast(sender, TabControl)
        Dim g As Graphics = e.Graphics
        Dim txt As String = tabC.TabPages(e.Index).Text
        Dim sizeTxt As SizeF = g.MeasureString(txt, tabC.Font)
        Dim posX As Integer = e.Bounds.Left + 6
        Dim posY As Integer = CInt(e.Bounds.Top + (e.Bounds.Height - sizeTxt.Height) / 2)
        If tabC.SelectedIndex = e.Index Then
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim drawFont As New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, drawFont, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(txt, Me.Font, Brushes.Black, posX, posY)
        End If
    End Sub

End Class
