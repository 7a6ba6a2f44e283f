' Event handlers for the TDS/TCS details form. Saving replaces this assessee's rows for the
' selected assessment year with the grid rows, checks the claimed amounts, and, if frmTaxDetail is
' open, recomputes its net tax and interest before closing. Preview sends the grid to
' frmSISpreadPrint's spread. The 26AS button passes a text file, first unpacked by an external
' tool if it is an archive, to Import26AS. It then runs CalculateTDS and keeps a copy of the file.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    Private Sub TsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSave.Click
        On Error GoTo ErrHandler

        ' Removes only rows with an empty or null TDSfor, so the grid contents replace that set
        ' wholesale while rows with a TDSfor value stay. Single quotes in the year are doubled
        ' before being placed in the SQL.
        StrSql = "delete from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(cboAY.Text, "'", "''") & "' AND (TDSfor='' or TDSfor is Null)"
        Connect.RunSql(StrSql)

        ' This query uses the same filter as the delete, so after the delete it matches nothing.
        ' dt then acts as an empty table with the right columns, and StrSql is reused as the
        ' select for UpdateDataSet.
        StrSql = "Select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(cboAY.Text, "'", "''") & "' AND (TDSfor='' or TDSfor is Null)"
        Dim newRow As DataRow
        Dim dt As DataTable = Connect.GetTable(StrSql)

        ' A grid row is saved only when its description (column 0) or its TDS/TCS column (column
        ' 1) has text; other rows are skipped. Numeric columns go through Val, so a cell holding
        ' 1500 stores 1500.
        For intRow As Integer = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            If sprTDS_Sheet1.Cells(intRow, 0).Text <> "" Or sprTDS_Sheet1.Cells(intRow, 1).Text <> "" Then
                newRow = dt.NewRow
                newRow("AssesseeNo") = intAssesseeNo.ToString
                newRow("AY") = cboAY.Text
                newRow("Description") = sprTDS_Sheet1.Cells(intRow, 0).Text
                newRow("TDSTCS") = sprTDS_Sheet1.Cells(intRow, 1).Text
                newRow("DeductorName") = sprTDS_Sheet1.Cells(intRow, 2).Text
                newRow("DeductorTAN") = sprTDS_Sheet1.Cells(intRow, 3).Text
                newRow("Section") = sprTDS_Sheet1.Cells(intRow, 4).Text
                newRow("TransactionDate") = sprTDS_Sheet1.Cells(intRow, 5).Text
                newRow("CertificateNo") = sprTDS_Sheet1.Cells(intRow, 6).Text
                newRow("DeductedYear") = sprTDS_Sheet1.Cells(intRow, 7).Text
                newRow("AmountBroughtfd") = Val(sprTDS_Sheet1.Cells(intRow, 8).Value)
                newRow("AmountPaid") = Val(sprTDS_Sheet1.Cells(intRow, 9).Value)
                newRow("TaxDeducted") = Val(sprTDS_Sheet1.Cells(intRow, 10).Value)
                newRow("AmountClaimed") = Val(sprTDS_Sheet1.Cells(intRow, 11).Value)
                newRow("AmountCarryfd") = Val(sprTDS_Sheet1.Cells(intRow, 12).Value)
                newRow("TDSSpouse") = sprTDS_Sheet1.Cells(intRow, 13).Text
                newRow("SpouseAmount") = Val(sprTDS_Sheet1.Cells(intRow, 14).Value)
                newRow("SpousePAN") = sprTDS_Sheet1.Cells(intRow, 15).Text
                newRow("SpouseInc") = Val(sprTDS_Sheet1.Cells(intRow, 16).Value)

                dt.Rows.Add(newRow)
            End If
        Next

        ' Writes the rows added to dt back through the same select statement.
        Connect.UpdateDataSet(StrSql, dt)

        For intRow As Integer = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            ' The check stops at the first bad row and leaves the form open, without the success
            ' message or the tax update. For example, claimed (column 11) 500 with paid (column 9)
            ' 0 or blank gives the first message. Claimed 500 with paid 400 gives the second.
            If Val(sprTDS_Sheet1.Cells(intRow, 11).Value) > 0 And (Val(sprTDS_Sheet1.Cells(intRow, 9).Value) = 0 Or sprTDS_Sheet1.Cells(intRow, 9).Text = "") Then
                ShowErrorMessage("Kindly enter the Amount Paid/Credited if TDS Claimed for this year is greater than zero at row no." & (intRow + 1).ToString)
                Exit Sub
            ElseIf Val(sprTDS_Sheet1.Cells(intRow, 11).Value) > Val(sprTDS_Sheet1.Cells(intRow, 9).Value) Then
                ShowErrorMessage("The Amount Paid/Credited should not be less than TDS claimed for this year amount at row no." & (intRow + 1).ToString)
                Exit Sub
            End If
        Next intRow

        ' The count covers only the rows that passed the description/TDS filter above.
        ShowMessage(dt.Rows.Count.ToString & " Rows Saved Successfully.")

        Dim SecRate As String
        Dim TaxSurchargeRebate As Double
        If frmTaxDetail.Visible Then
            CalculateTDS()
            ' txtTDS becomes the sum of txtClaimed and txtOthPerTDS as they stand after
            ' CalculateTDS runs.
            frmTaxDetail.txtTDS.Text = Val(txtClaimed.Text) + Val(txtOthPerTDS.Text)

            If Val(frmTaxDetail.txtSC.Text) > 0 Then
                ' The label text is stripped of "@" and "%" and divided by 100. For example,
                ' "@10%" gives 0.1, stored in the string SecRate and read back with Val.
                SecRate = Replace(frmTaxDetail.lblSecRate.Text, "@", "")
                SecRate = Val(Trim(Replace(SecRate, "%", ""))) / 100

                TaxSurchargeRebate = Val(frmTaxDetail.txtTaxExcluding44AD.Text) * Val(SecRate)
                ' The comparison is on strings, so "2019-20" and later years take the 4% branch.
                ' For example, tax 100000 with a 10% rate gives 100000 + 10000 + 110000 × 0.04 =
                ' 114400. Rebate, relief, tax credit and TDS are then subtracted. Earlier years
                ' add 3% of the tax alone.
                If strAY >= "2019-20" Then
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + TaxSurchargeRebate + (TaxSurchargeRebate + Val(frmTaxDetail.txtTaxExcluding44AD.Text)) * 0.04 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                Else
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + Val(frmTaxDetail.txtTaxExcluding44AD.Text) * 0.03 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                End If
            Else
                ' With no surcharge the same deductions apply to the tax times 1.04, or times 1.03
                ' before 2019-20.
                If strAY >= "2019-20" Then
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + Val(frmTaxDetail.txtTaxExcluding44AD.Text) * 0.04 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                Else
                    frmTaxDetail.txtTaxAfterTDS44AD.Text = Val(frmTaxDetail.txtTaxExcluding44AD.Text) + Val(frmTaxDetail.txtTaxExcluding44AD.Text) * 0.03 - Val(frmTaxDetail.txtRebate88.Text) - Val(frmTaxDetail.txtRelief.Text) - Val(frmTaxDetail.txtTaxCredit.Text) - Val(frmTaxDetail.txtTDS.Text)
                End If
            End If

            ' The interest routines run in this order, with 234C computed both before and after
            ' 234B.
            frmTaxDetail.CalculateInterest234C()
            frmTaxDetail.CalculateInterest234B()
            frmTaxDetail.CalculateInterest234C()
            frmTaxDetail.CalculateInterest234A()
        End If

        ' The change flag is cleared only on this successful path, just before the form is torn
        ' down.
        blnFormChange = False
        Me.Dispose()
        Me.Close()

