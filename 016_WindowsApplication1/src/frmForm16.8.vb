Imports System.DateTime
Imports System.IO.StreamReader
Imports System.Data.OleDb
Imports System.Web
Imports System.Data.SqlClient
Imports RestSharp
Imports RestSharp.Authenticators
Imports Newtonsoft.Json
Imports RestSharp.Serialization.Json
Imports System.Security.Cryptography
Imports System.Math
Imports BriteRex.API21
Imports WindowsApplication1.clsDatabase
Imports Microsoft.VisualBasic.FileIO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports WindowsApplication1.BriteRexMain

Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value is copied as text straight from the controls, with one exception: the challan
    ''' total near the end is summed here. Text is written in template order: header fields,
    ''' quarterly receipts, annexure tables, Part B salary and deduction figures, tax computation,
    ''' then the verification block.
    ''' </summary>
    Private Sub PopulateWordForm16_PartA()
        ' With this in force, any failing statement is passed over and the next one runs. That
        ' includes a bookmark name missing from the template, a table index the template lacks, or
        ' an output file that cannot be written. The caller therefore gets no error even when the
        ' document is only partly filled or was never saved.
        On Error Resume Next
        Dim fileName As Object
        Me.Cursor = Cursors.WaitCursor
        fileName = Application.StartupPath & "\Report\Form16"
        Dim document As Syncfusion.DocIO.DLS.WordDocument
        ' The template is only read here. The save below writes to a different path, so
        ' Form16.docx stays unchanged for the next run.
        Dim document1 As New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\Form16.docx")
        document = document1
        ' Each MoveToBookmark below positions this navigator, and the InsertText that follows
        ' places its text at that bookmark. The two calls must stay paired and in this order.
        Dim bookmarks As New Syncfusion.DocIO.DLS.BookmarksNavigator(document)
        Dim Format11 As New Syncfusion.DocIO.DLS.WCharacterFormat(document)
        Dim Format As New Syncfusion.DocIO.DLS.WCharacterFormat(document)
        ' Format11 (bold, 8 pt Times New Roman) is the format applied to every inserted value,
        ' including the table cells added further down.
        Format11.Bold = True
        Format11.FontSize = 8
        Format11.FontName = "Times New Roman"
        Format.Bold = False
        Format.FontSize = 8
        Format.FontName = "Times New Roman"

        Dim i, j As Int16
        Dim strname As String
        ' Footer caption: employee name, " A.Y. ", the assessment year, and the certificate number
        ' only when one was entered. For example, name "X" with certificate "C1" gives "X A.Y.
        ' <AY> C1", and with no certificate it gives "X A.Y. <AY>".
        strname = txtEmployeeName.Text & " A.Y. " & strAY
        If txtCertificateNo.Text <> "" Then
            strname = strname & " " & txtCertificateNo.Text
        End If
        ' The NewTaxRegime bookmark always receives exactly one of "Yes" or "No", chosen by the
        ' shared flag.
        If blnNewTaxRegime = True Then
            bookmarks.MoveToBookmark("NewTaxRegime")
            bookmarks.InsertText("Yes").ApplyCharacterFormat(Format11)
        Else
            bookmarks.MoveToBookmark("NewTaxRegime")
            bookmarks.InsertText("No").ApplyCharacterFormat(Format11)
        End If
        ' Header block: certificate, employer and employee identity, TAN, assessment year and the
        ' period of employment. Each comes from its own control.
        bookmarks.MoveToBookmark("footername")
        bookmarks.InsertText(strname).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16CerNo")
        bookmarks.InsertText(txtCertificateNo.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16NameOfEmpr")
        bookmarks.InsertText(txtEmployerName.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16NameOfEmp")
        bookmarks.InsertText(txtEmployeeName.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16AddOfEmpr")
        bookmarks.InsertText(txtEmployerAddress.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16AddOfEmp")
        bookmarks.InsertText(txtEmployeeAddress.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16namePAN")
        bookmarks.InsertText(txtEmployerPAN.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16nameTAN")
        bookmarks.InsertText(txtTAN.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16namePANEmp")
        bookmarks.InsertText(txtEmployeePAN.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16AY")
        bookmarks.InsertText(strAY).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16From")
        bookmarks.InsertText(mskPeriodFrom.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16To")
        bookmarks.InsertText(mskPeriodTo.Text).ApplyCharacterFormat(Format11)

        ' Address details of the tax authority, written into three separate bookmarks.
        bookmarks.MoveToBookmark("f16CITAdd")
        bookmarks.InsertText(txtCITAddress.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16CITCity")
        bookmarks.InsertText(txtCITCity.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16CITPin")
        bookmarks.InsertText(txtCITPin.Text).ApplyCharacterFormat(Format11)

        ' Quarter 1 to 4 receipt numbers, each going to its own Q-numbered bookmark. The paid,
        ' deducted and deposited blocks that follow use the same numbering.
        bookmarks.MoveToBookmark("Q1Receipt")
        bookmarks.InsertText(txtReceiptNumber1.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q2Receipt")
        bookmarks.InsertText(txtReceiptNumber2.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q3Receipt")
        bookmarks.InsertText(txtReceiptNumber3.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q4Receipt")
        bookmarks.InsertText(txtReceiptNumber4.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("Q1paid")
        bookmarks.InsertText(txtAmtPaid1.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q2paid")
        bookmarks.InsertText(txtAmtPaid2.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q3paid")
        bookmarks.InsertText(txtAmtPaid3.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q4paid")
        bookmarks.InsertText(txtAmtPaid4.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q1Deducted")
        bookmarks.InsertText(txtTotalTaxDeducted1.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q2Deducted")
        bookmarks.InsertText(txtTotalTaxDeducted2.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q3Deducted")
        bookmarks.InsertText(txtTotalTaxDeducted3.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q4Deducted")
        bookmarks.InsertText(txtTotalTaxDeducted4.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q1Dposited")
        bookmarks.InsertText(txtTotalTaxDeposited1.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q2Dposited")
        bookmarks.InsertText(txtTotalTaxDeposited2.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q3Dposited")
        bookmarks.InsertText(txtTotalTaxDeposited3.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("Q4Dposited")
        bookmarks.InsertText(txtTotalTaxDeposited4.Text).ApplyCharacterFormat(Format11)
        ' The totals row comes from separate total text boxes. It is not summed from the four
        ' quarters here, so it shows whatever those boxes hold.
        bookmarks.MoveToBookmark("totpaid")
        bookmarks.InsertText(txtAmtPaid5.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("totdeducted")
        bookmarks.InsertText(txtTotalOfTotalTaxDeducted.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("totdeposited")
        bookmarks.InsertText(txtTotalOfTotalTaxDeposited.Text).ApplyCharacterFormat(Format11)

        ' The template's table 3 is assumed to start with exactly three fixed rows. AddRow appends
        ' row index 3 on the first pass, and the sheet row i is written into table row j = i + 3.
        ' For example, sheet row 0 fills table row 3 and sheet row 1 fills table row 4. An empty
        ' sheet gives 0 To -1, so no rows are added.
        For i = 0 To sprAnnexureI_Sheet1.NonEmptyRowCount - 1
            j = i + 3
            ' Tables are found by position in section 0. Adding or removing a table in the
            ' template shifts these indices and sends the rows to the wrong table.
            With document.Sections(0).Tables(3)
                .AddRow(True, True)
                ' Column 0 holds a 1-based serial number: sheet row 0 prints "1", row 1 prints
                ' "2". The next four columns copy sheet columns 0 to 3 as displayed.
                .Item(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(Format11)
                .Item(j, 1).AddParagraph.AppendText(sprAnnexureI_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Format11)
                .Item(j, 2).AddParagraph.AppendText(sprAnnexureI_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Format11)
                .Item(j, 3).AddParagraph.AppendText(sprAnnexureI_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(Format11)
                .Item(j, 4).AddParagraph.AppendText(sprAnnexureI_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(Format11)
            End With
        Next
        bookmarks.MoveToBookmark("f16TotTaxDepost")
        bookmarks.InsertText(txtTotalDepositedI.Text).ApplyCharacterFormat(Format11)

        ' Table 5 is assumed to have two fixed rows, so j = i + 2 and sheet row 0 lands in table
        ' row 2. The same two-row layout is assumed for tables 8, 10, 12 and 14 below.
        For i = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            j = i + 2
            With document.Sections(0).Tables(5)
                .AddRow(True, True)
                .Item(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(Format11)
                .Item(j, 1).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Format11)
                .Item(j, 2).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Format11)
                .Item(j, 3).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(Format11)
                .Item(j, 4).AddParagraph.AppendText(sprAnnexureII_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(Format11)
            End With
        Next
        bookmarks.MoveToBookmark("f16Tot2TaxDepost")
        bookmarks.InsertText(txtTotalDepositedII.Text).ApplyCharacterFormat(Format11)


        ' Part B salary breakdown, followed by the gross and reported salary totals, all taken as
        ' entered.
        bookmarks.MoveToBookmark("f16PB1a1")
        bookmarks.InsertText(txtSalaryA.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB1b1")
        bookmarks.InsertText(txtSalaryB.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PB1c1")
        bookmarks.InsertText(txtSalaryC.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB1d2")
        bookmarks.InsertText(txtTotalGrossSalary.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB1e2")
        bookmarks.InsertText(txtReportedTotsalary.Text).ApplyCharacterFormat(Format11)
        ' Section 10 allowances fill table 8 with a serial number plus two sheet columns. The
        ' total exemption then goes to its own bookmark.
        For i = 0 To sprSection10_Sheet1.NonEmptyRowCount - 1
            j = i + 2
            With document.Sections(0).Tables(8)
                .AddRow(True, True)
                .Item(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(Format11)
                .Item(j, 1).AddParagraph.AppendText(sprSection10_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Format11)
                .Item(j, 2).AddParagraph.AppendText(sprSection10_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Format11)
            End With
        Next
        bookmarks.MoveToBookmark("f16PBTotLessAllowance")
        bookmarks.InsertText(txtDeduction10.Text).ApplyCharacterFormat(Format11)

        ' Each figure from here to the tax rows is a separate text box. No value is derived from
        ' the ones before it in this method.
        bookmarks.MoveToBookmark("f16PB3")
        bookmarks.InsertText(txtTotalSalCurrEmpr.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PB4a")
        bookmarks.InsertText(txtStandDediction.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB4b")
        bookmarks.InsertText(txtEntertainmentAllowance.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB4c")
        bookmarks.InsertText(txtProfTax.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB5")
        bookmarks.InsertText(txtTotal16Deduction.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB6")
        bookmarks.InsertText(txtIncomeChargeableToSalary.Text).ApplyCharacterFormat(Format11)

        ' Other reported income fills table 10 with a serial number plus two sheet columns.
        For i = 0 To sprOtherIncome_Sheet1.NonEmptyRowCount - 1
            j = i + 2
            With document.Sections(0).Tables(10)
                .AddRow(True, True)
                .Item(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(Format11)
                .Item(j, 1).AddParagraph.AppendText(sprOtherIncome_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Format11)
                .Item(j, 2).AddParagraph.AppendText(sprOtherIncome_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Format11)
            End With
        Next
        bookmarks.MoveToBookmark("f16PB8")
        bookmarks.InsertText(txtTotalOtherIncome.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PB9")
        bookmarks.InsertText(txtGrossTotIncome.Text).ApplyCharacterFormat(Format11)

        ' Investment rows fill table 12 with a serial number plus three sheet columns. The gross
        ' and deductible totals that follow come from their own boxes.
        For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            j = i + 2
            With document.Sections(0).Tables(12)
                .AddRow(True, True)
                .Item(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(Format11)
                .Item(j, 1).AddParagraph.AppendText(sprInvestment_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Format11)
                .Item(j, 2).AddParagraph.AppendText(sprInvestment_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Format11)
                .Item(j, 3).AddParagraph.AppendText(sprInvestment_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(Format11)
            End With
        Next
        bookmarks.MoveToBookmark("f16PB10TotDed")
        bookmarks.InsertText(txtGross80CCE.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB10GrossAmt")
        bookmarks.InsertText(txtDeductible80CCE.Text).ApplyCharacterFormat(Format11)

        ' Deduction rows fill table 14, the widest table: a serial number plus five sheet columns,
        ' 0 to 4.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            j = i + 2
            With document.Sections(0).Tables(14)
                .AddRow(True, True)
                .Item(j, 0).AddParagraph.AppendText(Val(i + 1).ToString).ApplyCharacterFormat(Format11)
                .Item(j, 1).AddParagraph.AppendText(sprDeduction_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(Format11)
                .Item(j, 2).AddParagraph.AppendText(sprDeduction_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(Format11)
                .Item(j, 3).AddParagraph.AppendText(sprDeduction_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(Format11)
                .Item(j, 4).AddParagraph.AppendText(sprDeduction_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(Format11)
                .Item(j, 5).AddParagraph.AppendText(sprDeduction_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(Format11)
            End With
        Next

        bookmarks.MoveToBookmark("f16PB10TotOthsec")
        bookmarks.InsertText(txtOtherChapVIA.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB11")
        bookmarks.InsertText(txtAgrDed.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB12")
        bookmarks.InsertText(txtTotIncome.Text).ApplyCharacterFormat(Format11)

        ' Tax computation lines, from tax on income through rebate, surcharge, cess and relief to
        ' the final payable or refundable amount. All are copied as displayed.
        bookmarks.MoveToBookmark("f16PB13")
        bookmarks.InsertText(txtTaxOn11.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB14")
        bookmarks.InsertText(txtRebate87A.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB15")
        bookmarks.InsertText(txtTaxAfterRebate.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB16")
        bookmarks.InsertText(txtSurcharge.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB17")
        bookmarks.InsertText(txtEC.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB18")
        bookmarks.InsertText(txtTaxPayble.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB19")
        bookmarks.InsertText(txtRelief.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB20")
        bookmarks.InsertText(txtTaxAfterRelief.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PB21i")
        bookmarks.InsertText(txtTaxDeductedCurrEmployer.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB21ii")
        bookmarks.InsertText(txtTDSPrevEmployer.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PB21iii")
        bookmarks.InsertText(txtTotalTaxDeducted.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PB22")
        bookmarks.InsertText(txtTaxPayableOrRefund.Text).ApplyCharacterFormat(Format11)
        ' The verification block appears twice in the template, so each value is written to a
        ' bookmark and to its "1" twin.
        bookmarks.MoveToBookmark("f16PBName")
        bookmarks.InsertText(txtPersonResponsibleName.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PBName1")
        bookmarks.InsertText(txtPersonResponsibleName.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PBSonOf")
        bookmarks.InsertText(txtSonOrDaughterOf.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PBSonOf1")
        bookmarks.InsertText(txtSonOrDaughterOf.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PBDesi")
        bookmarks.InsertText(txtCapacity.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PBDesi1")
        bookmarks.InsertText(txtCapacity.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PBplace")
        bookmarks.InsertText(txtPlace.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PBplace1")
        bookmarks.InsertText(txtPlace.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PBdate")
        bookmarks.InsertText(mskDate.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PBdate1")
        bookmarks.InsertText(mskDate.Text).ApplyCharacterFormat(Format11)

        bookmarks.MoveToBookmark("f16PBFullName")
        bookmarks.InsertText(txtPersonResponsibleName.Text).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("f16PBFullName1")
        bookmarks.InsertText(txtPersonResponsibleName.Text).ApplyCharacterFormat(Format11)

        ' The total deposited is the numeric sum of the two annexure totals. Val reads the leading
        ' number of each box and treats an empty box as 0, so "1500" and "250" give 1750. The
        ' Double is turned into text when passed to InsertText.
        bookmarks.MoveToBookmark("VerchallanAMT")
        bookmarks.InsertText(Val(txtTotalDepositedI.Text) + Val(txtTotalDepositedII.Text)).ApplyCharacterFormat(Format11)
        bookmarks.MoveToBookmark("VerchallanWORD")
        ' The amount in words is built from the same sum, so figures and words always come from
        ' one value.
        bookmarks.InsertText(AmtToWords(Val(txtTotalDepositedI.Text) + Val(txtTotalDepositedII.Text))).ApplyCharacterFormat(Format11)

        ' The output name joins the PAN, "Form16 AY" and the year with no separator. PAN "P" gives
        ' "PForm16 AY<AY>.docx" in the ITRWord folder under the startup path. That folder must
        ' already exist for the save to succeed.
        document.Save(Application.StartupPath & "\ITRWord\" & txtEmployeePAN.Text & "Form16 AY" & strAY & ".docx")
        ' The document is closed only after saving, so all the inserted content is in the written
        ' file.
        document.Close()

        ' When blnPdf is True the .docx is only saved here. Otherwise the shell opens the saved
        ' file with the application associated with .docx.
        If blnPdf = False Then
            System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\ITRWord\" & txtEmployeePAN.Text & "Form16 AY" & strAY & ".docx"))
        End If

    End Sub
End Class
