' Keeps the grids of this form working as the user edits them, and saves profit-and-loss detail
' rows to the database. Edit events recompute derived cells in the same row. Advance events grow a
' grid by a row or a column when the user moves past its end, and focus events call MaximiseSpread
' and MinimisedSprad on a few grids. MouseDown handlers store the clicked grid in the shared
' activeSpread field so other code can act on the grid used last. SavePL_BS_DetailsinFin replaces
' the stored FinAmountDetails rows for one assessee and the current strFY with rows built from six
' in-memory tables, using GetHeaderText to turn section codes into labels.
Imports GalreRen
Imports FarPoint.Win.Spread
Imports DITUTILITY.Banklib

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the derived columns of one row of the 115AD grid from its input columns. Each
    ''' step reads cells written by earlier steps, so the statements must stay in this order. Val
    ''' turns non-numeric cell text into 0, so a partly filled row still yields numbers. Example:
    ''' col2=100, col3=50, col8=40, col6=4500, col11=200 and col12=100 give col4=5000, col9=4000,
    ''' col7=4000, col5=4500, col13=4800 and col14=200.
    ''' </summary>
    Private Sub Cal_Capital115AD(ByVal intRow As Short)
        ' Column 4 is column 2 times column 3, rounded to two decimals, and the next line copies
        ' it unchanged into column 10.
        sprCG115AD_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 3).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 10).Value = Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value)
        sprCG115AD_Sheet1.Cells(intRow, 9).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 8).Value), 2)
        ' Column 7 takes the smaller of columns 9 and 4; when they are equal, either branch gives
        ' the same value.
        sprCG115AD_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value) > Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value))
        ' Column 5 is the larger of column 7 and column 6, so column 6 acts as a floor for it.
        sprCG115AD_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value) < Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value))
        ' Column 13 sums columns 11, 12 and the chosen column 5. Column 14 below is column 4 less
        ' that sum, and it goes negative when the sum exceeds column 4.
        sprCG115AD_Sheet1.Cells(intRow, 13).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 11).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 12).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 14).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value) - Val(sprCG115AD_Sheet1.Cells(intRow, 13).Value), 2)
    End Sub

    ''' <summary>
    ''' Reruns the row calculation on every edit change of a cell. The row index is narrowed to
    ''' Short, so it must stay within Short's range or CShort throws.
    ''' </summary>
    Private Sub sprCG115AD_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCG115AD.EditChange
        Cal_Capital115AD(CShort(e.Row))
    End Sub

    ''' <summary>
    ''' Adds one empty row when the user advances forward past the end of the grid, so entry can
    ''' continue without a separate add-row step; moving backward changes nothing.
    ''' </summary>
    Private Sub sprCG115AD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCG115AD.Advance
        If e.AdvanceNext Then
            sprCG115AD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Enter and Leave are paired so this grid gets MaximiseSpread when it gains focus and
    ''' MinimisedSprad when it loses it. The same pairing is used for spr80RA, sprEmtDTAA and
    ''' sprIncChargebleIT3.
    ''' </summary>
    Private Sub sprDirector_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDirector.Enter
        MaximiseSpread(sprDirector)
    End Sub

    Private Sub sprDirector_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDirector.Leave
        MinimisedSprad(sprDirector)
    End Sub

    ''' <summary>
    ''' Records this grid in the form-wide activeSpread field. Each MouseDown handler below does the
    ''' same for its own grid, so among the grids wired here, activeSpread holds the one clicked
    ''' last.
    ''' </summary>
    Private Sub sprDirector_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDirector.MouseDown
        activeSpread = sprDirector
    End Sub

    ''' <summary>
    ''' These land grids grow by a column, not a row, on forward advance, and SprLandWidth is
    ''' applied to the sheet again after each new column.
    ''' </summary>
    Private Sub sprLTCGLand_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprLTCGLand.Advance
        If e.AdvanceNext Then
            sprLTCGLand_Sheet1.ColumnCount += 1
            SprLandWidth(sprLTCGLand_Sheet1)
        End If
    End Sub

    Private Sub sprSTCGLand_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCGLand.Advance
        If e.AdvanceNext Then
            sprSTCGLand_Sheet1.ColumnCount += 1
            SprLandWidth(sprSTCGLand_Sheet1)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the 54EE total from zero on every change by summing column 3 over rows 0 to
    ''' NonEmptyRowCount-1, with the running total held as text in the textbox. Example: column 3
    ''' values 1000 and 2500 plus a blank row give 0+1000+2500+0 = 3500.
    ''' </summary>
    Private Sub sprCGDeduction54EE_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54EE.Change
        txtTotalDeduction54EE.Text = CStr(0)
        For i = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = CStr(Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value))
        Next
    End Sub

    ''' <summary>
    ''' Forward advance on this grid adds a column, unlike the 115AD grid, which adds a row.
    ''' </summary>
    Private Sub sprCGDeduction54EE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EE.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EE_Sheet1.ColumnCount += 1
        End If
    End Sub

    Private Sub sprCGDeduction54_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54.MouseDown
        activeSpread = sprCGDeduction54
    End Sub

    Private Sub sprCGDeduction54B_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54B.MouseDown
        activeSpread = sprCGDeduction54B
    End Sub

    Private Sub sprCGDeduction54D_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54D.MouseDown
        activeSpread = sprCGDeduction54D
    End Sub

    Private Sub sprCGDeduction54EC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54EC.MouseDown
        activeSpread = sprCGDeduction54EC
    End Sub

    Private Sub sprCGDeduction54EE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54EE.MouseDown
        activeSpread = sprCGDeduction54EE
    End Sub

    Private Sub sprCGDeduction54F_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54F.MouseDown
        activeSpread = sprCGDeduction54F
    End Sub

    Private Sub sprCGDeduction54G_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54G.MouseDown
        activeSpread = sprCGDeduction54G
    End Sub

    Private Sub sprCGDeduction54GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54GA.MouseDown
        activeSpread = sprCGDeduction54GA
    End Sub

    Private Sub sprCGDeduction115F_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction115F.MouseDown
        activeSpread = sprCGDeduction115F
    End Sub

    Private Sub spr80RA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles spr80RA.Enter
        MaximiseSpread(spr80RA)
    End Sub

    Private Sub spr80RA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles spr80RA.Leave
        MinimisedSprad(spr80RA)
    End Sub

    Private Sub sprEIagri_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprEIagri.MouseDown
        activeSpread = sprEIagri
    End Sub

    Private Sub sprEmtDTAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprEmtDTAA.Enter
        MaximiseSpread(sprEmtDTAA)
    End Sub

    Private Sub sprEmtDTAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprEmtDTAA.Leave
        MinimisedSprad(sprEmtDTAA)
    End Sub

    Private Sub sprEmtDTAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprEmtDTAA.MouseDown
        activeSpread = sprEmtDTAA
    End Sub

    Private Sub sprCG112A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCG112A.MouseDown
        activeSpread = sprCG112A
    End Sub

    Private Sub sprCG115AD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCG115AD.MouseDown
        activeSpread = sprCG115AD
    End Sub

    ''' <summary>
    ''' Column 7 gets the smaller of columns 5 and 6. The comparison uses Val, but the raw cell
    ''' value is copied, and on a tie column 6 is taken. Example: 800 and 500 give 500.
    ''' </summary>
    Private Sub sprITR2SchdFSI_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.EditChange
        sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = IIf(Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value) < Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value), sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value, sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)
    End Sub

    Private Sub sprIncChargebleIT3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprIncChargebleIT3.Enter
        MaximiseSpread(sprIncChargebleIT3)
    End Sub

    Private Sub sprIncChargebleIT3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprIncChargebleIT3.Leave
        MinimisedSprad(sprIncChargebleIT3)
    End Sub

    ''' <summary>
    ''' Replaces, rather than appends to, the FinAmountDetails rows for the given assessee and
    ''' strFY, so running it twice leaves one copy of each row. The delete must run before the
    ''' select. The select then returns an empty table that supplies the schema, every added row is
    ''' an insert, and strsql still holds that select when UpdateDataSet uses it at the end.
    ''' </summary>
    Private Sub SavePL_BS_DetailsinFin(ByVal intFinAss As Long)

        Dim strDesc As String = "Any other income-PL Account"
        Dim dr1 As DataRow
        strsql = "delete from FinAmountDetails where AssesseeNo=" & intFinAss.ToString & " and FY='" & strFY & "'"
        RunSql(strsql)
        strsql = "Select * from FinAmountDetails where AssesseeNo=" & intFinAss.ToString & " and FY='" & strFY & "'"
        Dim tab1 As DataTable = GetTable(strsql)
        ' Each source table maps Description through GetHeaderText into Header, Col1 into
        ' Discription and Col2 into Amount, with AccountType fixed at PL and BusinessName left
        ' blank. The same layout repeats for the other income, expense and trading tables, and an
        ' empty source table adds nothing.
        For intI As Integer = 0 To dtPL_AOI.Rows.Count - 1
            dr1 = tab1.NewRow
            dr1("AssesseeNo") = intFinAss.ToString
            dr1("FY") = strFY
            dr1("Header") = GetHeaderText(dtPL_AOI.Rows(intI)("Description").ToString)
            dr1("BusinessName") = ""
            dr1("AccountType") = "PL"
            dr1("Discription") = dtPL_AOI.Rows(intI)("Col1").ToString
            dr1("Amount") = dtPL_AOI.Rows(intI)("Col2").ToString
            tab1.Rows.Add(dr1)
        Next

        strDesc = "Other Expences-PL Account"
        For intI As Integer = 0 To dtPL_OthEx.Rows.Count - 1
            dr1 = tab1.NewRow
            dr1("AssesseeNo") = intFinAss.ToString
            dr1("FY") = strFY
            dr1("Header") = GetHeaderText(dtPL_OthEx.Rows(intI)("Description").ToString)
            dr1("BusinessName") = ""
            dr1("AccountType") = "PL"
            dr1("Discription") = dtPL_OthEx.Rows(intI)("Col1").ToString
            dr1("Amount") = dtPL_OthEx.Rows(intI)("Col2").ToString
            tab1.Rows.Add(dr1)
        Next

        strDesc = "Bad debts-PL Account"
        For intI As Integer = 0 To dtPL_BadD.Rows.Count - 1
            dr1 = tab1.NewRow
            dr1("AssesseeNo") = intFinAss.ToString
            dr1("FY") = strFY
            dr1("Header") = GetHeaderText(dtPL_BadD.Rows(intI)("Description").ToString)
            dr1("BusinessName") = ""
            dr1("AccountType") = "PL"
            dr1("Discription") = dtPL_BadD.Rows(intI)("Col1").ToString
            dr1("Amount") = dtPL_BadD.Rows(intI)("Col2").ToString
            tab1.Rows.Add(dr1)
        Next

        strDesc = "Bad debts more than 1 lakh-PL Account"
        ' This block fills a different set of columns from the others: AY, a fixed Description of
        ' PLBaddbts, Col1 to Col10 copied as text, and a blank ITRType.
        For intI As Integer = 0 To dtPL_OthBadD.Rows.Count - 1
            dr1 = tab1.NewRow
            dr1("AssesseeNo") = intFinAss.ToString
            dr1("AY") = strFY
            dr1("Description") = "PLBaddbts"
            dr1("Col1") = dtPL_OthBadD.Rows(intI)("Col1").ToString
            dr1("Col2") = dtPL_OthBadD.Rows(intI)("Col2").ToString
            dr1("Col3") = dtPL_OthBadD.Rows(intI)("Col3").ToString
            dr1("Col4") = dtPL_OthBadD.Rows(intI)("Col4").ToString
            dr1("Col5") = dtPL_OthBadD.Rows(intI)("Col5").ToString
            dr1("Col6") = dtPL_OthBadD.Rows(intI)("Col6").ToString
            dr1("Col7") = dtPL_OthBadD.Rows(intI)("Col7").ToString
            dr1("Col8") = dtPL_OthBadD.Rows(intI)("Col8").ToString
            dr1("Col9") = dtPL_OthBadD.Rows(intI)("Col9").ToString
            dr1("Col10") = dtPL_OthBadD.Rows(intI)("Col10").ToString
            dr1("ITRType") = ""
            tab1.Rows.Add(dr1)
        Next
        strDesc = "Other operating revenues-Trading"
        For intI As Integer = 0 To dtPL_TR_OOR.Rows.Count - 1
            dr1 = tab1.NewRow
            dr1("AssesseeNo") = intFinAss.ToString
            dr1("FY") = strFY
            dr1("Header") = GetHeaderText(dtPL_TR_OOR.Rows(intI)("Description").ToString)
            dr1("BusinessName") = ""
            dr1("AccountType") = "PL"
            dr1("Discription") = dtPL_TR_OOR.Rows(intI)("Col1").ToString
            dr1("Amount") = dtPL_TR_OOR.Rows(intI)("Col2").ToString
            tab1.Rows.Add(dr1)
        Next
        strDesc = "Other direct expenses-Trading"
        For intI As Integer = 0 To dtPL_TR_ODE.Rows.Count - 1
            dr1 = tab1.NewRow
            dr1("AssesseeNo") = intFinAss.ToString
            dr1("FY") = strFY
            dr1("Header") = GetHeaderText(dtPL_TR_ODE.Rows(intI)("Description").ToString)
            dr1("BusinessName") = ""
            dr1("AccountType") = "PL"
            dr1("Discription") = dtPL_TR_ODE.Rows(intI)("Col1").ToString
            dr1("Amount") = dtPL_TR_ODE.Rows(intI)("Col2").ToString
            tab1.Rows.Add(dr1)
        Next

        ' Writes all added rows back through the select held in strsql. None of the new rows reach
        ' the database before this call, though the delete above has already run.
        UpdateDataSet(strsql, tab1)
    End Sub
    ''' <summary>
    ''' Maps a section code to its display label, for example PL_BadD to "Bad debts-PL Account" and
    ''' PL_OthBadD to PLBaddbts.
    ''' </summary>
    Public Function GetHeaderText(ByVal Header As String) As String
        Select Case Header
            Case "PL_AOI"
                Header = "Any other income-PL Account"
                Return Header
            Case "PL_OthEx"
                Header = "Other Expences-PL Account"
                Return Header
            Case "PL_BadD"
                Header = "Bad debts-PL Account"
                Return Header
            Case "PL_OthBadD"
                Header = "PLBaddbts"
                Return Header
            Case "PL_TR_OOR"
                Header = "Other operating revenues-Trading"
                Return Header
            Case "PL_TR_ODE"
                Header = "Other direct expenses-Trading"
                Return Header
            ' Any code not listed is returned unchanged, so a Description that already holds a
            ' label passes through as is.
            Case Else
                Return Header
        End Select
    End Function
End Class
