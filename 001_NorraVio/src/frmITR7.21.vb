' Prints whichever spread grid the user last clicked on the ITR-7 return form, under a header with
' the assessee name, assessment year, return type and a caption from the active control's Tag. The
' grid and textbox fields declared here belong to the partial form class and are the controls the
' print routine reads. List-style grids print only when their sheet holds at least one non-empty
' row. Amount grids print only when the textbox holding their total parses above zero, and then
' carry that total as a bold footer. Printing depends on activeSpread being set before the menu
' item is used, and on the grid's Name matching one of the Case labels exactly.
Option Strict Off
Option Explicit On

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared Friend WithEvents so handlers anywhere in the partial class can bind with Handles
    ''' clauses; each FpSpread is paired with a SheetView whose NonEmptyRowCount decides below
    ''' whether the grid prints.
    ''' </summary>
    Friend WithEvents sprAuditSec As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherDetailB1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherDetailB1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprAmtAccumulatedDetail As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLNamePY As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLNamePY_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchLAuthorName As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLAuthorName_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchLRelativesName As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLRelativesName_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchLContribution As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLContribution_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchKPartB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchKPartB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchKPartC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchKPartC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchKPartD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchKPartD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchKPartE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchKPartE_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents sprAuditDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAuditDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBusinessActivity As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncChargebleIT3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtTotalTDS16 As System.Windows.Forms.TextBox
    Friend WithEvents sprTDS16 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtTotalSATax As System.Windows.Forms.TextBox
    Friend WithEvents txtSellerTDS As System.Windows.Forms.TextBox
    Friend WithEvents txtTDS16A As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTCS As System.Windows.Forms.TextBox
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHouseProperty As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTenantDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2CoOwnerProp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdFSI As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchdTR As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAG As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAF As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAE As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprITR2SchFAB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchITR2FAA As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Builds one shared header, then picks a gate and a footer by the active grid's name before
    ''' handing the grid to PrintSpreadSheet; a grid that fails its gate is skipped with no message
    ''' to the user.
    ''' </summary>
    Private Sub mnuPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FontStyle As String
        ' Without a grid chosen there is nothing to name-match, so the user is told to click a
        ' sheet first and the routine stops before touching the header.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        Dim headerStr As String
        Dim footerStr As String
        ' The /n codes are Spread print-header line breaks, giving a blank line between each item;
        ' the last line comes from the Tag of whatever control is active when the menu is clicked,
        ' so the caption follows that control and not necessarily the grid.
        headerStr = "/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-7 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Matching is on the Name string, not the object, so a grid renamed in the designer
        ' without updating its Case label falls through; there is no Case Else, and nothing
        ' prints.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                ' NonEmptyRowCount counts rows holding any data, so an untouched grid is skipped;
                ' footerStr is never assigned, so these list grids are passed it without a value.
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprAuditDetails"
                If sprAuditDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprOtherDetailB1"
                If sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprAmtAccumulatedDetail"
                If sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchKPartB"
                If sprSchKPartB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchKPartC"
                If sprSchKPartC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchKPartD"
                If sprSchKPartD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchKPartE"
                If sprSchKPartE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchLAuthorName"
                If sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchLNamePY"
                If sprSchLNamePY_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchLContribution"
                If sprSchLContribution_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprSchLRelativesName"
                If sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprHouseProperty"
                ' Amount grids are gated on their total textbox instead of row count; Val reads
                ' leading digits only, so "4500" gives 4500, an empty box gives 0 and is skipped,
                ' and "1,250" stops at the comma and gives 1.
                If Val(txtHousePropIncome.Text) > 0 Then
                    ' Footer codes set a 9-point font with /fz"9", turn bold on with /fb1 and
                    ' right-align with /r; a total of 4500 yields /fz"9"/fb1/rTotal: 4500, and
                    ' this case alone keeps a space after the colon.
                    FontStyle = "/fz""9""/fb1/r" & "Total: " & txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            ' The other-income grid prints with txtOtherGrossIncome as its footer total, and only
            ' when that total is positive.
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            ' A negative total fails the greater-than-zero test just as zero does, so this grid
            ' never prints with a negative footer.
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            ' Each total textbox pairs with exactly one Case label; moving a total to another
            ' textbox means changing both the test and the footer text here.
            Case "sprAdvanceTax"
                If Val(txtTotalSATax.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtTotalSATax.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            ' The footer is built from the raw textbox text, not the Val result, so whatever
            ' formatting the box shows is what prints.
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtTotalTCS.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            ' The foreign tax relief grid is gated and footed by txtTotTaxOnFSI.
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    FontStyle = "/fz""9""/fb1/r" & "Total:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, headerStr, FontStyle)
                End If
            Case "sprSchBA"
                ' From here the remaining grids return to the row-count gate and pass the same
                ' empty footer.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            ' This label orders its letters differently from its neighbours, so it has to match
            ' the grid's Name exactly as written.
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
            Case "sprTenantDetails"
                ' Tenant details share the rule used for co-owners: they print only when at least
                ' one row holds data.
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerStr, footerStr)
        End Select
    End Sub
End Class
