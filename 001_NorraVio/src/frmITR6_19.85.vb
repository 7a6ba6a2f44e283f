' Runs a form holding several spreadsheet grids for return details, GST amounts and schedules.
' Grids gain a row when the user advances past their end. Entering a schedule grid enlarges it
' through MaximiseSpread, and leaving it shrinks it through MinimisedSprad. Pressing the mouse on
' a grid stores it in the shared TPITRMod1.activeSpread field. SavePL_BS_DetailsinFin replaces the
' stored amount rows for one assessee and year: it deletes them, loads the now-empty table to get
' its columns, appends rows from the in-memory balance-sheet and profit-and-loss tables, and hands
' the table to UpdateDataSet.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the default form instance, so an already open other-details window is raised to the
    ''' front rather than opened again.
    ''' </summary>
    Private Sub btnSH_Click(sender As Object, e As EventArgs) Handles btnSH.Click
        frmITR6_Oth.Show()
        frmITR6_Oth.BringToFront()
    End Sub

    Private Sub sprITRDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRDetails.MouseDown
        ' Any code that reads TPITRMod1.activeSpread then works on this grid, the one the user
        ' last pressed on.
        TPITRMod1.activeSpread = sprITRDetails
    End Sub

    Private Sub sprITRDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRDetails.Advance
        ' AdvanceNext is true only when moving forward past the last cell, so one empty row is
        ' appended and typing can continue downward; moving backward adds nothing.
        If e.AdvanceNext Then
            sprITRDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprGST_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGST.Advance
        If e.AdvanceNext Then
            sprGST_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprGST_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGST.Change
        ' The total is rebuilt from scratch on every cell change, so edits and deletions are
        ' reflected. Val of the emptied text is 0, which seeds the sum.
        txtTotGST.Text = ""
        ' Only the first NonEmptyRowCount rows are summed, using column 1. For example, 100 in row
        ' 0 and 250 in row 1 give 100, then 350, in the text box.
        For r As Short = 0 To sprGST_Sheet1.NonEmptyRowCount - 1
            txtTotGST.Text = Val(txtTotGST.Text) + sprGST_Sheet1.Cells(r, 1).Value
        Next
    End Sub

    Private Sub sprGST_MouseDown(sender As Object, e As MouseEventArgs) Handles sprGST.MouseDown
        TPITRMod1.activeSpread = sprGST

    End Sub

    ''' <summary>
    ''' Each schedule grid below has the same pair of handlers: entering enlarges it and leaving
    ''' shrinks it, so only the focused grid is shown large. The Handles clause, not the method
    ''' name, decides which grid a handler serves.
    ''' </summary>
    Private Sub sprSchITR2FAA_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FAA_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FA2_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FA2.Leave
        MinimisedSprad(sprSchITR2FA2)
    End Sub

    Private Sub sprSchITR2FA2_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FA2.Enter
        MaximiseSpread(sprSchITR2FA2)
    End Sub

    Private Sub sprSchITR2FA3_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FA3.Leave
        MinimisedSprad(sprSchITR2FA3)
    End Sub

    Private Sub sprSchITR2FA3_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FA3.Enter
        MaximiseSpread(sprSchITR2FA3)
    End Sub

    Private Sub sprSchITR2FA4_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FA4.Enter
        MaximiseSpread(sprSchITR2FA4)
    End Sub

    Private Sub sprSchITR2FA4_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FA4.Leave
        MinimisedSprad(sprSchITR2FA4)
    End Sub

    Private Sub sprSchITR2FAB_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAB_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprSchITR2FAC_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub

    Private Sub sprSchITR2FAD_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAD_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAE_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprSchITR2FAE_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAF_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAF_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAG_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub

    Private Sub sprITR2SchFAG_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub

    ''' <summary>
    ''' The delete runs before anything is added, so saving twice for the same assessee and FY does
    ''' not duplicate rows. Each source table is read by its description column and its first two
    ''' value columns.
    ''' </summary>
    Private Sub SavePL_BS_DetailsinFin(intFinAss As Long)
        Dim ColHead As String
        Dim NewRow As DataRow
        ColHead = "Any other income-PL Account"
        ' Apostrophes in the FY value are doubled so the value stays inside its quoted SQL
        ' literal.
        strsql = "delete from FinAmountDetails where AssesseeNo=" & intFinAss.ToString & " and FY='" & TPITRMod1.strFY.Replace("'", "''") & "'"
        RunSql(strsql)
        ' Uses the same filter as the delete, so the query returns no rows but supplies the
        ' FinAmountDetails column layout. This text stays in strsql and is passed to UpdateDataSet
        ' at the end, so strsql must not be reassigned in between.
        strsql = "Select * from FinAmountDetails where AssesseeNo=" & intFinAss.ToString & " and FY='" & TPITRMod1.strFY.Replace("'", "''") & "'"
        Dim dt1 As DataTable = GetTable(strsql)

        ' Balance-sheet rows are marked AccountType "BS". The description key goes through
        ' GetHeaderText, col1 becomes Discription, and col2 becomes Amount. An empty source table
        ' adds no rows.
        For IntIndex As Integer = 0 To dtBS_OthReserve.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = TPITRMod1.intAssesseeNo.ToString
            NewRow("FY") = TPITRMod1.strFY
            NewRow("Header") = GetHeaderText(dtBS_OthReserve.Rows(IntIndex)("description").ToString)
            NewRow("BusinessName") = ""
            NewRow("AccountType") = "BS"
            NewRow("Discription") = dtBS_OthReserve.Rows(IntIndex)("col1").ToString
            NewRow("Amount") = dtBS_OthReserve.Rows(IntIndex)("col2").ToString
            dt1.Rows.Add(NewRow)
        Next

        ' The profit-and-loss and trading loops below use the same column mapping with AccountType
        ' "PL". They differ only in which in-memory table they read.
        For IntIndex As Integer = 0 To dtPL_AOI.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = intFinAss.ToString
            NewRow("FY") = TPITRMod1.strFY
            NewRow("Header") = GetHeaderText(dtPL_AOI.Rows(IntIndex)("Description").ToString)
            NewRow("BusinessName") = ""
            NewRow("AccountType") = "PL"
            NewRow("Discription") = dtPL_AOI.Rows(IntIndex)("Col1").ToString
            NewRow("Amount") = dtPL_AOI.Rows(IntIndex)("Col2").ToString
            dt1.Rows.Add(NewRow)
        Next

        ColHead = "Other Expences-PL Account"
        For IntIndex As Integer = 0 To dtPL_OthEx.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = intFinAss.ToString
            NewRow("FY") = TPITRMod1.strFY
            NewRow("Header") = GetHeaderText(dtPL_OthEx.Rows(IntIndex)("Description").ToString)
            NewRow("BusinessName") = ""
            NewRow("AccountType") = "PL"
            NewRow("Discription") = dtPL_OthEx.Rows(IntIndex)("Col1").ToString
            NewRow("Amount") = dtPL_OthEx.Rows(IntIndex)("Col2").ToString
            dt1.Rows.Add(NewRow)
        Next

        ColHead = "Bad debts-PL Account"
        For IntIndex As Integer = 0 To dtPL_BadD.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = intFinAss.ToString
            NewRow("FY") = TPITRMod1.strFY
            NewRow("Header") = GetHeaderText(dtPL_BadD.Rows(IntIndex)("Description").ToString)
            NewRow("BusinessName") = ""
            NewRow("AccountType") = "PL"
            NewRow("Discription") = dtPL_BadD.Rows(IntIndex)("Col1").ToString
            NewRow("Amount") = dtPL_BadD.Rows(IntIndex)("Col2").ToString
            dt1.Rows.Add(NewRow)
        Next

        ColHead = "Bad debts more than 1 lakh-PL Account"

        ' This loop fills a different set of columns: AY, Description fixed to "PLBaddbts", Col1
        ' to Col10 copied one to one, and an empty ITRType. It does not use GetHeaderText.
        For IntIndex As Integer = 0 To dtPL_OthBadD.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = intFinAss.ToString
            NewRow("AY") = TPITRMod1.strFY
            NewRow("Description") = "PLBaddbts"
            NewRow("Col1") = dtPL_OthBadD.Rows(IntIndex)("Col1").ToString
            NewRow("Col2") = dtPL_OthBadD.Rows(IntIndex)("Col2").ToString
            NewRow("Col3") = dtPL_OthBadD.Rows(IntIndex)("Col3").ToString
            NewRow("Col4") = dtPL_OthBadD.Rows(IntIndex)("Col4").ToString
            NewRow("Col5") = dtPL_OthBadD.Rows(IntIndex)("Col5").ToString
            NewRow("Col6") = dtPL_OthBadD.Rows(IntIndex)("Col6").ToString
            NewRow("Col7") = dtPL_OthBadD.Rows(IntIndex)("Col7").ToString
            NewRow("Col8") = dtPL_OthBadD.Rows(IntIndex)("Col8").ToString
            NewRow("Col9") = dtPL_OthBadD.Rows(IntIndex)("Col9").ToString
            NewRow("Col10") = dtPL_OthBadD.Rows(IntIndex)("Col10").ToString
            NewRow("ITRType") = ""
            dt1.Rows.Add(NewRow)
        Next
        ColHead = "Other operating revenues-Trading"
        For IntIndex As Integer = 0 To dtPL_TR_OOR.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = intFinAss.ToString
            NewRow("FY") = TPITRMod1.strFY
            NewRow("Header") = GetHeaderText(dtPL_TR_OOR.Rows(IntIndex)("Description").ToString)
            NewRow("BusinessName") = ""
            NewRow("AccountType") = "PL"
            NewRow("Discription") = dtPL_TR_OOR.Rows(IntIndex)("Col1").ToString
            NewRow("Amount") = dtPL_TR_OOR.Rows(IntIndex)("Col2").ToString
            dt1.Rows.Add(NewRow)
        Next
        ColHead = "Other direct expenses-Trading"
        For IntIndex As Integer = 0 To dtPL_TR_ODE.Rows.Count - 1
            NewRow = dt1.NewRow
            NewRow("AssesseeNo") = intFinAss.ToString
            NewRow("FY") = TPITRMod1.strFY
            NewRow("Header") = GetHeaderText(dtPL_TR_ODE.Rows(IntIndex)("Description").ToString)
            NewRow("BusinessName") = ""
            NewRow("AccountType") = "PL"
            NewRow("Discription") = dtPL_TR_ODE.Rows(IntIndex)("Col1").ToString
            NewRow("Amount") = dtPL_TR_ODE.Rows(IntIndex)("Col2").ToString
            dt1.Rows.Add(NewRow)
        Next

        ' Gives the query text and the filled table to UpdateDataSet to store the rows added
        ' above.
        UpdateDataSet(strsql, dt1)
    End Sub

    ''' <summary>
    ''' Maps an internal section key to its display header. For example, "PL_TR_ODE" becomes "Other
    ''' direct expenses-Trading". A key that matches no case, such as "XYZ", is returned unchanged,
    ''' as is a value that is already a header.
    ''' </summary>
    Public Function GetHeaderText(Header As String) As String
        Select Case Header
            Case "PL_AOI"
                Header = "Any other income-PL Account"
            Case "PL_OthEx"
                Header = "Other Expences-PL Account"
            Case "PL_BadD"
                Header = "Bad debts-PL Account"
            Case "PL_OthBadD"
                Header = "PLBaddbts"
            Case "PL_TR_OOR"
                Header = "Other operating revenues-Trading"
            Case "PL_TR_ODE"
                Header = "Other direct expenses-Trading"
        End Select
        Return Header
    End Function
End Class
