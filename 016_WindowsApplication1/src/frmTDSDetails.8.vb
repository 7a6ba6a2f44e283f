' Maps deduction section codes to income-head labels, saves manually entered other-person TDS
' rows, and imports the downloaded tax-credit statement. The import starts in TsbMozila_Click. It
' kills running UNZipApp processes, deletes the old text and zip files for the assessee's PAN and
' year, resets blnUnzip and calls Get26ASMozila with the Download folder. When fswTDS_OnCreated
' runs, it waits for that PAN-year zip. UnzipTaxCreditFile_Chrome then extracts it with
' UNZipApp.exe, imports the text and moves it into TaxCredit. Form-level downloD, blnUnzip,
' strAYLeft and the PAN from dtAssessee or the assessee index build every file name these steps
' share.
Imports System.Threading
Imports System.IO
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the label for a section code. Only 194N and 194NF give a full TDS phrase, and
    ''' 194I(a) and 194I(b) give house property. Any code not listed falls to Case Else, so "206CS"
    ''' returns "from Business / Profession".
    ''' </summary>
    Private Function SectionCodeDesc(strSectionCode As String) As String
        Select Case strSectionCode
            Case "194N" : Return "TDS Deducted u/s 194N"
            Case "194NF" : Return "TDS Deducted u/s 194N"
            Case "192" : Return "from Salary"
            Case "192A" : Return "from Salary"
            Case "193" : Return "from Other Sources"
            Case "194" : Return "from Other Sources"
            Case "194A" : Return "from Other Sources"
            Case "194B" : Return "from Other Sources"
            Case "194BB" : Return "from Other Sources"
            Case "194C" : Return "from Business / Profession"
            Case "194D" : Return "from Business / Profession"
            Case "194DA" : Return "from Other Sources"
            Case "194E" : Return "from Other Sources"
            Case "194EE" : Return "from Other Sources"
            Case "194F" : Return "from Capital Gain"
            Case "194G" : Return "from Other Sources"

            Case "194H" : Return "from Business / Profession"
            Case "194I" : Return "from Business / Profession"
            Case "194IA" : Return "from Capital Gain"
            Case "194IB" : Return "from Other Sources"
            Case "194J" : Return "from Business / Profession"
            Case "194JA" : Return "from Business / Profession"
            Case "194JB" : Return "from Business / Profession"
            Case "194K" : Return "from Other Sources"
            Case "194LA" : Return "from Capital Gain"
            Case "194LB" : Return "from Capital Gain"
            Case "194LC" : Return "from Business / Profession"
            Case "194LD" : Return "from Capital Gain"
            Case "195" : Return "from Other Sources"
            Case "194M" : Return "from Other Sources"
            Case "196A" : Return "from Capital Gain"
            Case "196B" : Return "from Capital Gain"
            Case "196C" : Return "from Capital Gain"
            Case "196D" : Return "from Capital Gain"

            Case "206CA" : Return "from Business / Profession"
            Case "206CB" : Return "from Business / Profession"
            Case "206CC" : Return "from Business / Profession"
            Case "206CD" : Return "from Business / Profession"
            Case "206CE" : Return "from Business / Profession"
            Case "206CF" : Return "from Business / Profession"
            Case "206CG" : Return "from Business / Profession"
            Case "206CH" : Return "from Business / Profession"
            Case "206CI" : Return "from Business / Profession"
            Case "206CJ" : Return "from Business / Profession"
            Case "206CK" : Return "from Business / Profession"
            Case "206CL" : Return "from Business / Profession"
            Case "206CM" : Return "from Business / Profession"
            Case "206CN" : Return "from Business / Profession"
            Case "206CO" : Return "from Business / Profession"
            Case "206CP" : Return "from Business / Profession"
            Case "206CQ" : Return "from Business / Profession"
            Case "206CR" : Return "from Business / Profession"
            Case "194I(a)" : Return "from House Property"
            Case "194I(b)" : Return "from House Property"
            Case "194IC" : Return "from Business / Profession"
            Case Else : Return "from Business / Profession"
        End Select
    End Function
    ''' <summary>
    ''' Passes the checkbox state straight to LoadData, so every toggle reloads the grid.
    ''' </summary>
    Private Sub chkDeductorWise_CheckedChanged(sender As Object, e As EventArgs) Handles chkDeductorWise.CheckedChanged
        If chkDeductorWise.Checked Then
            LoadData(True)
        Else
            LoadData(False)
        End If
    End Sub

    ''' <summary>
    ''' Any button clicked in the TDS grid reruns CalculateTDS, whichever cell it belongs to.
    ''' </summary>
    Private Sub sprTDS_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS.ButtonClicked
        CalculateTDS()
    End Sub

    Private Sub lnkExcel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        ' Shell starts explorer as a separate process and returns without waiting.
        Shell("explorer https://downloads.example/temp/ITTDSExcel.rar", AppWinStyle.MaximizedFocus)
    End Sub
    Private Sub Check26ASImportDate()
        Dim datDate As String
        ' The label changes only when the stored value for this assessee and year parses as a
        ' date; otherwise its previous text stays.
        datDate = Connect.ReadWorkDoneTriggered("26AS Downloaded", intAssesseeNo, strAY)
        If IsDate(datDate) Then
            lbl26ASDate.Text = "TDS Details Upto:: " & Format(CDate(datDate), "dd/MM/yyyy")
        End If
    End Sub
    Private Sub fswTDS_OnCreated(sender As System.Object, e As System.IO.FileSystemEventArgs)
        Dim strTaxFile As String
        strTaxFile = Path.GetFileName(downloD)
        ' Blocks for 1300 ms before checking, giving the new file time to be written.
        Thread.Sleep(1300)
        ' Only downloD\PAN-strAYLeft.zip counts: for PAN X and year part Y that is
        ' downloD\X-Y.zip, whatever file raised the event.
        strTaxFile = downloD & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" + strAYLeft + ".zip"
        ' blnUnzip is set before extracting, so a later created event does not start a second
        ' extraction until TsbMozila_Click clears it.
        If File.Exists(strTaxFile) And Not blnUnzip Then
            blnUnzip = True
            UnzipTaxCreditFile_Chrome(strTaxFile)
        End If
    End Sub
    Private Sub UnzipTaxCreditFile_Chrome(fileName As String)
        ' Errors jump to L1, which separates file-lock failures from everything else.
        On Error GoTo L1
        Dim strFileName As String
        Dim strMainFile() As String, strFolderName As String
        ' UNZipApp.exe gets the date of birth without slashes as its first argument, so 15/08/1980
        ' becomes 15081980. The dashed minimum date is mapped explicitly because Replace would
        ' leave its dashes.
        If dtAssessee.Rows(0)("DOB").ToString = "01-01-0001" Then
            strFolderName = "01010001"
        Else
            strFolderName = Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        End If
        strFileName = fileName
        strMainFile = Split(strFileName, ".")
        ' Shell does not wait for UNZipApp to finish, so the text file may not exist yet when the
        ' next lines run.
        Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & strFolderName & Chr(34) & " " & Chr(34) & strFileName & Chr(34), AppWinStyle.MaximizedFocus)
        ' The extracted text is expected next to the zip with the same base name, so X-Y.zip
        ' becomes X-Y.txt.
        strFileName = Replace(strFileName, "zip", "txt")
        ' If the text file is missing, the code waits one fixed 10 seconds and then goes on
        ' without checking again. A read that still fails lands in L1.
        If Dir(strFileName) = "" Then
            Thread.Sleep(10000)
        End If
        Dim strTextData As String
        ' ReadAllText raises if the file is missing or still locked. The locked case produces the
        ' "cannot access" message tested at L1.
        strTextData = File.ReadAllText(strFileName)
        Import26AS(strFileName)
        ShowMessage("TDS Data Imported Sucessfully...........")
        ' Detaches the watcher handler so later files in the folder do not start another import.
        RemoveHandler fswTDS.Created, New System.IO.FileSystemEventHandler(AddressOf fswTDS_OnCreated)
        ' When the download folder is not TaxCredit, the text file is moved into TaxCredit under
        ' the same name. An existing copy is deleted first because File.Move fails if the target
        ' exists.
        If downloD <> Application.StartupPath + "\TaxCredit" Then
            If File.Exists(downloD & "\" + dtAssessee.Rows(0)("PAN").ToString & "-" + strAYLeft + ".txt") Then
                Dim lefttax As String
                lefttax = Application.StartupPath + "\TaxCredit" + "\" + dtAssessee.Rows(0)("PAN").ToString & "-" + strAYLeft + ".txt"
                If File.Exists(lefttax) Then File.Delete(lefttax)
                File.Move(downloD + "\" + dtAssessee.Rows(0)("PAN").ToString & "-" + strAYLeft + ".txt", lefttax)
            End If
        End If
L0:
        Exit Sub
L1:
        ' A locked file shows a short notice and leaves without logging.
        If Err.Description.Contains("The process cannot access the file") Then
            ShowErrorMessage("TDS details not imported.")
            Exit Sub
        End If
        ' Any other error is logged under this label and reported, then Resume L0 exits the sub.
        ClsError.LogError("frmTDSDetails - UnzipTaxCreditFile1()") : ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs the same extraction and import as the Chrome variant. It reads the PAN and date of
    ''' birth from the assessee index form and always uses the zip in TaxCredit. With no error
    ''' handler, failures reach the caller.
    ''' </summary>
    Public Sub UnzipTaxCreditFile()
        Dim strFileName As String
        Dim strMainFile() As String, strFolderName As String
        If frmAssesseeIndex.txtDOB.Text = "01-01-0001" Then
            strFolderName = "01010001"
        Else
            strFolderName = Replace(frmAssesseeIndex.txtDOB.Text, "/", "")
        End If
        strFileName = Application.StartupPath & "\" & "TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" + strAYLeft + ".zip"
        strMainFile = Split(strFileName, ".")
        Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & strFolderName & Chr(34) & " " & Chr(34) & strFileName & Chr(34), AppWinStyle.MaximizedFocus)
        strFileName = Replace(strFileName, "zip", "txt")
        If Dir(strFileName) = "" Then
            Thread.Sleep(10000)
        End If
        Import26AS(strFileName)
        ShowMessage("TDS Data Imported Sucessfully...........")
        RemoveHandler fswTDS.Created, New System.IO.FileSystemEventHandler(AddressOf fswTDS_OnCreated)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        grbOtherTDS.Visible = False
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The year is embedded in SQL text, so backslashes and single quotes are doubled here. The
        ' row itself stores the raw cboAY.Text.
        Dim strAYValue As String = cboAY.Text.Replace("\", "\\").Replace("'", "''")
        ' Deletes all existing Other rows for this assessee and year first, so saving replaces the
        ' set rather than adding to it.
        StrSql = "delete from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYValue & "' " &
           "AND TDSfor='Other'"
        Connect.RunSql(StrSql)
        ' The same filter now matches nothing and returns an empty table with the schema that
        ' NewRow and UpdateDataSet need.
        StrSql = "Select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYValue & "' " &
           "AND TDSfor='Other'"
        Dim tabl As DataTable
        tabl = Connect.GetTable(StrSql)
        Dim row As DataRow
        For i As Integer = 0 To sprOtherPerson_Sheet1.NonEmptyRowCount - 1
            ' Rows with an empty description are skipped, though NonEmptyRowCount still bounds the
            ' loop.
            If sprOtherPerson_Sheet1.Cells(i, 0).Text = "" Then Continue For
            row = tabl.NewRow
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = cboAY.Text
            row("TDSfor") = "Other"
            row("Description") = sprOtherPerson_Sheet1.Cells(i, 0).Text
            row("TDSTCS") = sprOtherPerson_Sheet1.Cells(i, 1).Text
            row("DeductorName") = sprOtherPerson_Sheet1.Cells(i, 2).Text
            row("DeductorTAN") = sprOtherPerson_Sheet1.Cells(i, 3).Text
            row("Section") = sprOtherPerson_Sheet1.Cells(i, 4).Text
            row("TransactionDate") = sprOtherPerson_Sheet1.Cells(i, 5).Text
            row("CertificateNo") = sprOtherPerson_Sheet1.Cells(i, 6).Text
            row("DeductedYear") = sprOtherPerson_Sheet1.Cells(i, 7).Text
            ' Val turns blank or non-numeric cells into 0 and reads leading digits only, so "12a"
            ' becomes 12.
            row("AmountBroughtfd") = Val(sprOtherPerson_Sheet1.Cells(i, 8).Value)
            row("AmountPaid") = Val(sprOtherPerson_Sheet1.Cells(i, 9).Value)
            row("TaxDeducted") = Val(sprOtherPerson_Sheet1.Cells(i, 10).Value)
            row("AmountClaimed") = Val(sprOtherPerson_Sheet1.Cells(i, 11).Value)
            row("AmountCarryfd") = Val(sprOtherPerson_Sheet1.Cells(i, 12).Value)
            row("OthIncome") = Val(sprOtherPerson_Sheet1.Cells(i, 13).Value)
            row("OthPAN") = sprOtherPerson_Sheet1.Cells(i, 14).Text
            tabl.Rows.Add(row)
        Next
        ' Saves the added rows using the select text. Because the table started empty, the count
        ' shown is exactly the rows added here.
        Connect.UpdateDataSet(StrSql, tabl)
        ShowMessage(tabl.Rows.Count.ToString & " Rows Saved Successfully.")
        ' Hides the entry panel after saving.
        btnClose_Click(Nothing, Nothing)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' A second click hides the panel, so the link toggles it.
        If grbOtherTDS.Visible Then
            grbOtherTDS.Visible = False : Return
        End If
        grbOtherTDS.Location = New Point(0, 1)
        ' Sized from the panel width: a 1000-pixel panel gives a 950 by 655 group and a 920 by 400
        ' grid.
        grbOtherTDS.Size = New Point(Panel1.Width - 50, 655)
        sprOtherPerson.Size = New Point(grbOtherTDS.Width - 30, 400)
        grbOtherTDS.Visible = True
        grbOtherTDS.BringToFront()
    End Sub

    Private Sub sprOtherPerson_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherPerson.Change
        ' Rebuilds the total of column 11 from zero on every change, so rows of 100 and 250 give
        ' 350.
        txtOthPerTDS.Text = 0
        For ctr As Int16 = 0 To sprOtherPerson_Sheet1.NonEmptyRowCount - 1
            txtOthPerTDS.Text = Val(txtOthPerTDS.Text) + Val(sprOtherPerson_Sheet1.Cells(ctr, 11).Value)
        Next
    End Sub

    Private Sub btnBroughtTds_Click(sender As Object, e As EventArgs) Handles btnBroughtTds.Click
        LoadUnabsorbedbfTDS()
    End Sub

    Private Sub mnuIncomehead_Click(sender As Object, e As EventArgs) Handles mnuIncomehead.Click
        Dim stinchead As String
        Dim stRemark As String
        ' Copies the active row's income head in column 0 to every row whose column 4 matches the
        ' active row's, including the active row.
        stinchead = sprTDS_Sheet1.Cells(sprTDS_Sheet1.ActiveRowIndex, 0).Text
        stRemark = sprTDS_Sheet1.Cells(sprTDS_Sheet1.ActiveRowIndex, 4).Text
        For ctr As Int16 = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            If sprTDS_Sheet1.Cells(ctr, 4).Text = stRemark Then
                sprTDS_Sheet1.Cells(ctr, 0).Text = stinchead
            End If
        Next
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIncomeHead.LinkClicked
        ' Only a Yes answer lets cls26AStoIncHead fill the income heads from the TDS grid; any
        ' other answer leaves them unchanged.
        If ShowDialogMSG("Are you sure want to Delete if already entered Data in Income Head ( Salary, HP,OS ) and fill that as per TDS details.") = Windows.Forms.DialogResult.Yes Then
            Dim clsTDS As cls26AStoIncHead = New cls26AStoIncHead
            clsTDS.FillIncHead(sprTDS_Sheet1)
            ShowMessage("Income heads fill successfully..")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub TsbMozila_Click(sender As Object, e As EventArgs) Handles TsbMozila.Click
        On Error GoTo L1
        blnFormChange = True
        ' Only the two e-filing license types go on; every other license gets the message and
        ' stops.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            ShowMessage("This Feature is available in TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If
        ' Kills every running UNZipApp so an earlier extraction does not hold files deleted below.
        Dim ps = Process.GetProcessesByName("UNZipApp")
        Dim p As Process
        For Each p In ps
            p.Kill()
        Next
        Dim OriFile As String
        OriFile = Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" + strAYLeft + ".txt"

        ' Removes the previous text file so the next import cannot read stale data.
        If File.Exists(OriFile) Then File.Delete(OriFile)

        ' Re-arms the one-time guard in fswTDS_OnCreated.
        blnUnzip = False

        downloD = Application.StartupPath & "\Download"

        Dim strZipFiles As String
        If IO.Directory.Exists(downloD) Then
            ' The wildcard also matches suffixed names, so every zip for this PAN and year is
            ' deleted before the new download.
            Dim ggg() As String = IO.Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" + strAYLeft + "*.zip")
            For Each strZipFiles In ggg
                File.Delete(strZipFiles)
            Next
        End If

        Get26ASMozila(downloD)

        ' Recalculates right after the download is requested, before any asynchronous import has
        ' finished.
        CalculateTDS()
L0:
        Exit Sub
L1:
        ' Errors 5 and 91 leave silently. Others are logged and reported before exiting through
        ' L0.
        If Err.Number = 5 Or Err.Number = 91 Then Exit Sub
        ClsError.LogError("frmTDSDetails - TsbFillDIT_Click") : ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
