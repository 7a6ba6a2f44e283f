' A data-entry form for Form 29C is set up on load in a fixed order: default styling, the
' profit-booking year list, auditor and master data, and country lists come first. Previously
' saved JSON is then imported over those values, either through clsSaveXMLtoDB or from a file in
' the shared folder, chosen by blnSaveinDB. Finally a UDIN is read from the UdinDetails table for
' the current PAN and assessment year.
Imports System.Data.SQLite
Imports System.IO
Imports DITUtility.DITUtility
Imports Newtonsoft.Json


Partial Public Class frm29C
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label29 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents txtCATown As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents txtCAArea As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents txtCARoad As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents txtCAFlat As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents txtCAPremises As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents txtTotalIncOfAssessee As TextBox
    Friend WithEvents txtTotAmountClause As TextBox
    Friend WithEvents txtDeducUs10aa As TextBox
    Friend WithEvents txtIncomeTaxPayable As TextBox
    Friend WithEvents Label96 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents cboAssCountry As ComboBox
    Friend WithEvents cboAssState As ComboBox
    Friend WithEvents txtAssPIN As TextBox
    Friend WithEvents cboCACountry As ComboBox
    Friend WithEvents txtCAPin As TextBox
    Friend WithEvents cboCAState As ComboBox
    Friend WithEvents sprPartAClause12 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPartAClause12_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label98 As Label
    Friend WithEvents mnuSpread As ContextMenuStrip
    Friend WithEvents DeleteRow As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents txtDeducUs35ad As TextBox
    Friend WithEvents txtMinAltrnteTax As TextBox
    Friend WithEvents txtAdjustedTotalInc As TextBox
    Friend WithEvents Label106 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents sprValidate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprValidate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtUdin3CB As TextBox
    Friend WithEvents Label101 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Datecurrent As MaskedTextBox
    Friend WithEvents dateOfAudit As MaskedTextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents cboAssRoadStreet As ComboBox
    Friend WithEvents cboAssAreaLocality As ComboBox
    Friend WithEvents cboTaxrate As ComboBox
    Friend WithEvents txtAssTown As ComboBox
    Friend WithEvents Label27 As Label

#Region "Page Load Settings"
    Private Sub frm29C_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim retStr As String = ""
        MdiParent = frmMainForm
        WindowState = FormWindowState.Maximized
        Call DefaultSetting()
        ' Years count down from the first four characters of strAY to 2013. For example, "2023-24"
        ' gives 2023, 2022, … 2013, which is 11 items. A start year below 2013 adds nothing
        ' because of Step -1.
        For I As Integer = CInt(Val(Microsoft.VisualBasic.Left(strAY, 4))) To 2013 Step -1
            cboProfitBookingYear.Items.Add(I)
        Next
        cboProfitBookingYear.Text = Microsoft.VisualBasic.Left(strAY, 4)
        cboTitle.SelectedIndex = 0
        cboEngBusiness1.SelectedIndex = 0
        ' Auditor and master data load before any JSON import, so imported values are applied
        ' after them.
        Call LoadAuditorDetails()
        Call LoadMasterData()
        cboAssCountry.Items.AddRange(arrCountryList)
        cboCACountry.Items.AddRange(arrCountryList)
        ' txtPAN.Text is read only after the loaders above have run. With assessee number 3 and AY
        ' "2023-24", the name ends in "29C" & PAN & "-2023-24-3.json".
        strSavedFile = strSharedFolderPath & "\TaxProAuditReport\29C" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString & ".json"
        ' In database mode the file path comes from clsSaveXMLtoDB, and the import runs only when
        ' isfileAvailable is set.
        If blnSaveinDB Then
            Dim objclsSaveXMLtoDB As New clsSaveXMLtoDB
            objclsSaveXMLtoDB.openDBfiles("Form29C", ".json")
            If objclsSaveXMLtoDB.isfileAvailable Then
                retStr = objclsSaveXMLtoDB.sFilePath
                ImportJson(retStr)
            End If
        Else
            If System.IO.File.Exists(strSavedFile) Then
                ImportJson(strSavedFile)
            End If
            ' lblName and blnSave are set only on the shared-folder branch, after its import.
            lblName.Text = txtConcernName.Text & " AY" & "-" & txtAY.Text
            blnSave = False
        End If

        ' This is a plain string comparison. It orders years correctly because AY strings share
        ' the "YYYY-YY" shape, so "2021-22" >= "2020-21".
        If strAY >= "2020-21" Then
            ' Single quotes are doubled so the PAN and AY stay inside their SQL string literals.
            StrSql = "select col5 from UdinDetails where Col2='" & txtPAN.Text.Replace("'", "''") & "' and Col7='" & strAY.ToString().Replace("'", "''") & "'"
        Else
            ' For years before 2020-21, only UDIN rows whose Col7 is Null are matched.
            StrSql = "select col5 from UdinDetails where  Col2='" & txtPAN.Text.Replace("'", "''") & "' and Col7 is Null"
        End If

        ' The value returned by Getsqlvalue is converted to text and placed in the UDIN box.
        txtUdin3CB.Text = Connect.Getsqlvalue(StrSql, Nothing).ToString()


    End Sub
    ''' <summary>
    ''' Applies TextBackColor to the three panels and copies btnViolet's background image onto the
    ''' seven action buttons, so they all look the same.
    ''' </summary>
    Private Sub DefaultSetting()

        Call TextBackColor(Panel1)
        Call TextBackColor(Panel2)
        Call TextBackColor(Panel3)
        btnSave.BackgroundImage = btnViolet.BackgroundImage
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
        btnPreview.BackgroundImage = btnViolet.BackgroundImage
        btnFillMaster.BackgroundImage = btnViolet.BackgroundImage
        btnImportJson.BackgroundImage = btnViolet.BackgroundImage
        btnCheckWithValidator.BackgroundImage = btnViolet.BackgroundImage
        btnClose.BackgroundImage = btnViolet.BackgroundImage

    End Sub
#End Region


End Class