ExitHandler:
        Exit Sub
' Any runtime error is logged under this handler's name and reported. Execution then resumes at
' ExitHandler, leaving the form open.
ErrHandler:
        ClsError.LogError("frmTDSDetails - TsbSave_Click")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' The active sheet gets landscape print settings with preview enabled. It is placed as sheet 0
    ''' of frmSISpreadPrint's spread and printed from there.
    ''' </summary>
    Private Sub TsbPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Dim info As PrintInfo = New PrintInfo()
        Dim margin As PrintMargin = New PrintMargin()
        Dim rules As SmartPrintRulesCollection = New SmartPrintRulesCollection()
        Dim newshect As New SheetView

        ' ----------------------------------------------------------
        ' Copy the active SheetView to the temp SheetView object
        ' ----------------------------------------------------------

        newshect = sprTDS.GetRootWorkbook.GetActiveWorkbook.GetSheetView

        ' Define the ScalingRule

        rules.Add(New ScaleRule(ResetOption.None, 1, 0.75F, 0.1F))


        ' Define the BestFitColumnsRule
        rules.Add(New BestFitColumnRule(ResetOption.None))

        margin.Left = 30
        margin.Right = 10
        margin.Top = 50
        margin.Bottom = 50 ' Set the left/right/top/bottom margins

        info.FirstPageNumber = 1
        ' The header shows the title, the assessment year and the assessee name, and the footer
        ' repeats the year.
        info.Header = "/n/l/fb1" & "/C TDS / TCS Details" & "/n/l/fb1A.Y. /fb0                      :" & strAY & "/n/fb1Assessee Name/fb0   :" & strAssesseeName & "/n "
        info.Footer = "/fz" & Chr(34) & "8" & Chr(34) & "TaxPro IT" & " A.Y. " & strAY.ToString
        info.JobName = "TaxPro IT" ' Set up the page numbers and job name in the header and footer
        info.Margin = margin
        info.Orientation = PrintOrientation.Landscape
        ' Only grid columns 0 to 12 are printed, so the spouse columns 13 to 16 do not appear.
        info.ColStart = 0
        info.ColEnd = 12

        info.UseMax = True
        info.BestFitCols = False
        info.UseSmartPrint = True

        info.Preview = True

        newshect.PrintInfo = info
        frmSISpreadPrint.FpSpread1.Sheets(0) = newshect
        frmSISpreadPrint.FpSpread1.PrintSheet(0)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The form is marked as changed as soon as the button is pressed, even if the dialog is then
    ''' cancelled.
    ''' </summary>
    Private Sub Tsb26AS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb26AS.Click
        blnFormChange = True

        Dim strOLD26ASPath, vstrzip As String
        Dim d As New OpenFileDialog

        d.Title = "Open ZIP for Text file"
        d.Filter = "Zip file (*.rar) |*.zip|Text files(*.txt)|*.*"

        If d.ShowDialog() = DialogResult.Cancel Then Exit Sub

        strOLD26ASPath = d.FileName
        ' The extension is taken as the text after the first dot. For example, "D:\26AS.zip" gives
        ' "zip".
        vstrzip = Split(strOLD26ASPath, ".")(1)
        If vstrzip = "zip" Or vstrzip = "rar" Or vstrzip = "ZIP" Or vstrzip = "RAR" Then
            ' Shell starts UNZipApp.exe without waiting for it. Its arguments are the assessee's
            ' date of birth with slashes removed and the quoted archive path. The fixed
            ' three-second sleeps, plus one more when the text file is still missing, allow time
            ' for it to produce that file.
            Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & Replace(frmAssesseeIndex.txtDOB.Text, "/", "") & Chr(34) & " " & Chr(34) & strOLD26ASPath & Chr(34), AppWinStyle.MaximizedFocus)
            Threading.Thread.Sleep(3000)

            'Check whether text file is generated.
            If vstrzip = "zip" Then
                ' Replace changes every "zip" in the path, so "D:\26AS.zip" becomes "D:\26AS.txt".
                strOLD26ASPath = Replace(strOLD26ASPath, "zip", "txt")
                If File.Exists(strOLD26ASPath) = False Then
                    Threading.Thread.Sleep(3000)
                End If
                Import26AS(strOLD26ASPath)
            Else
                strOLD26ASPath = Replace(strOLD26ASPath, "rar", "txt")
                If Dir(strOLD26ASPath) = "" Then
                    Threading.Thread.Sleep(3000)
                End If
                Import26AS(strOLD26ASPath)
            End If
        Else
            Import26AS(strOLD26ASPath)
        End If
        ' The TDS totals are recalculated after every import path, whether or not the file was an
        ' archive.
        CalculateTDS()

        If File.Exists(strOLD26ASPath) Then
            ' The imported text file is kept in the TaxCredit folder as PAN-strAYLeft.txt,
            ' overwriting any earlier copy.
            File.Copy(strOLD26ASPath, Application.StartupPath & "\TaxCredit\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAYLeft.ToString & ".txt", True)
        End If
    End Sub
End Class
