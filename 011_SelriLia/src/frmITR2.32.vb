' Fills the Crystal Reports preview document held in ReportToPreview with values from the form's
' Schedule FSI, TR and 5A spreadsheet grids and other input controls. PreviewPage11 walks each
' grid's non-empty rows and builds report field names by joining a prefix with row and column
' digits. It then passes each name and its cell value to SetCrText. For Schedule TR, the row count
' decides whether rows are printed one by one or only the txtTR object and totals appear. Schedule
' 5A is filled only when its combo reads Yes.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Preview Print Sch FSI to Sch OS Sch TR"
    ''' <summary>
    ''' With On Error Resume Next below, any step that fails (for example a missing report section
    ''' or object) is skipped, and the rest of the page is still filled.
    ''' </summary>
    Private Sub PreviewPage11()
        On Error Resume Next
        Dim Cnt As Short
        Dim Component As Short
        Dim J As Integer

        '***Code for Schedule FSI Print
        SetCrText(ReportToPreview, "txtFSI" & Cnt & "1", sprITR2SchdFSI_Sheet1.Cells(0, 1).Text)
        SetCrText(ReportToPreview, "txtFSI" & Cnt & "2", sprITR2SchdFSI_Sheet1.Cells(0, 2).Text)
        For Cnt = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            ' Component stays 1 for every row, so each income head maps to one fixed set of five
            ' fields. For example, a Salary row fills txtSal11 to txtSal15 from columns 4 to 8,
            ' and another Salary row writes those same fields again.
            Component = 1
            ' Column 3 holds the income head. Rows whose text matches none of the five exact
            ' strings are passed over.
            If sprITR2SchdFSI_Sheet1.Cells(Cnt, 3).Text = "Salary" Then
                SetCrText(ReportToPreview, "txtSal" & Component & "1", sprITR2SchdFSI_Sheet1.Cells(Cnt, 4).Text)
                SetCrText(ReportToPreview, "txtSal" & Component & "2", sprITR2SchdFSI_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txtSal" & Component & "3", sprITR2SchdFSI_Sheet1.Cells(Cnt, 6).Text)
                SetCrText(ReportToPreview, "txtSal" & Component & "4", sprITR2SchdFSI_Sheet1.Cells(Cnt, 7).Text)
                SetCrText(ReportToPreview, "txtSal" & Component & "5", sprITR2SchdFSI_Sheet1.Cells(Cnt, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(Cnt, 3).Text = "House Property" Then
                SetCrText(ReportToPreview, "txtHP" & Component & "1", sprITR2SchdFSI_Sheet1.Cells(Cnt, 4).Text)
                SetCrText(ReportToPreview, "txtHP" & Component & "2", sprITR2SchdFSI_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txtHP" & Component & "3", sprITR2SchdFSI_Sheet1.Cells(Cnt, 6).Text)
                SetCrText(ReportToPreview, "txtHP" & Component & "4", sprITR2SchdFSI_Sheet1.Cells(Cnt, 7).Text)
                SetCrText(ReportToPreview, "txtHP" & Component & "5", sprITR2SchdFSI_Sheet1.Cells(Cnt, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(Cnt, 3).Text = "Business or Profession" Then
                SetCrText(ReportToPreview, "txtBP" & Component & "1", sprITR2SchdFSI_Sheet1.Cells(Cnt, 4).Text)
                SetCrText(ReportToPreview, "txtBP" & Component & "2", sprITR2SchdFSI_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txtBP" & Component & "3", sprITR2SchdFSI_Sheet1.Cells(Cnt, 6).Text)
                SetCrText(ReportToPreview, "txtBP" & Component & "4", sprITR2SchdFSI_Sheet1.Cells(Cnt, 7).Text)
                SetCrText(ReportToPreview, "txtBP" & Component & "5", sprITR2SchdFSI_Sheet1.Cells(Cnt, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(Cnt, 3).Text = "Capital Gain" Then
                SetCrText(ReportToPreview, "txtCG" & Component & "1", sprITR2SchdFSI_Sheet1.Cells(Cnt, 4).Text)
                SetCrText(ReportToPreview, "txtCG" & Component & "2", sprITR2SchdFSI_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txtCG" & Component & "3", sprITR2SchdFSI_Sheet1.Cells(Cnt, 6).Text)
                SetCrText(ReportToPreview, "txtCG" & Component & "4", sprITR2SchdFSI_Sheet1.Cells(Cnt, 7).Text)
                SetCrText(ReportToPreview, "txtCG" & Component & "5", sprITR2SchdFSI_Sheet1.Cells(Cnt, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(Cnt, 3).Text = "Other Sources" Then
                SetCrText(ReportToPreview, "txtOS" & Component & "1", sprITR2SchdFSI_Sheet1.Cells(Cnt, 4).Text)
                SetCrText(ReportToPreview, "txtOS" & Component & "2", sprITR2SchdFSI_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txtOS" & Component & "3", sprITR2SchdFSI_Sheet1.Cells(Cnt, 6).Text)
                SetCrText(ReportToPreview, "txtOS" & Component & "4", sprITR2SchdFSI_Sheet1.Cells(Cnt, 7).Text)
                SetCrText(ReportToPreview, "txtOS" & Component & "5", sprITR2SchdFSI_Sheet1.Cells(Cnt, 8).Text)
            End If
        Next

        '***Code for Schedule TR Print
        Dim J2, J3 As Integer
        ' Fewer than five rows are printed item by item, with row J going to txtTR(J+1)1 through
        ' txtTR(J+1)5. For example, three rows fill txtTR11 to txtTR35. The txtTR object in
        ' DetailSection31 is hidden in that case and shown otherwise.
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtTR").ObjectFormat.EnableSuppress = True
            For J = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtTR" & (J + 1).ToString & "1", sprITR2SchdTR_Sheet1.Cells(J, 1).Text)
                SetCrText(ReportToPreview, "txtTR" & (J + 1).ToString & "2", sprITR2SchdTR_Sheet1.Cells(J, 2).Text)
                ' Val turns a blank or non-numeric amount into 0, so these two amount columns
                ' print a number rather than empty text.
                SetCrText(ReportToPreview, "txtTR" & (J + 1).ToString & "3", Val(sprITR2SchdTR_Sheet1.Cells(J, 3).Value))
                SetCrText(ReportToPreview, "txtTR" & (J + 1).ToString & "4", Val(sprITR2SchdTR_Sheet1.Cells(J, 4).Value))
                SetCrText(ReportToPreview, "txtTR" & (J + 1).ToString & "5", sprITR2SchdTR_Sheet1.Cells(J, 5).Text)
            Next
        Else
            ' With five or more rows, no grid rows are copied; only the txtTR object and the
            ' totals appear.
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtTR").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtTRTotal1", Val(txtTotTaxOnFSI.Text))
            SetCrText(ReportToPreview, "txtTRTotal2", Val(txtTxReliefUS90A.Text))
            SetCrText(ReportToPreview, "txtTR3TotalTaxesPaid", Val(txtTotIncDTAAppl.Text))
            SetCrText(ReportToPreview, "txtTR4TotalTaxesPaid", Val(txtTotIncDTANotAppl.Text))
            ' Index 0 marks the Yes box and index 1 marks the No box. Any other index, including
            ' no selection, marks neither.
            If cboTR.SelectedIndex = 0 Then
                SetCrText(ReportToPreview, "chk4Yes", "ü")
            ElseIf cboTR.SelectedIndex = 1 Then
                SetCrText(ReportToPreview, "chk4No", "ü")
            End If
            SetCrText(ReportToPreview, "txtAmtTaxRefunded", Val(txtTotalTaxRefund.Text))
            SetCrText(ReportToPreview, "txtTRAY", txtTaxReliefAY.Text)
        End If
        ' The totals, Yes/No mark, refund amount and relief year are written here again after the
        ' branch. As a result they are filled whichever way the row count went.
        SetCrText(ReportToPreview, "txtTRTotal1", Val(txtTotTaxOnFSI.Text))
        SetCrText(ReportToPreview, "txtTRTotal2", Val(txtTxReliefUS90A.Text))
        SetCrText(ReportToPreview, "txtTR3TotalTaxesPaid", Val(txtTotIncDTAAppl.Text))
        SetCrText(ReportToPreview, "txtTR4TotalTaxesPaid", Val(txtTotIncDTANotAppl.Text))
        If cboTR.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "chk4Yes", "ü")
        ElseIf cboTR.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "chk4No", "ü")
        End If
        SetCrText(ReportToPreview, "txtAmtTaxRefunded", Val(txtTotalTaxRefund.Text))
        SetCrText(ReportToPreview, "txtTRAY", txtTaxReliefAY.Text)

        '***Code for Schedule 5A Print
        If cboSch5A.Text = "Yes" Then
            ' Rows 0 and 1 of column 2 carry the spouse's name and PAN. Row 2 is not read by this
            ' code.
            SetCrText(ReportToPreview, "txtsch5ANameofSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            SetCrText(ReportToPreview, "txtsch5APANofSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)
            ' Amounts start at grid row 3 and column 2, and the field name joins the shifted row
            ' and column numbers. For example, row 3 column 2 gives txtSch5A11, and row 4 column 3
            ' gives txtSch5A22.
            For J2 = 3 To sprITR2Sch5A_Sheet1.NonEmptyRowCount - 1
                For J3 = 2 To sprITR2Sch5A_Sheet1.NonEmptyColumnCount - 1
                    SetCrText(ReportToPreview, "txtSch5A" & (J2 - 2).ToString & (J3 - 1).ToString, Val(sprITR2Sch5A_Sheet1.Cells(J2, J3).Value))
                Next
            Next
        End If
    End Sub
#End Region
End Class
