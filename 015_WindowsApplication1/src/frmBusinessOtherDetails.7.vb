' Copies figures already stored for Form 3CD, 3CA and 3CB into this form's FarPoint grids, and
' exports Schedule OI to Word. All methods use the shared intAssesseeNo and strAY to choose the
' assessee and year, and they rebuild the shared StrSql field for each query.
' picFillfromAuditReport_Click first overwrites the Business Other Information sums. It then asks
' before reloading the three quantitative-detail grids through LoadGoodsTraded, LoadRawMaterial
' and LoadFinishProduct, calling each grid's change handler afterwards. FillAuditorDetails takes
' the auditor block from the 3CA or the 3CB table, depending on Chk3CA, and takes the UDIN from
' UdinDetails. BtnPreview_Click fills Schedule OI, writes it into a Word template through
' bookmarks, saves it, then converts it to PDF.
Imports System.Windows.Forms
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.String
Imports System.Type
Imports System.Math
Imports System.DateTime
Imports System.Char
Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports MySql.Data.MySqlClient
Imports BriteRexAPI
Imports Newtonsoft.Json

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Editable only while cboMSMEFlag reads "Yes"; cboMSMEFlag_SelectedIndexChanged switches its
    ''' ReadOnly flag.
    ''' </summary>
    Friend WithEvents txtMSMERegistrationNo As System.Windows.Forms.TextBox
    Friend WithEvents cboMSMEFlag As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Chooses which audit form FillAuditorDetails copies the auditor's name, membership number,
    ''' firm, PAN, date and FRN from.
    ''' </summary>
    Friend WithEvents Chk3CA As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Each query totals Amount for one Form 3CD table and writes the result into column 1 of rows
    ''' 10 to 14. These cells are overwritten before the user is asked anything, so answering No
    ''' below still leaves the new sums in place.
    ''' </summary>
    Private Sub picFillfromAuditReport_Click(sender As Object, e As EventArgs)
        'Business Other Information (BOI) 
        'Sec 28 (i)	Any Sum received under Key man Insurance Policy including the bonus
        StrSql = "select sum(Amount) from Form3CDItemSection28 where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"

        ' Val keeps only the leading numeric part of the text, so "1250.50" becomes 1250.5, and an
        ' empty result becomes 0 rather than raising an error.
        sprBusinessOI_Sheet1.Cells(10, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString())
        'Sec 28 (v)	Credit Subsidy, Credit Draw Back, Credit DEPBent
        StrSql = "select sum(Amount) from Form3CDCreditDrawbacks where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"

        sprBusinessOI_Sheet1.Cells(11, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString())

        StrSql = "select sum(Amount) from Form3CDEscalationClaims where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"

        sprBusinessOI_Sheet1.Cells(12, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString())

        StrSql = "select sum(Amount) from Form3CDOtherItemOfIncome where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"

        sprBusinessOI_Sheet1.Cells(13, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString())

        StrSql = "select sum(Amount) from Form3CDCapitalReceipt where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"

        sprBusinessOI_Sheet1.Cells(14, 1).Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString())

        ' Runs the grid's change handler directly, with Nothing for sender and e, so whatever it
        ' works out from rows 10 to 14 reflects the imported sums.
        sprBusinessOI_Change(Nothing, Nothing)

        ' Only a Yes reply reloads the three quantitative grids. After each load, the matching
        ' change handler is called with Nothing arguments.
        If ShowDialogMSG("This will clear Data from Quantitative Details.Do you sure want to import data from Form 3CD?") = Windows.Forms.DialogResult.Yes Then
            LoadGoodsTraded()
            LoadRawMaterial()
            LoadFinishProduct()
            sprTrading_Change(Nothing, Nothing)
            sprRawManufacturing_Change(Nothing, Nothing)
            sprFinishedManufacturing_Change(Nothing, Nothing)
        End If
    End Sub
    'Sec 44AA	QUANTITATIVE DETAILS
    Private Sub LoadGoodsTraded()
        ' Unlike the other two loaders, this one has no On Error handler, so a failure here goes
        ' back up to the click handler.
        Dim dtLoadData As New DataTable
        StrSql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + intAssesseeNo.ToString() + " And AY ='" + MySqlHelper.EscapeString(strAY.ToString()) + "'"

        dtLoadData = Connect.GetTable(StrSql)
        Dim intTempLoop As Integer = 0
        If dtLoadData.Rows.Count > 0 Then
            For intTempLoop = 0 To dtLoadData.Rows.Count - 1
                ' The grid grows once the index reaches its last row, which keeps one spare row at
                ' the bottom. For example, with RowCount 3, rows 0 and 1 are filled as they are,
                ' and at index 2 (2 >= 2) RowCount becomes 4.
                If intTempLoop >= sprTrading_Sheet1.RowCount - 1 Then
                    sprTrading_Sheet1.RowCount += 1
                End If
                sprTrading_Sheet1.Cells(intTempLoop, 0).Text = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ItemName")), "", dtLoadData.Rows(intTempLoop).Item("ItemName"))
                sprTrading_Sheet1.Cells(intTempLoop, 1).Text = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("UnitOfMeasure")), "", dtLoadData.Rows(intTempLoop).Item("UnitOfMeasure"))
                ' Numeric columns are set through Value and names and units through Text. A DBNull
                ' becomes "", so the cell shows blank instead of 0.
                sprTrading_Sheet1.Cells(intTempLoop, 2).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("OpeningStock")), "", dtLoadData.Rows(intTempLoop).Item("OpeningStock"))
                sprTrading_Sheet1.Cells(intTempLoop, 3).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("PurchasePreviousYr")), "", dtLoadData.Rows(intTempLoop).Item("PurchasePreviousYr"))
                sprTrading_Sheet1.Cells(intTempLoop, 4).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("SalesPreviousYr")), "", dtLoadData.Rows(intTempLoop).Item("SalesPreviousYr"))

                sprTrading_Sheet1.Cells(intTempLoop, 5).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ClosingStock")), "", dtLoadData.Rows(intTempLoop).Item("ClosingStock"))
                sprTrading_Sheet1.Cells(intTempLoop, 6).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ShortageOrExcess")), "", dtLoadData.Rows(intTempLoop).Item("ShortageOrExcess"))
            Next
        End If

    End Sub
    Private Sub LoadRawMaterial()
        ' Any runtime error jumps to L1, which logs it with this method's tag, reports it and
        ' resumes at L0 to leave. Rows already written before the error keep their values.
        On Error GoTo L1
        Dim dtLoadData As New DataTable
        StrSql = "Select * From Form3CDRawMaterial Where AssesseeNo=" + intAssesseeNo.ToString() + " And AY ='" + MySqlHelper.EscapeString(strAY.ToString()) + "'"

        dtLoadData = Connect.GetTable(StrSql)
        Dim intTempLoop As Integer = 0
        If dtLoadData.Rows.Count > 0 Then
            For intTempLoop = 0 To dtLoadData.Rows.Count - 1
                If intTempLoop >= sprRawManufacturing_Sheet1.RowCount - 1 Then
                    sprRawManufacturing_Sheet1.RowCount += 1
                End If
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 0).Text = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ItemName")), "", dtLoadData.Rows(intTempLoop).Item("ItemName"))
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 1).Text = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("Unit")), "", dtLoadData.Rows(intTempLoop).Item("Unit"))
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 2).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("OpeningStock")), "", dtLoadData.Rows(intTempLoop).Item("OpeningStock"))
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 3).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("PurchaseDuringTheYear")), "", dtLoadData.Rows(intTempLoop).Item("PurchaseDuringTheYear"))
                ' Sheet column 5 holds consumption and column 4 holds sales. The assignments run
                ' out of column order, but each field goes to its own column.
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 5).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ConsumptionDuringYear")), "", dtLoadData.Rows(intTempLoop).Item("ConsumptionDuringYear"))
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 4).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("SaleDuringTheYear")), "", dtLoadData.Rows(intTempLoop).Item("SaleDuringTheYear"))

                sprRawManufacturing_Sheet1.Cells(intTempLoop, 6).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ClosingStock")), "", dtLoadData.Rows(intTempLoop).Item("ClosingStock"))
                ' Columns 7 and 8 take the stored yield and yield percentage as they are; nothing
                ' is recalculated here.
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 7).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("YieldOfFinishProduct")), "", dtLoadData.Rows(intTempLoop).Item("YieldOfFinishProduct"))
                sprRawManufacturing_Sheet1.Cells(intTempLoop, 8).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("YieldPercentage")), "", dtLoadData.Rows(intTempLoop).Item("YieldPercentage"))

                sprRawManufacturing_Sheet1.Cells(intTempLoop, 9).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ShortageOrExcess")), "", dtLoadData.Rows(intTempLoop).Item("ShortageOrExcess"))
            Next
        End If

L0:
        Exit Sub
L1:
        ClsError.LogError("frmBusinessOtherDetails - LoadRawMaterial")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub LoadFinishProduct()
        ' Uses the same pattern as LoadRawMaterial: errors are logged, reported and end the load
        ' early.
        On Error GoTo L1
        Dim dtLoadData As New DataTable
        StrSql = "Select * From Form3CDFinishProduct Where AssesseeNo=" + intAssesseeNo.ToString() + " And AY ='" + MySqlHelper.EscapeString(strAY.ToString()) + "'"

        dtLoadData = Connect.GetTable(StrSql)
        Dim intTempLoop As Integer = 0
        If dtLoadData.Rows.Count > 0 Then
            For intTempLoop = 0 To dtLoadData.Rows.Count - 1
                If intTempLoop >= sprFinishedManufacturing_Sheet1.RowCount - 1 Then
                    sprFinishedManufacturing_Sheet1.RowCount += 1
                End If
                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 0).Text = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ItemName")), "", dtLoadData.Rows(intTempLoop).Item("ItemName"))
                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 1).Text = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("Unit")), "", dtLoadData.Rows(intTempLoop).Item("Unit"))
                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 2).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("OpeningStock")), "", dtLoadData.Rows(intTempLoop).Item("OpeningStock"))
                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 3).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("PurchaseDuringTheYear")), "", dtLoadData.Rows(intTempLoop).Item("PurchaseDuringTheYear"))
                ' Column 4 is the manufactured quantity, which the trading grid has no column for.
                ' Finished products therefore run to column 7, and raw materials run to column 9.
                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 4).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("QuantityManufacture")), "", dtLoadData.Rows(intTempLoop).Item("QuantityManufacture"))

                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 5).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("SaleDuringTheYear")), "", dtLoadData.Rows(intTempLoop).Item("SaleDuringTheYear"))

                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 6).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ClosingStock")), "", dtLoadData.Rows(intTempLoop).Item("ClosingStock"))
                sprFinishedManufacturing_Sheet1.Cells(intTempLoop, 7).Value = IIf(IsDBNull(dtLoadData.Rows(intTempLoop).Item("ShortageOrExcess")), "", dtLoadData.Rows(intTempLoop).Item("ShortageOrExcess"))
            Next
        End If
L0:
        Exit Sub
L1:
        ClsError.LogError("frm3CB3CD - LoadFinishProduct")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''Tab 6 Auditor Details 
    Private Sub FillAuditorDetails()
        ' Both the 3CA and the 3CB rows are fetched on every call. Chk3CA later decides which one
        ' is used, and only the first row of that table is read.
        StrSql = "Select txtCAFirstName,txtCAMiddleName,txtCALastName,txtMemberShipNo,txtCAFirmName,txtCAPAN3CA,CA3DateofSigning,txtFRN From FormNo3CANew Where AssesseeNo=" + intAssesseeNo.ToString() + " And AY ='" + MySqlHelper.EscapeString(strAY.ToString()) + "'"
        Dim dtFor3CA As DataTable = Connect.GetTable(StrSql)
        StrSql = "Select txtCAFirstName,txtCAMiddleName,txtCALastName,txtCAMemNo,txtCAFirmName,txtCAPAN3CB,mskBSDate,txtCAFRN From FormNo3CBNew Where AssesseeNo=" + intAssesseeNo.ToString() + " And AY ='" + MySqlHelper.EscapeString(strAY.ToString()) + "'"
        Dim dtFor3CB As DataTable = Connect.GetTable(StrSql)

        ' Compares the year as text. Because the values share the "YYYY-YY" shape, "2021-22" >=
        ' "2020-21" is true and "2019-20" is false. From 2020-21 on, the UDIN row must match both
        ' PAN and year; earlier years match a row whose Col7 is null.
        If strAY >= "2020-21" Then
            ' dtAssessee must already hold at least one row, because its first row supplies the
            ' PAN.
            StrSql = "select col5 from UdinDetails where  Col2='" & MySqlHelper.EscapeString(dtAssessee.Rows(0)("PAN").ToString()) & "' and Col7='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"
        Else
            StrSql = "select col5 from UdinDetails where  Col2='" & MySqlHelper.EscapeString(dtAssessee.Rows(0)("PAN").ToString()) & "' and Col7 is Null"
        End If

        Dim strUDIN As String = Connect.GetSqlvalue(StrSql, Nothing).ToString()

        ' The UDIN is written to row 23 whichever form Chk3CA selects.
        sprAuditorDetails_Sheet1.Cells(23, 1).Text = strUDIN

        ' If the selected table has no row for this assessee and year, rows 5 to 11 keep what they
        ' showed before.
        If Chk3CA.Checked = True Then
            If dtFor3CA.Rows.Count > 0 Then

                ' First, middle and last names are joined with single spaces, so a blank middle
                ' name leaves a double space in the full name.
                sprAuditorDetails_Sheet1.Cells(5, 1).Text = dtFor3CA.Rows(0).Item("txtCAFirstName").ToString() + " " + dtFor3CA.Rows(0).Item("txtCAMiddleName").ToString() + " " + dtFor3CA.Rows(0).Item("txtCALastName").ToString()
                sprAuditorDetails_Sheet1.Cells(6, 1).Text = dtFor3CA.Rows(0).Item("txtMemberShipNo").ToString()
                sprAuditorDetails_Sheet1.Cells(7, 1).Text = dtFor3CA.Rows(0).Item("txtCAFirmName").ToString()
                sprAuditorDetails_Sheet1.Cells(8, 1).Text = dtFor3CA.Rows(0).Item("txtCAPAN3CA").ToString()
                ' The date is copied only if IsDate accepts its text, and then the same value
                ' fills both row 9 and row 10.
                If IsDate(dtFor3CA.Rows(0).Item("CA3DateofSigning").ToString()) Then
                    sprAuditorDetails_Sheet1.Cells(9, 1).Text = dtFor3CA.Rows(0).Item("CA3DateofSigning").ToString()
                    sprAuditorDetails_Sheet1.Cells(10, 1).Text = dtFor3CA.Rows(0).Item("CA3DateofSigning").ToString()
                End If
                sprAuditorDetails_Sheet1.Cells(11, 1).Text = dtFor3CA.Rows(0).Item("txtFRN").ToString()
            End If
        Else
            If dtFor3CB.Rows.Count > 0 Then

                ' The 3CB table names its columns differently (txtCAMemNo, txtCAPAN3CB, mskBSDate,
                ' txtCAFRN) but fills the same rows 5 to 11.
                sprAuditorDetails_Sheet1.Cells(5, 1).Text = dtFor3CB.Rows(0).Item("txtCAFirstName").ToString() + " " + dtFor3CB.Rows(0).Item("txtCAMiddleName").ToString() + " " + dtFor3CB.Rows(0).Item("txtCALastName").ToString()
                sprAuditorDetails_Sheet1.Cells(6, 1).Text = dtFor3CB.Rows(0).Item("txtCAMemNo").ToString()
                sprAuditorDetails_Sheet1.Cells(7, 1).Text = dtFor3CB.Rows(0).Item("txtCAFirmName").ToString()
                sprAuditorDetails_Sheet1.Cells(8, 1).Text = dtFor3CB.Rows(0).Item("txtCAPAN3CB").ToString()
                If IsDate(dtFor3CB.Rows(0).Item("mskBSDate").ToString()) Then
                    sprAuditorDetails_Sheet1.Cells(9, 1).Text = dtFor3CB.Rows(0).Item("mskBSDate").ToString()
                    sprAuditorDetails_Sheet1.Cells(10, 1).Text = dtFor3CB.Rows(0).Item("mskBSDate").ToString()
                End If
                sprAuditorDetails_Sheet1.Cells(11, 1).Text = dtFor3CB.Rows(0).Item("txtCAFRN").ToString()
            End If
        End If
    End Sub

    Private Sub chkSchOI_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cboMSMEFlag_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The match is against the exact text "Yes"; any other text, including an empty selection,
        ' makes the registration number read-only.
        If cboMSMEFlag.Text = "Yes" Then
            txtMSMERegistrationNo.ReadOnly = False
        Else
            txtMSMERegistrationNo.ReadOnly = True
        End If
    End Sub

    Private Sub btnFillAuditorInfo_Click(sender As Object, e As EventArgs)
        FillAuditorDetails()
    End Sub

    Private Sub BtnPreview_Click(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ' The template path has no extension, and the template is opened as Docx.
        Dim filePath As String = Application.StartupPath + "\Report\SchOI"
        Dim document As WordDocument = New WordDocument(filePath, FormatType.Docx)
        Dim BMnav As BookmarksNavigator = New BookmarksNavigator(document)
        Dim chFormat As WCharacterFormat = New WCharacterFormat(document)
        Dim chFormat1 As WCharacterFormat = New WCharacterFormat(document)

        ' This bold, 9-point Times New Roman format is the one passed to WordOI for the bookmarked
        ' text.
        chFormat.Bold = True
        chFormat.FontSize = 9
        chFormat.FontName = "Times New Roman"

        chFormat1.Bold = False
        chFormat1.FontSize = 9
        chFormat1.FontName = "Times New Roman"
        ' FillScheduleOI is called before WordOI, so the bookmarks are written after whatever it
        ' prepares.
        FillScheduleOI()
        WordOI(BMnav, chFormat, document)
        ' The output name joins the assessee name, "SchOI AY " and the year; for an assessee named
        ' X and year 2021-22, that gives "XSchOI AY 2021-22.docx" under ITRWord.
        document.Save(Application.StartupPath + "\ITRWord\" + strAssesseeName + "SchOI AY " + strAY.ToString() + ".docx")

        ' ConvertPDF receives the same path without the ".docx" extension, so it must run after
        ' the Save above has written the file.
        ConvertPDF(Application.StartupPath + "\ITRWord\" + strAssesseeName + "SchOI AY " + strAY.ToString())


    End Sub


End Class
