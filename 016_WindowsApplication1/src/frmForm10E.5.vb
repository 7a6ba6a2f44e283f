' Saves and reloads the Form 10E annexure grids for the current assessee and assessment year, and
' keeps the totals of the main relief grid up to date. Each grid is stored as rows of
' Form10EAnnexureTable, keyed by AssesseeNo, AY (read from lblFY) and a Description tag, with SrNo
' giving the row order. Saving replaces a grid's stored rows: it deletes them and inserts them
' again. Loading reads them back ordered by SrNo and ticks the matching annexure checkbox when
' nothing is stored. The sprTable change handler fills two computed columns and six column totals,
' and loading ends by calling it directly.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.BriteRexUtilities.Operations
Imports FarPoint.Win.Spread
Imports System.Threading.Thread

Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes five grids in turn: sprTable as AnxITable, then AnxII, AnxIIA, AnxIII and AnxIV. Each
    ''' follows the same pattern: delete the stored rows, fetch the now-empty result set to get the
    ''' column layout, add one DataRow per grid row, then push the table back.
    ''' </summary>
    Private Sub SaveForm10EAnnexureTable()

        ' Any failure jumps to the message box and exits. Groups already deleted and re-inserted
        ' before the failing step stay as they were written.
        On Error GoTo L1

        Dim dt As New DataTable
        Dim dr As DataRow, Ctr As Integer

        ' The delete runs before the select, so the select returns no rows and only supplies a
        ' schema for NewRow. Without the delete, saving twice would duplicate rows.
        StrSql = "Delete From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxITable'"
        RunSql(StrSql)
        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxITable'"
        dt = GetTable(StrSql)

        ' NonEmptyRowCount runs up to the last row holding data. Trailing blank rows, such as the
        ' spare row added by loading or by Advance, are not saved, while blank rows between filled
        ' ones are saved with zero amounts.
        For Ctr = 0 To sprTable_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = lblFY.Text
            ' SrNo is 1-based grid order. Loading sorts on it to rebuild the same row sequence.
            dr("SrNo") = Ctr + 1
            dr("Description") = "AnxITable"

            ' PreYear keeps the cell text as typed. Amounts go through Val, so an empty or
            ' non-numeric cell is stored as 0.
            dr("PreYear") = sprTable_Sheet1.Cells(Ctr, 0).Text
            dr("TotalIncome1") = Val(sprTable_Sheet1.Cells(Ctr, 1).Value)
            dr("SalArrears") = Val(sprTable_Sheet1.Cells(Ctr, 2).Value)
            dr("TotalIncome2") = Val(sprTable_Sheet1.Cells(Ctr, 3).Value)
            dr("TaxTotal1") = Val(sprTable_Sheet1.Cells(Ctr, 4).Value)
            ' Only the AnxITable group stores TaxTotal2 and DifferenceTax. The other four groups
            ' write five columns.
            dr("TaxTotal2") = Val(sprTable_Sheet1.Cells(Ctr, 5).Value)
            dr("DifferenceTax") = Val(sprTable_Sheet1.Cells(Ctr, 6).Value)
            dt.Rows.Add(dr)
        Next
        ' The same select string that produced the schema is passed along with the filled table,
        ' so the new rows are written under the same key filter.
        UpdateDataSet(StrSql, dt)

        dt = New DataTable
        StrSql = "Delete From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIITable'"
        RunSql(StrSql)
        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIITable'"
        dt = GetTable(StrSql)

        ' AnxII has five columns, so TaxTotal2 and DifferenceTax are left unset in these rows.
        For Ctr = 0 To sprAnnexureII_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = lblFY.Text
            dr("SrNo") = Ctr + 1
            dr("Description") = "AnxIITable"

            dr("PreYear") = sprAnnexureII_Sheet1.Cells(Ctr, 0).Text
            dr("TotalIncome1") = Val(sprAnnexureII_Sheet1.Cells(Ctr, 1).Value)
            dr("SalArrears") = Val(sprAnnexureII_Sheet1.Cells(Ctr, 2).Value)
            dr("TotalIncome2") = Val(sprAnnexureII_Sheet1.Cells(Ctr, 3).Value)
            dr("TaxTotal1") = Val(sprAnnexureII_Sheet1.Cells(Ctr, 4).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        dt = New DataTable
        StrSql = "Delete From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIIATable'"
        RunSql(StrSql)
        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIIATable'"
        dt = GetTable(StrSql)

        For Ctr = 0 To sprAnnexureIIA_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = lblFY.Text
            dr("SrNo") = Ctr + 1
            dr("Description") = "AnxIIATable"

            dr("PreYear") = sprAnnexureIIA_Sheet1.Cells(Ctr, 0).Text
            dr("TotalIncome1") = Val(sprAnnexureIIA_Sheet1.Cells(Ctr, 1).Value)
            dr("SalArrears") = Val(sprAnnexureIIA_Sheet1.Cells(Ctr, 2).Value)
            dr("TotalIncome2") = Val(sprAnnexureIIA_Sheet1.Cells(Ctr, 3).Value)
            dr("TaxTotal1") = Val(sprAnnexureIIA_Sheet1.Cells(Ctr, 4).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        dt = New DataTable
        StrSql = "Delete From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIIITable'"
        RunSql(StrSql)
        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIIITable'"
        dt = GetTable(StrSql)

        For Ctr = 0 To sprAnnexureIII_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = lblFY.Text
            dr("SrNo") = Ctr + 1
            dr("Description") = "AnxIIITable"
            dr("PreYear") = sprAnnexureIII_Sheet1.Cells(Ctr, 0).Text
            dr("TotalIncome1") = Val(sprAnnexureIII_Sheet1.Cells(Ctr, 1).Value)
            dr("SalArrears") = Val(sprAnnexureIII_Sheet1.Cells(Ctr, 2).Value)
            dr("TotalIncome2") = Val(sprAnnexureIII_Sheet1.Cells(Ctr, 3).Value)
            dr("TaxTotal1") = Val(sprAnnexureIII_Sheet1.Cells(Ctr, 4).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

        dt = New DataTable
        StrSql = "Delete From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIVTable'"
        RunSql(StrSql)
        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIVTable'"
        dt = GetTable(StrSql)

        For Ctr = 0 To sprAnnexureIV_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = lblFY.Text
            dr("SrNo") = Ctr + 1
            dr("Description") = "AnxIVTable"
            dr("PreYear") = sprAnnexureIV_Sheet1.Cells(Ctr, 0).Text
            dr("TotalIncome1") = Val(sprAnnexureIV_Sheet1.Cells(Ctr, 1).Value)
            dr("SalArrears") = Val(sprAnnexureIV_Sheet1.Cells(Ctr, 2).Value)
            dr("TotalIncome2") = Val(sprAnnexureIV_Sheet1.Cells(Ctr, 3).Value)
            dr("TaxTotal1") = Val(sprAnnexureIV_Sheet1.Cells(Ctr, 4).Value)
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)

L0:     Exit Sub
' Shows the error text, then Resume L0 leaves through the normal exit without retrying.
L1:     MsgBox("Error at frmForm10E : SaveForm10EAnnexure1Table " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0

    End Sub

    ''' <summary>
    ''' Fills the AnxII, AnxIIA, AnxIII and AnxIV grids from stored rows. Each group is queried
    ''' separately and ordered by SrNo, so grid row Ctr holds the record with SrNo Ctr+1 when the
    ''' numbers are contiguous.
    ''' </summary>
    Private Sub LoadForm10EAnnexureTable()

        On Error GoTo L1

        Dim dt As New DataTable, Ctr As Integer

        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIITable' ORDER BY SrNo"
        dt = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For Ctr = 0 To dt.Rows.Count - 1
                ' Grows the sheet one row at a time so a blank row always remains below the last
                ' loaded one. For example, with RowCount 3 and four rows to load: at Ctr 2, 2 >= 2
                ' raises RowCount to 4; at Ctr 3, 3 >= 3 raises it to 5, leaving row 4 empty.
                If Ctr >= (sprAnnexureII_Sheet1.RowCount - 1) Then sprAnnexureII_Sheet1.RowCount += 1
                ' Null columns become "" for text and 0 for amounts. IIf evaluates both branches,
                ' but Item on a null column returns DBNull without failing.
                sprAnnexureII_Sheet1.Cells(Ctr, 0).Text = IIf(IsDBNull(dt.Rows(Ctr).Item("PreYear")), "", dt.Rows(Ctr).Item("PreYear"))
                sprAnnexureII_Sheet1.Cells(Ctr, 1).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome1")), 0, dt.Rows(Ctr).Item("TotalIncome1")))
                sprAnnexureII_Sheet1.Cells(Ctr, 2).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("SalArrears")), 0, dt.Rows(Ctr).Item("SalArrears")))
                sprAnnexureII_Sheet1.Cells(Ctr, 3).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome2")), 0, dt.Rows(Ctr).Item("TotalIncome2")))
                sprAnnexureII_Sheet1.Cells(Ctr, 4).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TaxTotal1")), 0, dt.Rows(Ctr).Item("TaxTotal1")))
            Next
        Else
            ' With no stored rows, checklist item 1 is ticked for AnxII. Items 2, 3 and 4 below
            ' are ticked in the same way for AnxIIA, AnxIII and AnxIV.
            chkAnnexure.SetItemChecked(1, True)
        End If

        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIIATable' ORDER BY SrNo"
        dt = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For Ctr = 0 To dt.Rows.Count - 1
                If Ctr >= (sprAnnexureIIA_Sheet1.RowCount - 1) Then sprAnnexureIIA_Sheet1.RowCount += 1
                sprAnnexureIIA_Sheet1.Cells(Ctr, 0).Text = IIf(IsDBNull(dt.Rows(Ctr).Item("PreYear")), "", dt.Rows(Ctr).Item("PreYear"))
                sprAnnexureIIA_Sheet1.Cells(Ctr, 1).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome1")), 0, dt.Rows(Ctr).Item("TotalIncome1")))
                sprAnnexureIIA_Sheet1.Cells(Ctr, 2).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("SalArrears")), 0, dt.Rows(Ctr).Item("SalArrears")))
                sprAnnexureIIA_Sheet1.Cells(Ctr, 3).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome2")), 0, dt.Rows(Ctr).Item("TotalIncome2")))
                sprAnnexureIIA_Sheet1.Cells(Ctr, 4).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TaxTotal1")), 0, dt.Rows(Ctr).Item("TaxTotal1")))
            Next
        Else
            chkAnnexure.SetItemChecked(2, True)
        End If

        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIIITable' ORDER BY SrNo"
        dt = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For Ctr = 0 To dt.Rows.Count - 1
                If Ctr >= (sprAnnexureIII_Sheet1.RowCount - 1) Then sprAnnexureIII_Sheet1.RowCount += 1
                sprAnnexureIII_Sheet1.Cells(Ctr, 0).Text = IIf(IsDBNull(dt.Rows(Ctr).Item("PreYear")), "", dt.Rows(Ctr).Item("PreYear"))
                sprAnnexureIII_Sheet1.Cells(Ctr, 1).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome1")), 0, dt.Rows(Ctr).Item("TotalIncome1")))
                sprAnnexureIII_Sheet1.Cells(Ctr, 2).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("SalArrears")), 0, dt.Rows(Ctr).Item("SalArrears")))
                sprAnnexureIII_Sheet1.Cells(Ctr, 3).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome2")), 0, dt.Rows(Ctr).Item("TotalIncome2")))
                sprAnnexureIII_Sheet1.Cells(Ctr, 4).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TaxTotal1")), 0, dt.Rows(Ctr).Item("TaxTotal1")))
            Next
        Else
            chkAnnexure.SetItemChecked(3, True)
        End If

        StrSql = "Select * From Form10EAnnexureTable Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "' and Description='AnxIVTable' ORDER BY SrNo"
        dt = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For Ctr = 0 To dt.Rows.Count - 1
                If Ctr >= (sprAnnexureIV_Sheet1.RowCount - 1) Then sprAnnexureIV_Sheet1.RowCount += 1
                sprAnnexureIV_Sheet1.Cells(Ctr, 0).Text = IIf(IsDBNull(dt.Rows(Ctr).Item("PreYear")), "", dt.Rows(Ctr).Item("PreYear"))
                sprAnnexureIV_Sheet1.Cells(Ctr, 1).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome1")), 0, dt.Rows(Ctr).Item("TotalIncome1")))
                sprAnnexureIV_Sheet1.Cells(Ctr, 2).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("SalArrears")), 0, dt.Rows(Ctr).Item("SalArrears")))
                sprAnnexureIV_Sheet1.Cells(Ctr, 3).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TotalIncome2")), 0, dt.Rows(Ctr).Item("TotalIncome2")))
                sprAnnexureIV_Sheet1.Cells(Ctr, 4).Value = Val(IIf(IsDBNull(dt.Rows(Ctr).Item("TaxTotal1")), 0, dt.Rows(Ctr).Item("TaxTotal1")))
            Next
        Else
            chkAnnexure.SetItemChecked(4, True)
        End If

        ' Calls the change handler directly to recompute sprTable's derived columns and totals.
        ' The handler ignores sender and e, so the placeholder arguments only satisfy its
        ' signature.
        sprTable_Change(New Object, New ChangeEventArgs(New SpreadView(sprTable), 0, 0))

