' Copies the previous assessment year's key-person, ownership and business-organisation rows from
' the database into this form's spread grids, and keeps stock figures current as grid cells are
' edited. Each copy handler runs only when strAY is not below "2016-17". It reads rows for
' intAssesseeNo and strPrevAY through Connect.GetTable and routes each row by a type column to one
' of several sheets, each with its own write counter. EditChange handlers recompute a balance
' column in the edited row, and Change handlers re-sum the sheet's columns into the matching total
' text boxes.
Imports System.Data.SqlClient
Imports WAProAPI.Controls
Imports System.Math
Imports FarPoint.Win.Spread

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the key-person grid, then the three ownership grids, from the previous year's rows.
    ''' Any runtime error jumps to ER, which reports and logs it and then resumes at EX. Writing
    ''' starts at row 0, and cells below the copied rows keep whatever they held before.
    ''' </summary>
    Private Sub btnCopyKeyPerson_Click(sender As Object, e As EventArgs) Handles btnCopyKeyPerson.Click
        On Error GoTo ER
        ' i walks the fetched rows. ir, ip and ib are separate next-row indexes for the
        ' beneficial-owner, immediate-parent and ultimate-parent grids, so each grid fills from
        ' row 0 however the row types interleave. Because these are Short, a count above 32767
        ' overflows and lands in the ER handler.
        Dim i As Integer, ir As Short = 0, ip As Short = 0, ib As Short = 0
        ' This is a plain string comparison of year labels. "2015-16" sorts below "2016-17", so
        ' nothing is copied, while "2016-17" or "2017-18" proceeds.
        If strAY < "2016-17" Then
            GoTo EX
        Else
            Dim dt1 As New DataTable
            'To fetch the value from key person details 
            StrSql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY=" & "'" & strPrevAY.Replace("'", "''") & "' "
            dt1 = Connect.GetTable(StrSql)
            For i = 0 To dt1.Rows.Count - 1
                ' The grid grows whenever the target row is the last existing one, so a spare row
                ' always follows the last copied row. With RowCount 3, writing row 2 first raises
                ' RowCount to 4.
                If i >= sprKeyPersons_Sheet1.RowCount - 1 Then
                    sprKeyPersons_Sheet1.RowCount += 1
                End If
                ' Columns 0 to 10 follow the grid's column layout. A DBNull field becomes empty
                ' text through ToString.
                sprKeyPersons_Sheet1.Cells(i, 0).Text = dt1.Rows(i)("KeyPersonName").ToString
                sprKeyPersons_Sheet1.Cells(i, 1).Text = dt1.Rows(i)("PAN").ToString
                sprKeyPersons_Sheet1.Cells(i, 2).Text = dt1.Rows(i)("Designation").ToString
                sprKeyPersons_Sheet1.Cells(i, 3).Text = dt1.Rows(i)("DIN").ToString
                sprKeyPersons_Sheet1.Cells(i, 4).Text = dt1.Rows(i)("Address").ToString
                sprKeyPersons_Sheet1.Cells(i, 5).Text = dt1.Rows(i)("City").ToString
                sprKeyPersons_Sheet1.Cells(i, 6).Text = dt1.Rows(i)("State").ToString
                sprKeyPersons_Sheet1.Cells(i, 7).Text = dt1.Rows(i)("Pincode").ToString
                sprKeyPersons_Sheet1.Cells(i, 8).Text = dt1.Rows(i)("CountryName").ToString
                sprKeyPersons_Sheet1.Cells(i, 9).Text = dt1.Rows(i)("ZipCode").ToString
                sprKeyPersons_Sheet1.Cells(i, 10).Text = dt1.Rows(i)("AadharNo").ToString
            Next i

            'To fetch the value for ownerinfo
            StrSql = "select * from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY=" & "'" & strPrevAY.Replace("'", "''") & "' order by OwnerType,RowNo "
            dt1.Clear()
            dt1 = New DataTable
            dt1 = Connect.GetTable(StrSql)
            ' This is the last row index. An empty result gives -1, and the loop body then never
            ' runs.
            Dim intRowCount As Short = dt1.Rows.Count - 1
            For i = 0 To intRowCount
                ' A row whose OwnerType matches none of the three cases is skipped and uses no
                ' grid row.
                Select Case dt1.Rows(i)("OwnerType").ToString
                    Case "BeneficialOwner"
                        If ir >= sprOwnership_Sheet1.RowCount - 1 Then
                            sprOwnership_Sheet1.RowCount += 1
                        End If
                        sprOwnership_Sheet1.Cells(ir, 0).Text = dt1.Rows(i)("OwnerName").ToString
                        sprOwnership_Sheet1.Cells(ir, 1).Text = dt1.Rows(i)("OwnerPAN").ToString
                        sprOwnership_Sheet1.Cells(ir, 2).Text = dt1.Rows(i)("OwnerAdd").ToString
                        sprOwnership_Sheet1.Cells(ir, 3).Text = dt1.Rows(i)("OwnerCity").ToString
                        sprOwnership_Sheet1.Cells(ir, 4).Text = dt1.Rows(i)("OwnerState").ToString
                        sprOwnership_Sheet1.Cells(ir, 5).Text = dt1.Rows(i)("OwnerPin").ToString
                        sprOwnership_Sheet1.Cells(ir, 6).Text = dt1.Rows(i)("OwnerShare").ToString
                        sprOwnership_Sheet1.Cells(ir, 7).Text = dt1.Rows(i)("OwnerCountry").ToString
                        sprOwnership_Sheet1.Cells(ir, 8).Text = dt1.Rows(i)("OwnerZip").ToString
                        sprOwnership_Sheet1.Cells(ir, 9).Text = dt1.Rows(i)("AadharNo").ToString
                        ir += 1
                        ' Continue For moves to the next fetched row, which has the same effect as
                        ' leaving the Select.
                        Continue For
                    Case "ImmediateParent"
                        ' The immediate-parent grid puts country at column 5 and pin at column 6,
                        ' the reverse of the beneficial-owner grid. It adds the OwnerConRes and
                        ' OwnerTIN fields at columns 8 and 9.
                        If ip >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1 Then
                            sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
                        End If
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 0).Text = dt1.Rows(i)("OwnerName").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 1).Text = dt1.Rows(i)("OwnerPAN").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 2).Text = dt1.Rows(i)("OwnerAdd").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 3).Text = dt1.Rows(i)("OwnerCity").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 4).Text = dt1.Rows(i)("OwnerState").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 5).Text = dt1.Rows(i)("OwnerCountry").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 6).Text = dt1.Rows(i)("OwnerPin").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 7).Text = dt1.Rows(i)("OwnerZip").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 8).Text = dt1.Rows(i)("OwnerConRes").ToString
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ip, 9).Text = dt1.Rows(i)("OwnerTIN").ToString
                        ip += 1
                        Continue For
                    Case "UltimateParent"
                        If ib >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1 Then
                            sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
                        End If
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 0).Text = dt1.Rows(i)("OwnerName").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 1).Text = dt1.Rows(i)("OwnerPAN").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 2).Text = dt1.Rows(i)("OwnerAdd").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 3).Text = dt1.Rows(i)("OwnerCity").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 4).Text = dt1.Rows(i)("OwnerState").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 5).Text = dt1.Rows(i)("OwnerCountry").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 6).Text = dt1.Rows(i)("OwnerPin").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 7).Text = dt1.Rows(i)("OwnerZip").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 8).Text = dt1.Rows(i)("OwnerConRes").ToString
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(ib, 9).Text = dt1.Rows(i)("OwnerTIN").ToString
                        ib += 1
                        Continue For
                End Select
            Next i
        End If
EX:     Exit Sub
' Reports the error and logs it under a fixed label. Resume EX then clears the error state and
' leaves the handler.
ER:     ClsError.ReportErrors()
        ClsError.LogError("btnCopyShare_Click - frmBusinessOtherDetails")
        Resume EX

    End Sub
    ''' <summary>
    ''' Uses the same copy pattern for business-organisation rows, routed by CompanyDetails into the
    ''' amalgamated, amalgamating, demerged and resulting grids. No On Error handler is set here, so
    ''' a database or cell error propagates out of this Click handler.
    ''' </summary>
    Private Sub btnCopyHolding_Click(sender As Object, e As EventArgs) Handles btnCopyHolding.Click
        Dim ia As Short = 0, ib As Short = 0, id As Short = 0, ir As Short = 0
        ' This is the same year gate as in the key-person copy.
        If strAY < "2016-17" Then Exit Sub
        Dim dt As New DataTable
        StrSql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY=" & "'" & strPrevAY.Replace("'", "''") & "' "
        dt = Connect.GetTable(StrSql)
        Dim intRowCount As Integer = dt.Rows.Count - 1
        For i As Integer = 0 To intRowCount
            ' CompanyDetails must equal one of the four strings checked here, including the
            ' lowercase "amalgamating". A row with any other value, such as an empty one, is
            ' skipped.
            If dt.Rows(i)("CompanyDetails").ToString = "Amalgamated" Then
                ' Growth is tested against NonEmptyRowCount, not RowCount. With two non-empty
                ' rows, writing row 1 adds one row. On a grid with no non-empty rows, the test 0
                ' >= -1 adds a row before row 0 is written.
                If ia >= sprAmalgamatedCpy_Sheet1.NonEmptyRowCount - 1 Then
                    sprAmalgamatedCpy_Sheet1.RowCount += 1
                End If
                sprAmalgamatedCpy_Sheet1.Cells(ia, 0).Text = dt.Rows(i)("HoldingName").ToString
                sprAmalgamatedCpy_Sheet1.Cells(ia, 1).Text = dt.Rows(i)("PAN").ToString
                sprAmalgamatedCpy_Sheet1.Cells(ia, 2).Text = dt.Rows(i)("HoldingAdd").ToString
                sprAmalgamatedCpy_Sheet1.Cells(ia, 3).Text = dt.Rows(i)("City").ToString
                sprAmalgamatedCpy_Sheet1.Cells(ia, 4).Text = dt.Rows(i)("State").ToString
                sprAmalgamatedCpy_Sheet1.Cells(ia, 5).Text = dt.Rows(i)("Pin").ToString
                sprAmalgamatedCpy_Sheet1.Cells(ia, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
                ia += 1
            ElseIf dt.Rows(i)("CompanyDetails").ToString = "amalgamating" Then
                If ib >= sprAmalgamatingDetails_Sheet1.NonEmptyRowCount - 1 Then
                    sprAmalgamatingDetails_Sheet1.RowCount += 1
                End If
                sprAmalgamatingDetails_Sheet1.Cells(ib, 0).Text = dt.Rows(i)("HoldingName").ToString
                sprAmalgamatingDetails_Sheet1.Cells(ib, 1).Text = dt.Rows(i)("PAN").ToString
                sprAmalgamatingDetails_Sheet1.Cells(ib, 2).Text = dt.Rows(i)("HoldingAdd").ToString
                sprAmalgamatingDetails_Sheet1.Cells(ib, 3).Text = dt.Rows(i)("City").ToString
                sprAmalgamatingDetails_Sheet1.Cells(ib, 4).Text = dt.Rows(i)("State").ToString
                sprAmalgamatingDetails_Sheet1.Cells(ib, 5).Text = dt.Rows(i)("Pin").ToString
                sprAmalgamatingDetails_Sheet1.Cells(ib, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
                ib += 1
            ElseIf dt.Rows(i)("CompanyDetails").ToString = "Demerged" Then
                If id >= sprDemergedCpy_Sheet1.NonEmptyRowCount - 1 Then
                    sprDemergedCpy_Sheet1.RowCount += 1
                End If
                sprDemergedCpy_Sheet1.Cells(id, 0).Text = dt.Rows(i)("HoldingName").ToString
                sprDemergedCpy_Sheet1.Cells(id, 1).Text = dt.Rows(i)("PAN").ToString
                sprDemergedCpy_Sheet1.Cells(id, 2).Text = dt.Rows(i)("HoldingAdd").ToString
                sprDemergedCpy_Sheet1.Cells(id, 3).Text = dt.Rows(i)("City").ToString
                sprDemergedCpy_Sheet1.Cells(id, 4).Text = dt.Rows(i)("State").ToString
                sprDemergedCpy_Sheet1.Cells(id, 5).Text = dt.Rows(i)("Pin").ToString
                sprDemergedCpy_Sheet1.Cells(id, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
                id += 1
            ElseIf dt.Rows(i)("CompanyDetails").ToString = "Resulting" Then
                If ir >= sprResultingCpy_Sheet1.NonEmptyRowCount - 1 Then
                    sprResultingCpy_Sheet1.RowCount += 1
                End If
                sprResultingCpy_Sheet1.Cells(ir, 0).Text = dt.Rows(i)("HoldingName").ToString
                sprResultingCpy_Sheet1.Cells(ir, 1).Text = dt.Rows(i)("PAN").ToString
                sprResultingCpy_Sheet1.Cells(ir, 2).Text = dt.Rows(i)("HoldingAdd").ToString
                sprResultingCpy_Sheet1.Cells(ir, 3).Text = dt.Rows(i)("City").ToString
                sprResultingCpy_Sheet1.Cells(ir, 4).Text = dt.Rows(i)("State").ToString
                sprResultingCpy_Sheet1.Cells(ir, 5).Text = dt.Rows(i)("Pin").ToString
                sprResultingCpy_Sheet1.Cells(ir, 6).Text = dt.Rows(i)("DateOfBusinessOrg").ToString
                ir += 1
            End If
        Next

    End Sub
    Private Sub sprTrading_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTrading.EditChange
        ' Only edits to the input columns trigger a recalculation. Editing column 5 directly does
        ' not, so a value typed there stays until an input changes.
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 6 Then
            ' Column 5 (closing) = opening + purchase - sales + column 6, where column 6 is later
            ' totalled as shortage. Val reads blank or non-numeric cells as 0. For example, 100 +
            ' 50 - 30 + 5 gives 125.
            sprTrading_Sheet1.Cells(e.Row, 5).Value = Val(sprTrading_Sheet1.Cells(e.Row, 2).Value) + Val(sprTrading_Sheet1.Cells(e.Row, 3).Value) - Val(sprTrading_Sheet1.Cells(e.Row, 4).Value) + Val(sprTrading_Sheet1.Cells(e.Row, 6).Value)
        End If
    End Sub
    Private Sub sprRawManufacturing_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRawManufacturing.EditChange
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 5 Or e.Column = 9 Then
            ' Column 6 = columns 2 + 3 - 4 - 5 + 9, and columns 7 and 8 play no part. For example,
            ' 200 + 100 - 150 - 20 + 10 gives 140.
            sprRawManufacturing_Sheet1.Cells(e.Row, 6).Value = Val(sprRawManufacturing_Sheet1.Cells(e.Row, 2).Value) + Val(sprRawManufacturing_Sheet1.Cells(e.Row, 3).Value) - Val(sprRawManufacturing_Sheet1.Cells(e.Row, 4).Value) - Val(sprRawManufacturing_Sheet1.Cells(e.Row, 5).Value) + Val(sprRawManufacturing_Sheet1.Cells(e.Row, 9).Value)
        End If
    End Sub
    Private Sub sprFinishedManufacturing_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinishedManufacturing.EditChange
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 5 Or e.Column = 7 Then
            ' Column 6 = columns 2 + 3 + 4 - 5 + 7, so column 4 is added here where the other two
            ' sheets subtract it. For example, 50 + 10 + 40 - 60 + 5 gives 45.
            sprFinishedManufacturing_Sheet1.Cells(e.Row, 6).Value = Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 2).Value) + Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 3).Value) + Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 4).Value) - Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 5).Value) + Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 7).Value)
        End If
    End Sub
    ''' <summary>
    ''' Adds a row to the audit-report sheet whenever the Advance event reports forward movement, so
    ''' entry can continue past the current last row.
    ''' </summary>
    Private Sub sprAuditReport_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance
        With sprAuditReport_Sheet1
            If e.AdvanceNext Then
                .RowCount += 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds all five trading totals from zero on each change rather than adjusting by the
    ''' changed cell. Edits, cleared cells and pasted rows therefore all give the same result.
    ''' </summary>
    Private Sub sprTrading_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTrading.Change
        Dim intrcount As Integer
        Dim i As Integer

        With sprTrading_Sheet1
            txtTradingOpening.Text = 0
            txtTradingPurchase.Text = 0
            txtTradingSales.Text = 0
            txtTradingClosing.Text = 0
            txtTradingShortage.Text = 0

            ' Sums rows 0 through NonEmptyRowCount - 1. If there are no non-empty rows, the loop
            ' is skipped and every total stays 0.
            intrcount = .NonEmptyRowCount - 1
            For i = 0 To intrcount
                ' Each running total is read back from its text box with Val, added to, and
                ' written again, so the total round-trips through text on every row.
                txtTradingOpening.Text = Val(txtTradingOpening.Text) + Val(.Cells(i, 2).Value)
                txtTradingPurchase.Text = Val(txtTradingPurchase.Text) + Val(.Cells(i, 3).Value)
                txtTradingSales.Text = Val(txtTradingSales.Text) + Val(.Cells(i, 4).Value)
                txtTradingClosing.Text = Val(txtTradingClosing.Text) + Val(.Cells(i, 5).Value)
                txtTradingShortage.Text = Val(txtTradingShortage.Text) + Val(.Cells(i, 6).Value)
            Next

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the raw-material totals the same way. Yield comes from column 7 and shortage from
    ''' column 9, and column 8 is not totalled.
    ''' </summary>
    Private Sub sprRawManufacturing_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprRawManufacturing.Change
        Dim intrcount As Integer
        Dim i As Integer

        With sprRawManufacturing_Sheet1
            txtRawOpening.Text = 0
            txtRawPurchase.Text = 0
            txtRawConsumption.Text = 0
            txtRawSales.Text = 0
            txtRawClosing.Text = 0
            txtRawYield.Text = 0
            txtRawShortage.Text = 0

            ' The row range is the same as in the trading totals, so rows beyond NonEmptyRowCount
            ' - 1 never contribute.
            intrcount = .NonEmptyRowCount - 1
            For i = 0 To intrcount
                txtRawOpening.Text = Val(txtRawOpening.Text) + Val(.Cells(i, 2).Value)
                txtRawPurchase.Text = Val(txtRawPurchase.Text) + Val(.Cells(i, 3).Value)
                txtRawConsumption.Text = Val(txtRawConsumption.Text) + Val(.Cells(i, 4).Value)
                txtRawSales.Text = Val(txtRawSales.Text) + Val(.Cells(i, 5).Value)
                txtRawClosing.Text = Val(txtRawClosing.Text) + Val(.Cells(i, 6).Value)
                txtRawYield.Text = Val(txtRawYield.Text) + Val(.Cells(i, 7).Value)
                txtRawShortage.Text = Val(txtRawShortage.Text) + Val(.Cells(i, 9).Value)
            Next

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the finished-goods totals the same way over columns 2 to 7 in order. Column 7 is
    ''' the shortage that the EditChange formula adds into column 6.
    ''' </summary>
    Private Sub sprFinishedManufacturing_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprFinishedManufacturing.Change
        Dim intrcount As Integer
        Dim i As Integer

        With sprFinishedManufacturing_Sheet1
            txtFinishedOpening.Text = 0
            txtFinishedPurchase.Text = 0
            txtFinishedQuantity.Text = 0
            txtFinishedSales.Text = 0
            txtFinishedClosing.Text = 0
            txtFinishedShortage.Text = 0

            ' With no non-empty rows the loop is skipped, so all six finished totals stay at 0.
            intrcount = .NonEmptyRowCount - 1
            For i = 0 To intrcount
                txtFinishedOpening.Text = Val(txtFinishedOpening.Text) + Val(.Cells(i, 2).Value)
                txtFinishedPurchase.Text = Val(txtFinishedPurchase.Text) + Val(.Cells(i, 3).Value)
                txtFinishedQuantity.Text = Val(txtFinishedQuantity.Text) + Val(.Cells(i, 4).Value)
                txtFinishedSales.Text = Val(txtFinishedSales.Text) + Val(.Cells(i, 5).Value)
                txtFinishedClosing.Text = Val(txtFinishedClosing.Text) + Val(.Cells(i, 6).Value)
                txtFinishedShortage.Text = Val(txtFinishedShortage.Text) + Val(.Cells(i, 7).Value)
            Next

        End With
    End Sub

End Class
