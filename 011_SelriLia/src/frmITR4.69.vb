' Loads one assessee's saved deduction figures for one assessment year into the form's deduction
' grids, and handles the form's return-type switching, tab navigation and grid recalculation
' events. Every query is keyed on the shared intAssesseeNo and strAY fields, built into the shared
' strsql field and run through Connect.GetTable. The return-type handler picks a saved file by a
' suffix and fills the form through ImportFromXML or ClearForm. The grid change handlers recompute
' summary text boxes whenever a cell is edited.
Imports Word = Microsoft.Office.Interop.Word
Imports System.Security
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each 80IA and 80IB table is read as a single row, so only Rows(0) is used and later rows are
    ''' ignored. A NULL column becomes 0 before Val, so an absent amount shows as 0 rather than
    ''' raising an error.
    ''' </summary>
    Private Sub FillDeductionDetails()
        Dim dtInvestment80IA As New DataTable
        strsql = ""
        strsql = "Select * FROM Deduction80IA WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtInvestment80IA = Connect.GetTable(strsql)
        If dtInvestment80IA.Rows.Count > 0 Then
            ' The four 80IA amounts go, in this fixed order, into column 2 of grid rows 0 to 3.
            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtInvestment80IA.Rows(0)("AmtTelecommunication")), 0, dtInvestment80IA.Rows(0)("AmtTelecommunication")))
            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtInvestment80IA.Rows(0)("AmtSEZ")), 0, dtInvestment80IA.Rows(0)("AmtSEZ")))
            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtInvestment80IA.Rows(0)("AmtPower")), 0, dtInvestment80IA.Rows(0)("AmtPower")))
            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtInvestment80IA.Rows(0)("AmtRevivalOfPower")), 0, dtInvestment80IA.Rows(0)("AmtRevivalOfPower")))
        End If
        Dim dtInvestment80IB As New DataTable
        strsql = ""
        strsql = "Select * FROM Deduction80IB WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtInvestment80IB = Connect.GetTable(strsql)
        If dtInvestment80IB.Rows.Count > 0 Then
            ' The eleven 80IB amounts fill column 2 of grid rows 0 to 10, so the grid layout must
            ' keep this row order.
            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtJammuKashmir")), 0, dtInvestment80IB.Rows(0)("AmtJammuKashmir")))
            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtBackwordState")), 0, dtInvestment80IB.Rows(0)("AmtBackwordState")))
            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtBackwordDistrict")), 0, dtInvestment80IB.Rows(0)("AmtBackwordDistrict")))
            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtMultiplexTheater")), 0, dtInvestment80IB.Rows(0)("AmtMultiplexTheater")))
            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtConvention")), 0, dtInvestment80IB.Rows(0)("AmtConvention")))
            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtMineralOil")), 0, dtInvestment80IB.Rows(0)("AmtMineralOil")))
            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtHouseProjects")), 0, dtInvestment80IB.Rows(0)("AmtHouseProjects")))
            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtChainFacility")), 0, dtInvestment80IB.Rows(0)("AmtChainFacility")))
            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtPackaging")), 0, dtInvestment80IB.Rows(0)("AmtPackaging")))
            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtTransportation")), 0, dtInvestment80IB.Rows(0)("AmtTransportation")))
            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dtInvestment80IB.Rows(0)("AmtRuralHospital")), 0, dtInvestment80IB.Rows(0)("AmtRuralHospital")))
        End If

        '-------------------------------------- Deduction for 80ICIE  ----------------------------------
        Dim DtInvestment80ICIE As New DataTable
        strsql = ""
        ' Unlike the 80IA and 80IB tables, this table is read as many rows, one deduction amount
        ' per row.
        strsql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        DtInvestment80ICIE = Connect.GetTable(strsql)
        If DtInvestment80ICIE.Rows.Count > 0 Then
            ' len is the next data row to read, and i is the grid row to write. Grid row 3 is
            ' skipped, so data rows shift down by one from there. With five data rows, grid rows
            ' 0, 1, 2 and 4 receive data rows 0, 1, 2 and 3.
            Dim len As Integer = 0
            For i As Integer = 0 To (DtInvestment80ICIE.Rows.Count - 1)
                If i = 3 Then
                Else
                    spr80ICIE_Sheet1.Cells(i, 3).Text = DtInvestment80ICIE.Rows(len)("DeductionAmt").ToString
                    len += 1
                End If
            Next i
        End If
        '--------------------------End 80ICE-----------------------------------------------------------------

        Dim l80CC_CCD, l80CCD_2, VarInv80CCD_1 As Long
        ' CountRIndex is the next free row of the deduction grid and only moves forward, so each
        ' written entry gets its own row in the order met.
        Dim CountRIndex As Short = 0
        '-------------------------------------- Deduction for 80C, 80CCC, 80CCD ----------------------------------

        Dim db80CCCCCD, db80D As Long
        db80CCCCCD = 0
        l80CC_CCD = 0
        l80CCD_2 = 0
        CountRIndex = 0
        Dim dtDeduction As New DataTable
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtDeduction = Connect.GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            ' Each Deduction value is matched on the text before its first dash, trimmed, so "80D
            ' - anything" is treated as "80D".
            For l As Integer = 0 To (dtDeduction.Rows.Count - 1)
                'Explicity add rowcount
                If CountRIndex >= sprDeduction_Sheet1.RowCount Then
                    sprDeduction_Sheet1.RowCount += 1
                End If

                If dtDeduction.Rows(l)("Deduction").ToString.Split("-")(0).Trim = "80CCE" Then
                    ' 80CCE has no single amount of its own. Its figures come from the
                    ' Investment80CCE rows, split by description into three running totals.
                    strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    Dim InvestmentDesc As String = ""

                    If dt1.Rows.Count > 0 Then
                        For intM = 0 To dt1.Rows.Count - 1
                            InvestmentDesc = IIf(IsDBNull(dt1.Rows(intM)("InvestmentDesc")), "", dt1.Rows(intM)("InvestmentDesc"))
                            ' A description containing "80CCD(1)" or "80CCD(2)" goes to its own
                            ' total, and every other investment counts toward 80C. A NULL amount
                            ' adds 0.
                            If InvestmentDesc.Contains("80CCD(1)") Then
                                VarInv80CCD_1 += IIf(IsDBNull(dt1.Rows(intM)("InvestmentAmt")), 0, Val(dt1.Rows(intM)("InvestmentAmt")).ToString)
                            ElseIf InvestmentDesc.Contains("80CCD(2)") Then
                                l80CCD_2 = l80CCD_2 + IIf(IsDBNull(dt1.Rows(intM)("InvestmentAmt")), 0, Val(dt1.Rows(intM)("InvestmentAmt")).ToString)
                            Else
                                l80CC_CCD = l80CC_CCD + IIf(IsDBNull(dt1.Rows(intM)("InvestmentAmt")), 0, Val(dt1.Rows(intM)("InvestmentAmt").ToString))
                            End If
                        Next
                    End If
                    sprDeduction_Sheet1.Cells(CountRIndex, 0).Text = "80C"
                    sprDeduction_Sheet1.Cells(CountRIndex, 1).Text = l80CC_CCD
                    ' The 80C claim keeps the gross total in column 1 and is capped at 150000 in
                    ' column 2. For example, 180000 invested gives 180000 gross and 150000
                    ' deductible.
                    sprDeduction_Sheet1.Cells(CountRIndex, 2).Text = IIf(l80CC_CCD > 150000, 150000, l80CC_CCD)
                    CountRIndex += 1
                    ' The 80CCD rows are written only when their total is above zero, so no empty
                    ' rows are added to the grid.
                    If VarInv80CCD_1 > 0 Then
                        sprDeduction_Sheet1.Cells(CountRIndex, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(CountRIndex, 1).Text = VarInv80CCD_1
                        sprDeduction_Sheet1.Cells(CountRIndex, 2).Text = VarInv80CCD_1
                        CountRIndex += 1
                        If CountRIndex >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                    If l80CCD_2 > 0 Then
                        sprDeduction_Sheet1.Cells(CountRIndex, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(CountRIndex, 1).Text = l80CCD_2
                        sprDeduction_Sheet1.Cells(CountRIndex, 2).Text = l80CCD_2
                        CountRIndex += 1
                        If CountRIndex >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                ElseIf dtDeduction.Rows(l)("Deduction").ToString.Split("-")(0).Trim = "80D" Then
                    ' 80D rows are not written here. Both their deductible and gross amounts are
                    ' summed across all 80D rows and emitted once after the loop.
                    db80CCCCCD += Val(dtDeduction.Rows(l)("DeductibleAmt").ToString)
                    db80D += Val(dtDeduction.Rows(l)("DedGrossAmt").ToString)
                Else
                    ' An 80CCD(2) entry stored directly in Deduction is written under the same
                    ' label as the 80CCE-derived employer row.
                    If dtDeduction.Rows(l)("Deduction").ToString.Split("-")(0).Trim = "80CCD(2)" Then
                        sprDeduction_Sheet1.Cells(CountRIndex, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(CountRIndex, 1).Text = dtDeduction.Rows(l)("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(CountRIndex, 2).Text = dtDeduction.Rows(l)("DeductibleAmt").ToString
                        CountRIndex += 1
                        If CountRIndex >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    Else
                        ' Any other section is copied as is, using its trimmed code with its gross
                        ' and deductible amounts.
                        sprDeduction_Sheet1.Cells(CountRIndex, 0).Text = dtDeduction.Rows(l)("Deduction").ToString.Split("-")(0).Trim
                        sprDeduction_Sheet1.Cells(CountRIndex, 1).Text = dtDeduction.Rows(l)("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(CountRIndex, 2).Text = dtDeduction.Rows(l)("DeductibleAmt").ToString
                        CountRIndex += 1
                        If CountRIndex >= sprDeduction_Sheet1.RowCount Then
                            sprDeduction_Sheet1.RowCount += 1
                        End If
                    End If
                End If
            Next
        End If
        ' The combined 80D row is added last, only when the summed deductible amount is above
        ' zero.
        If db80CCCCCD > 0 Then
            sprDeduction_Sheet1.Cells(CountRIndex, 0).Text = "80D"
            sprDeduction_Sheet1.Cells(CountRIndex, 1).Text = db80D
            sprDeduction_Sheet1.Cells(CountRIndex, 2).Text = db80CCCCCD
            CountRIndex += 1
        End If

        'Fill the Total
        sprDeduction_Change(Nothing, Nothing)
    End Sub


    Private Sub cboFormType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        ' The four file names are built before the load guard, so they are set even while the form
        ' is still loading. For assessee 12 the revised file is "ITR-4 12 ", then the AY, then
        ' "R", under DBPath\ITR.
        streReturnFile = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-4 " & intAssesseeNo & " " & strAY & "D"

        ' During form load, only the paths are prepared. Importing or prompting then would
        ' overwrite data still being loaded.
        If blnLoadFormITR = True Then Exit Sub
        If cboFormType.Text = "Revised" Then
            cboReturnType.Text = cboFormType.Text
            ' Dir returns an empty string when the file is absent. A saved revised return is
            ' reloaded, and otherwise the user chooses between keeping the current data and
            ' clearing the form.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = vbNo Then
                    'clear the Form
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Revised returns use return code 17 and defective returns use 18. Intimation sets no
            ' code and leaves cboReturnType unchanged.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            ' The intimation branch follows the same saved-file-or-prompt pattern, but it marks
            ' saved data in blue rather than red.
            txtLastName.Focus()
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = vbNo Then
                    'clear the Form
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = vbNo Then
                    'clear the Form
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        Else
            ' Any other form type uses the base file with no suffix. When no file is saved, the
            ' form stays as filled from computation, without any prompt.
            cboReturnType.Text = cboFormType.Text
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                'Open the From the File
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                'Fill from Computation
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub

    Private Sub sprValidation_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        ' A validation row acts only when column 1 has a Tag and column 0 has text. The Tag of
        ' column 0 names the tab to open.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" And sprValidation_Sheet1.Cells(e.Row, 0).Text <> "" Then
            Me.TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim ctrnew As New Control
            ctrnew.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            ctrnew.Focus()
        End If
    End Sub

    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        '------- Sum of all net profit from BP
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(63, 5).Value) + Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(sprSchBP_Sheet1.Cells(75, 5).Value)

        ' Only the row 63 figure feeds the set-off calculation, and it is passed on every edit of
        ' the grid.
        BPSetOff(sprSchBP_Sheet1.Cells(63, 5).Value)
    End Sub

    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        ' The current-year loss total is the sum of row 10, columns 2 through 8, which is seven
        ' cells, with blanks counted as 0.
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 7).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 8).Value)
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' Moving back stops at the first tab instead of wrapping.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            ' On the last tab this works out to index 0, so Next wraps around. With 5 tabs, index
            ' 4 gives 4 - 4 = 0.
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If
    End Sub

    Private Sub btnTenantDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenantDetails.Click
        ' The tenant group box is toggled, and when shown it is placed at a fixed position and
        ' size and brought to the front so it overlays the page.
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprITR2SchdFSI_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        ' Hovering records this grid in the shared activeSpread field, so other code can act on
        ' the grid the user last pointed at.
        activeSpread = sprITR2SchdFSI
    End Sub

    Private Sub sprITR2SchdTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strDiv() As String
        Dim strDelim As String = ""

        ' On any key press, when column 0 of the active row holds a dash, the text before the
        ' first dash moves to column 1 and the text after it stays in column 0. "A-B-C" leaves "A"
        ' in column 1 and "B" in column 0, and "C" is dropped.
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strDelim = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            strDiv = Split(strDelim, "-")

            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(strDiv(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(strDiv(1))
        End If
    End Sub

End Class
