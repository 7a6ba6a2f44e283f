' Imports assessee data into the database from three sources. The first is a folder of files whose
' names carry a filing number, an assessee number and a PAN; each file is handed to
' clsSaveXMLtoDB. The second is a CSV file read into sprIncomeDetails_Sheet1, whose rows replace
' the ShareHolderDetails table. The third is the fields and grids of frmAssesseeDetails, which
' fill an AssesseeInfo row, replacement Bank and SchBBank rows, and a Group entry in Master. The
' database work goes through the shared StrSql variable and the RunSql, GetTable, GetSqlvalue and
' UpdateDataSet helpers. The usual steps are to delete rows, select a table to get its columns,
' add new rows, and pass the same select and table to UpdateDataSet.
Imports System.IO
Imports System.Threading

Partial Public Class frmImportAssessee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is imported unless the user answers Yes to the confirmation.
    ''' </summary>
    Private Sub btnSaveXMLToDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveXMLToDB.Click
        If ShowDialogMSG("Are you sure want to save files in Database.") = Windows.Forms.DialogResult.Yes Then
            ImportITR()
        End If
    End Sub

    ''' <summary>
    ''' Saves every file directly inside the chosen folder, without subfolders. Each name is split
    ''' on spaces: part 1 is the assessee number, part 2 is the PAN, and the first two "-" pieces of
    ''' part 0 are joined to form the filing number. For example, "12-34 7 X1 a.xml" gives EFilNo
    ''' "1234", AssesseeNo 7 and PAN "X1".
    ''' </summary>
    Private Sub ImportITR()
        ' A failing statement is skipped and the loop goes on. A name with too few parts, or a
        ' non-numeric assessee number, leaves that variable holding the previous file's value, and
        ' the file is still counted.
        On Error Resume Next
        Dim PAN As String
        Dim AssesseeNo As Long
        Dim EFilNo As String
        Dim arrFilename As Array
        Dim arrFlnm As Array
        Dim i As Integer

        Dim objclsSaveXMLToDB As New clsSaveXMLtoDB

        Dim fd As New FolderBrowserDialog
        ' Cancelling the folder dialog returns before any file is saved.
        If fd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim FilePath As String = fd.SelectedPath

        Dim dir As New DirectoryInfo(FilePath)
        Dim fi() As FileInfo = dir.GetFiles()
        i = 0
        Dim f As FileInfo
        For Each f In fi
            arrFilename = Split(f.Name, " ")
            PAN = arrFilename(2)
            ' The text part is converted implicitly to Long.
            AssesseeNo = arrFilename(1)
            arrFlnm = Split(arrFilename(0), "-")
            EFilNo = arrFlnm(0) + arrFlnm(1)

            objclsSaveXMLToDB.savefilestoDB(EFilNo, f.FullName, AssesseeNo, PAN)
            ' Waits 80 ms after each save, so 100 files add about 8 seconds.
            Thread.Sleep(80)
            i = i + 1
        Next

        ' i counts loop passes, not confirmed saves.
        ShowMessage("Total " & i.ToString & " Files Copied to Database")

    End Sub

    ''' <summary>
    ''' Imports shareholder rows from a CSV file into ShareHolderDetails, using
    ''' sprIncomeDetails_Sheet1 as the place where the text is parsed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim OFD As New OpenFileDialog
        OFD.DefaultExt = ".xls"

        OFD.Filter = "Excel File (*.xls)|*.xls|All files (*.*)|*.*"

        If OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim FileName As String = OFD.FileName

        ' Only a name ending in ".csv" is processed. Any other choice just resets the cursor
        ' below.
        If FileName.EndsWith(".csv") Then
            ' Rows end at a line feed and columns split on commas, with double quotes around
            ' quoted fields. IncludeHeaders.None puts the header line into row 0, which is why the
            ' loop starts at row 1.
            sprIncomeDetails_Sheet1.LoadTextFile(FileName, True, FarPoint.Win.Spread.Model.IncludeHeaders.None, vbLf, ",", Chr(34))

            Me.Cursor = Cursors.WaitCursor
            Dim dr As DataRow
            Dim dt As DataTable

            ' Every row in the table is removed, for all assessees, so the file fully replaces the
            ' table.
            StrSql = "Delete from ShareHolderDetails"
            RunSql(StrSql)
            ' No row has AssesseeNo -1, so this returns an empty table with the column layout
            ' needed for NewRow.
            StrSql = "Select * from ShareHolderDetails where AssesseeNo=-1"
            dt = GetTable(StrSql)

            'Assume that first row will contain FieldNames No Need to read first row
            For j As Long = 1 To sprIncomeDetails_Sheet1.RowCount - 1
                ' A row is created for every sheet row but added only when it passes the check
                ' below.
                dr = dt.NewRow

                ' Val returns 0 for a blank or non-numeric first cell, so such rows are skipped. A
                ' leading number still counts: "12abc" becomes 12.
                If Val(sprIncomeDetails_Sheet1.Cells(j, 0).Value) = 0 Then

                Else
                    dr("AssesseeNo") = Val(sprIncomeDetails_Sheet1.Cells(j, 0).Value)
                    dr("AY") = Trim(sprIncomeDetails_Sheet1.Cells(j, 1).Text)
                    dr("ShareHolderName") = sprIncomeDetails_Sheet1.Cells(j, 2).Text
                    dr("Address") = sprIncomeDetails_Sheet1.Cells(j, 3).Text
                    dr("City") = sprIncomeDetails_Sheet1.Cells(j, 4).Text
                    dr("State") = sprIncomeDetails_Sheet1.Cells(j, 5).Text
                    dr("Pincode") = sprIncomeDetails_Sheet1.Cells(j, 6).Text
                    ' Val keeps only the leading number, so "25.5%" is stored as 25.5.
                    dr("PercentageOfShare") = Val(sprIncomeDetails_Sheet1.Cells(j, 7).Text)
                    dr("PAN") = sprIncomeDetails_Sheet1.Cells(j, 8).Text
                    dr("CountryName") = sprIncomeDetails_Sheet1.Cells(j, 9).Text
                    dr("ZipCode") = sprIncomeDetails_Sheet1.Cells(j, 10).Text
                    dr("AadharNo") = sprIncomeDetails_Sheet1.Cells(j, 11).Text
                    dt.Rows.Add(dr)
                End If

            Next

            ' The select that supplied the empty table and the filled table are handed to
            ' UpdateDataSet together.
            UpdateDataSet(StrSql, dt)
            MsgBox("File Imported Successfully.")

        End If

        ' Runs for both the CSV path and the non-CSV path.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds an AssesseeInfo row from the controls of frmAssesseeDetails, then rewrites the Bank
    ''' and SchBBank rows from its two grids and records a new Group name in Master.
    ''' </summary>
    Private Sub btnLoadPerDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPerDetail.Click

        Dim strSharecertificate As String = ""
        Dim i As Integer
        Dim dtPASum As New DataTable
        Dim dtBank As New DataTable
        Dim dr As DataRow, drBank As DataRow
        Dim AsseName As String
        Dim AssesseeNo As Short
        Dim savetochange As String

        ' If the PAN is already on file, answering No stops the method before any table is
        ' touched. Single quotes are doubled so the PAN can sit inside the SQL literal.
        If frmAssesseeDetails.txtPAN.Text <> "" Then
            StrSql = "select AssesseeName from AssesseeInfo where PAN='" & Replace(frmAssesseeDetails.txtPAN.Text, "'", "''") & "'"
            AsseName = GetSqlvalue(StrSql, Nothing)
            If AsseName.Trim() <> "" Then
                If MsgBox("Assessee Name '" & AsseName & "' with PAN '" & frmAssesseeDetails.txtPAN.Text & " , is already Added in Software Do you want to Add Again", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If
        End If

        ' The -1 lookup returns no rows and serves only to give dtPASum its columns.
        AssesseeNo = -1
        StrSql = "select * from AssesseeInfo where AssesseeNo= " & AssesseeNo.ToString & ""

        dtPASum = GetTable(StrSql)
        dr = dtPASum.NewRow

        dr("Name_Prefix") = frmAssesseeDetails.cboPrefix.Text
        dr("FirstName") = frmAssesseeDetails.txtFirstName.Text
        dr("MiddleName") = frmAssesseeDetails.txtMiddleName.Text
        dr("LastName") = frmAssesseeDetails.txtLastName.Text
        dr("FatherName") = frmAssesseeDetails.txtFatherName.Text
        ' Without a middle name the result is "First Last", so "A", "" and "C" give "A C". Trim
        ' removes outer spaces when the first or last name is empty.
        If Trim(frmAssesseeDetails.txtMiddleName.Text) = "" Then
            dr("AssesseeName") = Trim(frmAssesseeDetails.txtFirstName.Text & " " & frmAssesseeDetails.txtLastName.Text)
        Else
            dr("AssesseeName") = Trim(frmAssesseeDetails.txtFirstName.Text & " " & frmAssesseeDetails.txtMiddleName.Text & " " & frmAssesseeDetails.txtLastName.Text)
        End If
        dr("PAN") = frmAssesseeDetails.txtPAN.Text
        dr("TAN") = frmAssesseeDetails.txtTAN.Text
        dr("OfficeName") = frmAssesseeDetails.txtOfficeName.Text
        dr("DOB") = frmAssesseeDetails.txtDOB.Text
        dr("DOC") = frmAssesseeDetails.mskDOC.Text
        ' The "Select" placeholder is stored as an empty sex value.
        dr("Sex") = IIf(frmAssesseeDetails.cboSex.Text = "Select", "", frmAssesseeDetails.cboSex.Text)
        ' A blank residential status is stored as "Resident".
        dr("ResidentialStatus") = IIf(frmAssesseeDetails.cboResStatus.Text = "", "Resident", frmAssesseeDetails.cboResStatus.Text)


        dr("PAFlat") = frmAssesseeDetails.txtFlat.Text
        dr("PAPremises") = frmAssesseeDetails.txtPerAddr2.Text
        dr("PARoad") = frmAssesseeDetails.txtRoad.Text
        dr("PAArea") = frmAssesseeDetails.cboArea.Text
        dr("PATown") = frmAssesseeDetails.cboTown.Text
        dr("PADistrict") = frmAssesseeDetails.txtDistrict.Text
        dr("PAState") = frmAssesseeDetails.cboState.Text
        dr("PAPin") = frmAssesseeDetails.cboPin.Text
        dr("PASTDCode") = frmAssesseeDetails.txtSTDCode.Text
        dr("PAPhone") = frmAssesseeDetails.txtPhone.Text
        dr("PAMobileNo") = frmAssesseeDetails.txtMobileNo.Text
        dr("eFileMail") = frmAssesseeDetails.txteMail.Text
        dr("PAFax") = frmAssesseeDetails.txtTDSeFillingPwd.Text
        dr("txtTracePWD") = frmAssesseeDetails.txtTracesPass.Text
        dr("PAPostOffice") = frmAssesseeDetails.cboPostOffice.Text

        ' Check boxes are stored as the strings "True" and "False", not as Boolean values.
        dr("ResAddressFlag") = IIf(frmAssesseeDetails.chkResidential.Checked = True, "True", "False")
        dr("RAFlat") = frmAssesseeDetails.txtFlat1.Text
        dr("RAPremises") = frmAssesseeDetails.txtResAddr2.Text
        dr("RARoad") = frmAssesseeDetails.txtRoad1.Text
        dr("RAArea") = frmAssesseeDetails.txtArea1.Text
        dr("RATown") = frmAssesseeDetails.cboTown1.Text
        dr("RADistrict") = frmAssesseeDetails.txtDistrict1.Text
        dr("RAState") = frmAssesseeDetails.cboState1.Text
        dr("RAPin") = frmAssesseeDetails.cboPin1.Text
        dr("RASTDCode") = frmAssesseeDetails.txtSTDCode1.Text
        dr("RAPhone") = frmAssesseeDetails.txtPhone1.Text
        dr("RAMobile") = frmAssesseeDetails.txtMobileNo1.Text
        dr("RAFax") = frmAssesseeDetails.txtFax1.Text
        dr("eMail2") = frmAssesseeDetails.txteMail1.Text
        dr("Assessee_Group") = cboGroup.Text
        dr("Assessee_SubGroup") = frmAssesseeDetails.cboSubGroup.Text
        dr("eFilePwd") = frmAssesseeDetails.txtEFilingPWD.Text

        dr("File_No") = frmAssesseeDetails.txtFileNo.Text
        dr("Ward") = frmAssesseeDetails.cboWard.Text
        dr("AuthName") = frmAssesseeDetails.txtAuthName.Text
        dr("AuthFName") = frmAssesseeDetails.txtAuthFName.Text
        dr("AuthPAN") = frmAssesseeDetails.txtAuthPAN.Text
        dr("AuthDOB") = frmAssesseeDetails.txtAuthDOB.Text
        dr("AuthMail") = frmAssesseeDetails.txtAuthEmailId.Text
        dr("AuthCap") = frmAssesseeDetails.cboAuthCapacity.Text
        dr("AuthPhone") = frmAssesseeDetails.txtAuthPhone.Text

        ' Blank status, employer category and country default to "Individual", "Others" and
        ' "India" below.
        If frmAssesseeDetails.cboStatus.Text = "" Then
            dr("status") = "Individual"
        Else
            dr("status") = frmAssesseeDetails.cboStatus.Text
        End If
        dr("PANSubStatus") = frmAssesseeDetails.cboSubStatus.Text
        dr("EnableStatus") = "True"

        If frmAssesseeDetails.cboEmployerCategory.Text = "" Then
            dr("EmpCat") = "Others"
        Else
            dr("EmpCat") = frmAssesseeDetails.cboEmployerCategory.Text
        End If
        dr("TrustReg") = frmAssesseeDetails.txtRegNo.Text

        dr("AadharNo") = frmAssesseeDetails.txtAadharNo.Text
        dr("PassportNo") = frmAssesseeDetails.txtPassportNo.Text
        dr("PassportDate") = frmAssesseeDetails.txtPassportDate.Text

        dr("MATApplicable") = IIf(frmAssesseeDetails.chkMATApplicable.Checked = True, "True", "False")

        dr("DSCValid") = frmAssesseeDetails.txtDSCValid.Text
        dr("DSCPassword") = frmAssesseeDetails.txtDSCPassword.Text

        dr("FPIApplicable") = frmAssesseeDetails.cboFPI.Text
        dr("SEBIRegNo") = frmAssesseeDetails.txtSEBIRegNo.Text
        dr("LEINumber") = frmAssesseeDetails.txtLEINumber.Text
        dr("LEIDate") = frmAssesseeDetails.mskLEIDate.Text

        dr("RepFlag") = IIf(frmAssesseeDetails.chkRepresentative.Checked = True, "True", "False")
        dr("RepfatherName") = frmAssesseeDetails.txtRepFatherName.Text
        dr("RepName") = frmAssesseeDetails.txtRepName.Text
        dr("RepAdd") = frmAssesseeDetails.txtRepAdd.Text
        dr("RepPAN") = frmAssesseeDetails.txtRepPAN.Text
        dr("RepAadhar") = frmAssesseeDetails.txtRepAadhar.Text
        dr("RepCapacity") = frmAssesseeDetails.cboRepCapacity.Text

        dr("ReturnFile92E") = IIf(frmAssesseeDetails.chk92E.Checked = True, "True", "False")
        dr("AuditedReturn") = IIf(frmAssesseeDetails.chkAudited.Checked = True, "True", "False")
        dr("AadharLinkStatus") = If(frmAssesseeDetails.chkAAdharlink.Checked = True, "True", "False")

        dr("CountryName") = If(frmAssesseeDetails.cboCountry.Text = "", "India", frmAssesseeDetails.cboCountry.Text)
        dr("AadharEnrollId") = frmAssesseeDetails.txtAadharId.Text
        dr("ZipCode") = frmAssesseeDetails.txtZipCode.Text

        dr("GSTIN") = frmAssesseeDetails.txtGSTIN.Text
        dr("AssDirector") = frmAssesseeDetails.cboDirector.Text

        ' The bank tables are keyed by intAssesseeNo, not by the local AssesseeNo, which stays -1.
        ' The existing rows are deleted first so that the grid's rows replace them.
        StrSql = "Delete from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)
        StrSql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = GetTable(StrSql)

        ' The grid's rows 0 to NonEmptyRowCount-1 are read. With no rows the loop is skipped and
        ' the deleted bank rows are not replaced.
        For i = 0 To frmAssesseeDetails.sprBank_Sheet1.NonEmptyRowCount - 1
            drBank = dtBank.NewRow
            drBank("AssesseeNo") = intAssesseeNo.ToString
            drBank("IFSCCode") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 0).Text     'IFSC Code
            drBank("BankName") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 1).Text    'BankName
            drBank("BranchAddress") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 2).Text       'BranchAddress
            drBank("City") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 3).Text        'City
            drBank("AccountNumber") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 4).Text          'AccountNumber
            drBank("AccountType") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 5).Text       'AccountType
            drBank("ECS") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 6).Text       'ECS
            drBank("BSRCode") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 7).Text      'BSRCode
            drBank("MICRCode") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 8).Text        'MICRCode
            ' Val turns a blank or non-numeric cell into 0.
            drBank("CashDeposited") = Val(frmAssesseeDetails.sprBank_Sheet1.Cells(i, 9).Value)
            drBank("SWIFTCode") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 10).Text
            drBank("CountryName") = frmAssesseeDetails.sprBank_Sheet1.Cells(i, 11).Text
            dtBank.Rows.Add(drBank)
        Next
        UpdateDataSet(StrSql, dtBank)

        ' Uses the same delete and rebuild steps as Bank, and also stamps each row with strAY.
        StrSql = "Delete from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)
        StrSql = "select * from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = GetTable(StrSql)
        For i = 0 To frmAssesseeDetails.sprSchBA_Sheet1.NonEmptyRowCount - 1
            drBank = dtBank.NewRow
            drBank("AssesseeNo") = intAssesseeNo.ToString
            drBank("AY") = strAY.ToString
            drBank("IFSC") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 0).Text     'IFSC Code
            drBank("BankName") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 1).Text    'BankName
            drBank("JointHoderName") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 2).Text
            drBank("AccountNumber") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 3).Text          'AccountNumber
            drBank("BalanceAmount") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 4).Text
            drBank("CashDeposited") = Val(frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 5).Value)
            drBank("SWIFTCode") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 6).Text
            drBank("CountryName") = frmAssesseeDetails.sprSchBA_Sheet1.Cells(i, 7).Text
            dtBank.Rows.Add(drBank)
        Next
        UpdateDataSet(StrSql, dtBank)
        ' The lookup filters on the group text itself, so it returns that text only when the group
        ' already exists. Any other result inserts a new Master row with Description "Group".
        If cboGroup.Text <> "" Then
            StrSql = "select col1 from Master where Description='Group' AND col1='" & Replace(cboGroup.Text, "'", "''") & "'"
            savetochange = GetSqlvalue(StrSql, Nothing).ToString
            If savetochange <> cboGroup.Text Or savetochange = "" Then
                StrSql = "Insert into Master (Description,Col1) values('Group','" & Replace(cboGroup.Text, "'", "''") & "') "
                RunSql(StrSql)
            End If
        End If

        ' Shown after all the table writes above have run.
        ShowMessage("Data Saved Successfully")

    End Sub
End Class
