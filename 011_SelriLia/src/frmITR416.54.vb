' Loads deduction figures for the current assessee (intAssesseeNo) and assessment year (strAY)
' from database tables into the form's spreadsheet grids. It also picks which saved return file to
' import when the form type changes, and handles small grid and navigation events.
' FillDeductionDetails runs separate queries through Connect.GetTable and writes into the 80IA,
' 80IB, 80IC and general deduction sheets, then calls sprDeduction_Change to recompute.
' cboFormType_SelectedIndexChanged builds the return file paths from DBPath, the assessee number
' and the year, and does nothing further while blnLoadFormITR is set. The change handlers push
' grid totals on to BPSetOff and txtLossesOfCrYear.
Imports System.String
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the revised-return file: the base return path with "R" appended. It is rebuilt on
    ''' every form type change.
    ''' </summary>
    Public streReturnFileRevised As String
    ''' <summary>
    ''' Path of the intimation file: the base path with "I" appended.
    ''' </summary>
    Public streReturnFileIntimation As String
    ''' <summary>
    ''' Path of the defective-return file: the base path with "D" appended.
    ''' </summary>
    Public streReturnFileDefective As String

    ''' <summary>
    ''' Each of the four queries fills its grid only when rows come back, so a grid with no matching
    ''' record keeps whatever it already showed. For the 80IA and 80IB tables only the first
    ''' returned row is read.
    ''' </summary>
    Private Sub FillDeductionDetails()
        Dim dtCapGain As New DataTable
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY.ToString() & "'"

        dtCapGain = Connect.GetTable(strsql)
        If dtCapGain.Rows.Count > 0 Then

            ' A DBNull column becomes "0" before Val, so nulls and non-numeric text both land as 0
            ' in column 2. Rows 0 to 3 of the sheet map one-to-one to the four amount columns.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtTelecommunication")), "0", dtCapGain.Rows(0).Item("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtSEZ")), "0", dtCapGain.Rows(0).Item("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtPower")), "0", dtCapGain.Rows(0).Item("AmtPower")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtRevivalOfPower")), "0", dtCapGain.Rows(0).Item("AmtRevivalOfPower")))

        End If

        dtCapGain = New DataTable
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY.ToString() & "'"
        dtCapGain = Connect.GetTable(strsql)
        If dtCapGain.Rows.Count > 0 Then

            ' Grid rows 0 to 10 of column 2 map in order to the eleven amount columns of the first
            ' 80IB row.
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtJammuKashmir")), "0", dtCapGain.Rows(0).Item("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtBackwordState")), "0", dtCapGain.Rows(0).Item("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtBackwordDistrict")), "0", dtCapGain.Rows(0).Item("AmtBackwordDistrict")))

            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtMultiplexTheater")), "0", dtCapGain.Rows(0).Item("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtConvention")), "0", dtCapGain.Rows(0).Item("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtMineralOil")), "0", dtCapGain.Rows(0).Item("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtHouseProjects")), "0", dtCapGain.Rows(0).Item("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtChainFacility")), "0", dtCapGain.Rows(0).Item("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtPackaging")), "0", dtCapGain.Rows(0).Item("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtTransportation")), "0", dtCapGain.Rows(0).Item("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dtCapGain.Rows(0).Item("AmtRuralHospital")), "0", dtCapGain.Rows(0).Item("AmtRuralHospital")))

        End If

        Dim intIndex As Integer
        Dim dtinv As New DataTable
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString() & "'"
        dtinv = Connect.GetTable(strsql)
        If dtinv.Rows.Count > 0 Then
            intIndex = 0
            ' Grid row 3 is skipped while intIndex keeps counting data rows, so later data shifts
            ' down one grid row. Example with five data rows: grid rows 0, 1, 2 and 4 receive data
            ' rows 0, 1, 2 and 3.
            For intRow As Integer = 0 To dtinv.Rows.Count - 1
                If intRow = 3 Then
                    Continue For
                End If
                spr80ICIE_Sheet1.Cells(intRow, 3).Text = dtinv.Rows(intIndex).Item("DeductionAmt").ToString()
                intIndex += 1
            Next
        End If

        ' The 80C and 80CCD totals are summed from the investment table. The two 80D accumulators
        ' gather every 80D row into one line written after the loop. shtDedRow is the next free
        ' row of the deduction grid.
        Dim lng80CTotal As Long = 0
        Dim lng80CCDEmployee As Long = 0
        Dim lng80CCDEmployer As Long = 0
        Dim shtDedRow As Int16 = 0
        Dim lngOther As Long = 0
        Dim lngDeductibleOther As Long = 0
        Dim lng80CCD1B As Long = 0
        Dim dtDed As New DataTable
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
        dtDed = Connect.GetTable(strsql)
        If dtDed.Rows.Count > 0 Then
            For intDed As Integer = 0 To dtDed.Rows.Count - 1
                ' The grid is grown before writing, so Cells(shtDedRow, ...) always points at an
                ' existing row.
                If shtDedRow >= sprDeduction_Sheet1.RowCount Then
                    sprDeduction_Sheet1.RowCount += 1
                End If
                ' The section code is the text before the first "-", trimmed; for example "80CCE -
                ' Investments" gives "80CCE".
                If dtDed.Rows(intDed).Item("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80CCE" Then
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    Dim strSec80CCE = ""
                    If dt1.Rows.Count > 0 Then
                        ' Each investment row lands in exactly one bucket. "80CCD(1B)" does not
                        ' contain the text "80CCD(1)", so the first test does not capture it.
                        ' Descriptions matching none of the three go into the 80C total.
                        For intM = 0 To dt1.Rows.Count - 1
                            strSec80CCE = IIf(IsDBNull(dt1.Rows(intM).Item("InvestmentDesc")), "", dt1.Rows(intM).Item("InvestmentDesc"))
                            If strSec80CCE.Contains("80CCD(1)") Then
                                lng80CCDEmployee += IIf(IsDBNull(dt1.Rows(intM).Item("InvestmentAmt")), 0, Val(dt1.Rows(intM).Item("InvestmentAmt")).ToString())
                            ElseIf strSec80CCE.Contains("80CCD(2)") Then
                                lng80CCDEmployer += IIf(IsDBNull(dt1.Rows(intM).Item("InvestmentAmt")), 0, Val(dt1.Rows(intM).Item("InvestmentAmt")).ToString())
                            ElseIf strSec80CCE.Contains("80CCD(1B)") Then
                                lng80CCD1B += IIf(IsDBNull(dt1.Rows(intM).Item("InvestmentAmt")), 0, Val(dt1.Rows(intM).Item("InvestmentAmt")).ToString())
                            Else
                                lng80CTotal += IIf(IsDBNull(dt1.Rows(intM).Item("InvestmentAmt")), 0, Val(dt1.Rows(intM).Item("InvestmentAmt").ToString()))
                            End If

                        Next
                    End If
                    sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = lng80CTotal
                    ' The deductible amount is capped at 150000 while the gross keeps the full
                    ' sum. A total of 180000 shows 180000 and 150000; a total of 120000 shows
                    ' 120000 in both columns.
                    sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = IIf(lng80CTotal > 150000, 150000, lng80CTotal)
                    shtDedRow += 1
                    ' The 80CCD lines are added only when their sum is positive. Each is written
                    ' with the same figure as gross and deductible.
                    If lng80CCDEmployee > 0 Then
                        sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = lng80CCDEmployee
                        sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = lng80CCDEmployee
                        shtDedRow += 1
                        If shtDedRow >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                    If lng80CCDEmployer > 0 Then
                        sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = lng80CCDEmployer
                        sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = lng80CCDEmployer
                        shtDedRow += 1
                        If shtDedRow >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                    If lng80CCD1B > 0 Then
                        sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = "80CCD1B"
                        sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = lng80CCD1B
                        sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = lng80CCD1B
                        shtDedRow += 1
                        If shtDedRow >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                Else
                    ' 80D rows are not written here. Their amounts are summed and emitted as one
                    ' line at the end. lngDeductibleOther takes DedGrossAmt and lngOther takes
                    ' DeductibleAmt.
                    If dtDed.Rows(intDed).Item("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80D" Then
                        lngOther += Val(dtDed.Rows(intDed).Item("DeductibleAmt").ToString())
                        lngDeductibleOther += Val(dtDed.Rows(intDed).Item("DedGrossAmt").ToString())
                    ElseIf dtDed.Rows(intDed).Item("Deduction").ToString().Split("-").ElementAt(0).Trim() = "80CCD(2)" Then
                        sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = dtDed.Rows(intDed).Item("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = dtDed.Rows(intDed).Item("DeductibleAmt").ToString
                        shtDedRow += 1
                        If shtDedRow >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    Else
                        ' Any other section is written with its code as the label and its gross
                        ' and deductible amounts copied as text.
                        sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = dtDed.Rows(intDed).Item("Deduction").ToString().Split("-").ElementAt(0).Trim()
                        sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = dtDed.Rows(intDed).Item("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = dtDed.Rows(intDed).Item("DeductibleAmt").ToString
                        shtDedRow += 1
                        If shtDedRow >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If

                End If
            Next
        End If


        ' Example: two 80D rows with gross 30000 and 25000 and deductible 25000 and 25000 give one
        ' line of 55000 gross and 50000 deductible.
        If lngOther > 0 Then
            sprDeduction_Sheet1.Cells(shtDedRow, 0).Text = "80D"
            sprDeduction_Sheet1.Cells(shtDedRow, 1).Text = lngDeductibleOther
            sprDeduction_Sheet1.Cells(shtDedRow, 2).Text = lngOther
            shtDedRow += 1
        End If

        ' The change handler is called directly with no sender or event arguments, so it must not
        ' depend on them.
        sprDeduction_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' All four paths are set before the blnLoadFormITR check, so they stay current even while the
    ''' form is loading and the rest is skipped.
    ''' </summary>
    Private Sub cboFormType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        streReturnFile = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "D"
        If blnLoadFormITR Then
            Exit Sub
        End If
        ' Revised and Defective set the return code ("17" and "18"). Revised and the default
        ' branch also copy the form type into cboReturnType; Intimation changes neither.
        If cboFormType.Text = "Revised" Then
            cboReturnType.Text = cboFormType.Text
            ' Dir returns an empty string when no file matches, so a saved file is imported only
            ' if it exists.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Red
            Else
                ' Answering No clears the form. Yes keeps the data already on screen and only
                ' relabels its source.
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue
                End If

            End If

            ' Non-original returns take the receipt number and date from strAckNo and strAckDate.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            Me.txtLastName.Focus()
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                ' Unlike the other saved-data branches, this one colours the label blue, not red.
                lblFillFrom.ForeColor = System.Drawing.Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue
                End If
            End If

            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            cboReturnType.Text = cboFormType.Text
            ' The original return imports its saved file when present. Otherwise the label reports
            ' that the figures come from the computation, and no prompt is shown.
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = System.Drawing.Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = System.Drawing.Color.Blue
            End If
        End If

    End Sub

    Private Sub sprPLAccount_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprPLAccount.CellClick

    End Sub

    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        ' Both column 1's Tag and column 0's text must be non-empty. Column 0's Tag is passed to
        ' SelectTab to choose the tab.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" And sprValidation_Sheet1.Cells(e.Row, 0).Text <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim c As New Control
            c.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            c.Focus()
        End If
    End Sub

    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        ' Any edit in the business/profession grid passes the value at row 64, column 5 to
        ' BPSetOff.
        BPSetOff(sprSchBP_Sheet1.Cells(64, 5).Value)
    End Sub

    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        ' Sums columns 2 to 8 of row 10; Val turns blank cells into 0.
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 7).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 8).Value)
    End Sub


    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' Going back stops at the first tab and does not wrap.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            ' On the last tab this wraps to the first. With 5 tabs, index 4 gives 4 - (5 - 1) = 0.
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If
    End Sub

    Private Sub btnTenantDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenantDetails.Click
        ' Toggles the tenant group box; it is moved, sized and brought to the front each time it
        ' is shown.
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Drawing.Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New System.Drawing.Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprITR2SchdFSI_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        ' Records the grid under the pointer in the shared activeSpread field.
        activeSpread = sprITR2SchdFSI
    End Sub

End Class
