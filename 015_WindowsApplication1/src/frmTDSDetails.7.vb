' Handles a spreadsheet of tax-deducted entries: it totals the rows that the column auto-filters
' leave visible, maps section codes to income-head labels, and imports a downloaded tax credit
' zip. The import runs an external unzip helper and passes the extracted text file to Import26AS.
' A file-system watcher's Created handler starts that import at most once while blnUnzip stays
' False, and both import paths detach that handler afterwards. A second grid holds entries for
' other persons; it is shown in a group box, totalled on every change, and saved by deleting and
' then rewriting the rows whose TDSfor is Other.
Imports FarPoint.Win.Spread
Imports System.IO
Imports System.Threading

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    Private Sub sprTDS_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprTDS.AutoFilteredColumn
        Dim hrf As HideRowFilter = sprTDS_Sheet1.RowFilter
        Dim i As Integer
        ' GetIntersectedFilteredInRows gives only the rows that pass every active filter at once;
        ' the cast assumes the sheet's filter is a DefaultRowFilter.
        Dim Rows() As Integer = CType(hrf, DefaultRowFilter).GetIntersectedFilteredInRows
        ' With no filtered row list, the full totals come from CalculateTDS instead of this loop.
        If Rows Is Nothing Then
            Me.CalculateTDS()
            Exit Sub
        End If

        ' The boxes are reset before summing, so totals from an earlier filter don't carry over.
        txtbftds.Text = 0
        txtTotalTDS.Text = 0
        txtClaimed.Text = 0
        txtCarryfd.Text = 0
        txtPaidAmt.Text = 0
        ' Each text box is its own accumulator and is read back through Val on every pass. Columns
        ' 8 to 12 feed brought forward, paid, total, claimed and carried forward, and blank cells
        ' add 0. Example: filtered rows holding 1500 and 250 in column 10 leave txtTotalTDS at
        ' 1750.
        For i = 0 To Rows.Length - 1
            txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(Rows(i), 8).Value)
            txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(Rows(i), 9).Value)
            txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(Rows(i), 10).Value)
            txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(Rows(i), 11).Value)
            txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(Rows(i), 12).Value)
        Next
        ' The sheet goes to setFilteredRowNumber only on this filtered path, not when the totals
        ' fall back to CalculateTDS.
        BriteRexMain.setFilteredRowNumber(sprTDS_Sheet1)
    End Sub

    ''' <summary>
    ''' Matches the code exactly and returns an income-head phrase. Any unlisted code falls to Case
    ''' Else, so it gets "from Business / Profession", the same as the many business cases written
    ''' out. Example: "194I(a)" gives "from House Property", while plain "194I" gives "from Business
    ''' / Profession".
    ''' </summary>
    Private Function SectionCodeDesc(ByVal strSectionCode As String) As String
        Select Case strSectionCode
            Case "192"
                SectionCodeDesc = "from Salary"
            Case "192A"
                SectionCodeDesc = "from Salary"
            Case "193"
                SectionCodeDesc = "from Other Sources"
            Case "194"
                SectionCodeDesc = "from Other Sources"
            Case "194A"
                SectionCodeDesc = "from Other Sources"
            Case "194B"
                SectionCodeDesc = "from Other Sources"
            Case "194BB"
                SectionCodeDesc = "from Other Sources"
            Case "194C"
                SectionCodeDesc = "from Business / Profession"
            Case "194D"
                SectionCodeDesc = "from Business / Profession"
            Case "194DA"
                SectionCodeDesc = "from Other Sources"
            Case "194E"
                SectionCodeDesc = "from Other Sources"
            Case "194EE"
                SectionCodeDesc = "from Other Sources"
            Case "194F"
                SectionCodeDesc = "from Capital Gain"
            Case "194G"
                SectionCodeDesc = "from Other Sources"
            Case "194H"
                SectionCodeDesc = "from Business / Profession"
            Case "194I"
                SectionCodeDesc = "from Business / Profession"
            Case "194IA"
                SectionCodeDesc = "from Capital Gain"
            Case "194IB"
                SectionCodeDesc = "from Other Sources"
            Case "194J"
                SectionCodeDesc = "from Business / Profession"
            Case "194JA"
                SectionCodeDesc = "from Business / Profession"
            Case "194JB"
                SectionCodeDesc = "from Business / Profession"
            Case "194K"
                SectionCodeDesc = "from Other Sources"
            Case "194LA"
                SectionCodeDesc = "from Capital Gain"
            Case "194LB"
                SectionCodeDesc = "from Capital Gain"
            Case "194LC"
                SectionCodeDesc = "from Business / Profession"
            Case "194LD"
                SectionCodeDesc = "from Capital Gain"
            Case "195", "194M"
                SectionCodeDesc = "from Other Sources"
            Case "196A"
                SectionCodeDesc = "from Capital Gain"
            Case "196B"
                SectionCodeDesc = "from Capital Gain"
            Case "196C"
                SectionCodeDesc = "from Capital Gain"
            Case "196D"
                SectionCodeDesc = "from Capital Gain"
            Case "206CA"
                SectionCodeDesc = "from Business / Profession"
            Case "206CB"
                SectionCodeDesc = "from Business / Profession"
            Case "206CC"
                SectionCodeDesc = "from Business / Profession"
            Case "206CD"
                SectionCodeDesc = "from Business / Profession"
            Case "206CE"
                SectionCodeDesc = "from Business / Profession"
            Case "206CF"
                SectionCodeDesc = "from Business / Profession"
            Case "206CG"
                SectionCodeDesc = "from Business / Profession"
            Case "206CH"
                SectionCodeDesc = "from Business / Profession"
            Case "206CI"
                SectionCodeDesc = "from Business / Profession"
            Case "206CJ"
                SectionCodeDesc = "from Business / Profession"
            Case "206CK", "206CL", "206CM", "206CN", "206CO", "206CP", "206CQ", "206CR"
                SectionCodeDesc = "from Business / Profession"
            Case "194I(a)", "194I(b)"
                SectionCodeDesc = "from House Property"
            Case "194IC"
                SectionCodeDesc = "from Business / Profession"
            ' These two codes return a fixed sentence rather than a "from ..." head.
            Case "194N", "194NF"
                SectionCodeDesc = "TDS Deducted u/s 194N"
            Case Else
                SectionCodeDesc = "from Business / Profession"
        End Select
    End Function

    Private Sub chkDeductorWise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeductorWise.CheckedChanged
        ' The checkbox state is passed straight through as the deductor-wise flag to LoadData.
        If chkDeductorWise.Checked Then
            LoadData(True)
        Else
            LoadData(False)
        End If
    End Sub

    Private Sub sprTDS_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS.ButtonClicked
        ' Any button-type cell click in the grid triggers a full recalculation through
        ' CalculateTDS.
        CalculateTDS()
    End Sub

    Private Sub lnkExcel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        ' Shell hands the address to explorer and returns at once without waiting.
        Shell("explorer https://files.example/temp/ITTDSExcel.rar", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub Check26ASImportDate()
        Dim dtas As String = ReadWorkDoneTriggered("26AS Downloaded", intAssesseeNo, strAY)
        ' The label changes only when the stored value parses as a date; otherwise it keeps its
        ' previous text.
        If IsDate(dtas) Then lbl26ASDate.Text = "TDS Details Upto:: " & Format(CDate(dtas), "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' The watcher event's own file name is not used; the handler builds the expected name,
    ''' PAN-strAYLeft.zip in the downloD folder, from the first assessee row.
    ''' </summary>
    Private Sub fswTDS_OnCreated(ByVal sender As Object, ByVal e As FileSystemEventArgs)
        Dim fileName As String = Path.GetFileName(downloD)
        ' Pauses 1.3 seconds before the existence check.
        System.Threading.Thread.Sleep(1300)
        fileName = downloD & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".zip"
        ' blnUnzip is set before unzipping, so later Created events skip the import. It is not
        ' reset anywhere in this code.
        If File.Exists(fileName) And blnUnzip = False Then
            blnUnzip = True
            UnzipTaxCreditFile_Chrome(fileName)

        End If
    End Sub

    Private Sub UnzipTaxCreditFile_Chrome(ByVal fileName As String)
        ' Any runtime error below jumps to L1.
        On Error GoTo L1
        Dim f As String
        Dim strAray As String()
        Dim strDOB As String
        ' The date of birth becomes the helper's first argument with its slashes removed, so
        ' "05/03/1980" becomes "05031980"; the 01-01-0001 value maps to "01010001".
        If dtAssessee.Rows(0)("DOB").ToString = "01-01-0001" Then
            strDOB = "01010001"
        Else
            strDOB = Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        End If

        f = fileName
        strAray = Split(f, ".")
        ' Shell starts UNZipApp.exe with both arguments quoted and does not wait for it to finish.
        Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & strDOB & Chr(34) & " " & Chr(34) & f & Chr(34), AppWinStyle.MaximizedFocus)
        ' The text path comes from swapping "zip" for "txt", so X-Y.zip becomes X-Y.txt in the
        ' same folder.
        f = Replace(f, "zip", "txt")
        ' There is only one 10-second wait and no retry. If the text file still isn't there,
        ' ReadAllText throws and control goes to L1.
        If Dir(f) = "" Then Thread.Sleep(10000)

        Dim strData As String = File.ReadAllText(f)
        Import26AS(f)
        ShowMessage("TDS Data Imported Sucessfully...........")
        ' Detaching the handler stops later files in the watched folder from starting another
        ' import.
        RemoveHandler fswTDS.Created, AddressOf fswTDS_OnCreated

        ' When downloads land outside the TaxCredit folder, the extracted text is moved into it.
        ' Any existing copy is deleted first, because File.Move fails when the destination exists.
        If Not downloD = Application.StartupPath & "\TaxCredit" Then
            If File.Exists(downloD & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".txt") Then
                Dim strTIFN As String = Application.StartupPath & "\TaxCredit\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".txt"
                If File.Exists(strTIFN) = True Then File.Delete(strTIFN)
                System.IO.File.Move(downloD & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".txt", strTIFN)
            End If
        End If
L0:
        Exit Sub
L1:
        ' A file-in-use error only shows a message and leaves the sub. Every other error is logged
        ' and reported, and then execution resumes at L0 to exit.
        If Err.Description.Contains("The process cannot access the file") Then
            ShowErrorMessage("TDS details not imported.")
        Else
            ClsError.LogError("frmTDSDetails - UnzipTaxCreditFile1()")
            ClsError.ReportErrors()
            Resume L0
        End If
    End Sub

    ''' <summary>
    ''' Public variant that reads PAN and date of birth from frmAssesseeIndex text boxes and always
    ''' looks in the TaxCredit folder. It has no error handler, so failures reach the caller.
    ''' </summary>
    Public Sub UnzipTaxCreditFile()

        Dim f As String
        Dim strAray As String()
        Dim strDOB As String

        If frmAssesseeIndex.txtDOB.Text = "01-01-0001" Then
            strDOB = "01010001"
        Else
            strDOB = Replace(frmAssesseeIndex.txtDOB.Text, "/", "")
        End If

        f = Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".zip"
        strAray = Split(f, ".")

        Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & strDOB & Chr(34) & " " & Chr(34) & f & Chr(34), AppWinStyle.MaximizedFocus)
        f = Replace(f, "zip", "txt")

        ' Same single 10-second wait as the Chrome path before Import26AS reads the file.
        If Dir(f) = "" Then Thread.Sleep(10000)

        Import26AS(f)
        ShowMessage("TDS Data Imported Sucessfully...........")
        RemoveHandler fswTDS.Created, AddressOf fswTDS_OnCreated
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing only hides the group box; the grid keeps its rows for the next time it is shown.
        grbOtherTDS.Visible = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The AY text is escaped for the SQL literals below by doubling backslashes and single
        ' quotes. The DataRow further down stores the unescaped text.
        Dim strAYValue As String = Replace(Replace(cboAY.Text, "\", "\\"), "'", "''")
        ' Saving replaces every Other row for this assessee and AY: the old rows are deleted
        ' first, so the following select returns an empty table that supplies the schema.
        strSql = "delete from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYValue & "' AND TDSfor='Other'"
        RunSql(strSql)
        strSql = "Select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYValue & "' AND TDSfor='Other'"
        Dim dr As DataRow
        Dim dt As DataTable = GetTable(strSql)
        Dim i As Integer
        For i = 0 To sprOtherPerson_Sheet1.NonEmptyRowCount - 1
            ' Rows with an empty description in column 0 are skipped and not saved.
            If sprOtherPerson_Sheet1.Cells(i, 0).Text <> "" Then
                dr = dt.NewRow()
                dr.Item("AssesseeNo") = intAssesseeNo.ToString
                dr.Item("AY") = cboAY.Text
                dr.Item("TDSfor") = "Other"
                dr.Item("Description") = sprOtherPerson_Sheet1.Cells(i, 0).Text
                dr.Item("TDSTCS") = sprOtherPerson_Sheet1.Cells(i, 1).Text
                dr.Item("DeductorName") = sprOtherPerson_Sheet1.Cells(i, 2).Text
                dr.Item("DeductorTAN") = sprOtherPerson_Sheet1.Cells(i, 3).Text
                dr.Item("Section") = sprOtherPerson_Sheet1.Cells(i, 4).Text
                dr.Item("TransactionDate") = sprOtherPerson_Sheet1.Cells(i, 5).Text
                dr.Item("CertificateNo") = sprOtherPerson_Sheet1.Cells(i, 6).Text
                dr.Item("DeductedYear") = sprOtherPerson_Sheet1.Cells(i, 7).Text
                ' Val turns blank or non-numeric amount cells into 0 before storing.
                dr.Item("AmountBroughtfd") = Val(sprOtherPerson_Sheet1.Cells(i, 8).Value)
                dr.Item("AmountPaid") = Val(sprOtherPerson_Sheet1.Cells(i, 9).Value)
                dr.Item("TaxDeducted") = Val(sprOtherPerson_Sheet1.Cells(i, 10).Value)
                dr.Item("AmountClaimed") = Val(sprOtherPerson_Sheet1.Cells(i, 11).Value)
                dr.Item("AmountCarryfd") = Val(sprOtherPerson_Sheet1.Cells(i, 12).Value)
                dr.Item("OthIncome") = Val(sprOtherPerson_Sheet1.Cells(i, 13).Value)
                dr.Item("OthPAN") = sprOtherPerson_Sheet1.Cells(i, 14).Text
                dt.Rows.Add(dr)

            End If
        Next
        ' UpdateDataSet writes the added rows using the same select text.
        UpdateDataSet(strSql, dt)
        ' The table was empty after the delete, so the count equals the rows just added.
        ShowMessage(dt.Rows.Count.ToString() & " Rows Saved Successfully.")
        btnClose_Click(Nothing, Nothing)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If grbOtherTDS.Visible Then
            grbOtherTDS.Visible = False
        Else
            ' The box is pinned to the top-left and sized from Panel1's width, and the grid is
            ' sized to 30 pixels narrower than the box.
            grbOtherTDS.Location = New Point(0, 1)
            grbOtherTDS.Size = New Point(Panel1.Width - 50, 655)
            sprOtherPerson.Size = New Point(grbOtherTDS.Width - 30, 400)
            grbOtherTDS.Visible = True
            grbOtherTDS.BringToFront()
        End If
    End Sub

    Private Sub sprOtherPerson_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherPerson.Change
        txtOthPerTDS.Text = 0
        Dim j As Int16
        For j = 0 To sprOtherPerson_Sheet1.NonEmptyRowCount - 1
            ' The total reads only column 11, the claimed amount, and is rebuilt from zero on
            ' every cell change.
            txtOthPerTDS.Text = Val(txtOthPerTDS.Text) + Val(sprOtherPerson_Sheet1.Cells(j, 11).Value)
        Next
    End Sub

    Private Sub btnBroughtTds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBroughtTds.Click
        ' When ChkUnclaimTDSBF is checked, the copy is refused so earlier brought-forward data is
        ' not loaded again.
        If ChkUnclaimTDSBF.Checked = False Then
            LoadUnabsorbedbfTDS()
        Else
            ShowMessage("Unclaimed TDS brought forward Data already copied from previous year.")
        End If
    End Sub

    Private Sub mnuIncomehead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIncomehead.Click
        ' Copies the active row's column 0 value into every row whose column 4 text matches the
        ' active row's. Example: if rows 2 and 7 share a narration and row 2 is active, row 7
        ' takes row 2's income head.
        Dim strIncomeHead As String = sprTDS_Sheet1.Cells(sprTDS_Sheet1.ActiveRowIndex, 0).Text
        Dim strNarationHead As String = sprTDS_Sheet1.Cells(sprTDS_Sheet1.ActiveRowIndex, 4).Text
        Dim r As Int16
        For r = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            If sprTDS_Sheet1.Cells(r, 4).Text = strNarationHead Then
                sprTDS_Sheet1.Cells(r, 0).Text = strIncomeHead
            End If
        Next
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblIncomeHead.LinkClicked
        ' Nothing changes unless the user answers Yes. FillIncHead then fills the income heads
        ' from the current grid.
        If ShowDialogMSG("Are you sure want to Delete if already entered Data in Income Head ( Salary, HP,OS ) and fill that as per TDS details.") = Windows.Forms.DialogResult.Yes Then
            Dim SaveTDS As New cls26AStoIncHead
            SaveTDS.FillIncHead(sprTDS_Sheet1)
            ShowMessage("Income heads fill successfully..")
        End If
    End Sub
End Class