L0:     Exit Sub
' Same pattern as the save routine. Groups loaded before the error stay in their grids.
L1:     MsgBox("Error at frmForm10E : LoadForm10EAnnexureTable " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0

    End Sub

    ''' <summary>
    ''' Appends a row when the Advance event reports forward movement, so entry can carry on past
    ''' the current last row of sprTable.
    ''' </summary>
    Private Sub sprTable_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTable.Advance
        If e.AdvanceNext = True Then sprTable_Sheet1.RowCount += 1
    End Sub

    Private Sub PreviewPrintSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewPrintSheetToolStripMenuItem.Click
        ' Prints or previews whichever grid activeSpread currently refers to, passing an empty
        ' second argument and a fixed title string.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    ''' <summary>
    ''' Recalculates every non-empty row of sprTable and rebuilds the six totals from scratch on
    ''' each change. The totals are cleared first, and Val("") is 0, so each run starts from zero.
    ''' </summary>
    Private Sub sprTable_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTable.Change
        Dim Ctr As Short
        txtTotal1.Text = ""
        txtTotal2.Text = ""
        txtTotal3.Text = ""
        txtTotal4.Text = ""
        txtTotal5.Text = ""
        txtTotal6.Text = ""

        ' Ctr is a Short, so the loop can address at most 32767 rows.
        For Ctr = 0 To sprTable_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is column 1 plus column 2, and column 6 is column 5 minus column 4. For
            ' example, 1000 and 200 give 1200, and taxes 300 and 350 give 50. These computed
            ' values are what the save routine stores as TotalIncome2 and DifferenceTax.
            sprTable_Sheet1.Cells(Ctr, 3).Value = Val(sprTable_Sheet1.Cells(Ctr, 1).Value) + Val(sprTable_Sheet1.Cells(Ctr, 2).Value)
            sprTable_Sheet1.Cells(Ctr, 6).Value = Val(sprTable_Sheet1.Cells(Ctr, 5).Value) - Val(sprTable_Sheet1.Cells(Ctr, 4).Value)

            ' The totals are summed after columns 3 and 6 are recalculated, so txtTotal3 and
            ' txtTotal6 reflect the new values. Each total is kept as text and parsed back with
            ' Val on every pass.
            txtTotal1.Text = Val(txtTotal1.Text) + Val(sprTable_Sheet1.Cells(Ctr, 1).Value)
            txtTotal2.Text = Val(txtTotal2.Text) + Val(sprTable_Sheet1.Cells(Ctr, 2).Value)
            txtTotal3.Text = Val(txtTotal3.Text) + Val(sprTable_Sheet1.Cells(Ctr, 3).Value)
            txtTotal4.Text = Val(txtTotal4.Text) + Val(sprTable_Sheet1.Cells(Ctr, 4).Value)
            txtTotal5.Text = Val(txtTotal5.Text) + Val(sprTable_Sheet1.Cells(Ctr, 5).Value)
            txtTotal6.Text = Val(txtTotal6.Text) + Val(sprTable_Sheet1.Cells(Ctr, 6).Value)
        Next Ctr

    End Sub

End Class
