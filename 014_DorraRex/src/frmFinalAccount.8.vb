' Builds one printable preview that stacks several account statements from this form, and keeps
' the difference boxes of the third statement in step with its two totals.
' MultipleSheetMergePreview reads the selector characters in StrMergeSpread. For each one it adds
' a three-line title, a header row and a copy of the matching form grid to a single new
' eight-column sheet, then sends the whole spread to PrintSpreadSheet. The three Leave handlers
' put each grid back to a fixed height. The two TextChanged handlers run identical logic, so
' editing either total recomputes both differences.
Imports System.IO
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports BriteRex.API21
Partial Public Class frmFinalAccount
    Inherits System.Windows.Forms.Form

    Public Sub MultipleSheetMergePreview()
        ' Any failing statement is skipped and the next one runs. For example, if dtAssessee has
        ' no rows, the name cell stays empty and the rest of the preview is still built.
        On Error Resume Next
        ' The preview goes into a new spread control that is never placed on the form, so the
        ' form's own grids are only read from.
        Dim fpSpread As New FpSpread()
        ' Both cell types are TextCellType. txtcell wraps long particulars over several lines,
        ' while numcell keeps the default single-line text, so amounts copied as text appear
        ' unchanged.
        Dim numcell As New FarPoint.Win.Spread.CellType.TextCellType
        Dim txtcell As New FarPoint.Win.Spread.CellType.TextCellType

        txtcell.WordWrap = True
        txtcell.Multiline = True

        Dim Sheet As New FarPoint.Win.Spread.SheetView
        Sheet.PrintInfo.ShowBorder = False
        Sheet.Columns.Get(0).Width = 25
        Sheet.Columns.Get(1).Width = 150
        Sheet.Columns.Get(1).CellType = txtcell
        Sheet.Rows.Get(1).CellType = txtcell
        Sheet.Columns.Get(2).Width = 80
        Sheet.Columns.Get(2).CellType = numcell
        Sheet.Columns.Get(2).HorizontalAlignment = CellHorizontalAlignment.Right
        Sheet.Columns.Get(3).Width = 80
        Sheet.Columns.Get(3).CellType = numcell
        Sheet.Columns.Get(3).HorizontalAlignment = CellHorizontalAlignment.Right
        Sheet.Columns.Get(4).Width = 25
        Sheet.Columns.Get(5).Width = 150
        Sheet.Columns.Get(6).Width = 80
        Sheet.Columns.Get(6).CellType = numcell
        Sheet.Columns.Get(6).HorizontalAlignment = CellHorizontalAlignment.Right
        Sheet.Columns.Get(7).Width = 80
        Sheet.Columns.Get(7).CellType = numcell
        Sheet.Columns.Get(7).HorizontalAlignment = CellHorizontalAlignment.Right
        Sheet.SheetName = "Sheet1"
        ' Columns 0–3 form the left half and 4–7 the right half. Each half has a narrow column, a
        ' particulars column and two amount columns, matching the source grids that are copied
        ' below.
        Sheet.ColumnCount = 8
        fpSpread.BorderStyle = BorderStyle.None
        ' Hiding the column and row headers leaves only the built rows on the printed page.
        Sheet.ColumnHeader.Rows(0).Visible = False
        Sheet.RowHeader.Columns(0).Visible = False

        ' Removing commas leaves one selector per character. For example, "1,3" becomes "13",
        ' which gives two passes: the first account grid, then sprAccount2.
        StrMergeSpread = StrMergeSpread.Replace(",", "")
        Dim J As Integer = 0
        ' J is the next free output row. It carries across passes, so each statement is stacked
        ' below the previous one.
        For i = 0 To StrMergeSpread.Length - 1
            'file1
            Sheet.Cells.Get(J, 0).ColumnSpan = 8
            ' The title spans all eight columns, and its white border hides the grid lines so the
            ' heading prints without a box.
            Sheet.Cells.Get(J, 0).Value = dtAssessee.Rows(0)("AssesseeName").ToString()
            Sheet.Rows.Get(J).Border = New FarPoint.Win.LineBorder(Color.White, 1, True, True, True, True)
            Sheet.Cells.Get(J, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            Sheet.Rows.Get(J).Font = New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))
            J = J + 1

            'file 2

            Sheet.Cells.Get(J, 0).ColumnSpan = 8
            ' Val on a single character maps "1", "2" and "3" to the three account combo texts.
            ' Any other character leaves this line blank.
            Select Case Val(StrMergeSpread(i).ToString)
                Case 1
                    Sheet.Cells.Get(J, 0).Value = fpcboAccount1.Text
                Case 2
                    Sheet.Cells.Get(J, 0).Value = fpcboAccountList1.Text
                Case 3
                    Sheet.Cells.Get(J, 0).Value = fpcboAccount2.Text
            End Select
            Sheet.Rows.Get(J).Border = New FarPoint.Win.LineBorder(Color.White, 1, True, True, True, True)
            Sheet.Cells.Get(J, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            J = J + 1
            'file 3

            Sheet.Cells.Get(J, 0).ColumnSpan = 8
            Sheet.Cells.Get(J, 0).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The year text uses the first four characters of strAY. If strAY is shorter, Left
            ' returns the whole string.
            Sheet.Cells.Get(J, 0).Value = "For the year ended 31st March, " + Strings.Left(strAY, 4)
            Sheet.Rows.Get(J).Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))
            Sheet.Rows.Get(J).Border = New FarPoint.Win.LineBorder(Color.White, 1, True, True, True, True)
            J = J + 1
            'file 4
            Sheet.Cells.Get(J, 1).Value = "Particulars"
            Sheet.Cells(J, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)
            Sheet.Cells(J, 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

            Sheet.Cells.Get(J, 2).Value = "Amount"
            Sheet.Cells(J, 2).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

            Sheet.Cells.Get(J, 3).Value = "Amount"
            Sheet.Cells(J, 3).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

            Sheet.Cells.Get(J, 5).Value = "Particulars"
            Sheet.Cells(J, 4).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

            Sheet.Cells.Get(J, 6).Value = "Amount"
            Sheet.Cells(J, 5).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)
            Sheet.Cells(J, 6).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

            Sheet.Cells.Get(J, 7).Value = "Amount"
            Sheet.Cells(J, 7).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

            Sheet.Rows.Get(J).Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Pixel, CType(1, Byte))

            J = J + 1
            ' The grid is picked with the same selector as the title line, so the copied rows
            ' match their heading. An unmatched selector leaves a fresh empty sheet, and then no
            ' data rows are copied.
            Dim SourceSheet As New SheetView
            Select Case Val(StrMergeSpread(i).ToString)
                Case 1
                    SourceSheet = sprAccount1_Sheet1
                Case 2
                    SourceSheet = sprFinancialAccount_Sheet1
                Case 3
                    SourceSheet = sprAccount2_Sheet1
            End Select
            ' Rows are copied only up to NonEmptyRowCount; if the source has none, the body is
            ' skipped. Text is copied rather than values, and each font is rebuilt from the source
            ' font's name, size and style in pixel units.
            For jjj = 0 To SourceSheet.NonEmptyRowCount - 1
                Sheet.Cells.Get(J, 0).Text = SourceSheet.Cells(jjj, 0).Text
                ' A left-only border on column 0 carries the table's outer left edge down through
                ' every data row.
                Sheet.Cells(J, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, False, False)

                Sheet.Cells.Get(J, 1).Text = SourceSheet.Cells(jjj, 1).Text
                ' The height is taken after the particulars text is placed, so wrapped text in
                ' column 1 stays fully visible.
                Sheet.Rows(J).Height = Sheet.Rows(J).GetPreferredHeight
                Sheet.Cells.Get(J, 1).Font = New Font(SourceSheet.Cells(jjj, 1).Font.Name, SourceSheet.Cells(jjj, 1).Font.Size, SourceSheet.Cells(jjj, 1).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))

                Sheet.Cells.Get(J, 2).Text = SourceSheet.Cells(jjj, 2).Text
                Sheet.Cells.Get(J, 2).Font = New Font(SourceSheet.Cells(jjj, 2).Font.Name, SourceSheet.Cells(jjj, 2).Font.Size, SourceSheet.Cells(jjj, 2).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))
                ' An amount cell keeps the source cell's border when it has one. Otherwise it gets
                ' a right-only line, which draws the column separator.
                If SourceSheet.Cells(jjj, 2).Border Is Nothing Then
                    Sheet.Cells(J, 2).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, False)
                Else
                    Sheet.Cells.Get(J, 2).Border = SourceSheet.Cells(jjj, 2).Border
                End If


                Sheet.Cells.Get(J, 3).Text = SourceSheet.Cells(jjj, 3).Text
                Sheet.Cells.Get(J, 3).Font = New Font(SourceSheet.Cells(jjj, 3).Font.Name, SourceSheet.Cells(jjj, 3).Font.Size, SourceSheet.Cells(jjj, 3).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))
                If SourceSheet.Cells(jjj, 3).Border Is Nothing Then
                    Sheet.Cells(J, 3).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, False)
                Else
                    Sheet.Cells.Get(J, 3).Border = SourceSheet.Cells(jjj, 3).Border
                End If

                ' Columns 4 and 5 copy only text and font, so their borders come from the header
                ' pattern and the last-row rule.
                Sheet.Cells.Get(J, 4).Text = SourceSheet.Cells(jjj, 4).Text
                Sheet.Cells.Get(J, 4).Font = New Font(SourceSheet.Cells(jjj, 4).Font.Name, SourceSheet.Cells(jjj, 4).Font.Size, SourceSheet.Cells(jjj, 4).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))
                Sheet.Cells.Get(J, 5).Text = SourceSheet.Cells(jjj, 5).Text
                Sheet.Cells.Get(J, 5).Font = New Font(SourceSheet.Cells(jjj, 5).Font.Name, SourceSheet.Cells(jjj, 5).Font.Size, SourceSheet.Cells(jjj, 5).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))

                Sheet.Cells.Get(J, 6).Text = SourceSheet.Cells(jjj, 6).Text
                Sheet.Cells.Get(J, 6).Font = New Font(SourceSheet.Cells(jjj, 6).Font.Name, SourceSheet.Cells(jjj, 6).Font.Size, SourceSheet.Cells(jjj, 6).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))
                If SourceSheet.Cells(jjj, 6).Border Is Nothing Then
                    Sheet.Cells(J, 6).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, False)
                Else
                    Sheet.Cells.Get(J, 6).Border = SourceSheet.Cells(jjj, 6).Border
                End If

                Sheet.Cells.Get(J, 7).Text = SourceSheet.Cells(jjj, 7).Text
                Sheet.Cells.Get(J, 7).Font = New Font(SourceSheet.Cells(jjj, 7).Font.Name, SourceSheet.Cells(jjj, 7).Font.Size, SourceSheet.Cells(jjj, 7).Font.Style, GraphicsUnit.Pixel, CType(1, Byte))
                If SourceSheet.Cells(jjj, 7).Border Is Nothing Then
                    Sheet.Cells(J, 7).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, False)
                Else
                    Sheet.Cells.Get(J, 7).Border = SourceSheet.Cells(jjj, 7).Border
                End If
                ' The last copied row gets a bottom line on every cell, closing the table. This
                ' replaces any border set earlier for that row, including borders copied from the
                ' source.
                If jjj = SourceSheet.NonEmptyRowCount - 1 Then
                    Sheet.Cells(J, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, False, True)
                    Sheet.Cells(J, 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)
                    Sheet.Cells(J, 2).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
                    Sheet.Cells(J, 3).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)

                    Sheet.Cells(J, 4).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)
                    Sheet.Cells(J, 5).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)
                    Sheet.Cells(J, 6).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
                    Sheet.Cells(J, 7).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
                End If

                J = J + 1
            Next
            ' After each statement, five rows are skipped. The first of them spans all eight
            ' columns and five rows with a white border, leaving a blank gap before the next
            ' title.
            Dim colum As Integer = J
            J = J + 5
            Sheet.Cells.Get(colum, 0).ColumnSpan = 8
            Sheet.Cells.Get(colum, 0).RowSpan = 5
            Sheet.Rows.Get(colum).Border = New FarPoint.Win.LineBorder(Color.White, 1, True, True, True, True)
        Next

        ' The sheet is added only after every pass has finished, then the whole spread is printed
        ' with two empty strings passed as arguments.
        fpSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Sheet})
        PrintSpreadSheet(fpSpread, "", "")
    End Sub

    Private Sub sprAccount1_Leave(sender As Object, e As EventArgs) Handles sprAccount1.Leave
        ' Whenever focus leaves the grid, its height is set to 163 pixels. The same value is used
        ' for all three grids.
        sprAccount1.Height = 163
    End Sub

    Private Sub sprFinancialAccount_Leave(sender As Object, e As EventArgs) Handles sprFinancialAccount.Leave
        sprFinancialAccount.Height = 163
    End Sub

    Private Sub sprAccount2_Leave(sender As Object, e As EventArgs) Handles sprAccount2.Leave
        sprAccount2.Height = 163
    End Sub
    ''' <summary>
    ''' Only a positive surplus is shown, on the smaller side. For example, RHS 500 and LHS 300 give
    ''' an LHS difference of 200 and an RHS difference of 0; equal totals give 0 on both sides. Val
    ''' reads non-numeric text as 0.
    ''' </summary>
    Private Sub txtFAAmtTotal2_TextChanged(sender As Object, e As EventArgs) Handles txtRHSTotal3.TextChanged
        If Val(txtRHSTotal3.Text) - Val(txtLHSTotal3.Text) > 0 Then
            txtLHSDifference3.Text = Val(txtRHSTotal3.Text) - Val(txtLHSTotal3.Text)
        Else
            txtLHSDifference3.Text = 0
        End If
        If Val(txtLHSTotal3.Text) - Val(txtRHSTotal3.Text) > 0 Then
            txtRHSDifference3.Text = Val(txtLHSTotal3.Text) - Val(txtRHSTotal3.Text)
        Else
            txtRHSDifference3.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' This body matches the RHS handler above, so a change to either total refreshes both
    ''' differences the same way. Any change to the rule must be made in both handlers.
    ''' </summary>
    Private Sub txtFAAmtTotal1_TextChanged_1(sender As Object, e As EventArgs) Handles txtLHSTotal3.TextChanged
        If Val(txtRHSTotal3.Text) - Val(txtLHSTotal3.Text) > 0 Then
            txtLHSDifference3.Text = Val(txtRHSTotal3.Text) - Val(txtLHSTotal3.Text)
        Else
            txtLHSDifference3.Text = 0
        End If
        If Val(txtLHSTotal3.Text) - Val(txtRHSTotal3.Text) > 0 Then
            txtRHSDifference3.Text = Val(txtLHSTotal3.Text) - Val(txtRHSTotal3.Text)
        Else
            txtRHSDifference3.Text = 0
        End If
    End Sub

End Class
