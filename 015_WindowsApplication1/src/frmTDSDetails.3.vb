' Handles the toolbar of the TDS/TCS grid form: saving, closing, printing and importing 26AS data.
' Save replaces this assessee's untagged TDS rows for the year with the grid contents, then checks
' them. If frmTaxDetail is open, Save pushes the new TDS total into it, recomputes the net tax and
' interest, and closes this form. Close runs Save first when blnFormChange is set. Import sets
' that flag, unpacks or reads the chosen file, and recalculates totals.
Imports FarPoint.Win.Spread
Imports System.IO

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    Private Sub TsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbClose.Click
        ' Unsaved edits go through the full save path first, including its checks and messages,
        ' before the totals are pushed.
        If blnFormChange = True Then
            TsbSave_Click(sender, e)
            blnFormChange = False
        End If
        ' CalculateTDS runs before txtClaimed and txtOthPerTDS are read, so the sum sent to the
        ' tax form reflects the grid.
        CalculateTDS()

        If frmTaxDetail.Visible = True Then
            ' Val turns blank or non-numeric text into 0, so claimed 1500 with a blank
            ' other-person field gives 1500.
            frmTaxDetail.txtTDS.Text = Val(txtClaimed.Text) + Val(txtOthPerTDS.Text)

            ' Interest figures are recomputed only after the new TDS total is on the tax form.
            frmTaxDetail.CalculateInterest234C()

            frmTaxDetail.CalculateInterest234A()
            frmTaxDetail.CalculateInterest234B()
            frmTaxDetail.ShowValidationerrorMsg()
        End If

        Me.Close()
    End Sub

    Private Sub TsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbSave.Click
        ' Any runtime error jumps to L1, which logs and reports it and resumes at L0, so the
        ' remaining steps are skipped and the form stays open.
        On Error GoTo L1

        ' Reset here and set only when a saved row has a carry-forward amount above zero; it
        ' decides the return-type switch at the end.
        blnISTDSCF = False
        ' Backslashes and single quotes are doubled so the year text can sit inside a SQL literal,
        ' e.g. 2020'21 becomes 2020''21.
        Dim strAYValue As String = Replace(Replace(cboAY.Text, "\", "\\"), "'", "''")
        ' Only rows whose TDSfor is blank or null are removed, so rows tagged with a TDSfor value
        ' survive while the untagged set is rebuilt from the grid.
        strSql = "delete from TDSDetails where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAYValue + "' AND (TDSfor='' or TDSfor is Null)"
        Call RunSql(strSql)

        ' After the delete this query finds no rows; the empty table supplies the column layout,
        ' and UpdateDataSet uses the same query text to write the new rows back.
        strSql = "Select * from TDSDetails where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAYValue + "' AND (TDSfor='' or TDSfor is Null)"
        Dim dr As DataRow, dt As DataTable
        dt = GetTable(strSql)
        Dim i As Integer
        For i = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            ' Rows with both Description and the TDS/TCS column empty are not saved.
            If sprTDS_Sheet1.Cells(i, 0).Text <> "" Or sprTDS_Sheet1.Cells(i, 1).Text <> "" Then
                dr = dt.NewRow

                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = cboAY.Text.Trim
                dr("Description") = sprTDS_Sheet1.Cells(i, 0).Text.Trim
                dr("TDSTCS") = sprTDS_Sheet1.Cells(i, 1).Text.Trim
                dr("DeductorName") = sprTDS_Sheet1.Cells(i, 2).Text.Trim
                dr("DeductorTAN") = sprTDS_Sheet1.Cells(i, 3).Text.Trim
                dr("Section") = sprTDS_Sheet1.Cells(i, 4).Text.Trim
                dr("TransactionDate") = sprTDS_Sheet1.Cells(i, 5).Text.Trim
                dr("CertificateNo") = sprTDS_Sheet1.Cells(i, 6).Text.Trim
                dr("DeductedYear") = sprTDS_Sheet1.Cells(i, 7).Text.Trim
                ' Amount columns pass through Val, so an empty cell is stored as 0.
                dr("AmountBroughtfd") = Val(sprTDS_Sheet1.Cells(i, 8).Value)
                dr("AmountPaid") = Val(sprTDS_Sheet1.Cells(i, 9).Value)
                dr("TaxDeducted") = Val(sprTDS_Sheet1.Cells(i, 10).Value)
                dr("AmountClaimed") = Val(sprTDS_Sheet1.Cells(i, 11).Value)
                dr("AmountCarryfd") = Val(sprTDS_Sheet1.Cells(i, 12).Value)
                If Val(sprTDS_Sheet1.Cells(i, 12).Value) > 0 Then
                    blnISTDSCF = True
                End If
                dr("TDSSpouse") = sprTDS_Sheet1.Cells(i, 13).Text.Trim
                dr("SpouseAmount") = Val(sprTDS_Sheet1.Cells(i, 14).Value)
                dr("SpousePAN") = sprTDS_Sheet1.Cells(i, 15).Text.Trim
                dr("SpouseInc") = Val(sprTDS_Sheet1.Cells(i, 16).Value)
                dt.Rows.Add(dr)
            End If
        Next
        ' The write happens before the checks below, so a failed check stops only the
        ' recalculation and closing, not the save.
        Call UpdateDataSet(strSql, dt)

        For i = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            ' Every row up to NonEmptyRowCount is checked, including rows skipped above. Claimed
            ' 500 with paid 0, or a blank paid cell, gives this message.
            If (Val(sprTDS_Sheet1.Cells(i, 11).Value) > 0 And Val(sprTDS_Sheet1.Cells(i, 9).Value) = 0) Or sprTDS_Sheet1.Cells(i, 9).Text = "" Then
                ShowErrorMessage("Kindly enter the Amount Paid/Credited if TDS Claimed for this year is greater than zero at row no." & (i + 1).ToString)
                Exit Sub
            ElseIf Val(sprTDS_Sheet1.Cells(i, 11).Value) > Val(sprTDS_Sheet1.Cells(i, 9).Value) Then
                ShowErrorMessage("The Amount Paid/Credited should not be less than TDS claimed for this year amount at row no." & (i + 1).ToString)
                Exit Sub
            End If
        Next i

        ' The reminder appears whenever at least one row was saved.
        If dt.Rows.Count > 0 Then
            ShowWarningMessage("Some of the common errors that make a return defective Kindly check the below points before filing the ITR Return:" & vbCrLf & vbCrLf & "* Credit for TDS has been claimed but the corresponding receipts/income has been omitted to be offered for taxation." & vbCrLf & vbCrLf & "* The gross receipts shown in Form 26AS, on which credit for TDS has been claimed, are higher than the total of the receipts shown under all heads of income, in the return of income.")
        End If

        ShowMessage(dt.Rows.Count.ToString & " Rows Saved Successfully.")

        If frmTaxDetail.Visible = True Then
            Call CalculateTDS()

            frmTaxDetail.txtTDS.Text = Val(txtClaimed.Text) + Val(txtOthPerTDS.Text)
            ' With a positive txtSC, a rate is parsed from lblSecRate. E.g. "@10%" gives 0.1, so
            ' on tax 100000 the surcharge is 10000.
            If Val(frmTaxDetail.txtSC.Text) > 0 Then
                Dim strRate As String
                Dim blnSecRate As Double
                strRate = Replace(frmTaxDetail.lblSecRate.Text, "@", "")
                ' strRate is a String, so the quotient is kept as text and read back with Val.
                strRate = Val(Trim(Replace(strRate, "%", ""))) / 100
                blnSecRate = Val(frmTaxDetail.txtTaxExcluding44AD.Text) * Val(strRate)
                ' Ordinal string comparison: "2020-21" passes and "2018-19" does not. Newer years
                ' add 4% of tax plus surcharge (100000 + 10000 + 4400 = 114400, before
                ' deductions); older years add 3% and no surcharge.
                If strAY >= "2019-20" Then
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + blnSecRate + (blnSecRate + Val(frmTaxDetail.txtTaxExcluding44AD.Text)) * 0.04 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                Else
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + (Val(frmTaxDetail.txtTaxExcluding44AD.Text)) * 0.03 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                End If
            Else
                If strAY >= "2019-20" Then
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + Val(frmTaxDetail.txtTaxExcluding44AD.Text) * 0.04 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                Else
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + Val(frmTaxDetail.txtTaxExcluding44AD.Text) * 0.03 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                End If
            End If
            ' Interest is recomputed only after the net tax above is updated.
            frmTaxDetail.CalculateInterest234C()
            frmTaxDetail.CalculateInterest234B()
            frmTaxDetail.CalculateInterest234C()
            frmTaxDetail.CalculateInterest234A()
            frmTaxDetail.ShowValidationerrorMsg()
            Dim StrReturn As String
            StrReturn = frmTaxDetail.cboReturn.Text
            ' A saved carry-forward amount moves an ITR-1 return to ITR-2.
            If blnISTDSCF = True And StrReturn = "ITR-1" Then
                frmTaxDetail.cboReturn.Text = "ITR-2"
            End If
        End If
        blnFormChange = False
        ' Reached only when no error occurred; the flag is cleared first so nothing treats the
        ' grid as unsaved.
        Me.Dispose()
        Me.Close()

L0:
        Exit Sub
L1:
        LogError("frmTDSDetails - TsbSave_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub TsbPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbPreview.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim pi As New FarPoint.Win.Spread.PrintInfo
        Dim margins1 As New FarPoint.Win.Spread.PrintMargin
        Dim rules As New FarPoint.Win.Spread.SmartPrintRulesCollection
        Dim sheetview1 As New FarPoint.Win.Spread.SheetView

        ' The new SheetView is replaced by the grid's active sheet, so the print settings below
        ' attach to the grid's own sheet.
        sheetview1 = sprTDS.GetRootWorkbook().GetActiveWorkbook().GetSheetView()
        ' Smart printing may scale the page from 100% down to 75% in 10% steps to fit it.
        rules.Add(New FarPoint.Win.Spread.ScaleRule(FarPoint.Win.Spread.ResetOption.None, 1.0F, 0.75F, 0.1F))
        rules.Add(New FarPoint.Win.Spread.BestFitColumnRule(FarPoint.Win.Spread.ResetOption.None))

        With margins1
            .Left = 30
            .Right = 10
            .Top = 50
            .Bottom = 50
        End With

        With pi
            .FirstPageNumber = 1
            ' The header uses Spread print codes for new lines, alignment and bold, and shows the
            ' year and assessee name.
            .Header = "/n/l/fb1" & "/C TDS / TCS Details" & "/n/l/fb1A.Y. /fb0" & "                      :" & strAY & "/n/fb1Assessee Name/fb0   :" & strAssesseeName & "/n "
            .Footer = "/fz""8""TaxPro IT A.Y. " & strAY.ToString
            .JobName = "TaxPro IT"
            .Margin = margins1
            .Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
            .ColStart = 0
            ' Only columns 0 to 12 print; the spouse columns 13 to 16 are left out.
            .ColEnd = 12
            .UseMax = True
            .BestFitCols = False
            .UseSmartPrint = True
            .Preview = True
        End With
        sheetview1.PrintInfo = pi
        ' The sheet is placed in the first slot of frmSISpreadPrint's spread, which prints it with
        ' a preview.
        frmSISpreadPrint.FpSpread1.Sheets(0) = sheetview1
        frmSISpreadPrint.FpSpread1.PrintSheet(0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub Tsb26AS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb26AS.Click
        ' The flag is set before the dialog, so even a cancelled import makes Close run the save
        ' path.
        blnFormChange = True
        Dim fdrConvert As New OpenFileDialog
        fdrConvert.Title = "Open ZIP for Text file"
        fdrConvert.Filter = "Zip file (*.rar) |*.zip|Text files(*.txt)|*.*"
        If fdrConvert.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Dim FilePath As String
        Dim Ext As String
        FilePath = fdrConvert.FileName
        ' Mid from position 2 drops the dot, so "a.zip" gives "zip". Only all-lower or all-upper
        ' archive extensions match; "Zip" is imported as plain text.
        Ext = Mid(Path.GetExtension(FilePath), 2)

        If Ext = "zip" Or Ext = "rar" Or Ext = "ZIP" Or Ext = "RAR" Then
            ' The helper gets the date of birth with slashes removed (01/04/1980 becomes 01041980)
            ' and the archive path. Shell does not wait, so a fixed 3-second pause follows, plus 3
            ' more if the text file is still missing.
            Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & Replace(frmAssesseeIndex.txtDOB.Text, "/", "") & Chr(34) & " " & Chr(34) & FilePath & Chr(34), AppWinStyle.MaximizedFocus, False, -1)
            System.Threading.Thread.Sleep(3000)
            If Ext = "zip" Then
                ' Every "zip" in the path is replaced, e.g. C:\zipdata\a.zip becomes
                ' C:\txtdata\a.txt.
                FilePath = Replace(FilePath, "zip", "txt")
                If Not File.Exists(FilePath) Then
                    System.Threading.Thread.Sleep(3000)
                End If
                Call Import26AS(FilePath)
            Else
                FilePath = Replace(FilePath, "rar", "txt")
                ' Dir returns an empty string when nothing matches, which serves the same purpose
                ' as File.Exists in the zip branch.
                If Dir(FilePath) = "" Then
                    System.Threading.Thread.Sleep(3000)
                End If
                Call Import26AS(FilePath)
            End If
        Else
            Call Import26AS(FilePath)
        End If
        CalculateTDS()
        'Copy the TAX CREDIT (26AS) REPORT text file in folder
        If File.Exists(FilePath) Then
            ' The file is copied to TaxCredit under the startup folder as PAN-year.txt,
            ' overwriting any earlier copy. The PAN comes from dtAssessee's first row.
            File.Copy(FilePath, Application.StartupPath & "\" & "TaxCredit\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft.ToString & ".txt", True)
        End If
    End Sub
End Class
