Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Handlers of frmITR317's events that its code never joined (EVENTS.md), taken from the sibling ITR forms that hold them.
Partial Class frmITR317

    ' From frmITR3 (frmITR3.38.vb).
    ''' <summary>
    ''' Prints the last-clicked worksheet with a header of assessee name, assessment year and sheet
    ''' title. Sheets tied to a total text box print only when that total is positive, with the
    ''' total as footer. Other schedules print only when they hold at least one non-empty row.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        ' Preview acts on the spread last clicked. Until one is set, the user is told to click a
        ' sheet first and nothing prints.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        Dim headerLine As String
        Dim footerLine As String
        ' In FarPoint print headers "/n" starts a new line, so each item sits on its own line with
        ' blank lines between. The sheet title is the Tag of the form's focused control, not of
        ' activeSpread.
        headerLine = "/n /n " + "Assessee Name : " + txtFullName.Text + "/n /n " + "A. Y.  : " + txtAY.Text + "/n /n " + "Return of Income : ITR-3" + " /n /n" + Me.ActiveControl.Tag + "/n"


        ' Sheets are matched by control Name as a string. Renaming a spread control makes it fall
        ' through to Case Else and print nothing.
        Select Case activeSpread.Name
            Case "sprSalary"
                ' The salary sheet always prints, whatever its total. The check only decides
                ' whether a footer is added, so a zero or blank salary total prints with no
                ' footer.
                If Val(txtSalaryIncome.Text) > 0 Then footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtSalaryIncome.Text
                PrintSpreadSheet(activeSpread, headerLine, footerLine)
            Case "sprHouseProperty"
                ' Val reads only the leading number of the text. A blank total gives 0 and skips
                ' printing, and "12,500" reads as 12, which still prints. The same rule holds for
                ' every total case below. A zero or negative total prints nothing and shows no
                ' message.
                If Val(txtHousePropIncome.Text) > 0 Then
                    ' "/fz" with the quoted 9 sets a 9-point font, "/fb1" turns bold on and "/r"
                    ' right-aligns what follows, so the total prints bold at the right of the
                    ' footer.
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal: " & txtHousePropIncome.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If
            Case "sprCGDeduct"
                If Val(txtTotalDeductClaim.Text) > 0 Then
                    ' From here on the footer reads "Total:" with no space after the colon, unlike
                    ' the salary and house property footers.
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeductClaim.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If
            Case "sprOSOther"
                If Val(txtOtherGrossIncome.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtOtherGrossIncome.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If
            Case "sprDTAA"
                If Val(txtDTAA.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtDTAA.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprDeduction"
                If Val(txtTotalDeduction.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalDeduction.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "spr80GA"
                If Val(txtElgAmtTotal80GA.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GA.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If
            Case "spr80GB"
                If Val(txtElgAmtTotal80GB.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GB.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "spr80GC"
                If Val(txtElgAmtTotal80GC.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GC.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "spr80GD"
                If Val(txtElgAmtTotal80GD.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtElgAmtTotal80GD.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprIncChargebleIT3"
                If Val(txtSITAXTotal.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSITAXTotal.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprAdvanceTax"
                If Val(txtTotalAdvanceTax.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalAdvanceTax.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If


            Case "sprTDS16"
                If Val(txtTotalTDS16.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotalTDS16.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprTDS16A"
                If Val(txtTDS16A.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTDS16A.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprTDS26QB"
                If Val(txtSellerTDS.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtSellerTDS.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprITR2SchdTR"
                If Val(txtTotTaxOnFSI.Text) > 0 Then
                    footerLine = "/fz" & Chr(34) & "9" & Chr(34) & "/fb1/rTotal:" & txtTotTaxOnFSI.Text
                    PrintSpreadSheet(activeSpread, headerLine, footerLine)
                End If

            Case "sprSchBA"
                ' These schedules have no total. footerLine is never assigned on this path, so
                ' they print with no footer. The row check reads the named _Sheet1 field, not
                ' activeSpread, so each field must be the sheet of the spread named in its Case.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprMinorIncome"
                If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchdFSI"
                If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchFAC"
                If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchFAD"
                If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchFAE"
                If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchFAF"
                If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchFAG"
                If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprSchITR2FAA"
                If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2SchFAB"
                If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprITR2CoOwnerProp"
                If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprTenantDetails"
                If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

                'STcg
            Case "sprSTCG1"
                If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprSTCG2"
                If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct1"
                If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct2"
                If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct31"
                If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct32"
                If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct4"
                If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct51"
                If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct52"
                If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct6"
                If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct7"
                If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)

            Case "sprDeduct8"
                If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then PrintSpreadSheet(activeSpread, headerLine, footerLine)
            ' Any other active spread prints nothing and shows no message.
            Case Else
                Exit Select
        End Select


    End Sub

    ' From frmITR416 (frmITR416.13.vb).
    ''' <summary>
    ''' Only the first master row whose Col17 equals the chosen name is used. If none matches, the
    ''' three auditor fields keep their previous values.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim DtMaster As New DataTable
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & SqlText(txtAuditorName.Text) & "'"
        DtMaster = GetTable(strsql)
        If DtMaster.Rows.Count > 0 Then
            ' IIf evaluates both branches before choosing. This works here only because reading
            ' Item on a DBNull value does not throw.
            txtAuditorMembershipNo.Text = IIf(IsDBNull(DtMaster.Rows(0).Item("Col11")), "", DtMaster.Rows(0).Item("Col11"))
            mskAuditorPAN.Text = IIf(IsDBNull(DtMaster.Rows(0).Item("Col4")), "", DtMaster.Rows(0).Item("Col4"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(DtMaster.Rows(0).Item("Col5")), "", DtMaster.Rows(0).Item("Col5"))
        End If


    End Sub

End Class
