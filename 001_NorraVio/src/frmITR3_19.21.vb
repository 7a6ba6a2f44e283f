' Part of an ITR-3 return form: it prints whichever spreadsheet grid the user last clicked, keeps
' several income totals in step with their input boxes, grows one grid as the user types into it,
' and starts the return upload in the background. The shared field activeSpread links the pieces:
' the MouseDown handlers set it, and mnuPrint_Click reads it, so the user must click a grid before
' printing. The TextChanged handlers form chains. A change to an agricultural input recomputes
' txtGrossAgri, which copies into txtAgriIncome and then reruns txtDeductionChapVIA_TextChanged.
' Because a write to a watched box fires its handler at once, the order of these writes decides
' what gets recalculated.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Math
Imports DITWebLib
Imports System.Security.Cryptography
Imports System.Web
Imports Syncfusion
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO.Rendering
Imports NorraVio.DITWebServiceCall

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "Print options"

''' <summary>
''' Builds one print header and passes it, with a footer string, to PrintSpreadSheet for the grid in
''' activeSpread. The header and footer strings use FarPoint Spread print codes: "/n" starts a new
''' line, "/fz" with a quoted size sets the font size, "/fb1" turns bold on and "/r" right-aligns
''' the text after it.
''' </summary>
Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click

    ' strfooter is never assigned, so every list-style case below passes Nothing as the footer
    ' argument. strLeft is set only in the cases that print a total.
    Dim strfooter, strLeft, strheader As String
    ' activeSpread stays Nothing until one of the MouseDown handlers runs, so printing before any
    ' grid has been clicked only shows this prompt.
    If activeSpread Is Nothing Then
        MessageBox.Show("Click on sheet after that Click here.")
    Else
        ' Each "/n /n" pair puts blank space between the assessee name, the assessment year and
        ' the form title. The Tag of the focused control is added as a final title line.
        strheader = ("/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-3 /n /n") + Me.ActiveControl.Tag + "/n"
        ' The match is on the control's Name string. Grids that set activeSpread but have no Case
        ' here, such as sprImmovableAsset, sprAOPDetails, sprOSSI and the spr80G grids, print
        ' nothing. The same is true of the Cases with empty bodies, such as sprPLDetails1 and
        ' sprDeduct1.
        Select Case activeSpread.Name

            ' Grid-style cases print only when the sheet has at least one non-empty row. An empty
            ' grid is skipped silently, with no message.
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprPLDetails1"

            Case "sprGoodsTraded"

                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

            Case "sprFinishedProduct"

                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

            Case "sprRawmaterial"


                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

            ' Total-style cases print only when the matching text box parses above zero. Val
            ' returns 0 for blank or non-numeric text, so nothing prints then. For example,
            ' txtSalaryIncome "125000" gives the footer /fz"9"/fb1/rTotal: 125000, a bold, size-9,
            ' right-aligned total.
            Case "sprSalary"
                If Val(txtSalaryIncome.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal: " & txtSalaryIncome.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)

                End If
            Case "sprHouseProperty"
                If Val(txtHousePropIncome.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal: " & txtHousePropIncome.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If
            ' Visual Basic Select Case has no fall-through, so sprSTCG1 and the empty sprSTCG2
            ' case below do nothing and never reach the sprSTCG3 branch.
            Case "sprSTCG1"
            Case "sprSTCG2"

            Case "sprSTCG3"
                If sprITRDetails_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If


            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

            Case "sprDeduct1"

            Case "sprDeduct9"
                If sprDeduct9_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

            Case "sprCGDeduct"
                ' The footer text is built from the same box that gates the print, so the printed
                ' total is the value that was just checked as positive.
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalDeductClaim.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprOSOther"

                If Val(txtOtherGrossIncome.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprO2"

                If Val(txtDTAA.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtOtherGrossIncome.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprSchUD"
                If Val(txtUD1.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtUD1.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalDeduction.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If
            Case "sprSchIFPartenerDetail"
                If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If


            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtSITAXTotal.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            ' Tax-payment grids (advance tax, TDS, TCS) print with their own total boxes as the
            ' footer. A zero total suppresses the print even if the grid has rows.
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalAdvanceTax.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalTDS16.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTDS16A.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtSellerTDS.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotalTCS.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If

            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    strLeft = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1" & "/rTotal:" & txtTotTaxOnFSI.Text
                    Call PrintSpreadSheet(activeSpread, strheader, strLeft)
                End If
            ' From here to the end of the Select, each case is grid-style and is gated on its own
            ' sheet's non-empty row count.
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprMinorIncome"

                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    Call PrintSpreadSheet(activeSpread, strheader, strfooter)
                End If

        End Select
    End If

End Sub
#End Region
''' <summary>
''' Shared by three input boxes, so editing any of them recomputes gross agricultural income as net
''' minus expenditure minus unabsorbed. A negative result is clamped to zero. For example, 50000 -
''' 20000 - 40000 = -10000, which is shown as 0.
''' </summary>
Private Sub txtNetAgriIncome_TextChanged(sender As Object, e As EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
    txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
    ' The first write to txtGrossAgri already fired its TextChanged with the negative value. The
    ' clamp writes "0", which fires it a second time, so txtAgriIncome ends up as 0.
    If Val(txtGrossAgri.Text) < 0 Then
        txtGrossAgri.Text = 0
    End If
End Sub

''' <summary>
''' Copies gross agricultural income into txtAgriIncome, then reruns the Chapter VI-A handler
''' directly. That handler is passed Nothing for sender and e, so it must not read either argument.
''' </summary>
Private Sub txtGrossAgri_TextChanged(sender As Object, e As EventArgs) Handles txtGrossAgri.TextChanged
    txtAgriIncome.Text = txtGrossAgri.Text
    txtDeductionChapVIA_TextChanged(Nothing, Nothing)
End Sub

''' <summary>
''' Copies five values from column index 8 (the ninth column, since FarPoint indexes are zero-based)
''' of rows 1 to 5 of the set-off grid into the five capital-gains rate boxes. Any cell edit
''' rewrites all five boxes, and Val turns non-numeric cell content into 0.
''' </summary>
Private Sub sprCGSetOffLOsses_Change(sender As Object, e As ChangeEventArgs) Handles sprCGSetOffLOsses.Change
    txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
    txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
    txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
    txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
    txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
End Sub

''' <summary>
''' Each MouseDown handler records its grid in activeSpread. This is the only way mnuPrint_Click
''' learns which grid to print, and the value persists until another grid is clicked.
''' </summary>
Private Sub sprImmovableAsset_MouseDown(sender As Object, e As MouseEventArgs) Handles sprImmovableAsset.MouseDown
    activeSpread = sprImmovableAsset
End Sub

Private Sub sprAOPDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAOPDetails.MouseDown
    activeSpread = sprAOPDetails
End Sub

Private Sub sprSchITR2FA4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA4.MouseDown
    activeSpread = sprSchITR2FA4
End Sub

Private Sub sprSchITR2FA3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA3.MouseDown
    activeSpread = sprSchITR2FA3
End Sub

Private Sub spr80GA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GA.MouseDown
    activeSpread = spr80GA
End Sub

Private Sub spr80GB_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GB.MouseDown
    activeSpread = spr80GB
End Sub

Private Sub spr80GC_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GC.MouseDown
    activeSpread = spr80GC
End Sub

Private Sub spr80GD_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GD.MouseDown
    activeSpread = spr80GD
End Sub

Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
    activeSpread = sprAdvanceTax
End Sub

Private Sub sprAuditSec_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditSec.MouseDown
    activeSpread = sprAuditSec
End Sub

Private Sub sprBusinessActivity_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusinessActivity.MouseDown
    activeSpread = sprBusinessActivity
End Sub

Private Sub sprDeduct9_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct9.MouseDown
    activeSpread = sprDeduct9
End Sub

Private Sub sprFinishedProduct_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFinishedProduct.MouseDown
    activeSpread = sprFinishedProduct
End Sub

Private Sub sprGoodsTraded_MouseDown(sender As Object, e As MouseEventArgs) Handles sprGoodsTraded.MouseDown
    activeSpread = sprGoodsTraded
End Sub

Private Sub sprHouseProperty_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHouseProperty.MouseDown
    activeSpread = sprHouseProperty
End Sub

Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
    activeSpread = sprIncChargebleIT3
End Sub

Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
    activeSpread = sprITR2CoOwnerProp
End Sub

''' <summary>
''' Setting activeSpread here makes sprITR2SchdTR printable with txtTotTaxOnFSI as its footer total.
''' </summary>
Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
    activeSpread = sprITR2SchdTR
End Sub

Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
    activeSpread = sprITR2SchFAB
End Sub

Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
    activeSpread = sprITR2SchFAC
End Sub
''' <summary>
''' Shared by four boxes, so a change to any of them resums business income. For example, 100000 + 0
''' + 25000 + 5000 = 130000. There is no clamp here, so a negative entry lowers the total.
''' </summary>
Private Sub txtPGFromBusiness_TextChanged(sender As Object, e As EventArgs) Handles txtPFFromSpecifiedBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txtPGFromBusiness.TextChanged, txtBP115BBF.TextChanged
    txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txtBP115BBF.Text)

End Sub

Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAD.MouseDown
    activeSpread = sprITR2SchFAD
End Sub

Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAE.MouseDown
    activeSpread = sprITR2SchFAE
End Sub

Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAF.MouseDown
    activeSpread = sprITR2SchFAF
End Sub

Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
    activeSpread = sprITR2SchFAG
End Sub

Private Sub sprMinorIncome_MouseDown(sender As Object, e As MouseEventArgs) Handles sprMinorIncome.MouseDown
    activeSpread = sprMinorIncome
End Sub
Private Sub sprOSOther_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOSOther.MouseDown
    activeSpread = sprOSOther
End Sub

Private Sub sprOSSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOSSI.MouseDown
    activeSpread = sprOSSI
End Sub

''' <summary>
''' sprOS2 is recorded as active, but the print Select has no "sprOS2" case, so printing does
''' nothing while this grid is active.
''' </summary>
Private Sub sprOS2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOS2.MouseDown
    activeSpread = sprOS2
End Sub

Private Sub sprRawmaterial_MouseDown(sender As Object, e As MouseEventArgs) Handles sprRawmaterial.MouseDown
    activeSpread = sprRawmaterial
End Sub

Private Sub sprSalary_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSalary.MouseDown
    activeSpread = sprSalary
End Sub

Private Sub sprSch10AA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSch10AA.MouseDown
    activeSpread = sprSch10AA
End Sub

Private Sub sprSchBA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchBA.MouseDown
    activeSpread = sprSchBA
End Sub

Private Sub sprSchIFPartenerDetail_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchIFPartenerDetail.MouseDown
    activeSpread = sprSchIFPartenerDetail
End Sub

Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
    activeSpread = sprSchITR2FAA
End Sub

Private Sub sprSchUD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchUD.MouseDown
    activeSpread = sprSchUD
End Sub

Private Sub sprSTCG4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG4.MouseDown
    activeSpread = sprSTCG4
End Sub

Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
    activeSpread = sprTCS
End Sub

Private Sub sprTDS16_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16.MouseDown
    activeSpread = sprTDS16
End Sub

Private Sub sprTDS16A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16A.MouseDown
    activeSpread = sprTDS16A
End Sub

Private Sub sprTDS26QB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS26QB.MouseDown
    activeSpread = sprTDS26QB
End Sub

''' <summary>
''' With sprTenantDetails active, printing requires at least one non-empty row in its sheet.
''' </summary>
Private Sub sprTenantDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTenantDetails.MouseDown
    activeSpread = sprTenantDetails
End Sub
Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
    activeSpread = sprITR2SchdFSI
End Sub

''' <summary>
''' FarPoint raises Advance when the user tabs or moves past the last cell. AdvanceNext is True for
''' forward movement, so a new row is added and entry can continue. Moving backward past the first
''' cell adds nothing.
''' </summary>
Private Sub sprSchBA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchBA.Advance
    If e.AdvanceNext Then
        sprSchBA_Sheet1.RowCount += 1
    End If
End Sub

''' <summary>
''' Mirrors the allowable total into txtDeductionChapVIA. That write fires
''' txtDeductionChapVIA_TextChanged, the same recalculation that txtGrossAgri_TextChanged triggers
''' by direct call.
''' </summary>
Private Sub txtTotalDeductionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeductionAllowable.TextChanged
    txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
End Sub

''' <summary>
''' The upload runs on a BackgroundWorker so the form keeps responding while it works.
''' bwDitLogin_DoWork runs on a worker thread and so must not touch controls directly.
''' RunWorkerCompleted is raised back on the thread that started the worker, which here is the UI
''' thread. No reference to the worker is kept after it starts.
''' </summary>
Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
    Dim bw As New System.ComponentModel.BackgroundWorker
    AddHandler bw.DoWork, AddressOf bwDitLogin_DoWork
    AddHandler bw.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
    bw.RunWorkerAsync()
End Sub
''' <summary>
''' Rounds the typed refund through RoundNumberToNearest10 and then Math.Round, and writes the
''' result back. Writing Text inside its own TextChanged handler raises this handler again with the
''' rounded value.
''' </summary>
Private Sub txtRefund_TextChanged(sender As Object, e As EventArgs) Handles txtRefund.TextChanged
    txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
End Sub


End Class
