' Exports the return as an XML file. It picks the dialog's starting folder from the options table
' and proposes a file name built from the PAN, the return type and the assessment year. After
' writing and validating the file, it checks the entered figures and shows every warning in one
' message. Any runtime error goes to a handler that logs and reports it, then leaves the routine.
Option Strict Off
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents cboReturnCode As System.Windows.Forms.ComboBox
    Friend WithEvents cboReturnFurnished As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddAmountReferedtoAccumulatedAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtBankAcNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtSchAITotal As System.Windows.Forms.TextBox
    Friend WithEvents sprSchER_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSchECTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234F As System.Windows.Forms.TextBox

    Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs)
        ' Any runtime error jumps to ErrPart, which logs and reports it and then resumes at
        ' ExitPart, so the handler always returns normally.
        On Error GoTo ErrPart
        ' This flag is cleared before the dialog opens, so it stays False even if the user
        ' cancels.
        blnSaveReturn = False

        Dim SD As New SaveFileDialog()
        If dtOption.Rows.Count > 0 Then
            ' If the option is missing or the folder does not exist, the dialog keeps its default
            ' directory.
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If System.IO.Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString()) Then
                    SD.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString()
                End If
            End If
        End If

        SD.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        SD.FilterIndex = 0
        ' For example, index 1 with PAN ABCDE1234F and AY 2023-24 gives ABCDE1234F7R2023. Indices
        ' 2 and 3 use T and P instead, and any other index uses just 7.
        If cboReturnType.SelectedIndex = 1 Then
            SD.FileName = txtPAN.Text & "7R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 2 Then
            SD.FileName = txtPAN.Text & "7T" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 3 Then
            SD.FileName = txtPAN.Text & "7P" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        Else
            SD.FileName = txtPAN.Text & "7" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        End If
        ' Cancelling exits before strITRFile is set, so the earlier file path is kept.
        If SD.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        strITRFile = SD.FileName
        GenerateXML(SD.FileName)
        CheckXMLFileForValidation(1)

        Dim strWarning As String = ""
        ' An account number of five characters or fewer skips the lookup for other assessees.
        If Len(txtBankAcNumber.Text) > 5 Then
            ' Backslashes and single quotes are doubled before the number goes into the SQL
            ' literal. The current assessee is excluded, so only other assessees sharing this
            ' account are returned.
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in " &
                    "(select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Replace(Trim(txtBankAcNumber.Text), "\", "\\"), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"

            Dim strOtherAssessee As String = Getsqlvalue(strsql, Nothing).ToString
            ' A non-empty name means another assessee already uses this account.
            If strOtherAssessee <> "" Then
                strWarning = "Bank A/C entered for Refund Details is also assign to Assessee.'" & strOtherAssessee & "' please check." & vbNewLine
            End If
        End If
        If Val(txtAddAmountReferedtoAccumulatedAmount.Text) > 0 Then
            strWarning = strWarning & vbNewLine & " Please insure to fill Form 10." & vbNewLine
        End If
        If Val(txtTotalContriFund.Text) = 0 Then strWarning = strWarning & vbNewLine & "It is mandatory to Fill Schedule VC (Voluntary Contributions ) " & vbNewLine
        ' Schedules ER, EC and AI are required only when the section is not 139-4B.
        If cboReturnFurnished.Text <> "139-4B" Then
            ' This reads the ER sheet cell at row index 25, column index 1.
            If sprSchER_Sheet1.Cells(25, 1).Value = 0 Then
                strWarning = strWarning & vbNewLine & "Part B TTI : It is mandatory to Fill Schedule  ER if person is not Political Party or Electoral Trust. " & vbNewLine
            End If
            If Val(txtSchECTotal.Text) = 0 Then strWarning = strWarning & vbNewLine & "Part B TTI : It is mandatory to Fill  EC if person is not Political Party or Electoral Trust. " & vbNewLine
            If Val(txtSchAITotal.Text) = 0 Then strWarning = strWarning & vbNewLine & "Part B TTI : It is mandatory to Fill Schedule AI if person is not Political Party or Electoral Trust. " & vbNewLine
        End If
        If Val(txtTotalIncome.Text) = 0 And cboReturnFurnished.Text = "OTH" Then strWarning = strWarning & vbNewLine & "Part A General Info : Total Income should be greater than Zero if OTH is selected at field Return furnished under section in Schedule Part A General." & vbNewLine

        ' This warning applies only to original returns whose code begins with "12-" and that have
        ' no fee under section 234F.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtInt234F.Text) = 0 Then strWarning = strWarning & " * Return Filed after due date and Fee u/s 234F is not paid." & vbNewLine
        If Val(txtAddAmountReferedtoAccumulatedAmount.Text) <> 0 Then
            strWarning = strWarning & " *Section 11 deductions are claimed in Sr. no. 4 of Part BTI but Form 10BB is not filed on or before filing of the return in case of assesse who is approved u/s 10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via)." & vbNewLine
        End If
        ' All collected warnings appear together in one message box, and nothing is shown if there
        ' are none.
        If strWarning <> "" Then
            MsgBox(strWarning, MsgBoxStyle.Information)
        End If

ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmITR7 - PicGenerateXML_Click")
        ClsError.ReportErrors()
        ' Resume clears the error state and leaves through Exit Sub.
        Resume ExitPart
    End Sub
End Class
