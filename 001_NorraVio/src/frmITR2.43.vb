' Event handlers for the frmITR2 form: they print whichever grid the user last clicked, keep total
' and summary text boxes in step with grid and text-box edits, set toolbar tooltips, and open
' other forms or web pages. Grid MouseDown handlers store the clicked grid in activeSpread, and
' mnuPrint_Click reads it later, so a grid must be clicked before printing. Totals flow in chains:
' a grid Change handler writes a total box, and that box's TextChanged handler then updates
' further boxes, such as the TDS pieces feeding txtTDSPaid. Option Strict Off lets numbers be
' assigned straight to Text properties throughout.
Option Strict Off
Option Explicit On

Imports NorraVio.DITUtility
Imports DITUtility.DITCommon
Imports System.IO
Imports FarPoint.Win.Spread
Imports Syncfusion.DocIO.DLS
Imports System.ComponentModel
Imports System.Data.OleDb

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form
#Region "Controls"
    ''' <summary>
    ''' Prints the grid held in activeSpread, adding a header with the assessee's name and
    ''' assessment year. Total-backed grids print only when their total box parses above zero, and
    ''' the total is printed as a footer line. Row-backed grids print only when their sheet has any
    ''' non-empty row, and they have no footer.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        Dim StrTotal As String

        ' activeSpread is set only by grid MouseDown handlers, so it stays Nothing until the user
        ' clicks a grid.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        ' The slash sequences are FarPoint print codes for new lines. ActiveControl.Tag supplies a
        ' caption for the control that has focus, which is normally the grid just clicked.
        Dim StrHeader As String = ("/n " & "/n " & "Assessee Name : " & txtFullName.Text & "/n " & "/n " & "A. Y.  : " & txtAY.Text & "/n " & "/n " & "Return of Income : ITR-3 " & "/n " & "/n") + ActiveControl.Tag + "/n"

        ' The case is chosen by the grid's Name string, so renaming a grid control silently drops
        ' it from printing.
        Select Case activeSpread.Name

            ' Unlike the other total-backed grids, the salary grid prints even when its total is
            ' zero or blank. In that case StrTotal is never assigned and the sheet prints without
            ' a total line.
            Case "sprSalary"
                If Val(txtSalaryIncome.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal: " & txtSalaryIncome.Text
                End If
                PrintSpreadSheet(activeSpread, StrHeader, StrTotal)

            ' Pattern for each total-backed case: Val reads only the leading numeric part of the
            ' text, so a blank box gives 0 and nothing prints. Example: "1500" gives 1500, which
            ' is above 0, so a right-aligned bold size-9 "Total:" line is added.
            Case "sprHouseProperty"
                If Val(txtHousePropIncome.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal: " & txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDTAA"
                If Val(txtDTAA.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtDTAA.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    StrTotal = "/fz""9""/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            ' Pattern for each row-backed case: only the sheet's non-empty row count decides
            ' whether to print, and StrTotal is passed unassigned.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, StrHeader, StrTotal)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Recomputes txtDTAA as the sum of column 1 over the non-empty rows of sprOS2 after any cell
    ''' edit. The running total is kept in the text box itself between passes.
    ''' </summary>
    Private Sub spros2_Change(sender As Object, e As ChangeEventArgs) Handles sprOS2.Change

        Dim k As Short
        ' The reset is needed because the loop adds onto the box's current value. Example: cells
        ' 100 and 250 give 0, then 100, then 350.
        txtDTAA.Text = 0
        ' A sheet with no rows skips the loop and leaves 0. Empty or non-numeric cells add 0
        ' through Val.
        For k = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(k, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Splits the balance between liability and taxes paid into payable or refund, keeping the
    ''' other at 0. txtAggregateLiability_TextChanged repeats the same logic, so both handlers must
    ''' change together.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged

        ' Example: liability 1000 and paid 400 leave 600, so payable is set from 600 and refund is
        ' 0. When the two are equal, the Else branch sets refund from 0 and payable to 0.
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            ' The difference goes through RoundNumberToNearest10 and then Math.Round before
            ' display.
            txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)))
            txtRefund.Text = 0
        Else
            ' Here the subtraction is reversed so the refund is computed from paid minus
            ' liability, not from a negative value.
            txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)))
            txtTaxPayable.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the allowable deduction total into the Chapter VI-A box. Blank text becomes 0.
    ''' </summary>
    Private Sub txtTotalDeductionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        txtDeductionChapVIA.Text = Val(txtTotalDeductionAllowable.Text)
    End Sub

    ''' <summary>
    ''' One handler serves all three TDS boxes, so txtTDSPaid is re-summed whenever any of them
    ''' changes. Example: 500 + 0 + 250 gives 750.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' Copies the TCS total into the TCS-paid box, turning blank text into 0.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' Tooltips are assigned on each hover instead of once at load. The bracketed keys name the
    ''' function-key shortcuts.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    ''' <summary>
    ''' DBPath is read at hover time, so the tooltip shows the folder under the path that is current
    ''' at that moment.
    ''' </summary>
    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs) Handles PicSave.MouseEnter
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    ''' <summary>
    ''' Enables the representative's name, address and PAN inputs. Nothing in these handlers
    ''' disables them again.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(sender As Object, e As EventArgs) Handles rdoYes.CheckedChanged
        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows frmITR80C and brings it to the front, so a second click reuses the open form.
    ''' </summary>
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub

    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        ' Process.Start opens the document in the system's default handler for the address.
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    Private Sub Label112_Click(sender As Object, e As EventArgs) Handles Label112.Click
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-2/ITR_2_Rules_AY_2018-19_V1.1.pdf")
    End Sub

    ''' <summary>
    ''' Same payable and refund split as txtTotalTaxesPaid_TextChanged, triggered from the liability
    ''' side so either input updates both outputs.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtAggregateLiability.TextChanged
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)))
            txtRefund.Text = 0
        Else
            txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)))
            txtTaxPayable.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' When the user moves forward past the grid's end, one blank row is added at the non-empty row
    ''' count. This gives room for the next entry.
    ''' </summary>
    Private Sub sprPTI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the two schedule totals, summing column 4 into the income box and column 5 into the
    ''' TDS box. Both are reset to 0 first because the sums accumulate in the boxes.
    ''' </summary>
    Private Sub sprPTI_Change(sender As Object, e As ChangeEventArgs) Handles sprPTI.Change
        Dim i As Short
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        ' The loop counter is a Short, so row indexes must stay within its range.
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(i, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    Private Sub sprPTI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPTI.MouseDown
        ' Records this grid as the one mnuPrint_Click will look up by name.
        activeSpread = sprPTI
    End Sub
#End Region

    ''' <summary>
    ''' Fills frmWebBrowser's labels with the login details (date of birth, an ITR code, the stored
    ''' e-filing password, PAN as user ID and full name) before showing the form.
    ''' </summary>
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click

        frmWebBrowser.lblDOB.Text = mskDOB.Text
        ' This is an ordinal string comparison of the assessment-year text, so it works only while
        ' labels share one fixed-width format. The code is 1 or 2 for later years and 3 or 4 for
        ' earlier ones, with the odd value for HUF status.
        If strAY >= "2017-18" Then
            If cboStatus.Text = "HUF" Then
                frmWebBrowser.lblITR.Text = 1
            Else
                frmWebBrowser.lblITR.Text = 2
            End If
        Else
            If cboStatus.Text = "HUF" Then
                frmWebBrowser.lblITR.Text = 3
            Else
                frmWebBrowser.lblITR.Text = 4
            End If
        End If
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim removes only outer spaces, so an empty middle name leaves two spaces between the
        ' first and last names.
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    ''' <summary>
    ''' Runs the login work on a BackgroundWorker so the form stays responsive. Its completion
    ''' handler is raised back on the UI thread because the worker is started from a UI event.
    ''' </summary>
    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim bwDitLogin As New BackgroundWorker
        AddHandler bwDitLogin.DoWork, New DoWorkEventHandler(AddressOf bwDitLogin_DoWork)
        AddHandler bwDitLogin.RunWorkerCompleted, New RunWorkerCompletedEventHandler(AddressOf bwDitLogin_RunWorkerCompleted)
        ' The worker is held only in a local variable, and its added handlers keep it reachable
        ' while it runs.
        bwDitLogin.RunWorkerAsync()
    End Sub

End Class
