' Copies the foreign-source-income and tax-relief schedule data from two spreadsheet sheets and
' several form controls into named text objects of the Crystal report held in ReportToPreview.
' Every value passes through TPITRMod1.SetCrText, which takes the report, the name of a text
' object and the text to show. The report must already be loaded into ReportToPreview before
' PreviewPage19 runs, because the method only sets values and suppression on objects that are
' already there.
Imports MySql.Data.MySqlClient
Imports System.Security.Permissions
Imports Microsoft.Office.Interop.Word
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one page of the report preview. Field names are built as a prefix plus a row digit
    ''' plus a column digit, so "txtHP" with row 1 and column 3 gives "txtHP13".
    ''' </summary>
    Private Sub PreviewPage19()
        ' With this in place, any failing call is skipped and the next line runs. An example is a
        ' report object name that the report lacks.
        On Error Resume Next
        Dim NewRow1 As Short
        Dim NewRow As Short
        ' Here NewRow1 is only the row digit for the two header fields. The loop below reuses it
        ' as a zero-based sheet row index.
        NewRow1 = 1
        TPITRMod1.SetCrText(ReportToPreview, "txtFSI" + CStr(NewRow1) + "1", sprITR2SchdFSI_Sheet1.Cells(0, 1).Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtFSI" + CStr(NewRow1) + "2", sprITR2SchdFSI_Sheet1.Cells(0, 2).Text)
        ' Column 3 of each sheet row holds the income head. Columns 4 to 8 feed field columns 1 to
        ' 5 of the matching prefix. A row whose head matches none of the four strings is ignored.
        For NewRow1 = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            ' NewRow is set back to 1 on every pass, so each matching row writes to the row-1
            ' fields. A later row with the same head replaces what an earlier one wrote.
            NewRow = 1
            If sprITR2SchdFSI_Sheet1.Cells(NewRow1, 3).Text = "House Property" Then
                TPITRMod1.SetCrText(ReportToPreview, "txtHP" + CStr(NewRow) + "1", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 4).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtHP" + CStr(NewRow) + "2", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 5).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtHP" + CStr(NewRow) + "3", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 6).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtHP" + CStr(NewRow) + "4", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 7).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtHP" + CStr(NewRow) + "5", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(NewRow1, 3).Text = "Business or Profession" Then
                TPITRMod1.SetCrText(ReportToPreview, "txtBP" + CStr(NewRow) + "1", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 4).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtBP" + CStr(NewRow) + "2", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 5).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtBP" + CStr(NewRow) + "3", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 6).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtBP" + CStr(NewRow) + "4", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 7).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtBP" + CStr(NewRow) + "5", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(NewRow1, 3).Text = "Capital Gain" Then
                TPITRMod1.SetCrText(ReportToPreview, "txtCG" + CStr(NewRow) + "1", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 4).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtCG" + CStr(NewRow) + "2", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 5).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtCG" + CStr(NewRow) + "3", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 6).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtCG" + CStr(NewRow) + "4", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 7).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtCG" + CStr(NewRow) + "5", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 8).Text)
            ElseIf sprITR2SchdFSI_Sheet1.Cells(NewRow1, 3).Text = "Other Sources" Then
                TPITRMod1.SetCrText(ReportToPreview, "txtOS" + CStr(NewRow) + "1", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 4).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtOS" + CStr(NewRow) + "2", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 5).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtOS" + CStr(NewRow) + "3", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 6).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtOS" + CStr(NewRow) + "4", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 7).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtOS" + CStr(NewRow) + "5", sprITR2SchdFSI_Sheet1.Cells(NewRow1, 8).Text)
            End If
        Next

        ' With 0 to 4 filled rows, object Text123 is hidden and one row of txtTR fields is filled
        ' per sheet row. For example, 3 rows fill txtTR11 through txtTR35.
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("Text123").ObjectFormat.EnableSuppress = True
            For i As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
                TPITRMod1.SetCrText(ReportToPreview, "txtTR" + (i + 1).ToString + "1", sprITR2SchdTR_Sheet1.Cells(i, 1).Text)
                TPITRMod1.SetCrText(ReportToPreview, "txtTR" + (i + 1).ToString + "2", sprITR2SchdTR_Sheet1.Cells(i, 2).Text)
                ' Val turns the cell values of columns 3 and 4 into numbers. Empty or non-numeric
                ' text becomes 0.
                TPITRMod1.SetCrText(ReportToPreview, "txtTR" + (i + 1).ToString + "3", Val(sprITR2SchdTR_Sheet1.Cells(i, 3).Value))
                TPITRMod1.SetCrText(ReportToPreview, "txtTR" + (i + 1).ToString + "4", Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value))
                TPITRMod1.SetCrText(ReportToPreview, "txtTR" + (i + 1).ToString + "5", sprITR2SchdTR_Sheet1.Cells(i, 5).Text)
            Next
        Else
            ' With 5 or more filled rows, Text123 is shown and no txtTR fields are set here.
            ReportToPreview.ReportDefinition.ReportObjects.Item("Text123").ObjectFormat.EnableSuppress = False
        End If

        ' Val makes an empty or non-numeric text box show as 0. Text2718 and Text2677 below are
        ' passed as raw text instead.
        TPITRMod1.SetCrText(ReportToPreview, "Text2653", Val(txtTotTaxOnFSI.Text))
        TPITRMod1.SetCrText(ReportToPreview, "Text2655", Val(txtTxReliefUS90A.Text))
        TPITRMod1.SetCrText(ReportToPreview, "Text2666", Val(txtTotIncDTAAppl.Text))
        TPITRMod1.SetCrText(ReportToPreview, "Text2670", Val(txtTotIncDTANotAppl.Text))
        TPITRMod1.SetCrText(ReportToPreview, "Text2718", cboTR.Text)
        TPITRMod1.SetCrText(ReportToPreview, "Text2675", Val(txtTotalTaxRefund.Text))
        TPITRMod1.SetCrText(ReportToPreview, "Text2677", txtTaxReliefAY.Text)

    End Sub

End Class
