Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DITTaxUtility
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports FarPoint.Win
Imports DITUtility.Math2
' Members this form calls or its events need but holds nowhere, taken from the form of the same return in another
' year or part (the source is named above each one).
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub btnBussMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBussMaster.Click
        frmBusinessMasterCode.Show()
        frmBusinessMasterCode.BringToFront()
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub btnSaveToComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveToComputation.Click
        ' When blnImportITR is set, the save runs with no confirmation and no success message.
        If blnImportITR Then

            If Not blnIsMySql Then
                Dim objClsSaveData As New clsSaveData()
                objClsSaveData.SaveToDataBase("6")
                ' Only drops this reference. The saver is recreated on every click.
                objClsSaveData = Nothing
            Else
                Dim objClsSaveMysqlData As New clsSaveMysqlData()
                objClsSaveMysqlData.SaveToDataBase("6")
                objClsSaveMysqlData = Nothing
            End If


        Else
            ' Per the prompt, this replaces existing incomes and tax details in the computation.
            ' So the user must confirm, and the success message appears only on this path.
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

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub chkAutoCalculatrDEM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCalculatrDEM.CheckedChanged
        If chkAutoCalculatrDEM.Checked = True Then
            AddUpdateApplicationSetting("AutoCalculatrDEP", "True")
        Else
            AddUpdateApplicationSetting("AutoCalculatrDEP", "False")
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.70.vb: this form calls it and has no copy of its own.
    Private Sub picFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFin.Click
        ' The program is started from the application's own folder. It receives the financial
        ' year, the assessee number, "Fin" and P or D, separated by spaces, so a space inside
        ' strFY would split that argument.
        If LicenseType = "P" Then
            System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin P")
        Else
            System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin D")
        End If

    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.72.vb: this form calls it and has no copy of its own.
    Private Sub sprBSLiability_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSLiability.ButtonClicked
        intIASRow = sprBSLiability_Sheet1.ActiveRowIndex
        ' The header key comes from the Tag of column 5, not its visible text. Saved details are
        ' found again only while that Tag stays the same.
        lblHD.Text = sprBSLiability_Sheet1.Cells(intIASRow, 5).Tag
        grbBSDetail.Visible = True
        strAccountType = "IASBS"
        intIASSheet = 0
        ' Single quotes are doubled so FY and header text can sit inside SQL string literals.
        strsql = "Select Discription,Amount from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "' and Header= '" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strAccountType & "'"
        Dim dt As DataTable = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Auto cell types and headings are off so binding the table keeps the detail grid's
            ' own columns and headings.
            sprIASDetails_Sheet1.DataAutoCellTypes = False
            sprIASDetails_Sheet1.DataAutoHeadings = False
            sprIASDetails_Sheet1.DataSource = dt
        Else
            ' Setting the count to 0 first drops rows left from the previous header, then two
            ' blank rows are offered for entry.
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If
        ' Binding raises no Change event, so the total is recomputed here for the rows just
        ' loaded.
        sprIASDetails_Change(Nothing, Nothing)
        ' One detail box serves all three grids. It is moved into the panel of the grid that
        ' opened it.
        pnlBS.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Visible = True
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprBSLiability_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSLiability.Change
        ' Row 5 must be filled before row 15 reads it.
        sprBSLiability_Sheet1.Cells(5, 6).Value = Val(sprBSLiability_Sheet1.Cells(3, 6).Value) + Val(sprBSLiability_Sheet1.Cells(4, 6).Value)
        ' Rows 8 to 11 feed row 12, which row 14 reads on the next line.
        sprBSLiability_Sheet1.Cells(12, 6).Value = Val(sprBSLiability_Sheet1.Cells(8, 6).Value) + _
                                                 Val(sprBSLiability_Sheet1.Cells(9, 6).Value) + Val(sprBSLiability_Sheet1.Cells(10, 6).Value) + _
                                                 Val(sprBSLiability_Sheet1.Cells(11, 6).Value)
        sprBSLiability_Sheet1.Cells(14, 6).Value = Val(sprBSLiability_Sheet1.Cells(12, 6).Value) + Val(sprBSLiability_Sheet1.Cells(13, 6).Value)
        ' Row 15 combines the two subtotals above, so it has to come after rows 5 and 14.
        sprBSLiability_Sheet1.Cells(15, 6).Value = Val(sprBSLiability_Sheet1.Cells(5, 6).Value) + Val(sprBSLiability_Sheet1.Cells(14, 6).Value)

        sprBSLiability_Sheet1.Cells(23, 6).Value = Val(sprBSLiability_Sheet1.Cells(21, 6).Value) + Val(sprBSLiability_Sheet1.Cells(22, 6).Value)

        sprBSLiability_Sheet1.Cells(29, 6).Value = Val(sprBSLiability_Sheet1.Cells(27, 6).Value) + Val(sprBSLiability_Sheet1.Cells(28, 6).Value)
        ' Row 29 is written just above, so row 30 sees the fresh value.
        sprBSLiability_Sheet1.Cells(30, 6).Value = Val(sprBSLiability_Sheet1.Cells(25, 6).Value) + Val(sprBSLiability_Sheet1.Cells(29, 6).Value)

        ' Rows 23 and 30 are summed here, so both must already be recomputed.
        sprBSLiability_Sheet1.Cells(37, 6).Value = Val(sprBSLiability_Sheet1.Cells(23, 6).Value) + Val(sprBSLiability_Sheet1.Cells(30, 6).Value) + Val(sprBSLiability_Sheet1.Cells(31, 6).Value) + Val(sprBSLiability_Sheet1.Cells(32, 6).Value) + Val(sprBSLiability_Sheet1.Cells(33, 6).Value) + Val(sprBSLiability_Sheet1.Cells(34, 6).Value) + Val(sprBSLiability_Sheet1.Cells(35, 6).Value) + Val(sprBSLiability_Sheet1.Cells(36, 6).Value)
        sprBSLiability_Sheet1.Cells(43, 6).Value = Val(sprBSLiability_Sheet1.Cells(41, 6).Value) + Val(sprBSLiability_Sheet1.Cells(42, 6).Value)
        sprBSLiability_Sheet1.Cells(48, 6).Value = Val(sprBSLiability_Sheet1.Cells(46, 6).Value) + Val(sprBSLiability_Sheet1.Cells(47, 6).Value)

        ' Rows 37, 43 and 48 must already be current before this total is taken.
        sprBSLiability_Sheet1.Cells(49, 6).Value = Val(sprBSLiability_Sheet1.Cells(37, 6).Value) + Val(sprBSLiability_Sheet1.Cells(38, 6).Value) + Val(sprBSLiability_Sheet1.Cells(39, 6).Value) + Val(sprBSLiability_Sheet1.Cells(43, 6).Value) + Val(sprBSLiability_Sheet1.Cells(44, 6).Value) + Val(sprBSLiability_Sheet1.Cells(48, 6).Value)
        sprBSLiability_Sheet1.Cells(56, 6).Value = Val(sprBSLiability_Sheet1.Cells(54, 6).Value) + Val(sprBSLiability_Sheet1.Cells(55, 6).Value)

        ' Depends on row 56 written two statements earlier.
        sprBSLiability_Sheet1.Cells(60, 6).Value = Val(sprBSLiability_Sheet1.Cells(56, 6).Value) + Val(sprBSLiability_Sheet1.Cells(57, 6).Value) + Val(sprBSLiability_Sheet1.Cells(58, 6).Value) + Val(sprBSLiability_Sheet1.Cells(59, 6).Value)

        sprBSLiability_Sheet1.Cells(71, 6).Value = Val(sprBSLiability_Sheet1.Cells(63, 6).Value) + Val(sprBSLiability_Sheet1.Cells(64, 6).Value) + Val(sprBSLiability_Sheet1.Cells(65, 6).Value) + Val(sprBSLiability_Sheet1.Cells(66, 6).Value) + Val(sprBSLiability_Sheet1.Cells(67, 6).Value) + Val(sprBSLiability_Sheet1.Cells(68, 6).Value) + Val(sprBSLiability_Sheet1.Cells(69, 6).Value) + Val(sprBSLiability_Sheet1.Cells(70, 6).Value)

        ' Row 71 is computed just above and has to stay ahead of this line.
        sprBSLiability_Sheet1.Cells(72, 6).Value = Val(sprBSLiability_Sheet1.Cells(60, 6).Value) + Val(sprBSLiability_Sheet1.Cells(61, 6).Value) + Val(sprBSLiability_Sheet1.Cells(71, 6).Value)

        sprBSLiability_Sheet1.Cells(77, 6).Value = Val(sprBSLiability_Sheet1.Cells(74, 6).Value) + Val(sprBSLiability_Sheet1.Cells(75, 6).Value) + Val(sprBSLiability_Sheet1.Cells(76, 6).Value)

        sprBSLiability_Sheet1.Cells(81, 6).Value = Val(sprBSLiability_Sheet1.Cells(79, 6).Value) + Val(sprBSLiability_Sheet1.Cells(80, 6).Value)

        sprBSLiability_Sheet1.Cells(83, 6).Value = Val(sprBSLiability_Sheet1.Cells(72, 6).Value) + Val(sprBSLiability_Sheet1.Cells(77, 6).Value) + Val(sprBSLiability_Sheet1.Cells(81, 6).Value) + Val(sprBSLiability_Sheet1.Cells(82, 6).Value)

        ' This is the grand total, so it must stay last. It reads the three totals in rows 15, 49
        ' and 83.
        sprBSLiability_Sheet1.Cells(84, 6).Value = Val(sprBSLiability_Sheet1.Cells(15, 6).Value) + Val(sprBSLiability_Sheet1.Cells(49, 6).Value) + Val(sprBSLiability_Sheet1.Cells(83, 6).Value)

    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54D_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54D.Advance
        If e.AdvanceNext Then
            sprCGDeduction54D_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54EC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EC.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EC_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54EE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EE.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EE_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54GA.Advance
        ' Only a forward advance past the last cell adds a blank row. Moving backward adds
        ' nothing.
        If e.AdvanceNext Then
            sprCGDeduction54G_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54G_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54G.Advance
        If e.AdvanceNext Then
            sprCGDeduction54G_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR5_19.65.vb: this form calls it and has no copy of its own.
    Private Sub sprITRDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRDetails.Change
        Dim i As Short
        ' Tags not listed below total column 1.
        Dim ColumnIndex As Short = 1
        ' ITRDetailsTag comes from the last grid button clicked and picks the amount column for
        ' that item's detail layout.
        Select Case ITRDetailsTag
            Case "LTCG_DeemedInc"
                ColumnIndex = 4
            Case "LTCG_LandDed"
                ColumnIndex = 2
            Case "STCG_DeemedCG"
                ColumnIndex = 4
            Case "STCG_LandDed"
                ColumnIndex = 2
            Case "STCG_Land"
                ColumnIndex = 4
            Case "PL_OthBadD"
                ColumnIndex = 9
            Case "PL_44AE"
                ColumnIndex = 4
            Case "LTCG_Land"
                ColumnIndex = 4
        End Select
        txtITRDetails.Text = 0
        ' The total is rebuilt from zero on every change, so edits and deletions never pile onto
        ' an old sum.
        For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
            ' Val turns blank or non-numeric cells into 0, so empty amount cells add nothing.
            txtITRDetails.Text = Val(txtITRDetails.Text) + Val(sprITRDetails_Sheet1.Cells(i, ColumnIndex).Value)
        Next


    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprOwnership_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOwnership.MouseDown
        ' Records this spread as the active one when the mouse is pressed on it.
        activeSpread = sprOwnership
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS16A.EditChange
        ' Column 14 holds the balance. For "O - Other PAN" it is column 8 minus column 10.
        ' Otherwise it is columns 5 and 6 less column 10, for example 5000 + 2000 - 3000 = 4000.
        If sprTDS16A_Sheet1.Cells(i, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 6).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS26QB.EditChange

        ' Same balance rule as the 16A sheet: column 8 less column 10 for "O - Other PAN".
        ' Otherwise it is columns 5 plus 6 less column 10.
        If sprTDS26QB_Sheet1.Cells(i, 0).Text = "O - Other PAN" Then
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value)
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 6).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value)
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)

    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Leave
        ' The spread shrinks when focus leaves, and its Enter handler expands it again.
        MinimisedSprad(sprTDS26QB)

    End Sub
End Class
