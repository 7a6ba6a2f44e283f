' Prints whichever schedule grid on this ITR-6 form the user last clicked, fills the auditor
' fields from the master table, and jumps from a validation list to the tab that holds a flagged
' entry. The grid to print is kept in the shared activeSpread field, which mouse-down handlers
' such as sprBSDetails_MouseDown set. A grid must therefore be clicked before the print menu does
' anything. Printing builds a header from the assessee name, the assessment year and the focused
' control's Tag, then passes the grid, the header and an optional total footer to
' PrintSpreadSheet. The auditor lookup sends a query built from the combo text through
' Connect.GetTable.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    
    ''' <summary>
    ''' Each Select Case branch prints only when its grid has something to show. Some branches judge
    ''' this by the sheet's NonEmptyRowCount and others by whether a related total textbox is
    ''' positive. A grid whose name is not listed here is silently not printed.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click

        ' UnderLine stays Nothing unless a branch builds a total footer, so most grids go to
        ' PrintSpreadSheet with no footer.
        Dim UnderLine As String

        ' activeSpread remains Nothing until some grid's MouseDown handler has run, so this guard
        ' asks the user to click a sheet first.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If

        Dim Header As String
        ' Each "/n" is a line break in the Spread print header, giving blank lines between name,
        ' year and form title, and the focused control's Tag adds the section caption on the last
        ' line.
        Header = ("/n /n" & " Assessee Name : " & txtFullName.Text & "/n /n" & " A. Y.  : " & txtAY.Text & "/n /n" & " Return of Income : ITR-6 /n /n") + ActiveControl.Tag + "/n"


        ' Branches match on the grid's control Name, so renaming a grid in the designer drops it
        ' from printing without any error.
        Select Case activeSpread.Name
            Case "sprAuditSec"
                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprHoldingStatus"
                If sprHoldingStatus_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprBusiness"
                If sprBusiness_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprKeyPersons"
                If sprKeyPersons_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprShareHolder"
                If sprShareHolder_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprBusinessActivity"
                If sprBusinessActivity_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprBSDetails"
                If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprPLDetails1"
                If sprPLDetails1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprPLDetails2"
                If sprPLDetails2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprPLDetails3"
                If sprPLDetails3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprPLDetails4"
                If sprPLDetails4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprGoodsTraded"
                If sprGoodsTraded_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprFinishedProduct"
                If sprFinishedProduct_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprRawmaterial"
                If sprRawmaterial_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprHouseProperty"
                ' Val reads the leading number of the text: "12500" gives 12500 and prints, while
                ' blank text gives 0 and skips printing even if the grid has rows.
                If Val(txtHousePropIncome.Text) > 0 Then
                    ' Footer print codes: /fz"9" sets size 9, /fb1 turns bold on, /r right-aligns.
                    ' For 12500 the footer reads /fz"9"/fb1/rTotal: 12500, and this branch alone
                    ' keeps a space after the colon.
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal: " & txtHousePropIncome.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprSTCG3"
                If sprSTCG3_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprSTCG4"
                If sprSTCG4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotalDeductClaim.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtOtherGrossIncome.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprOS2"
                If Val(txtDTAA.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtOtherGrossIncome.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprSchUD"
                ' sprSchUD is gated on txtUD3 but builds no footer, so UnderLine is still Nothing
                ' here.
                If Val(txtUD3.Text) > 0 Then
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotalDeduction.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtElgAmtTotal80GA.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtElgAmtTotal80GB.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtElgAmtTotal80GC.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtElgAmtTotal80GD.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtSITAXTotal.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotalAdvanceTax.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTDS16A.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtSellerTDS.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprTCS"
                If Val(txtTotalTCS.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotalTCS.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprSch10A"
                ' This branch is gated on rows rather than on the total, so the footer shows
                ' whatever txtTotalSch10A holds, blank included.
                If sprSch10A_Sheet1.NonEmptyRowCount > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotalSch10A.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprSch10AA"
                If Val(txtTotalSch10AA.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotalSch10AA.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    UnderLine = ("/fz" & """" & 9 & """" & "/fb1" & "/rTotal:" & txtTotTaxOnFSI.Text)
                    PrintSpreadSheet(activeSpread, Header, UnderLine)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprAOPShare"
                If sprAOPShare_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprBP1"
                If sprBP1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)
            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, Header, UnderLine)

        End Select
    End Sub


    ''' <summary>
    ''' Records this grid as the one mnuPrint_Click will print; any grid meant to be printable needs
    ''' a handler like this one.
    ''' </summary>
    Private Sub sprBSDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBSDetails.MouseDown
        activeSpread = sprBSDetails
    End Sub

    ''' <summary>
    ''' Choosing an auditor copies membership number, PAN and firm name from the first matching
    ''' master row into the audit fields.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim dt As New DataTable

        ' Single quotes are doubled so that a name such as A'B & Co stays inside the SQL literal
        ' as A''B & Co, and backslashes are doubled as well. Col17 is the column compared with the
        ' chosen name.
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & txtAuditorName.Text.Replace("\", "\\").Replace("'", "''") & "'"
        dt = Connect.GetTable(strsql)
        ' With no matching row the fields keep their old values. With several matches only the
        ' first row is used.
        If dt.Rows.Count > 0 Then
            ' IIf turns a DBNull column into an empty string before it is assigned, and the
            ' assignment reads Col11 here, Col4 for the PAN and Col5 for the firm name.
            txtAuditorMembershipNo.Text = IIf(IsDBNull(dt.Rows(0).Item("Col11")), "", dt.Rows(0).Item("Col11"))
            mskAuditorPAN.Text = IIf(IsDBNull(dt.Rows(0).Item("Col4")), "", dt.Rows(0).Item("Col4"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(dt.Rows(0).Item("Col5")), "", dt.Rows(0).Item("Col5"))
            ' Both dates are cleared on every auditor change, so dates entered for a previous
            ' auditor do not carry over to the new one.
            mskFurnishingDate.Text = ""
            mskDateofAuditReport1.Text = ""

        End If


    End Sub

    ''' <summary>
    ''' Only rows whose column-1 cell carries a Tag are treated as links. For those rows, the
    ''' column-0 cell's Tag is used as the name of the tab page to select.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)

            Dim ctl As New Control
            ctl.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            ctl.Focus()
        End If
    End Sub

End Class
