' Copies the company details entered on this form's spreadsheet sheets into named text objects of
' the Crystal report held in ReportToPreview, passing each value to SetCrText under an object
' name. PreviewCompanyDetails reads the holding-status combo, then the holding-status, business,
' key-persons, shareholder, nature-of-company and business-activity sheets, in that order. Each
' list either fills numbered slots such as txtSCPan1 and txtSCPan2, or, when it is longer than its
' threshold, un-suppresses a matching AsAttach object showing "Details as attached" instead of the
' rows. ReportToPreview must already hold a definition with these object names and the section
' secPartAGeneral2.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR6
    Inherits Form

    Private Sub PreviewCompanyDetails()
        ' Any statement that raises an error, such as a report object lookup that fails, is
        ' skipped and the routine carries on with the next statement, so a partly filled report
        ' produces no message.
        On Error Resume Next
        ' All six company-list placeholders start hidden. Each is set again only in the branches
        ' below that deal with it, and the others keep this hidden state.
        ReportToPreview.ReportDefinition.ReportObjects("txtHoldCompDetailAsAttach").ObjectFormat.EnableSuppress = True
        ReportToPreview.ReportDefinition.ReportObjects("txtSubCompDetailAsAttach").ObjectFormat.EnableSuppress = True
        ReportToPreview.ReportDefinition.ReportObjects("txtAmalgametedCompDetailAsAttach").ObjectFormat.EnableSuppress = True
        ReportToPreview.ReportDefinition.ReportObjects("txtAmalgametingCompDetailAsAttach").ObjectFormat.EnableSuppress = True
        ReportToPreview.ReportDefinition.ReportObjects("txtResultingCompDetailAsAttach").ObjectFormat.EnableSuppress = True
        ReportToPreview.ReportDefinition.ReportObjects("txtDemergedCompDetailAsAttach").ObjectFormat.EnableSuppress = True

        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim l As Integer = 0
        Dim m As Integer = 0
        Dim p As Integer = 0

        ' Slot counters for the four business lists start at 1 because the slot names are numbered
        ' from 1. Each counter advances only when a row with its own label is written.
        Dim iCount As Integer = 1
        Dim jCount As Integer = 1
        Dim kCount As Integer = 1
        Dim lCount As Integer = 1

        ' Index 0 lists the holding-status rows in the txtSC slots with nature "1", and index 1
        ' uses the txtHC slots with nature "2". At most two rows are written inline. For example,
        ' 2 rows fill txtSCPan1 and txtSCPan2, while 3 rows show only "Details as attached".
        If cboHoldingStatus.SelectedIndex = 0 Then
            If sprHoldingStatus_Sheet1.NonEmptyRowCount > 2 Then
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtSubCompDetailAsAttach").ObjectFormat.EnableSuppress = False
                SetCrText(ReportToPreview, "txtSubCompDetailAsAttach", "Details as attached")
            Else
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtSubCompDetailAsAttach").ObjectFormat.EnableSuppress = True
                ' The nature code is written only on this inline path. When the placeholder is
                ' shown, txtNatureOfCompany is not set.
                SetCrText(ReportToPreview, "txtNatureOfCompany", "1")
                For i = 0 To sprHoldingStatus_Sheet1.NonEmptyRowCount - 1
                    SetCrText(ReportToPreview, "txtSCPan" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtSCName" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 2).Text)
                    ' Columns 3 to 6 are joined with single spaces into one address, so blank
                    ' cells leave extra spaces. Column 7 goes to the percentage object, and column
                    ' 0 is not read in this branch.
                    SetCrText(ReportToPreview, "txtSCAddress" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 3).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 4).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 5).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 6).Text)
                    SetCrText(ReportToPreview, "txtSCPercentShare" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 7).Text)
                Next i
            End If
        ElseIf cboHoldingStatus.SelectedIndex = 1 Then
            If sprHoldingStatus_Sheet1.NonEmptyRowCount > 2 Then
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtHoldCompDetailAsAttach").ObjectFormat.EnableSuppress = False
                SetCrText(ReportToPreview, "txtHoldCompDetailAsAttach", "Details as attached")
            Else
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtHoldCompDetailAsAttach").ObjectFormat.EnableSuppress = True
                SetCrText(ReportToPreview, "txtNatureOfCompany", "2")
                For i = 0 To sprHoldingStatus_Sheet1.NonEmptyRowCount - 1
                    SetCrText(ReportToPreview, "txtHCPan" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtHCName" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 2).Text)
                    SetCrText(ReportToPreview, "txtHCAddress" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 3).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 4).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 5).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 6).Text)
                    SetCrText(ReportToPreview, "txtHCPercentShare" & i + 1, sprHoldingStatus_Sheet1.Cells(i, 7).Text)
                Next i
            End If
        ElseIf cboHoldingStatus.SelectedIndex = 2 Then
            ' For index 2, the column 0 label picks the list. Rows labelled "Subsidiary" are
            ' counted in Holdingcnt and written to the txtHC slots, and rows labelled "Holding"
            ' are counted in Subsidiarycnt and written to the txtSC slots. Any other label is
            ' ignored.
            Dim Holdingcnt As Integer = 0
            Dim Subsidiarycnt As Integer = 0
            Dim SubidiaryCount As Integer = 1
            Dim HoldingCount As Integer = 1

            SetCrText(ReportToPreview, "txtNatureOfCompany", "3")
            ' Counting must finish before either list is written, because each list's placeholder
            ' decision needs its full count.
            For i = 0 To sprHoldingStatus_Sheet1.NonEmptyRowCount - 1
                Select Case sprHoldingStatus_Sheet1.Cells(i, 0).Text
                    Case "Holding"
                        Subsidiarycnt = Subsidiarycnt + 1
                    Case "Subsidiary"
                        Holdingcnt = Holdingcnt + 1
                End Select
            Next
            ' Example: one "Subsidiary" row and three "Holding" rows give Holdingcnt 1 and
            ' Subsidiarycnt 3. So txtHCPan1 is filled, while the txtSC list is replaced by its
            ' placeholder.
            If Holdingcnt > 2 Then
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtHoldCompDetailAsAttach").ObjectFormat.EnableSuppress = False
                SetCrText(ReportToPreview, "txtHoldCompDetailAsAttach", "Details as attached")
            Else
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtHoldCompDetailAsAttach").ObjectFormat.EnableSuppress = True

                ' Slot numbers follow matching rows only, so a "Subsidiary" row at index 4 that
                ' comes after rows of other labels still lands in slot 1.
                For i = 0 To sprHoldingStatus_Sheet1.NonEmptyRowCount - 1
                    If sprHoldingStatus_Sheet1.Cells(i, 0).Text = "Subsidiary" Then
                        SetCrText(ReportToPreview, "txtHCPan" & SubidiaryCount, sprHoldingStatus_Sheet1.Cells(i, 1).Text)
                        SetCrText(ReportToPreview, "txtHCName" & SubidiaryCount, sprHoldingStatus_Sheet1.Cells(i, 2).Text)
                        SetCrText(ReportToPreview, "txtHCAddress" & SubidiaryCount, sprHoldingStatus_Sheet1.Cells(i, 3).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 4).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 5).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 6).Text)
                        SetCrText(ReportToPreview, "txtHCPercentShare" & SubidiaryCount, sprHoldingStatus_Sheet1.Cells(i, 7).Text)
                        SubidiaryCount = SubidiaryCount + 1
                        Continue For
                    End If
                    If sprHoldingStatus_Sheet1.Cells(i, 0).Text = "Holding" Then
                        Continue For
                    End If
                Next i
            End If
            If Subsidiarycnt > 2 Then
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtSubCompDetailAsAttach").ObjectFormat.EnableSuppress = False
                SetCrText(ReportToPreview, "txtSubCompDetailAsAttach", "Details as attached")
            Else
                ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtSubCompDetailAsAttach").ObjectFormat.EnableSuppress = True
                ' Each list is decided on its own count, so one can be listed inline while the
                ' other shows its placeholder.
                For i = 0 To sprHoldingStatus_Sheet1.NonEmptyRowCount - 1
                    If sprHoldingStatus_Sheet1.Cells(i, 0).Text = "Subsidiary" Then
                        Continue For

                    End If
                    If sprHoldingStatus_Sheet1.Cells(i, 0).Text = "Holding" Then
                        SetCrText(ReportToPreview, "txtSCPan" & HoldingCount, sprHoldingStatus_Sheet1.Cells(i, 1).Text)
                        SetCrText(ReportToPreview, "txtSCName" & HoldingCount, sprHoldingStatus_Sheet1.Cells(i, 2).Text)
                        SetCrText(ReportToPreview, "txtSCAddress" & HoldingCount, sprHoldingStatus_Sheet1.Cells(i, 3).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 4).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 5).Text & " " & sprHoldingStatus_Sheet1.Cells(i, 6).Text)
                        SetCrText(ReportToPreview, "txtSCPercentShare" & HoldingCount, sprHoldingStatus_Sheet1.Cells(i, 7).Text)
                        HoldingCount = HoldingCount + 1
                    End If
                Next i
            End If
        ElseIf cboHoldingStatus.SelectedIndex = 3 Then
            ' Index 3 writes only the nature code and no company rows. With no selection, none of
            ' these branches runs.
            SetCrText(ReportToPreview, "txtNatureOfCompany", "4")
        End If

        k = 0
        l = 0
        m = 0
        p = 0
        ' One pass counts the four business labels. Rows with any other label, including blank
        ' ones, are counted nowhere and skipped by every list below.
        For i = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
            Select Case sprBusiness_Sheet1.Cells(i, 0).Text
                Case "Amalgamating"
                    l = l + 1
                    Continue For
                Case "Amalgamated"
                    k = k + 1
                    Continue For
                Case "Demerged"
                    m = m + 1
                    Continue For
                Case "Resulting"
                    p = p + 1
                    Continue For
            End Select
        Next

        ' Labels and report objects cross over here. "Amalgamating" rows (l) decide
        ' txtAmalgametedCompDetailAsAttach and fill the txtAmalgamatedCpy slots. Below,
        ' "Amalgamated" rows (k) go to the Amalgamating objects, "Demerged" rows (m) to the
        ' Resulting objects, and "Resulting" rows (p) to the Demerged objects. Keep each count and
        ' its loop's label together when changing either.
        If l > 2 Then
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtAmalgametedCompDetailAsAttach").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtAmalgametedCompDetailAsAttach", "Details as attached")
        Else
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtAmalgametedCompDetailAsAttach").ObjectFormat.EnableSuppress = True

            ' Business rows carry no percentage, only columns 1 and 2 and the address from columns
            ' 3 to 6. Matches at rows 0 and 3, for example, fill slots 1 and 2.
            For i = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                If sprBusiness_Sheet1.Cells(i, 0).Text = "Amalgamating" Then
                    SetCrText(ReportToPreview, "txtAmalgamatedCpyPan" & iCount, sprBusiness_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtAmalgamatedCpyName" & iCount, sprBusiness_Sheet1.Cells(i, 2).Text)
                    SetCrText(ReportToPreview, "txtAmalgamatedCpyAddress" & iCount, sprBusiness_Sheet1.Cells(i, 3).Text & " " & sprBusiness_Sheet1.Cells(i, 4).Text & " " & sprBusiness_Sheet1.Cells(i, 5).Text & " " & sprBusiness_Sheet1.Cells(i, 6).Text)
                    iCount = iCount + 1
                End If
            Next i
        End If


        ' Same rule as above, with its own counter so this numbering is not shifted by rows of the
        ' other labels.
        If k > 2 Then
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtAmalgametingCompDetailAsAttach").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtAmalgametingCompDetailAsAttach", "Details as attached")
        Else
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtAmalgametingCompDetailAsAttach").ObjectFormat.EnableSuppress = True

            For i = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                If sprBusiness_Sheet1.Cells(i, 0).Text = "Amalgamated" Then
                    SetCrText(ReportToPreview, "txtAmalgamatingCpyPan" & jCount, sprBusiness_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtAmalgamatingCpyName" & jCount, sprBusiness_Sheet1.Cells(i, 2).Text)
                    SetCrText(ReportToPreview, "txtAmalgamatingCpyAddress" & jCount, sprBusiness_Sheet1.Cells(i, 3).Text & " " & sprBusiness_Sheet1.Cells(i, 4).Text & " " & sprBusiness_Sheet1.Cells(i, 5).Text & " " & sprBusiness_Sheet1.Cells(i, 6).Text)
                    jCount = jCount + 1
                End If
            Next i
        End If

        ' Same rule again, with m, "Demerged" rows and kCount.
        If m > 2 Then
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtResultingCompDetailAsAttach").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtResultingCompDetailAsAttach", "Details as attached")
        Else
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtResultingCompDetailAsAttach").ObjectFormat.EnableSuppress = True

            For i = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                If sprBusiness_Sheet1.Cells(i, 0).Text = "Demerged" Then
                    SetCrText(ReportToPreview, "txtResultingCpyPan" & kCount, sprBusiness_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtResultingCpyName" & kCount, sprBusiness_Sheet1.Cells(i, 2).Text)
                    SetCrText(ReportToPreview, "txtResultingCpyAddress" & kCount, sprBusiness_Sheet1.Cells(i, 3).Text & " " & sprBusiness_Sheet1.Cells(i, 4).Text & " " & sprBusiness_Sheet1.Cells(i, 5).Text & " " & sprBusiness_Sheet1.Cells(i, 6).Text)
                    kCount = kCount + 1
                End If
            Next i
        End If

        ' Same rule again, with p, "Resulting" rows and lCount.
        If p > 2 Then
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtDemergedCompDetailAsAttach").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtDemergedCompDetailAsAttach", "Details as attached")
        Else
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtDemergedCompDetailAsAttach").ObjectFormat.EnableSuppress = True

            For i = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                If sprBusiness_Sheet1.Cells(i, 0).Text = "Resulting" Then
                    SetCrText(ReportToPreview, "txtDemergedCpyPan" & lCount, sprBusiness_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtDemergedCpyName" & lCount, sprBusiness_Sheet1.Cells(i, 2).Text)
                    SetCrText(ReportToPreview, "txtDemergedCpyAddress" & lCount, sprBusiness_Sheet1.Cells(i, 3).Text & " " & sprBusiness_Sheet1.Cells(i, 4).Text & " " & sprBusiness_Sheet1.Cells(i, 5).Text & " " & sprBusiness_Sheet1.Cells(i, 6).Text)
                    lCount = lCount + 1
                End If
            Next i
        End If


        ' The key-person threshold is three rows, not two: up to three rows are written inline,
        ' and a fourth row shows the placeholder.
        If sprKeyPersons_Sheet1.NonEmptyRowCount > 3 Then
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtCompanyManagementAsAttach").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtCompanyManagementAsAttach", "Details as attached")
        Else
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtCompanyManagementAsAttach").ObjectFormat.EnableSuppress = True

            ' Slot names start at 3, so row 0 fills txtCompanyManagementName3 and row 2 fills
            ' txtCompanyManagementName5. Column 7 goes to the DIN object.
            For i = 0 To sprKeyPersons_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtCompanyManagementName" & i + 3, sprKeyPersons_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtCompanyManagementDesignation" & i + 3, sprKeyPersons_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtCompanyManagementPAN" & i + 3, sprKeyPersons_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtCompanyManagementAddress" & i + 3, sprKeyPersons_Sheet1.Cells(i, 3).Text & " " & sprKeyPersons_Sheet1.Cells(i, 4).Text & " " & sprKeyPersons_Sheet1.Cells(i, 5).Text & " " & sprKeyPersons_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtCompanyManagementDIN" & i + 3, sprKeyPersons_Sheet1.Cells(i, 7).Text)
            Next
        End If
        ' Shareholders also allow three inline rows, numbered from 1.
        If sprShareHolder_Sheet1.NonEmptyRowCount > 3 Then
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtBeneficialOwnersAsAttach").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtBeneficialOwnersAsAttach", "Details as attached")
        Else
            ReportToPreview.ReportDefinition.Sections("secPartAGeneral2").ReportObjects("txtBeneficialOwnersAsAttach").ObjectFormat.EnableSuppress = True
            For i = 0 To sprShareHolder_Sheet1.NonEmptyRowCount - 1
                ' The name object gets columns 0 and 2 to 5 joined with spaces. Column 1 is left
                ' out of it because it is written to the PAN object, and column 6 goes to the
                ' percentage.
                SetCrText(ReportToPreview, "txtBeneficialOwnersName" & i + 1, sprShareHolder_Sheet1.Cells(i, 0).Text & " " & sprShareHolder_Sheet1.Cells(i, 2).Text & " " & sprShareHolder_Sheet1.Cells(i, 3).Text & " " & sprShareHolder_Sheet1.Cells(i, 4).Text & " " & sprShareHolder_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtBeneficialOwnersPerct" & i + 1, sprShareHolder_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtBeneficialOwnersPAN" & i + 1, sprShareHolder_Sheet1.Cells(i, 1).Text)
            Next
        End If

        ' Rows 0 to 6 of column 1 each answer one yes/no item. "Yes" or "No" writes the mark "ü"
        ' into the matching Yes or No object, while any other text, such as an empty cell, marks
        ' neither. Row order on the sheet must stay in step with the object names used here.
        If sprNatureOFCompany_Sheet1.Cells(0, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtPublicSectorCompanyYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(0, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtPublicSectorCompanyNo", "ü")
        End If
        If sprNatureOFCompany_Sheet1.Cells(1, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtRBIOwnedCompanyYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(1, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtRBIOwnedCompanyNo", "ü")
        End If
        If sprNatureOFCompany_Sheet1.Cells(2, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtGovtOwnedCompanyYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(2, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtGovtOwnedCompanyNo", "ü")
        End If
        If sprNatureOFCompany_Sheet1.Cells(3, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtBankingCompanyYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(3, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtBankingCompanyNo", "ü")
        End If
        If sprNatureOFCompany_Sheet1.Cells(4, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtScheduledBankYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(4, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtScheduledBankNo", "ü")
        End If
        If sprNatureOFCompany_Sheet1.Cells(5, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtRegisteredCompanyYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(5, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtRegisteredCompanyNo", "ü")
        End If
        If sprNatureOFCompany_Sheet1.Cells(6, 1).Text = "Yes" Then
            SetCrText(ReportToPreview, "txtNonBankingCompanyYes", "ü")
        ElseIf sprNatureOFCompany_Sheet1.Cells(6, 1).Text = "No" Then
            SetCrText(ReportToPreview, "txtNonBankingCompanyNo", "ü")
        End If


        ' Slot numbers follow the row index, not a counter, so a blank code row leaves a gap. For
        ' example, codes in rows 0 and 2 fill slots 1 and 3, and slot 2 is not written.
        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            ' Only the code column is tested, so a row with a description but no code is skipped
            ' entirely.
            If sprBusinessActivity_Sheet1.Cells(i, 0).Text <> "" Then
                SetCrText(ReportToPreview, "txtBusinessActivityCode" & (i + 1).ToString, sprBusinessActivity_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtBusinessActivityDesc" & (i + 1).ToString, sprBusinessActivity_Sheet1.Cells(i, 1).Text)
            End If
        Next
    End Sub
End Class
