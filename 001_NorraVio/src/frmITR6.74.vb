' Event handlers for the frmITR6 form keep computed cells and totals in step with user input,
' manage grid size and focus, and save data. Balance-sheet liability subtotals, interest and
' business-profession income sums, and TDS row balances are recomputed whenever their inputs
' change. Entry grids grow a row when the user advances past their end, and enlarge or shrink as
' focus enters or leaves them. Save actions read the shared fields blnIsMySql, strsql,
' intAssesseeNo, strFY and blnImportITR, and send the work to clsSaveData or clsSaveMysqlData.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DITTaxUtility
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Word
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any change recomputes every liability total in column 6. The order matters because later
    ''' totals read cells filled in earlier in this method: row 5 and row 14 must be set before row
    ''' 15, and rows 15, 49 and 83 before the grand total in row 84. Val turns blank or non-numeric
    ''' cells into 0, so empty inputs count as zero. For example, 100 in row 3 and 50 in row 4 give
    ''' 150 in row 5.
    ''' </summary>
    Private Sub sprBSLiability_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSLiability.Change
        sprBSLiability_Sheet1.Cells(5, 6).Value = Val(sprBSLiability_Sheet1.Cells(3, 6).Value) + Val(sprBSLiability_Sheet1.Cells(4, 6).Value)
        ' Row 12 is the sum of rows 8 to 11, and row 14 adds row 13 to it. With 10 in each of rows
        ' 8 to 11 and 5 in row 13, row 12 becomes 40 and row 14 becomes 45. Taken with the 150 in
        ' row 5, row 15 then becomes 195.
        sprBSLiability_Sheet1.Cells(12, 6).Value = Val(sprBSLiability_Sheet1.Cells(8, 6).Value) + _
                                                 Val(sprBSLiability_Sheet1.Cells(9, 6).Value) + Val(sprBSLiability_Sheet1.Cells(10, 6).Value) + _
                                                 Val(sprBSLiability_Sheet1.Cells(11, 6).Value)
        sprBSLiability_Sheet1.Cells(14, 6).Value = Val(sprBSLiability_Sheet1.Cells(12, 6).Value) + Val(sprBSLiability_Sheet1.Cells(13, 6).Value)
        sprBSLiability_Sheet1.Cells(15, 6).Value = Val(sprBSLiability_Sheet1.Cells(5, 6).Value) + Val(sprBSLiability_Sheet1.Cells(14, 6).Value)

        ' Row 23 is a stand-alone subtotal that is later carried into row 37.
        sprBSLiability_Sheet1.Cells(23, 6).Value = Val(sprBSLiability_Sheet1.Cells(21, 6).Value) + Val(sprBSLiability_Sheet1.Cells(22, 6).Value)

        ' Row 29 must be computed before row 30, because row 30 adds row 29 to row 25.
        sprBSLiability_Sheet1.Cells(29, 6).Value = Val(sprBSLiability_Sheet1.Cells(27, 6).Value) + Val(sprBSLiability_Sheet1.Cells(28, 6).Value)
        sprBSLiability_Sheet1.Cells(30, 6).Value = Val(sprBSLiability_Sheet1.Cells(25, 6).Value) + Val(sprBSLiability_Sheet1.Cells(29, 6).Value)

        ' Row 37 combines the subtotals in rows 23 and 30 with the single lines in rows 31 to 36.
        sprBSLiability_Sheet1.Cells(37, 6).Value = Val(sprBSLiability_Sheet1.Cells(23, 6).Value) + Val(sprBSLiability_Sheet1.Cells(30, 6).Value) + Val(sprBSLiability_Sheet1.Cells(31, 6).Value) + Val(sprBSLiability_Sheet1.Cells(32, 6).Value) + Val(sprBSLiability_Sheet1.Cells(33, 6).Value) + Val(sprBSLiability_Sheet1.Cells(34, 6).Value) + Val(sprBSLiability_Sheet1.Cells(35, 6).Value) + Val(sprBSLiability_Sheet1.Cells(36, 6).Value)
        sprBSLiability_Sheet1.Cells(43, 6).Value = Val(sprBSLiability_Sheet1.Cells(41, 6).Value) + Val(sprBSLiability_Sheet1.Cells(42, 6).Value)
        sprBSLiability_Sheet1.Cells(48, 6).Value = Val(sprBSLiability_Sheet1.Cells(46, 6).Value) + Val(sprBSLiability_Sheet1.Cells(47, 6).Value)

        ' Row 49 needs rows 37, 43 and 48 to be current, which is why those three lines run first.
        ' It also takes rows 38, 39 and 44 as they were entered.
        sprBSLiability_Sheet1.Cells(49, 6).Value = Val(sprBSLiability_Sheet1.Cells(37, 6).Value) + Val(sprBSLiability_Sheet1.Cells(38, 6).Value) + Val(sprBSLiability_Sheet1.Cells(39, 6).Value) + Val(sprBSLiability_Sheet1.Cells(43, 6).Value) + Val(sprBSLiability_Sheet1.Cells(44, 6).Value) + Val(sprBSLiability_Sheet1.Cells(48, 6).Value)
        sprBSLiability_Sheet1.Cells(56, 6).Value = Val(sprBSLiability_Sheet1.Cells(54, 6).Value) + Val(sprBSLiability_Sheet1.Cells(55, 6).Value)

        ' Row 60 uses row 56, computed on the line above, together with rows 57 to 59.
        sprBSLiability_Sheet1.Cells(60, 6).Value = Val(sprBSLiability_Sheet1.Cells(56, 6).Value) + Val(sprBSLiability_Sheet1.Cells(57, 6).Value) + Val(sprBSLiability_Sheet1.Cells(58, 6).Value) + Val(sprBSLiability_Sheet1.Cells(59, 6).Value)

        sprBSLiability_Sheet1.Cells(71, 6).Value = Val(sprBSLiability_Sheet1.Cells(63, 6).Value) + Val(sprBSLiability_Sheet1.Cells(64, 6).Value) + Val(sprBSLiability_Sheet1.Cells(65, 6).Value) + Val(sprBSLiability_Sheet1.Cells(66, 6).Value) + Val(sprBSLiability_Sheet1.Cells(67, 6).Value) + Val(sprBSLiability_Sheet1.Cells(68, 6).Value) + Val(sprBSLiability_Sheet1.Cells(69, 6).Value) + Val(sprBSLiability_Sheet1.Cells(70, 6).Value)

        ' Row 72 adds row 61 to the two subtotals in rows 60 and 71, so both must already be
        ' updated.
        sprBSLiability_Sheet1.Cells(72, 6).Value = Val(sprBSLiability_Sheet1.Cells(60, 6).Value) + Val(sprBSLiability_Sheet1.Cells(61, 6).Value) + Val(sprBSLiability_Sheet1.Cells(71, 6).Value)

        sprBSLiability_Sheet1.Cells(77, 6).Value = Val(sprBSLiability_Sheet1.Cells(74, 6).Value) + Val(sprBSLiability_Sheet1.Cells(75, 6).Value) + Val(sprBSLiability_Sheet1.Cells(76, 6).Value)

        sprBSLiability_Sheet1.Cells(81, 6).Value = Val(sprBSLiability_Sheet1.Cells(79, 6).Value) + Val(sprBSLiability_Sheet1.Cells(80, 6).Value)

        ' Row 83 depends on rows 72, 77 and 81, all computed earlier in this method, plus the
        ' entered row 82.
        sprBSLiability_Sheet1.Cells(83, 6).Value = Val(sprBSLiability_Sheet1.Cells(72, 6).Value) + Val(sprBSLiability_Sheet1.Cells(77, 6).Value) + Val(sprBSLiability_Sheet1.Cells(81, 6).Value) + Val(sprBSLiability_Sheet1.Cells(82, 6).Value)

        ' The grand total in row 84 adds the three section totals in rows 15, 49 and 83. Because
        ' it is computed last, it reflects every update made above.
        sprBSLiability_Sheet1.Cells(84, 6).Value = Val(sprBSLiability_Sheet1.Cells(15, 6).Value) + Val(sprBSLiability_Sheet1.Cells(49, 6).Value) + Val(sprBSLiability_Sheet1.Cells(83, 6).Value)

    End Sub
    Private Sub btnBussMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBussMaster.Click
        frmBusinessMasterCode.Show()
        frmBusinessMasterCode.BringToFront()
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the end of the grid. One empty row is
    ''' then appended so entry can continue, while moving backward adds nothing. The handlers that
    ''' follow use the same pattern.
    ''' </summary>
    Private Sub sprCGDeduction54GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54GA.Advance
        If e.AdvanceNext Then
            sprCGDeduction54G_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCGDeduction54B_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54B.Advance
        If e.AdvanceNext Then
            sprCGDeduction54B_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCGDeduction54D_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54D.Advance
        If e.AdvanceNext Then
            sprCGDeduction54D_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprCGDeduction54EC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EC.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCGDeduction54EE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EE.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EE_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCGDeduction54G_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54G.Advance
        If e.AdvanceNext Then
            sprCGDeduction54G_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The user is asked to confirm before anything is written. The business name saved with the
    ''' three profit and loss sheets is looked up from the assessee and financial year.
    ''' </summary>
    Private Sub btnSavePL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePL.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo)

        If result = DialogResult.Yes Then

            Dim strBusiness As String
            ' Single quotes in strFY are doubled so the year can sit inside the SQL string
            ' literal. The assessee number is inserted unquoted as plain digits.
            strsql = "select BusinessName from FinPLCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "'"
            strBusiness = Connect.Getsqlvalue(strsql, Nothing).ToString
            ' blnIsMySql chooses which save class is used. Both classes receive the same three
            ' sheets, the literal 6 and the business name.
            If Not blnIsMySql Then
                Dim objsavedata As New clsSaveData()
                objsavedata.SaveToPL(sprPLDetails1_Sheet1, sprPLDetails2_Sheet1, sprPLDetails3_Sheet1, 6, strBusiness)
            Else
                Dim objSavemysqldata As New clsSaveMysqlData
                objSavemysqldata.SaveToPL(sprPLDetails1_Sheet1, sprPLDetails2_Sheet1, sprPLDetails3_Sheet1, 6, strBusiness)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each Leave and Enter pair shrinks a grid when focus leaves it and enlarges it when focus
    ''' arrives. Which control a handler serves is set by its Handles clause, not its method name,
    ''' and some of these names differ from their controls.
    ''' </summary>
    Private Sub sprTDS26QB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Leave
        MinimisedSprad(sprTDS26QB)

    End Sub

    Private Sub sprTDS26QB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)

    End Sub

    Private Sub sprSchITR2FAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)

    End Sub

    Private Sub sprSchITR2FAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)

    End Sub

    Private Sub sprSchITR2FAB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)

    End Sub

    Private Sub sprITR2SchFAB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)

    End Sub

    Private Sub sprITR2SchFAC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)

    End Sub

    Private Sub sprSchITR2FAC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)

    End Sub

    Private Sub sprITR2SchFAD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)

    End Sub

    Private Sub sprSchITR2FAD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)

    End Sub

    Private Sub sprITR2SchFAE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)

    End Sub

    Private Sub sprSchITR2FAE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)

    End Sub

    Private Sub sprITR2SchFAF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)

    End Sub

    Private Sub sprSchITR2FAF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)

    End Sub

    Private Sub sprITR2SchFAG_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)

    End Sub

    Private Sub sprSchITR2FAG_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)

    End Sub

    ''' <summary>
    ''' Editing any of the three interest boxes recomputes the total. Val reads the leading number
    ''' and treats a blank box as 0. For example, 1000, 250 and an empty box give "1250".
    ''' </summary>
    Private Sub txtOSTermDeposit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOSotherinterest.TextChanged, txtOSTaxRefund.TextChanged, txtOSTermDeposit.TextChanged
        txtInterestIncome.Text = Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text)
    End Sub

    ''' <summary>
    ''' Any of the five business-profession boxes updates cell (41, 5) of the schedule grid with
    ''' their Val sum. A blank box adds 0.
    ''' </summary>
    Private Sub txtBPSalary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBPOther.TextChanged, txtBPInterest.TextChanged, txtBPCommission.TextChanged, txtBPBonus.TextChanged, txtBPSalary.TextChanged
        sprSchBP_Sheet1.Cells(41, 5).Text = Val(txtBPSalary.Text) + Val(txtBPBonus.Text) + Val(txtBPCommission.Text) + Val(txtBPInterest.Text) + Val(txtBPOther.Text)
    End Sub
    ''' <summary>
    ''' Only hides the group box; the values typed in it stay as they are.
    ''' </summary>
    Private Sub btnBPOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBPOk.Click
        grbOtherInc.Visible = False
    End Sub

    ''' <summary>
    ''' When the column 0 check finds "O - Other PAN", column 14 becomes column 8 minus column 10.
    ''' Otherwise it becomes columns 5 plus 6 minus column 10. For example, 1000, 200 and 300 give
    ''' 900.
    ''' </summary>
    Private Sub sprTDS16A_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS16A.EditChange
        If sprTDS16A_Sheet1.Cells(i, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 6).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same balance rule as the 16A grid to the 26QB grid, writing the result into
    ''' column 14 of the edited row.
    ''' </summary>
    Private Sub sprTDS26QB_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS26QB.EditChange

        If sprTDS26QB_Sheet1.Cells(i, 0).Text = "O - Other PAN" Then
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value)
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 6).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value)
        End If
    End Sub
    ''' <summary>
    ''' Records this grid in activeSpread, so code that works on activeSpread acts on the ownership
    ''' grid after a click.
    ''' </summary>
    Private Sub sprOwnership_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOwnership.MouseDown
        activeSpread = sprOwnership
    End Sub
    ''' <summary>
    ''' Stores the checkbox state as the string "True" or "False" under the key "AutoCalculatrDEP",
    ''' spelled as it stands.
    ''' </summary>
    Private Sub chkAutoCalculatrDEM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCalculatrDEM.CheckedChanged
        If chkAutoCalculatrDEM.Checked = True Then
            AddUpdateApplicationSetting("AutoCalculatrDEP", "True")
        Else
            AddUpdateApplicationSetting("AutoCalculatrDEP", "False")
        End If
    End Sub
    ''' <summary>
    ''' During an ITR import the data is saved at once, with no confirmation and no success message.
    ''' Otherwise the user must confirm replacing the existing computation data, and a message
    ''' follows the save. Both paths pass "6" as a string to the class chosen by blnIsMySql.
    ''' </summary>
    Private Sub btnSaveToComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveToComputation.Click
        If blnImportITR Then

            If Not blnIsMySql Then
                Dim objClsSaveData As New clsSaveData()
                objClsSaveData.SaveToDataBase("6")
                objClsSaveData = Nothing
            Else
                Dim objClsSaveMysqlData As New clsSaveMysqlData()
                objClsSaveMysqlData.SaveToDataBase("6")
                objClsSaveMysqlData = Nothing
            End If


        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                If Not blnIsMySql Then
                    Dim objClsSaveData As New clsSaveData()
                    objClsSaveData.SaveToDataBase("6")
                    objClsSaveData = Nothing
                Else
                    Dim objClsSaveMysqlData As New clsSaveMysqlData()
                    objClsSaveMysqlData.SaveToDataBase("6")
                    objClsSaveMysqlData = Nothing
                End If

                MsgBox("Data Saved Successfully..")
            End If
        End If
    End Sub
End Class
