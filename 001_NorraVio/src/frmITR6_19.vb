' Windows form for an ITR-6 return, hosted inside frmMain, whose load step fills many spreadsheet
' grids and text boxes either from a saved XML return or from the computation database. Load sets
' up combo-box cell types, assessment-year labels and the year column, then reads assessee, tax
' and option tables. It then takes one of three paths: an XML import that ends the program, a
' saved return file, or a database fill. Function keys F2 to F11 call the toolbar click handlers,
' and closing the form passes the assessee's file number to clsReturnFile.ReadFile.
Imports System.Xml
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System
Imports System.IO
Imports System.IO.StringReader
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Firefox
Imports Microsoft.Office.Interop

Imports System.ComponentModel
Imports Microsoft.Office.Interop.Word
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtFullValueConsdr115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtCostImprvWithoutIndx115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtExpExclCnctTransfer115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductions115AD As System.Windows.Forms.TextBox
    Friend WithEvents txtSaleValue115AD As System.Windows.Forms.TextBox
    Friend WithEvents sprCG115AD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCG115AD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label466 As System.Windows.Forms.Label
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents Label350 As System.Windows.Forms.Label
    Friend WithEvents mskDateofBusCommencement As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnSH As System.Windows.Forms.Button
    Friend WithEvents sprGST As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprGST_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTotGST As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    ''' <summary>
    ''' Load sets column 4 of this sheet to the state list and column 7 to the country list.
    ''' </summary>
    Friend WithEvents sprSubsidaryStatus As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidaryStatus_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Reads row 0 of dtAssesseeInfo, so it relies on Load having filled that table with at least
    ''' one row.
    ''' </summary>
    Private Sub frmITR6_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim clsReturn As New clsReturnFile
        clsReturn.ReadFile(dtAssesseeInfo.Rows(0).Item("File_No").ToString)

    End Sub
    
    ''' <summary>
    ''' Passes the key event's sender and arguments straight to each click handler, so those
    ''' handlers must not depend on a mouse-specific argument type.
    ''' </summary>
    Private Sub frmITR6_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    ''' <summary>
    ''' blnLoadFormITR stays True from here until the fill below is complete, and is cleared near
    ''' the end of this method.
    ''' </summary>
    Private Sub frmITR6_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        MdiParent = frmMain
        WindowState = FormWindowState.Maximized
        dtScheduleSH_AL = New DataTable
        AddExemptIteminList()
        blnLoadFormITR = True
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        ' Keeps the first four characters of the year, so "2019-20" gives "2019".
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboReturnType.SelectedIndex = 0
        Label163.Text = "1.  Tax under section 115JB in assessment year '" & strAY.ToString & "' (1d of Part-B-TTI)                                                                                                                  1"
        Label136.Text = "2.  Tax under other provisions of the Act in assessment year '" & strAY.ToString & "' (2f of Part-B-TTI)                                                                                           2"
        Label229.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year "
        cboState.Items.AddRange(arrStateList)
        ' A single ComboBoxCellType instance holding the state list is assigned to every state
        ' column below, so they all share the same item list and drop-down settings.
        Dim objState As New CellType.ComboBoxCellType
        objState.Items = arrStateList
        objState.MaxDrop = 10
        objState.ListOffset = 0
        objState.ListWidth = 0
        objState.Editable = True
        spr80GA_Sheet1.Columns.Get(3).CellType = objState
        spr80GB_Sheet1.Columns.Get(3).CellType = objState
        spr80GC_Sheet1.Columns.Get(3).CellType = objState
        spr80GD_Sheet1.Columns.Get(3).CellType = objState
        sprHoldingStatus_Sheet1.Columns.Get(4).CellType = objState
        sprSubsidaryStatus_Sheet1.Columns.Get(4).CellType = objState
        sprBusiness_Sheet1.Columns.Get(5).CellType = objState
        sprKeyPersons_Sheet1.Columns.Get(5).CellType = objState
        sprShareHolder_Sheet1.Columns.Get(4).CellType = objState
        sprOwnership_Sheet1.Columns.Get(4).CellType = objState
        sprHouseProperty_Sheet1.Rows.Get(2).CellType = objState
        sprFrnCompImmediatePrntCompDtls_Sheet1.Columns.Get(3).CellType = objState
        sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(3).CellType = objState
        spr80RA_Sheet1.Columns.Get(3).CellType = objState
        spr80GGA_Sheet1.Columns.Get(4).CellType = objState

        ' Country list cell type, shared across foreign-asset, schedule and shareholder sheets the
        ' same way as the state type.
        Dim objCountry As New CellType.ComboBoxCellType
        objCountry.Items = arrCountryList
        objCountry.MaxDrop = 10
        objCountry.ListOffset = 0
        objCountry.ListWidth = 0
        objCountry.Editable = True
        sprITR2SchdFSI_Sheet1.Columns.Get(0).CellType = objCountry
        sprITR2SchdTR_Sheet1.Columns.Get(0).CellType = objCountry
        sprSchITR2FAA_Sheet1.Columns.Get(0).CellType = objCountry
        sprITR2SchFAB_Sheet1.Columns.Get(0).CellType = objCountry
        sprITR2SchFAC_Sheet1.Columns.Get(0).CellType = objCountry
        sprITR2SchFAD_Sheet1.Columns.Get(0).CellType = objCountry
        sprITR2SchFAF_Sheet1.Columns.Get(0).CellType = objCountry
        sprITR2SchFAG_Sheet1.Columns.Get(0).CellType = objCountry
        sprSchITR2FA2_Sheet1.Columns.Get(0).CellType = objCountry
        sprSchITR2FA3_Sheet1.Columns.Get(0).CellType = objCountry
        sprSchITR2FA4_Sheet1.Columns.Get(0).CellType = objCountry
        sprSTCG4_Sheet1.Columns.Get(2).CellType = objCountry
        sprDeduct9_Sheet1.Columns.Get(2).CellType = objCountry
        sprOS2_Sheet1.Columns.Get(2).CellType = objCountry
        sprBankForeign_Sheet1.Columns.Get(2).CellType = objCountry

        sprShareHolder_Sheet1.Columns.Get(7).CellType = objCountry
        sprKeyPersons_Sheet1.Columns.Get(8).CellType = objCountry

        sprHoldingStatus_Sheet1.Columns.Get(7).CellType = objCountry
        sprSubsidaryStatus_Sheet1.Columns.Get(7).CellType = objCountry
        sprBusiness_Sheet1.Columns.Get(7).CellType = objCountry
        sprShareHolder_Sheet1.Columns.Get(7).CellType = objCountry
        sprOwnership_Sheet1.Columns.Get(7).CellType = objCountry

        sprFrnCompImmediatePrntCompDtls_Sheet1.Columns.Get(4).CellType = objCountry
        sprFrnCompImmediatePrntCompDtls_Sheet1.Columns.Get(7).CellType = objCountry
        sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(4).CellType = objCountry
        sprFrnCompUltimatePrntCompDtls_Sheet1.Columns.Get(7).CellType = objCountry

        sprSchUD_Sheet1.Cells(0, 0).Text = strAY

        ' Fills rows 10 down to 0 with the eleven years before the assessment year. For strAY
        ' "2019-20", intFy starts at 2018, so row 10 reads " 2018-19" (Str adds a leading space)
        ' and row 0 reads " 2008-09".
        Dim intFy As Integer = Val(strAY.Split("-")(0)) - 1
        Dim intAy As Integer = intFy + 1
        For i As Integer = 10 To 0 Step -1
            sprMATC_Sheet1.Cells(i, 1).Text = Str(intFy) & "-" & Microsoft.VisualBasic.Right(Str(intAy), 2)
            intFy -= 1
            intAy -= 1
        Next

        PopulateAYInBFLosses19(sprBfCfLosses_Sheet1)

        TextBackColor(Panel1)
        For Each parent As TabPage In TabControl1.TabPages
            parent.AutoScroll = True
            SetTextBoxFont(parent)
        Next
        ' Tax figures for this assessee and year; dtTaxDetails is used again near the end to
        ' decide on auto-calculation.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = Connect.GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = Connect.GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)

        ' GetSharedFolderPath runs before DBPath is used to build the default saved-return path
        ' "DBPath\ITR\ITR-6 <assessee no> <AY>".
        GetSharedFolderPath()
        streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        ' Import mode takes the first .xml file in the ImportXML folder under the startup path.
        ' First() throws if the folder has no xml file. After the import and save to computation,
        ' End stops the whole program, so none of the steps below run.
        If blnImportITR = True Then
            Dim dir1 As New DirectoryInfo(System.Windows.Forms.Application.StartupPath & "\ImportXML")
            Dim files1() As IO.FileInfo = dir1.GetFiles("*.xml")
            Dim filechk1 As IO.FileInfo = files1.First()

            blnLoadFormITR = True
            ImportFromXML(filechk1.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If
        FillITRDetails("")
        AddBusinessCode()
        ' When saving in the database is enabled, clsSaveXMLtoDB may replace the return path with
        ' a file it provides, and only does so when isfileAvailable is set.
        If blnSaveinDB Then
            Dim clsOpenDB As New clsSaveXMLtoDB
            clsOpenDB.OpenDBfiles("ITR6", ".xml")
            If clsOpenDB.isfileAvailable Then
                streReturnFile = clsOpenDB.sFilePath
            End If

        End If
        ' Dir returns an empty string when the file is absent. A saved return is loaded from XML;
        ' otherwise the form is filled from the database and the text colours are set again for
        ' every tab.
        If Dir(streReturnFile) <> "" Then
            ImportFromXML(streReturnFile)
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            For Each ctrl4 In TabControl1.TabPages
                TextBackColor(ctrl4)
            Next
            ' The handler is attached only after the database fill, so setting SelectedIndex to 0
            ' earlier in Load does not raise it.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
        blnLoadFormITR = False
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtAssesseeName.Text)
        ' Falls back to the assessee record's e-filing password only when none is already held.
        If strefilingPwd = "" Then

            If dtAssesseeInfo.Rows.Count > 0 Then
                strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
            End If
        End If
        ' Looks up the acknowledgement number and filing date of the 'Original' return for this
        ' assessee and year. strAckNo and strAckDate stay unchanged when no row exists.
        strsql = "select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If
        ' Auto-calculation turns on only when a tax row exists and its BussIncome value evaluates
        ' to zero (Val of an empty value is also 0).
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        ' The background worker runs the non-e-return acknowledgement handler. Cross-thread checks
        ' are switched off so that this handler can touch form controls from the worker thread.
        AddHandler bw.DoWork, AddressOf bw_DoWork
        CheckForIllegalCrossThreadCalls = False

        ' Ticks the auto-calculate checkbox when the application setting AutoCalculatrDEP exists
        ' and its value equals "True". The first Select guards the row index used by the second.
        If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'").Length > 0 Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'")(0)("KeyValue") = "True" Then
                chkAutoCalculatrDEM.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the DoWorkEventArgs on as the click handler's event argument.
    ''' </summary>
    Private Sub bw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        PicNonEReturnAckno_Click(sender, e)
    End Sub
End Class
