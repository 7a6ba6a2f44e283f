' Prepares the Form 16 entry screen when it loads. On MySQL it first makes sure the general info
' table exists. It then restores margin offsets and the Part B preview option from the application
' settings table and seeds the dates from the assessment year. The employer list is filled either
' from EmployerDetails or, through FillDeducteeMaster, from the year's stored receipts, and then
' LoadForm16Details and the verification list run. blnFormLoad stays True while the controls are
' being filled, so other handlers can tell load-time changes apart.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports WindowsApplication1.ClsExcel
Imports WindowsApplication1.ClsOffice
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core


Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form
    Private Sub frmForm16TRACES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any runtime error jumps to ErrPart, which logs and reports it and then resumes at
        ' ExitPart, so every step after the failing one is skipped.
        On Error GoTo ErrPart
        If blnIsMySql = True Then
            ' IF NOT EXISTS turns the statement into a no-op when the table is already there, so
            ' it can run on every load.
            StrSql = "CREATE TABLE IF NOT EXISTS `form16generalinfo` (`AssesseeNo` BIGINT(20) NULL,`AY` NVARCHAR(10) NULL,`DeductorName` NVARCHAR(200) NULL,`DeductorAddress` NVARCHAR(200) NULL,`DeductorPAN` NVARCHAR(200) NULL,`DeductorTAN` NVARCHAR(200) NULL,`CITName` NVARCHAR(200) NULL,`CITCity` NVARCHAR(200) NULL,`CITPin` NVARCHAR(200) NULL,`PeriodFrom` NVARCHAR(200) NULL,`PeriodTo` NVARCHAR(200) NULL,`DeducteeName` NVARCHAR(200) NULL,`DeducteePAN` NVARCHAR(200) NULL,`DeducteeAddress` NVARCHAR(200) NULL,`Designation` NVARCHAR(200) NULL,`AmtPaid1` FLOAT NULL,`AmtPaid2` FLOAT NULL,`AmtPaid3` FLOAT NULL,`AmtPaid4` FLOAT NULL,`TaxAmtDeducted1` FLOAT NULL,`TaxAmtDeducted2` FLOAT NULL,`TaxAmtDeducted3` FLOAT NULL,`TaxAmtDeducted4` FLOAT NULL,`TaxAmtDeposited1` FLOAT NULL,`TaxAmtDeposited2` FLOAT NULL,`TaxAmtDeposited3` FLOAT NULL,`TaxAmtDeposited4` FLOAT NULL,`ReceiptNo1` NVARCHAR(200) NULL,`ReceiptNo2` NVARCHAR(200) NULL,`ReceiptNo3` NVARCHAR(200) NULL,`ReceiptNo4` NVARCHAR(200) NULL,`TotalTDSDeposited` FLOAT NULL,`AmtToWord` NVARCHAR(200) NULL,`TotalTDSDeducted` FLOAT NULL,`AuthorizePerson` NVARCHAR(200) NULL,`AuthorizePersonFatherName` NVARCHAR(200) NULL,`AuthorizePersonDesignation` NVARCHAR(200) NULL,`UserNote` NVARCHAR(200) NULL,`LastUudatedOn` NVARCHAR(200) NULL,`FormType` NVARCHAR(200) NULL,`CertificateNo` NVARCHAR(200) NULL);"
            Connect.RunSql(StrSql)
        End If

        Me.blnMarginChange = False 'Changes while loading
        Dim strPartBNext As String = ""
        Call DefaultSetting()
        ' Each setting is looked up by KeyName in the first table of dsApplicationSetting; when no
        ' row matches, the control keeps the value DefaultSetting gave it.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16Top'").Length > 0 Then
            ' CDec raises an error on a non-numeric stored value, which sends control to ErrPart.
            updwnTop.Value = CDec(dsApplicationSetting.Tables(0).Select("KeyName ='Form16Top'")(0)("KeyValue"))
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16Left'").Length > 0 Then
            updwnLeft.Value = CDec(dsApplicationSetting.Tables(0).Select("KeyName ='Form16Left'")(0)("KeyValue"))
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16PartBNext'").Length > 0 Then
            strPartBNext = dsApplicationSetting.Tables(0).Select("KeyName ='Form16PartBNext'")(0)("KeyValue")
            ' Only the exact text "True" checks the box; any other stored value unchecks it, and a
            ' missing key leaves it untouched.
            If strPartBNext = "True" Then
                Me.chkPartBPreview.Checked = True
            Else
                Me.chkPartBPreview.Checked = False
            End If
        End If
        mskDate.Text = DateTime.Today.ToString("dd/MM/yyyy")
        ' If strAYLeft is "2015", Val gives 2015, so the period runs from 01/04/2014 to
        ' 31/03/2015.
        mskPeriodFrom.Text = "01/04/" & (Val(strAYLeft) - 1).ToString
        mskPeriodTo.Text = "31/03/" & (Val(strAYLeft)).ToString
        Me.Text = "TaxPro IT - Form 16 - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        ' Stays True until the lists below are filled and is reset just before ExitPart.
        blnFormLoad = True

        Dim strValue As String = ""
        If dsApplicationSetting.Tables(0).Select("KeyName ='Form16FillfromDeducteeMaster'").Length > 0 Then
            strValue = dsApplicationSetting.Tables(0).Select("KeyName ='Form16FillfromDeducteeMaster'")(0)("KeyValue")
        End If
        ' strValue is still empty when the key is absent, so the checkbox then keeps its designer
        ' state.
        If strValue = "True" Then
            Me.chkFillfromDeducteeMaster.Checked = True
        End If

        Dim objDataSet As DataTable, I As Short

        If chkFillfromDeducteeMaster.Checked = False Then
            StrSql = "select EmpName,EmpId from EmployerDetails order by EmpName"
            objDataSet = Connect.GetTable(StrSql)
            For I = 0 To objDataSet.Rows.Count - 1
                ' Name and id are packed into one item with a pipe between them.
                cboEmployerList.Items.Add(objDataSet.Rows(I)("EmpName").ToString & "|" & objDataSet.Rows(I)("EmpId").ToString)
            Next
        Else
            Call FillDeducteeMaster()
        End If

        ' Runs only after the employer list is filled.
        Call LoadForm16Details()
        ' DISTINCT keeps each combination of name, father's name and capacity once.
        StrSql = "select distinct AuthName,AuthFName,AuthCap from AssesseeInfo"
        objDataSet = New DataTable
        objDataSet = Connect.GetTable(StrSql)
        For I = 0 To objDataSet.Rows.Count - 1
            cboVerification.Items.Add(objDataSet.Rows(I)("AuthName").ToString & "|" & objDataSet.Rows(I)("AuthFName").ToString & "|" & objDataSet.Rows(I)("AuthCap").ToString)
        Next
        blnFormLoad = False

