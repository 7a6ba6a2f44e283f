' Handles parts of the advance tax form: loading salary arrears into a grid, copying the previous
' year's income figures, clearing entered data and advance tax challans, and producing a Word or
' PDF statement. Data is read through GetTable and written through RunSql, using the shared
' assessee number and year strings on the form. The copy and clear actions both write into the
' same income text boxes and capital gain grid. Clearing the income fields ends by calling
' btnCalc_Click, so the computed figures are refreshed from the emptied inputs.
Option Explicit On

Imports System.Math
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports Syncfusion
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Graphics
Imports System.Data.SqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the arrears grid from SalArrears for the current assessee and year, one grid row per
    ''' table row. It also adds each row's arrears, contribution and total arrears columns to three
    ''' total boxes. With no matching rows the grid and totals are left unchanged.
    ''' </summary>
    Private Sub LoadArrears()
        Dim intcntRow As Int16
        Dim dtArrears As DataTable
        StrSql = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtArrears = GetTable(StrSql)

        For intcntRow = 0 To dtArrears.Rows.Count - 1
            ' Adds a row just above the last grid row while the number of loaded records is at
            ' least the grid's row count minus one, so the grid grows as records are written.
            If dtArrears.Rows.Count >= sprArrears_Sheet1.RowCount - 1 Then
                sprArrears_Sheet1.AddRows(sprArrears_Sheet1.RowCount - 1, 1)
            End If
            sprArrears_Sheet1.Cells(intcntRow, 0).Text = dtArrears.Rows(intcntRow).Item("PreviousYear").ToString
            sprArrears_Sheet1.Cells(intcntRow, 1).Text = dtArrears.Rows(intcntRow).Item("AssmentYear").ToString
            sprArrears_Sheet1.Cells(intcntRow, 2).Value = dtArrears.Rows(intcntRow).Item("TaxableIncome").ToString
            sprArrears_Sheet1.Cells(intcntRow, 3).Value = dtArrears.Rows(intcntRow).Item("Arrears").ToString
            sprArrears_Sheet1.Cells(intcntRow, 4).Value = dtArrears.Rows(intcntRow).Item("ContributionAmount").ToString
            sprArrears_Sheet1.Cells(intcntRow, 5).Value = dtArrears.Rows(intcntRow).Item("TotalIncome").ToString
            sprArrears_Sheet1.Cells(intcntRow, 6).Value = dtArrears.Rows(intcntRow).Item("Rebate").ToString
            sprArrears_Sheet1.Cells(intcntRow, 7).Value = dtArrears.Rows(intcntRow).Item("Relief").ToString
            sprArrears_Sheet1.Cells(intcntRow, 8).Value = dtArrears.Rows(intcntRow).Item("TaxColEAftRebate").ToString
            sprArrears_Sheet1.Cells(intcntRow, 9).Value = dtArrears.Rows(intcntRow).Item("TaxColCAftRebate").ToString
            sprArrears_Sheet1.Cells(intcntRow, 10).Value = dtArrears.Rows(intcntRow).Item("TotalArrears").ToString

            ' Totals are added to the text already in each box rather than reset first; Val treats
            ' an empty box as 0. For example, arrears of 500 and 300 on two rows give 800 in an
            ' empty box.
            txtTotArrears.Text = Val(txtTotArrears.Text) + Val(sprArrears_Sheet1.Cells(intcntRow, 3).Value)
            txtTotalArr80C.Text = Val(txtTotalArr80C.Text) + Val(sprArrears_Sheet1.Cells(intcntRow, 4).Value)
            txtArrearsDiff.Text = Val(txtArrearsDiff.Text) + Val(sprArrears_Sheet1.Cells(intcntRow, 10).Value)
        Next
    End Sub

    ''' <summary>
    ''' Shows the message label on hover, enlarged to a fixed size and moved to a fixed position so
    ''' it lies over the form.
    ''' </summary>
    Private Sub LinkLabel1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lnkMsg.MouseHover
        lblMsg.Visible = True
        lblMsg.Size = New Point(825, 330)
        lblMsg.Location = New Point(11, 40)
    End Sub

    Private Sub LinkLabel1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lnkMsg.MouseLeave
        lblMsg.Visible = False
    End Sub

    ''' <summary>
    ''' Copies last year's income figures into this year's inputs. The figures come from either the
    ''' tax detail tables or the saved advance tax calculation, depending on which option is
    ''' selected. If neither option is selected it stops with a prompt.
    ''' </summary>
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        If rdoTaxdetail.Checked = False And rdoAdvanceTax.Checked = False Then
            ShowMessage("Please select any one option to copy data from previous year..")
            Exit Sub
        End If


        If rdoTaxdetail.Checked = True Then
            StrSql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "'"

            Dim dt As DataTable
            dt = GetTable(StrSql)

            If dt.Rows.Count > 0 Then
                txtSalIncome.Text = dt.Rows(0).Item("SalIncome").ToString
                ' Standard deduction is set to 0 rather than copied.
                txtStdDed.Text = 0
                txtHPIncome.Text = dt.Rows(0).Item("HPIncome").ToString
                ' The combined business box holds normal plus speculation profit, for example 1000
                ' + 200 = 1200, while the two boxes below keep each part separately.
                txtBussIncome.Text = Val(dt.Rows(0).Item("BussIncome").ToString) + Val(dt.Rows(0).Item("SpeculationProfit").ToString)
                txtBusinessIncome.Text = dt.Rows(0).Item("BussIncome").ToString
                txtSpeculationBusiness.Text = dt.Rows(0).Item("SpeculationProfit").ToString
                ' Capital gain income is the sum of the five short and long term gain columns of
                ' the stored row.
                txtCGIncome.Text = Val(dt.Rows(0).Item("STCG111A").ToString) + Val(dt.Rows(0).Item("STCG30").ToString) + Val(dt.Rows(0).Item("STCGOther").ToString) + Val(dt.Rows(0).Item("LTCG10").ToString) + Val(dt.Rows(0).Item("LTCG20").ToString)
                txtOtherSource.Text = dt.Rows(0).Item("OthIncome").ToString
                txtCasualIncome.Text = dt.Rows(0).Item("CasualIncome").ToString
                txtRaceHorse.Text = dt.Rows(0).Item("RaceHorsesProfit").ToString
                txtClubingIncome.Text = dt.Rows(0).Item("ClubbingIncome").ToString
                txtDedcution.Text = dt.Rows(0).Item("Deduction").ToString
                txtAgri.Text = dt.Rows(0).Item("AgriIncome").ToString
                txtTDS.Text = dt.Rows(0).Item("TaxCredit").ToString
                dt.Clear()
            End If

            Dim dtcgsetoff As DataTable

            dtcgsetoff = New DataTable
            ' Row i of the stored set-off table goes into row i of the capital gain grid, columns
            ' 1 to 7; column 0 is left as it is. The grid is not cleared first, so rows beyond the
            ' copied ones keep their old values.
            StrSql = "select * from CGSetoff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY & "'"
            dtcgsetoff = GetTable(StrSql)
            If dtcgsetoff.Rows.Count > 0 Then
                For i As Integer = 0 To dtcgsetoff.Rows.Count - 1
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Val(dtcgsetoff.Rows(i)("Income").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Val(dtcgsetoff.Rows(i)("STCG15").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Val(dtcgsetoff.Rows(i)("STCG30").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Val(dtcgsetoff.Rows(i)("STCGApp").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Val(dtcgsetoff.Rows(i)("LTCG10").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value = Val(dtcgsetoff.Rows(i)("LTCG20").ToString)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value = Val(dtcgsetoff.Rows(i)("CGafterSetOff").ToString)

                Next

            End If

        ElseIf rdoAdvanceTax.Checked = True Then
            ' The previous year's key is built from strAY: the first four characters as a number
            ' minus one, a hyphen, then the last two characters as a number minus one.
            StrSql = "Select * from AdvanceTaxCalcDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & (Val(Microsoft.VisualBasic.Left(strAY, 4)) - 1).ToString & "-" & (Val(Microsoft.VisualBasic.Right(strAY, 2)) - 1).ToString & "'"

            Dim dt As DataTable
            dt = GetTable(StrSql)

            If dt.Rows.Count > 0 Then
                txtSalIncome.Text = dt.Rows(0).Item("SalaryIncome").ToString
                txtHPIncome.Text = dt.Rows(0).Item("HPIncome").ToString
                txtBussIncome.Text = dt.Rows(0).Item("BusinessIncome").ToString
                txtBusinessIncome.Text = dt.Rows(0).Item("BusinessProfession").ToString
                txtSpeculationBusiness.Text = dt.Rows(0).Item("SpeculationBusiness").ToString
                txtCGIncome.Text = dt.Rows(0).Item("CGIncome").ToString
                txtOtherSource.Text = dt.Rows(0).Item("OtherSourceIncome").ToString
                txtCasualIncome.Text = dt.Rows(0).Item("CasualIncome").ToString
                txtRaceHorse.Text = dt.Rows(0).Item("RaceHorseIncome").ToString
                txtClubingIncome.Text = dt.Rows(0).Item("ClubingIncome").ToString
                txtDedcution.Text = dt.Rows(0).Item("Dedcution").ToString
                txtAgri.Text = dt.Rows(0).Item("AgriIncome").ToString
                txtTaxableIncome.Text = dt.Rows(0).Item("TaxableIncome").ToString
                dt.Clear()
            End If


        End If

        ShowMessage("Process Completed.")
    End Sub
    ''' <summary>
    ''' Opens the external tax tools page in the default browser.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://incometaxindia.gov.in/pages/tps/tax-tools.aspx")
    End Sub
    ''' <summary>
    ''' Clears the income inputs and zeroes columns 1 to 7 of every capital gain grid row, after the
    ''' user confirms. It then calls btnCalc_Click so the calculated results match the emptied
    ''' inputs. No database rows are deleted here.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If ShowDialogMSG("Do you want to delete All Data ?") = DialogResult.No Then
            Exit Sub
        End If

        Dim i As Int16

        txtSalIncome.Text = ""
        txtHPIncome.Text = ""
        txtBussIncome.Text = ""
        txtBusinessIncome.Text = ""
        txtSpeculationBusiness.Text = ""
        txtCGIncome.Text = ""
        txtOtherSource.Text = ""
        txtCasualIncome.Text = ""
        txtRaceHorse.Text = ""
        txtClubingIncome.Text = ""
        txtDedcution.Text = ""
        txtAgri.Text = ""
        txtTaxableIncome.Text = ""
        txtTDS.Text = ""

        For i = 0 To sprCapitalGainBreakUp_Sheet1.RowCount - 1
            sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value = 0
            sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value = 0
        Next

        ShowMessage("Process Completed.")
        btnCalc_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the stored advance tax challans for this assessee and year from
    ''' the Challan table. Only rows with challan number '280' and payment type '100' are removed.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If ShowDialogMSG("Do you want to delete Details of Advance Tax Challan Paid from the below sheet?") = DialogResult.Yes Then
            Dim i As Int16
            'delete entry from challan table
            StrSql = "Delete From Challan Where ChallanNo = '280' AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND TypeOfPayment = '100'"
            RunSql(StrSql)

            ' Blanks columns 0 to 5 of grid rows 0 up to and including NonEmptyRowCount. The
            ' deleted challans therefore no longer show in the sheet.
            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount
                sprAdvanceTax_Sheet1.Cells(i, 0).Value = ""


                sprAdvanceTax_Sheet1.Cells(i, 1).Text = ""
                sprAdvanceTax_Sheet1.Cells(i, 2).Value = ""
                sprAdvanceTax_Sheet1.Cells(i, 3).Value = ""
                sprAdvanceTax_Sheet1.Cells(i, 4).Value = ""
                sprAdvanceTax_Sheet1.Cells(i, 5).Value = ""

            Next
            ShowMessage("Process Completed.")

        End If

    End Sub

    ''' <summary>
    ''' Reloads the advance tax challan rows through LoadAdvTaxDetails, then reports completion.
    ''' </summary>
    Private Sub btnFillChallan_Click(sender As Object, e As EventArgs) Handles btnFillChallan.Click
        LoadAdvTaxDetails()
        ShowMessage("Process Completed.")
    End Sub

    ''' <summary>
    ''' Builds the advance tax statement by opening the AdvTaxSOI template from the Report folder.
    ''' WordAdvTax fills its bookmarks in bold 11 point Times New Roman.
    ''' </summary>
    Private Sub picWordPreview_Click(sender As Object, e As EventArgs) Handles picWordPreview.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strAppPath As String = Application.StartupPath
        Dim strTargetFilePath As String = strAppPath & "\Report\AdvTaxSOI"

        Dim doc As New WordDocument(strTargetFilePath, FormatType.Docx)
        Dim bookmarksNavigator As New BookmarksNavigator(doc)
        Dim FontB As New WCharacterFormat(doc)
        Dim FontR As New WCharacterFormat(doc)


        FontB.Bold = True
        FontB.FontSize = 11
        FontB.FontName = "Times New Roman"
        FontR.Bold = False
        FontR.FontSize = 11
        FontR.FontName = "Times New Roman"


        WordAdvTax(bookmarksNavigator, FontB, doc)
        ' The output is saved under ITRWord as the assessee's PAN followed by AdvTaxSOI_AY_ and
        ' the year. The first assessee row supplies the PAN.
        doc.Save(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "AdvTaxSOI_AY_" & strAY.ToString + ".docx")
        ' When PDF is ticked, ConvertPDF receives the same path without the .docx extension.
        ' Otherwise the saved document is opened with its default program.
        If chkPDF.Checked Then
            ConvertPDF(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "AdvTaxSOI_AY_" & strAY.ToString)
        Else
            System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "AdvTaxSOI_AY_" & strAY.ToString + ".docx")
        End If


        Me.Cursor = Cursors.Default
    End Sub

End Class
