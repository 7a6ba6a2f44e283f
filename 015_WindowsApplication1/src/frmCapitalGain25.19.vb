' Reads an encrypted AIS JSON statement and fills the capital-gain grid from its sale records.
' When the user agrees, it also stores the dividend records in OSDividendIncDtls.
' ImportAISJsonData decrypts and deserializes the file, then walks the SFT sections of part B. It
' writes each accepted sale as the next free row of sprCapitalGain_Sheet1, then runs per-row
' calculation, break-up, totals and inter-head set-off, in that order. The CSV route has Excel
' re-save the chosen file as text and passes that file to ImportAIScsvFileText. The other handlers
' cover menus, help links, the license-gated JSON import and the links panel.
Imports System.IO
Imports FarPoint.Win.Spread
Imports BriteRex.API21
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs dtAssessee to hold at least one row with PAN and DOB, because those two fields build
    ''' the decryption key. intAssesseeNo and strAY scope every database statement, and StrSql is
    ''' reused as a shared scratch string.
    ''' </summary>
    Private Sub ImportAISJsonData(ByVal strPath As String)
        ' j through T are column positions inside one sale record. They are chosen by the Select
        ' Case on the asset type, so the same write-out code below can read records whose columns
        ' are laid out differently.
        Dim j As Short
        Dim A As Short
        Dim B As Short
        Dim C As Short
        Dim C1 As Short
        Dim D As Short
        Dim F As Short
        Dim G As Short
        Dim H As Short
        Dim I As Short
        Dim E As String
        Dim R As String

        Dim T As Short
        Dim M As Short

        'Import Json
        Dim objJsonEnc As New JsonEncrypter()

        ' The key is the PAN in lower case followed by the DOB text with every "/" removed. A DOB
        ' stored in another format gives a different key, and decryption then fails.
        Dim encryptedText As String = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        Dim strJson As String = objJsonEnc.GetDecryptedJsonData(strPath, encryptedText)
        Dim objJ As New BriteRex.API21.AISJson.Rootobject
        ' Deserializing into Rootobject replaces the empty instance created on the line above.
        objJ = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.AISJson.Rootobject)(strJson)

        ' Stays True while the grid is written and recalculated. It is reset only after
        ' CapitalGainCalculation, CalculateCapitalGainBreakUp, CalculateTotal and
        ' CGInterHeadSetoff have all run.
        blnImportExcel = True

        Dim strDivSql As String
        ' O is the next grid row to write and starts at 0. The securities and land sections share
        ' it, so land rows follow the securities rows in document order.
        Dim O As Short
        Dim K As Boolean = False
        Dim dtInvestmentDtls As New DataTable
        ' intCnt makes the dividend question appear once per import: 0 means not asked yet, 1
        ' means the user chose to import, and 2 means the user declined. Later dividend elements
        ' then skip the dialog.
        Dim intCnt As Short = 0
        ' S is the column that holds a record's status text. It is set again for every sale record
        ' before the INACTIVE check reads it.
        Dim S As Short = 16
        For Each objJs As BriteRex.API21.AISJson.Section In objJ.partB.sections
            If objJs.heading = "SFT Information" Then
                For Each objE As BriteRex.API21.AISJson.Element In objJs.elements
                    If objE.title = "Dividend" Then
                        If intCnt = 0 Then
                            If BriteRexMain.ShowDialogMSG("Do you want to Import Dividend details also in Other Sources Income Head") = DialogResult.Yes Then
                                ' Deleting the earlier DIV10(34) rows for this assessee and year
                                ' first means a repeat import does not duplicate them.
                                StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                RunSql(StrSql)
                                ' After the delete this select returns no rows. GetTable therefore
                                ' yields an empty table with the right schema, and the same query
                                ' is later passed to UpdateDataSet to save the new rows.
                                strDivSql = "Select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='DIV10(34)' and MinorNo='0'"
                                dtInvestmentDtls = GetTable(strDivSql)
                                intCnt = 1
                            Else
                                intCnt = 2
                            End If
                        End If
                        If intCnt = 1 Then
                            ' Each l2 record supplies the payer name from element 3. Its code in
                            ' element 1 picks where the amount sits in the l1 records: index 4 for
                            ' "SFT-18(Div)" and index 2 otherwise.
                            For Each objR As String() In objE.l2.columnData
                                E = ""
                                R = ""
                                Dim AA As Double = 0
                                If objR(3).ToString <> Nothing Then E = objR(3).ToString
                                If objR(1).ToString = "SFT-18(Div)" Then I = 4 Else I = 2
                                ' Every l1 record with a non-empty element 1 adds one row under
                                ' the current l2 payer. With two l2 records and three such l1
                                ' records, six rows are added.
                                For Each objR1 As String() In objE.l1.columnData
                                    If objR1(1).ToString <> Nothing Then
                                        ' The date is stored as dd/MM/yyyy text. Thousands
                                        ' separators are stripped before Val, so "1,250.50"
                                        ' becomes 1250.5.
                                        If IsDate(objR1(1).ToString) Then R = Format(CDate(objR1(1).ToString), "dd/MM/yyyy")
                                        If objR1(I).ToString <> Nothing Then AA = Val(objR1(I).ToString.Replace(",", ""))

                                        Dim Rw As DataRow
                                        Rw = dtInvestmentDtls.NewRow

                                        Rw("AssesseeNo") = intAssesseeNo.ToString
                                        Rw("AY") = strAY
                                        Rw("DividentFrom") = E
                                        Rw("DividentInc") = AA
                                        Rw("DividentDate") = R
                                        Rw("MinorNo") = 0
                                        Rw("DivDesc") = "DIV10(34)"
                                        Rw("RowNo") = 0
                                        dtInvestmentDtls.Rows.Add(Rw)
                                    End If
                                Next
                            Next
                        End If
                    End If
                    If objE.title = "Sale of securities and units of mutual fund" Then

                        For Each objR As String() In objE.l1.columnData
                            E = ""

                            ' The sheet gains a row whenever O reaches the last row, which keeps
                            ' one spare row below the data.
                            If O >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                sprCapitalGain_Sheet1.RowCount = sprCapitalGain_Sheet1.RowCount + 1
                            End If

                            Dim DataType As String
                            DataType = objR(3).ToString

                            ' Element 3 names the asset type. Equity mutual fund units whose
                            ' element 5 starts with "AMC", and "Other Units" whose element 1 is
                            ' not a date, use a layout shifted to the right. Any other type sets j
                            ' to 0 and the record is skipped.
                            Select Case DataType
                                Case "Listed Equity Share"

                                    j = 3 'Asset/Security Description
                                    A = 2 ' AA Asset ID
                                    B = 2 'security identification number
                                    C = 7 'gain deduction as per section 54EC(short gain)
                                    C1 = 8 'gain deduction as per section 54EC(LTCG)
                                    D = 11 'Consideration Amount
                                    F = 9
                                    G = 1 'Acquisition date Year
                                    H = 3 'Acquisition Quarter
                                    I = 12 'Aggregate consideration of transfer
                                    M = 10 'Fair marketvalue
                                    T = 6 'Short Gain
                                    S = 17 'Iust Acq Vali

                                Case "Unit of Equity Oriented Mutual Fund"
                                    If Trim(objR(5).ToString).StartsWith("AMC") Then
                                        j = 3 'Asset/Security Description
                                        A = 4 ' AA Asset ID
                                        B = 4 'security identification number
                                        C = 8 'gain deduction as per section 54EC(short gain)
                                        C1 = 9 'gain deduction as per section 54EC(LTCG)
                                        D = 14 'Consideration Amount
                                        F = 10
                                        G = 2 'Acquisition date Year
                                        H = 3 'Acquisition Quarter
                                        I = 14 'Aggregate consideration of transfer
                                        M = 12 'Fair marketvalue
                                        T = 7
                                    Else
                                        j = 3 'Asset/Security Description
                                        A = 2 ' AA Asset ID
                                        B = 2 'security identification number
                                        C = 7 'gain deduction as per section 54EC(short gain)
                                        C1 = 8 'gain deduction as per section 54EC(LTCG)
                                        D = 11 'Consideration Amount
                                        F = 9
                                        G = 1 'Acquisition date Year
                                        H = 3 'Acquisition Quarter
                                        I = 12 'Aggregate consideration of transfer
                                        M = 10 'Fair marketvalue
                                        T = 6 'Short Gain
                                    End If
                                Case "Other Units"
                                    If IsDate(objR(1).ToString) Then
                                        j = 3 'Asset/Security Description
                                        A = 2 ' AA Asset ID
                                        B = 2 'security identification number
                                        C = 7 'gain deduction as per section 54EC(short gain)
                                        C1 = 8 'gain deduction as per section 54EC(LTCG)
                                        D = 14 'Consideration Amount
                                        F = 9
                                        G = 1 'Acquisition date Year
                                        H = 3 'Acquisition Quarter
                                        I = 13 'Aggregate consideration of transfer
                                        M = 10 'Fair marketvalue
                                        T = 6
                                    Else
                                        j = 3 'Asset/Security Description
                                        A = 4 ' AA Asset ID
                                        B = 4 'security identification number
                                        C = 8 'gain deduction as per section 54EC(short gain)
                                        C1 = 9 'gain deduction as per section 54EC(LTCG)
                                        D = 14 'Consideration Amount
                                        F = 10
                                        G = 2 'Acquisition date Year
                                        H = 3 'Acquisition Quarter
                                        I = 14 'Aggregate consideration of transfer
                                        M = 12 'Fair marketvalue
                                        T = 7
                                    End If

                                Case Else
                                    j = 0
                            End Select
                            ' K marks "Other Units" records. For them the category text comes from
                            ' whether the T column mentions LONG, and the long-term quantity and
                            ' price columns are not filled.
                            If j <> 0 Then
                                K = False
                                Select Case Trim(UCase(objR(3).ToString))
                                    Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                        E = "Units of UTI or Equity Oriented Mutual Fund"
                                        S = 14
                                    Case "LISTED EQUITY SHARE"
                                        E = "Listed Shares and Securities"
                                        S = 14
                                    Case "OTHER UNITS"
                                        K = True
                                        If UCase(objR(T).ToString).Contains("LONG") Then
                                            E = "LTCG @ 20% (Specify)"
                                            S = 16
                                        Else
                                            E = "STCG @ Applicable Rate (Specify)"
                                            S = 14
                                        End If
                                    Case Else
                                        E = "Listed Shares and Securities"
                                        S = 16
                                End Select

                                ' Records whose status column reads INACTIVE (any case) are left
                                ' out, and O does not advance for them.
                                If UCase(objR(S).ToString) <> "INACTIVE" Then
                                    sprCapitalGain_Sheet1.Cells(O, 0).Text = E
                                    sprCapitalGain_Sheet1.Cells(O, 1).Text = objR(A).ToString
                                    If objR(B).ToString.Length > 15 Then
                                        ' Writes twelve characters taken from just before the last
                                        ' character of the identifier. For a 20-character value
                                        ' the substring starts at index 7 and ends at index 18,
                                        ' dropping the final character. Values of 15 characters or
                                        ' fewer leave column 3 empty.
                                        sprCapitalGain_Sheet1.Cells(O, 3).Text = objR(B).ToString.Substring(Len(objR(B).ToString) - 13, 12)
                                    End If
                                    ' Only long-term rows that are not "Other Units" fill columns
                                    ' 4, 5, 6 and 10.
                                    If UCase(objR(T).ToString).Contains("LONG") And Not K Then
                                        sprCapitalGain_Sheet1.Cells(O, 4).Text = Val(objR(C).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(O, 5).Text = Val(objR(C1).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(O, 6).Text = Val(objR(D).ToString.Replace(",", ""))
                                        sprCapitalGain_Sheet1.Cells(O, 10).Text = Val(objR(I).ToString.Replace(",", ""))
                                        If Val(objR(D).ToString.Replace(",", "")) > 0 And Val(objR(I).ToString.Replace(",", "")) > 0 Then
                                            sprCapitalGain_Sheet1.Cells(O, 6).Text = Math.Round(Val(objR(I).ToString.Replace(",", "")) / Val(objR(D).ToString.Replace(",", "")), 4)
                                        End If
                                    End If
                                    sprCapitalGain_Sheet1.Cells(O, 7).Text = Val(objR(F).ToString.Replace(",", ""))
                                    ' Reconciles column 4 times column 5 against the total in
                                    ' column 7. With 10, 99.5 and 1000, the product 995 is lower,
                                    ' so column 5 becomes 1000/10 = 100. With 10, 101 and 1000,
                                    ' the product 1010 is higher, so column 15 receives 1010 −
                                    ' 1000 = 10.
                                    If Val(sprCapitalGain_Sheet1.Cells(O, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(O, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(O, 5).Value) > 0 Then
                                        If Val(sprCapitalGain_Sheet1.Cells(O, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(O, 5).Value) < Val(sprCapitalGain_Sheet1.Cells(O, 7).Value) Then
                                            sprCapitalGain_Sheet1.Cells(O, 5).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(O, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(O, 4).Value), 2)
                                        Else
                                            If Val(sprCapitalGain_Sheet1.Cells(O, 7).Value) < Val(sprCapitalGain_Sheet1.Cells(O, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(O, 5).Value) Then
                                                sprCapitalGain_Sheet1.Cells(O, 15).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(O, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(O, 5).Value)) - Val(sprCapitalGain_Sheet1.Cells(O, 7).Value)
                                            End If
                                        End If
                                    End If
                                    ' A record whose acquisition element is not a date leaves
                                    ' column 9 unchanged.
                                    If IsDate(objR(G).ToString) Then
                                        sprCapitalGain_Sheet1.Cells(O, 9).Text = Format(CDate(objR(G).ToString), "dd/MM/yyyy")
                                    Else
                                        ShowErrorMessage("")
                                    End If

                                    sprCapitalGain_Sheet1.Cells(O, 12).Text = Val(objR(M).ToString.Replace(",", ""))
                                    ' Short-term rows get a fixed day and month joined to the
                                    ' first four characters of strFinancialYear. Other rows get
                                    ' one of two fixed dates, chosen by whether the T element
                                    ' reads as a number greater than zero.
                                    If UCase(objR(T).ToString).Contains("SHORT") Then
                                        sprCapitalGain_Sheet1.Cells(O, 13).Text = "01/04/" & Strings.Left(strFinancialYear, 4)
                                    Else
                                        If Val(objR(T).ToString) > 0 Then
                                            sprCapitalGain_Sheet1.Cells(O, 13).Text = "01/01/2018"
                                        Else
                                            sprCapitalGain_Sheet1.Cells(O, 13).Text = "30/03/2018"
                                        End If
                                    End If
                                    ' Column 16 is filled only for records that carry more than 23
                                    ' elements.
                                    If objR.Length > 23 Then sprCapitalGain_Sheet1.Cells(O, 16).Text = Val(objR(23).ToString.Replace(",", ""))
                                    ShowChkAndBtn(O, 0)

                                    ' Rows in the listed-security categories get column 2 set,
                                    ' first to -1 and then to True.
                                    Select Case UCase(sprCapitalGain_Sheet1.Cells(O, 0).Text)
                                        Case "LISTED SHARES AND SECURITIES", "UNITS OF UTI OR EQUITY ORIENTED MUTUAL FUND", "LISTED SECURITIES/UNITS"
                                            sprCapitalGain_Sheet1.Cells(O, 2).Value = -1
                                            sprCapitalGain_Sheet1.Cells(O, 2).Value = True
                                        Case Else
                                    End Select

                                    O = O + 1
                                End If
                            End If
                        Next
                        ' Updated once per sale element, with the count of rows written so far.
                        Label1.Text = "Data Importing....." & O.ToString
                    End If
                    If objE.title = "Sale of land or building" Then

                        ' Land records are not checked for type or status. Each one becomes a
                        ' "Land" row with the description from element 2, the amount from element
                        ' 6 and the date from element 5.
                        For Each objR As String() In objE.l1.columnData
                            If O >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                sprCapitalGain_Sheet1.RowCount = sprCapitalGain_Sheet1.RowCount + 1
                            End If
                            sprCapitalGain_Sheet1.Cells(O, 0).Text = "Land"
                            sprCapitalGain_Sheet1.Cells(O, 1).Text = objR(2).ToString
                            sprCapitalGain_Sheet1.Cells(O, 7).Text = Val(objR(6).ToString.Replace(",", ""))
                            If IsDate(objR(5).ToString) Then
                                sprCapitalGain_Sheet1.Cells(O, 9).Text = Format(CDate(objR(5).ToString), "dd/MM/yyyy")
                            Else
                                ShowErrorMessage("")
                            End If
                            ShowChkAndBtn(O, 0)
                            O = O + 1
                        Next
                    End If

                Next
            End If
        Next
        ' When dividend rows were collected, they are saved through the same select used to load
        ' the table. A single 'Dividend' summary row in OthIncome is then inserted only if the
        ' assessee and year do not already have one.
        If dtInvestmentDtls.Rows.Count > 0 Then
            UpdateDataSet(strDivSql, dtInvestmentDtls)
            StrSql = "select count(*) from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0' and strOthIncomeSource='Dividend'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) <= 0 Then
                StrSql = "Insert Into OthIncome (AssesseeNo,AY,MinorNo,OthIncomeSource,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable,OthIncTDS)values(" & intAssesseeNo.ToString & ", '" & strAY.ToString & "', '0','0','Dividend',0,0,0,0) "
                RunSql(StrSql)
            End If
        End If

        ' Each non-empty row is recalculated with CapitalGainCalculation(p, 12). DoEvents lets the
        ' label repaint between rows, and only then are the break-up, totals and set-off computed
        ' over the finished rows.
        For p As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." & p.ToString
            CapitalGainCalculation(p, 12)
        Next
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        blnImportExcel = False
        ' Refreshes the form through its refresh-image handler once blnImportExcel is False again.
        PicReferesh_Click(Nothing, Nothing)
        ShowMessage("File Imported Successful..")
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Lists this assessee's CGInvestment asset numbers for the year in ascending order. The string
    ''' starts with ", ", so asset numbers 1 and 3 are shown as "Asset No- , 1, 3". No message
    ''' appears when there are no rows.
    ''' </summary>
    Private Sub mnuInvestmentRowNo_Click(sender As Object, e As EventArgs) Handles mnuInvestmentRowNo.Click
        Dim dtInvestmentDtls As DataTable
        StrSql = "select AssetNo from CGInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'  order by AssetNo"
        dtInvestmentDtls = GetTable(StrSql)
        Dim strAssetNo As String = ""
        For i = 0 To dtInvestmentDtls.Rows.Count - 1
            strAssetNo = strAssetNo & ", " & dtInvestmentDtls.Rows(i)("AssetNo").ToString
        Next
        dtInvestmentDtls.Dispose()
        If strAssetNo <> "" Then ShowMessage("Asset No- " & strAssetNo.ToString)
    End Sub

    ''' <summary>
    ''' Brings up the CGPYDetails form's default instance and puts it in front.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        CGPYDetails.Show()
        CGPYDetails.BringToFront()

    End Sub

    Private Sub lblexempcalc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblexempcalc.LinkClicked
        ' Opens a fixed web page in the default browser.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Pages/tools/exemption-from-capital-gains-tool.aspx")
    End Sub

    Private Sub chkLTCG20_CheckedChanged(sender As Object, e As EventArgs) Handles chkLTCG20.CheckedChanged
        ' Checking this box clears chkMultipalExemption, which makes the two mutually exclusive.
        ' Unchecking it leaves the other box as it is.
        If chkLTCG20.Checked = True Then chkMultipalExemption.Checked = False

    End Sub

    Private Sub mnuRoundOffsalesValueShare_Click(sender As Object, e As EventArgs) Handles mnuRoundOffsalesValueShare.Click
        ' RefreshAmt runs only after the user confirms the warning, since the warning says
        ' quantity and per-unit price fields will be cleared.
        If ShowDialogMSG("It will clear No. of share/Unit and sale-price per share/unit of share acquired after 31st January 2018 for LTCG and ALL STCG" & vbCrLf & "Do you sure wants to round off sale/transfer value ?") = DialogResult.Yes Then RefreshAmt()
    End Sub

    Private Sub RoundOffFairMarketValueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RoundOffFairMarketValueToolStripMenuItem.Click
        ' Rounds columns 6 and 10 of every non-empty row to whole numbers. Math.Round on a Double
        ' rounds a midpoint to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
        For i As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(i, 6).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 6).Value))
        Next
        For i As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(i, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 10).Value))
        Next
    End Sub

    Private Sub sprCapitalGain_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCapitalGain.CellClick

    End Sub

    Private Sub btnImpAISJson_Click(sender As Object, e As EventArgs) Handles btnImpAISJson.Click
        ' The JSON import continues only for the three license types listed. Every other license
        ' type gets a message and returns without touching the form.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in GalreRen IT Platinum Version. Please contact to GalreRen Support 0100-5550100 to get platinum version.")
            Return
        End If
        ' The grid is saved before this form closes, so entries made here are stored before the
        ' separate import form takes over.
        frmImportAISFiles.Show()
        SaveCapitalGain()
        Me.Close()
        frmImportAISFiles.BringToFront()

    End Sub

    Private Sub btnImpAISExcel_Click(sender As Object, e As EventArgs) Handles btnImpAISExcel.Click
        Dim Path1 As String   'AIS csv file

        Dim oFDlg As New OpenFileDialog
        Dim slash As String

        oFDlg.DefaultExt = ".csv"
        oFDlg.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"

        If oFDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Path1 = oFDlg.FileName
        ' The text file's path is the CSV's folder plus its base name with ".txt", so
        ' folder\ais.csv maps to folder\ais.txt.
        slash = System.IO.Directory.GetParent(Path1).FullName & "\" & Path.GetFileNameWithoutExtension(Path1).ToString & ".txt"

        ' The check is case-sensitive, so a file ending ".CSV" is not converted.
        ' ImportAIScsvFileText is still called with the derived .txt path, which must then already
        ' exist.
        If Path1.EndsWith(".csv") Then
            ' Any earlier text file of that name is removed first, so Excel's SaveAs writes a
            ' fresh one.
            If File.Exists(slash) Then
                File.Delete(slash)
            End If

            Dim oExcel As Microsoft.Office.Interop.Excel.Application
            oExcel = New Microsoft.Office.Interop.Excel.Application
            Dim workbook As Microsoft.Office.Interop.Excel.Workbook
            workbook = oExcel.Workbooks.Open(Path1)
            ' Excel opens the CSV and writes it out in the platform's text format. The importer
            ' below then reads that text file, not the original CSV.
            workbook.SaveAs((slash), Microsoft.Office.Interop.Excel.XlFileFormat.xlCurrentPlatformText)
            workbook.Close()
        End If
        ImportAIScsvFileText(slash)

    End Sub

    Private Sub sprCGSetOff_Change(sender As Object, e As ChangeEventArgs) Handles sprCGSetOff.Change

    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Opens a fixed web page in the default browser.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/tutorials/15-%20ltcg.pdf")
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ' Opens a fixed web page in the default browser.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/tutorials/14-%20stcg.pdf")
    End Sub


    Private Sub picExit_Click(sender As Object, e As EventArgs) Handles picExit.Click
        ' Hides the group of capital-gain links that btnCGLinks_Click shows.
        grbCGLink.Visible = False
    End Sub

    Private Sub btnCGLinks_Click(sender As Object, e As EventArgs) Handles btnCGLinks.Click
        ' Shows the links group at a fixed position and size every time, whatever it was moved or
        ' resized to before.
        grbCGLink.Visible = True
        grbCGLink.Location = New Point(650, 30)
        grbCGLink.Size = New Point(180, 300)
    End Sub

End Class
