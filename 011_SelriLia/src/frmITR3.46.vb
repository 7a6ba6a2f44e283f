' Copies values from the form's spreadsheet sheets and text boxes into named text objects of the
' Crystal Reports document held in ReportToPreview, to fill one page of the preview. Every write
' follows the same round trip: read ReportToPreview into a local ReportDocument, call SetCrText
' with a field name and a value, then assign the local back to ReportToPreview. Field names are a
' prefix plus a numeric suffix, which comes either from the row position or is fixed.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the income-chargeable rows and their totals, the exempt-income figures, and the
    ''' per-head rows of the FSI sheet. It returns nothing and only writes report fields through
    ''' SetCrText.
    ''' </summary>
    Private Sub PreviewPage9()

        ' Local handle that each SetCrText call works on before it is assigned back to
        ' ReportToPreview.
        Dim CR1 As ReportDocument
        Dim i As Integer
        ' Slot number used in the FSI field names.
        Dim j As Short

        'Income Chargeble U/S 115BBE
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1

            ' Runs once for each non-empty row of the income-chargeable sheet. Row i maps to
            ' suffix i + 1, so row 0 fills txtSchSI1, txtRate1, txtScheduleSIIncome1 and
            ' txtScheduleSITax1.
            CR1 = ReportToPreview

            SetCrText(CR1, "txtSchSI" & i + 1, sprIncChargebleIT3_Sheet1.Cells(i, 0).Text)
            ReportToPreview = CR1
            ' The marker field for a row is set only when column 0 of that row has text. A row
            ' with a blank first cell still gets its rate, income and tax fields written.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text <> "" Then

                CR1 = ReportToPreview
                SetCrText(CR1, "chk1ScheduleSI" & i + 1, "ü")
                ReportToPreview = CR1
            End If
            CR1 = ReportToPreview
            SetCrText(CR1, "txtRate" & i + 1, sprIncChargebleIT3_Sheet1.Cells(i, 1).Text)
            ReportToPreview = CR1
            CR1 = ReportToPreview
            SetCrText(CR1, "txtScheduleSIIncome" & i + 1, sprIncChargebleIT3_Sheet1.Cells(i, 2).Text)
            ReportToPreview = CR1
            CR1 = ReportToPreview
            SetCrText(CR1, "txtScheduleSITax" & i + 1, sprIncChargebleIT3_Sheet1.Cells(i, 3).Text)
            ReportToPreview = CR1
        Next
        CR1 = ReportToPreview
        ' The two totals always go to the fields with suffix 16, whatever the row count. They come
        ' from the total text boxes, not from sums over the sheet.
        SetCrText(CR1, "txtScheduleSIIncome16", txtSchdSITotal.Text)
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtScheduleSITax16", txtSITAXTotal.Text)
        ReportToPreview = CR1


        CR1 = ReportToPreview
        ' Val turns the box text into a number by reading leading numeric characters. A blank box
        ' gives 0 and "12abc" gives 12, so non-numeric text never reaches the report as text.
        SetCrText(CR1, "txtInterestExmptIncome", Val(txtInterestExmptIncome.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtDividendExmptIncome", Val(txtDividendExmptIncome.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtLTCGExmptIncome", Val(txtLTCGExmptIncome.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtNetAgriIncome", Val(txtNetAgriIncome.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtExpenditureIncome", Val(txtExpenditureIncome.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtUnabsorbedAgriIncome", Val(txtUnabsorbedAgriIncome.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtGrossAgri", Val(txtGrossAgri.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtShareProfitFirm", Val(txtShareProfitFirm.Text))
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtOtherExemptIncome", Val(txtOtherExemptIncome.Text))
        ReportToPreview = CR1

        CR1 = ReportToPreview
        ' The total is read from txtISchEITotal, not added up from the exempt figures above.
        SetCrText(CR1, "txtTotalExemptIncome", Val(txtISchEITotal.Text))
        ReportToPreview = CR1


        CR1 = ReportToPreview
        ' These two fields take columns 1 and 2 of row 0 of the FSI sheet.
        SetCrText(CR1, "txtFSI" & i & "1", sprITR2SchdFSI_Sheet1.Cells(0, 1).Text)
        ReportToPreview = CR1
        CR1 = ReportToPreview
        SetCrText(CR1, "txtFSI" & i & "2", sprITR2SchdFSI_Sheet1.Cells(0, 2).Text)
        ReportToPreview = CR1

        ' Each non-empty FSI row is sent to one group of five fields, chosen by the head name in
        ' column 3. Columns 4 to 8 fill suffixes 1 to 5 after the slot number.
        For i = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            ' j is set to 1 on every pass, so every matching row writes to slot-1 field names. For
            ' example, two "Salary" rows both target txtSal11 to txtSal15.
            j = 1
            ' The head text must equal one of the five literals exactly. A row whose column 3
            ' holds any other text writes nothing.
            If sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Salary" Then
                CR1 = ReportToPreview
                ' With j = 1, this builds the name "txtSal11" from column 4. The following calls
                ' continue through "txtSal15" for column 8.
                SetCrText(CR1, "txtSal" & j & "1", sprITR2SchdFSI_Sheet1.Cells(i, 4).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtSal" & j & "2", sprITR2SchdFSI_Sheet1.Cells(i, 5).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtSal" & j & "3", sprITR2SchdFSI_Sheet1.Cells(i, 6).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtSal" & j & "4", sprITR2SchdFSI_Sheet1.Cells(i, 7).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtSal" & j & "5", sprITR2SchdFSI_Sheet1.Cells(i, 8).Text)
                ReportToPreview = CR1
            ElseIf sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "House Property" Then
                CR1 = ReportToPreview
                SetCrText(CR1, "txtHP" & j & "1", sprITR2SchdFSI_Sheet1.Cells(i, 4).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtHP" & j & "2", sprITR2SchdFSI_Sheet1.Cells(i, 5).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtHP" & j & "3", sprITR2SchdFSI_Sheet1.Cells(i, 6).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtHP" & j & "4", sprITR2SchdFSI_Sheet1.Cells(i, 7).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtHP" & j & "5", sprITR2SchdFSI_Sheet1.Cells(i, 8).Text)
                ReportToPreview = CR1
            ElseIf sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Business or Profession" Then
                CR1 = ReportToPreview
                SetCrText(CR1, "txtBP" & j & "1", sprITR2SchdFSI_Sheet1.Cells(i, 4).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtBP" & j & "2", sprITR2SchdFSI_Sheet1.Cells(i, 5).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtBP" & j & "3", sprITR2SchdFSI_Sheet1.Cells(i, 6).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtBP" & j & "4", sprITR2SchdFSI_Sheet1.Cells(i, 7).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtBP" & j & "5", sprITR2SchdFSI_Sheet1.Cells(i, 8).Text)
                ReportToPreview = CR1
            ElseIf sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Capital Gain" Then
                CR1 = ReportToPreview
                SetCrText(CR1, "txtCG" & j & "1", sprITR2SchdFSI_Sheet1.Cells(i, 4).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtCG" & j & "2", sprITR2SchdFSI_Sheet1.Cells(i, 5).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtCG" & j & "3", sprITR2SchdFSI_Sheet1.Cells(i, 6).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtCG" & j & "4", sprITR2SchdFSI_Sheet1.Cells(i, 7).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtCG" & j & "5", sprITR2SchdFSI_Sheet1.Cells(i, 8).Text)
                ReportToPreview = CR1
            ElseIf sprITR2SchdFSI_Sheet1.Cells(i, 3).Text = "Other Sources" Then
                CR1 = ReportToPreview
                SetCrText(CR1, "txtOS" & j & "1", sprITR2SchdFSI_Sheet1.Cells(i, 4).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtOS" & j & "2", sprITR2SchdFSI_Sheet1.Cells(i, 5).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtOS" & j & "3", sprITR2SchdFSI_Sheet1.Cells(i, 6).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtOS" & j & "4", sprITR2SchdFSI_Sheet1.Cells(i, 7).Text)
                ReportToPreview = CR1
                CR1 = ReportToPreview
                SetCrText(CR1, "txtOS" & j & "5", sprITR2SchdFSI_Sheet1.Cells(i, 8).Text)
                ReportToPreview = CR1
            End If

        Next

    End Sub

End Class