ExitPart:
        Exit Sub
ErrPart:
        Call ClsError.LogError("frmForm16Old - Load")
        Call ClsError.ReportErrors()
        Resume ExitPart
    End Sub
    Private Sub FillDeducteeMaster()
        Dim objDataSet As DataTable, I As Integer
        ' Doubling single quotes in strAY stops a quote from ending the SQL literal.
        StrSql = "Select * From Form16Receipt Where AY ='" & Replace(strAY, "'", "''") & "' order by DeductorName"
        objDataSet = Connect.GetTable(StrSql)
        If objDataSet.Rows.Count > 0 Then
            ' The list is cleared only when receipts exist, so otherwise its current items remain.
            cboEmployerList.Items.Clear()
            For I = 0 To objDataSet.Rows.Count - 1
                ' Items here use " | " with spaces, unlike the plain "|" used during load.
                cboEmployerList.Items.Add(objDataSet.Rows(I)("DeductorName").ToString & " | " & objDataSet.Rows(I)("DedAddress").ToString & " | " & objDataSet.Rows(I)("PAN").ToString & " | " & objDataSet.Rows(I)("TAN").ToString & " | " & objDataSet.Rows(I)("ReceiptNo1").ToString & " | " & objDataSet.Rows(I)("ReceiptNo2").ToString & " | " & objDataSet.Rows(I)("ReceiptNo3").ToString & " | " & objDataSet.Rows(I)("ReceiptNo4").ToString)
            Next
        Else
            ' With no receipts for the year, employer details are written into the receipt grid
            ' instead of the list.
            StrSql = "select * from EmployerDetails order by EmpName"
            objDataSet = New DataTable
            objDataSet = Connect.GetTable(StrSql)
            Dim ColValue As String, intRow As Integer
            For I = 0 To objDataSet.Rows.Count - 1
                intRow = I
                ' With RowCount 3 and I = 2, the test 2 >= 2 grows the grid to 4 rows, so one
                ' empty row always follows the last filled one.
                If intRow >= (sprReceiptDetail_Sheet1.RowCount - 1) Then
                    sprReceiptDetail_Sheet1.RowCount = sprReceiptDetail_Sheet1.RowCount + 1
                End If
                ColValue = ""
                sprReceiptDetail_Sheet1.Cells(I, 0).Text = objDataSet.Rows(I)("EmpName").ToString
                ColValue = objDataSet.Rows(I)("EmpAddress").ToString
                ' Address, city, state and pin are joined with no separator, and Trim removes only
                ' the outer spaces.
                ColValue = ColValue & objDataSet.Rows(I)("EmpCity").ToString
                ColValue = ColValue & objDataSet.Rows(I)("EmpState").ToString
                ColValue = ColValue & objDataSet.Rows(I)("Pin").ToString
                sprReceiptDetail_Sheet1.Cells(I, 1).Text = Trim(ColValue)
                sprReceiptDetail_Sheet1.Cells(I, 2).Text = objDataSet.Rows(I)("PAN").ToString
                sprReceiptDetail_Sheet1.Cells(I, 3).Text = objDataSet.Rows(I)("TAN").ToString
            Next
        End If
    End Sub

End Class
