' Copies the previous assessment year's key persons, owners and business reorganisation records
' into the form's spread sheets, keeps each stock row's closing column current as cells are
' edited, and totals the stock sheets into text boxes. The two copy buttons read through
' Connect.GetTable using the form-level intAssesseeNo, strAY and strPrevAY, and they write into
' sheets by column position, so column order here must match each sheet's layout. The EditChange
' handlers compute a row's closing column from its other cells. The Change handlers then sum the
' filled rows into totals that include that closing column. On Advance the audit report sheet
' gains a row so entry can continue past its last row.
Imports System.Data.OleDb
Imports FarPoint.Win
Imports System.Resources
Imports WindowsApplication1.ReportXBRL
Imports FarPoint.Win.Spread

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the key persons sheet and the three ownership sheets from the previous year's rows for
    ''' the same assessee, but only when the current year is "2016-17" or later; for earlier years
    ''' nothing happens. The year test is a string comparison, which orders years correctly only
    ''' while they share the fixed "YYYY-YY" form, for example "2017-18" sorts after "2016-17".
    ''' Cells are overwritten from row 0 down, and rows below the copied ones keep whatever they
    ''' held.
    ''' </summary>
    Private Sub btnCopyKeyPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyKeyPerson.Click
        Dim Dt As DataTable
        Dim intI As Integer
        ' cur, i_Foreign and i_ImmediateParent are separate write positions, one per target sheet,
        ' so rows of one owner type fill their sheet from row 0 however many rows of other types
        ' came first.
        Dim i As Short, cur As Short = 0
        Dim i_Foreign As Short = 0
        Dim i_ImmediateParent As Short = 0

        ' A runtime error anywhere below jumps to ErrHandler, so cells written before the failure
        ' stay filled.
        On Error GoTo ErrHandler

        If strAY >= "2016-17" Then
            Dt = New DataTable
            ' The previous year goes in as a quoted literal with each single quote doubled; the
            ' assessee number is inserted directly as text.
            StrSql = "select * from KeyPersonsDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strPrevAY, "'", "''") & "' "
            Dt = Connect.GetTable(StrSql)
            For intI = 0 To Dt.Rows.Count - 1
                ' Keeps one spare row below the last filled one: with RowCount 1, row 0 gives 0 >=
                ' 0 and RowCount becomes 2 before row 0 is written, leaving row 1 empty. When the
                ' sheet already has enough rows, nothing is added.
                If intI >= sprKeyPersons_Sheet1.RowCount - 1 Then sprKeyPersons_Sheet1.RowCount += 1
                ' ToString turns a database null into an empty cell instead of failing.
                sprKeyPersons_Sheet1.Cells(intI, 0).Text = Dt.Rows(intI).Item("KeyPersonName").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 1).Text = Dt.Rows(intI).Item("PAN").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 2).Text = Dt.Rows(intI).Item("Designation").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 3).Text = Dt.Rows(intI).Item("DIN").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 4).Text = Dt.Rows(intI).Item("Address").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 5).Text = Dt.Rows(intI).Item("City").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 6).Text = Dt.Rows(intI).Item("State").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 7).Text = Dt.Rows(intI).Item("Pincode").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 8).Text = Dt.Rows(intI).Item("CountryName").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 9).Text = Dt.Rows(intI).Item("ZipCode").ToString()
                sprKeyPersons_Sheet1.Cells(intI, 10).Text = Dt.Rows(intI).Item("AadharNo").ToString()
            Next
            ' Ordering by OwnerType then RowNo brings each type's rows in their saved order, so
            ' each target sheet repeats the previous year's row order.
            StrSql = "select * from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strPrevAY, "'", "''") & "' order by OwnerType,RowNo "
            Dt.Clear()
            Dt = New DataTable
            Dt = Connect.GetTable(StrSql)
            For i = 0 To Dt.Rows.Count - 1
                Dim str As String = Dt.Rows(i).Item("OwnerType").ToString()

                ' The OwnerType text picks the target sheet; a row matching none of the three
                ' cases is skipped and advances no counter.
                Select Case str
                    Case "BeneficialOwner"
                        'Beneficial owner details
                        If cur >= Me.sprOwnership_Sheet1.RowCount - 1 Then Me.sprOwnership_Sheet1.RowCount += 1
                        sprOwnership_Sheet1.Cells(cur, 0).Text = Dt.Rows(i).Item("OwnerName").ToString()
                        sprOwnership_Sheet1.Cells(cur, 1).Text = Dt.Rows(i).Item("OwnerPAN").ToString()
                        sprOwnership_Sheet1.Cells(cur, 2).Text = Dt.Rows(i).Item("OwnerAdd").ToString()
                        sprOwnership_Sheet1.Cells(cur, 3).Text = Dt.Rows(i).Item("OwnerCity").ToString()
                        sprOwnership_Sheet1.Cells(cur, 4).Text = Dt.Rows(i).Item("OwnerState").ToString()
                        sprOwnership_Sheet1.Cells(cur, 5).Text = Dt.Rows(i).Item("OwnerPin").ToString()
                        sprOwnership_Sheet1.Cells(cur, 6).Text = Dt.Rows(i).Item("OwnerShare").ToString()
                        sprOwnership_Sheet1.Cells(cur, 7).Text = Dt.Rows(i).Item("OwnerCountry").ToString()
                        sprOwnership_Sheet1.Cells(cur, 8).Text = Dt.Rows(i).Item("OwnerZip").ToString()
                        sprOwnership_Sheet1.Cells(cur, 9).Text = Dt.Rows(i).Item("AadharNo").ToString()
                        cur = cur + 1
                    Case "ImmediateParent"
                        'Immediate Parent Company details
                        If i_Foreign >= Me.sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1 Then Me.sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 0).Text = Dt.Rows(i).Item("OwnerName").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 1).Text = Dt.Rows(i).Item("OwnerPAN").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 2).Text = Dt.Rows(i).Item("OwnerAdd").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 3).Text = Dt.Rows(i).Item("OwnerCity").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 4).Text = Dt.Rows(i).Item("OwnerState").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 5).Text = Dt.Rows(i).Item("OwnerCountry").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 6).Text = Dt.Rows(i).Item("OwnerPin").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 7).Text = Dt.Rows(i).Item("OwnerZip").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 8).Text = Dt.Rows(i).Item("OwnerConRes").ToString()
                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(i_Foreign, 9).Text = Dt.Rows(i).Item("OwnerTIN").ToString()
                        i_Foreign = i_Foreign + 1
                    Case "UltimateParent"
                        'Ultimate Parent Company details
                        If i_ImmediateParent >= Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1 Then Me.sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 0).Text = Dt.Rows(i).Item("OwnerName").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 1).Text = Dt.Rows(i).Item("OwnerPAN").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 2).Text = Dt.Rows(i).Item("OwnerAdd").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 3).Text = Dt.Rows(i).Item("OwnerCity").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 4).Text = Dt.Rows(i).Item("OwnerState").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 5).Text = Dt.Rows(i).Item("OwnerCountry").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 6).Text = Dt.Rows(i).Item("OwnerPin").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 7).Text = Dt.Rows(i).Item("OwnerZip").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 8).Text = Dt.Rows(i).Item("OwnerConRes").ToString()
                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(i_ImmediateParent, 9).Text = Dt.Rows(i).Item("OwnerTIN").ToString()
                        i_ImmediateParent = i_ImmediateParent + 1
                End Select
            Next
        Else
        End If

L1:
        Exit Sub
ErrHandler:
        ' Reports the error and logs it under a fixed label string; Resume L1 then clears the
        ' error state and leaves through the single exit at L1.
        ClsError.ReportErrors()
        ClsError.LogError("btnCopyShare_Click - frmBusinessOtherDetails")
        Resume L1
    End Sub

    ''' <summary>
    ''' Copies the previous year's business reorganisation rows into four sheets chosen by the
    ''' CompanyDetails text, each with its own write position starting at row 0. There is no On
    ''' Error handler here, so a failing query or a missing column raises an exception out of the
    ''' click handler.
    ''' </summary>
    Private Sub btnCopyHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyHolding.Click
        Dim i As Integer
        Dim amalgamatedRow As Short = 0, amalgamatingRow As Short = 0, demergedRow As Short = 0, resultingRow As Short = 0
        If strAY >= "2016-17" Then
            Dim Dt As New DataTable
            StrSql = "select * from BusinessOrganisation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strPrevAY, "'", "''") & "' "
            Dt = Connect.GetTable(StrSql)
            For i = 0 To Dt.Rows.Count - 1
                ' Each Case label is compared with the stored text as written; rows whose value
                ' matches none of the four are ignored.
                Select Case Dt.Rows(i).Item("CompanyDetails").ToString()
                    Case "Amalgamated"
                        'Amalgamated company
                        If amalgamatedRow >= Me.sprAmalgamatedCpy_Sheet1.NonEmptyRowCount - 1 Then Me.sprAmalgamatedCpy_Sheet1.RowCount += 1
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 0).Text = Dt.Rows(i).Item("HoldingName").ToString()
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 1).Text = Dt.Rows(i).Item("PAN").ToString()
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 2).Text = Dt.Rows(i).Item("HoldingAdd").ToString()
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 3).Text = Dt.Rows(i).Item("City").ToString()
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 4).Text = Dt.Rows(i).Item("State").ToString()
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 5).Text = Dt.Rows(i).Item("Pin").ToString()
                        ' The date cell receives whatever text ToString gives for the stored
                        ' value, which for a date value follows the current culture's formatting.
                        sprAmalgamatedCpy_Sheet1.Cells(amalgamatedRow, 6).Text = Dt.Rows(i).Item("DateOfBusinessOrg").ToString()
                        amalgamatedRow = amalgamatedRow + 1
                    Case "amalgamating"
                        'Amalgamating company
                        If amalgamatingRow >= Me.sprAmalgamatingDetails_Sheet1.NonEmptyRowCount - 1 Then Me.sprAmalgamatingDetails_Sheet1.RowCount += 1
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 0).Text = Dt.Rows(i).Item("HoldingName").ToString()
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 1).Text = Dt.Rows(i).Item("PAN").ToString()
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 2).Text = Dt.Rows(i).Item("HoldingAdd").ToString()
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 3).Text = Dt.Rows(i).Item("City").ToString()
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 4).Text = Dt.Rows(i).Item("State").ToString()
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 5).Text = Dt.Rows(i).Item("Pin").ToString()
                        sprAmalgamatingDetails_Sheet1.Cells(amalgamatingRow, 6).Text = Dt.Rows(i).Item("DateOfBusinessOrg").ToString()
                        amalgamatingRow = amalgamatingRow + 1
                    Case "Demerged"
                        'Demerged company
                        If demergedRow >= Me.sprDemergedCpy_Sheet1.NonEmptyRowCount - 1 Then Me.sprDemergedCpy_Sheet1.RowCount += 1
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 0).Text = Dt.Rows(i).Item("HoldingName").ToString()
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 1).Text = Dt.Rows(i).Item("PAN").ToString()
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 2).Text = Dt.Rows(i).Item("HoldingAdd").ToString()
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 3).Text = Dt.Rows(i).Item("City").ToString()
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 4).Text = Dt.Rows(i).Item("State").ToString()
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 5).Text = Dt.Rows(i).Item("Pin").ToString()
                        sprDemergedCpy_Sheet1.Cells(demergedRow, 6).Text = Dt.Rows(i).Item("DateOfBusinessOrg").ToString()
                        demergedRow = demergedRow + 1
                    Case "Resulting"
                        'Resulting company
                        If resultingRow >= Me.sprResultingCpy_Sheet1.NonEmptyRowCount - 1 Then Me.sprResultingCpy_Sheet1.RowCount += 1
                        sprResultingCpy_Sheet1.Cells(resultingRow, 0).Text = Dt.Rows(i).Item("HoldingName").ToString()
                        sprResultingCpy_Sheet1.Cells(resultingRow, 1).Text = Dt.Rows(i).Item("PAN").ToString()
                        sprResultingCpy_Sheet1.Cells(resultingRow, 2).Text = Dt.Rows(i).Item("HoldingAdd").ToString()
                        sprResultingCpy_Sheet1.Cells(resultingRow, 3).Text = Dt.Rows(i).Item("City").ToString()
                        sprResultingCpy_Sheet1.Cells(resultingRow, 4).Text = Dt.Rows(i).Item("State").ToString()
                        sprResultingCpy_Sheet1.Cells(resultingRow, 5).Text = Dt.Rows(i).Item("Pin").ToString()
                        sprResultingCpy_Sheet1.Cells(resultingRow, 6).Text = Dt.Rows(i).Item("DateOfBusinessOrg").ToString()
                        resultingRow = resultingRow + 1
                End Select
            Next
        Else
        End If
    End Sub

    ''' <summary>
    ''' Recomputes column 5 of the edited row when column 2, 3, 4 or 6 changes, as col2 + col3 -
    ''' col4 + col6; for example, 100, 50, 30 and 5 give 125. Val reads non-numeric text as 0, so a
    ''' partly filled row still yields a number. Editing column 5 itself triggers nothing.
    ''' </summary>
    Private Sub sprTrading_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTrading.EditChange
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 6 Then sprTrading_Sheet1.Cells(e.Row, 5).Value = Val(sprTrading_Sheet1.Cells(e.Row, 2).Value) + Val(sprTrading_Sheet1.Cells(e.Row, 3).Value) - Val(sprTrading_Sheet1.Cells(e.Row, 4).Value) + Val(sprTrading_Sheet1.Cells(e.Row, 6).Value)
    End Sub

    ''' <summary>
    ''' Column 6 becomes col2 + col3 - col4 - col5 + col9 when any of those five columns changes;
    ''' for example, 200, 100, 150, 20 and 10 give 140. Columns 7 and 8 take no part.
    ''' </summary>
    Private Sub sprRawManufacturing_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRawManufacturing.EditChange
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 5 Or e.Column = 9 Then sprRawManufacturing_Sheet1.Cells(e.Row, 6).Value = Val(sprRawManufacturing_Sheet1.Cells(e.Row, 2).Value) + Val(sprRawManufacturing_Sheet1.Cells(e.Row, 3).Value) - Val(sprRawManufacturing_Sheet1.Cells(e.Row, 4).Value) - Val(sprRawManufacturing_Sheet1.Cells(e.Row, 5).Value) + Val(sprRawManufacturing_Sheet1.Cells(e.Row, 9).Value)
    End Sub

    ''' <summary>
    ''' Column 6 becomes col2 + col3 + col4 - col5 + col7, so column 4 is added here where the raw
    ''' sheet subtracts it; for example, 10, 5, 40, 45 and 2 give 12.
    ''' </summary>
    Private Sub sprFinishedManufacturing_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinishedManufacturing.EditChange
        If e.Column = 2 Or e.Column = 3 Or e.Column = 4 Or e.Column = 5 Or e.Column = 7 Then sprFinishedManufacturing_Sheet1.Cells(e.Row, 6).Value = Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 2).Value) + Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 3).Value) + Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 4).Value) - Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 5).Value) + Val(sprFinishedManufacturing_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ''' <summary>
    ''' Appends one row when the user moves forward past the last cell, so entry can continue;
    ''' moving backward leaves the row count alone.
    ''' </summary>
    Private Sub sprAuditReport_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance
        If e.AdvanceNext Then
            Dim intRowCount As Integer = Me.sprAuditReport_Sheet1.RowCount
            intRowCount += 1
            Me.sprAuditReport_Sheet1.RowCount = intRowCount
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the five trading totals on each Change event: every box is first set to 0 and then
    ''' summed over rows 0 through NonEmptyRowCount - 1. Resetting first keeps repeated changes from
    ''' piling onto the old totals.
    ''' </summary>
    Private Sub sprTrading_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTrading.Change
        Dim i As Integer
        txtTradingOpening.Text = 0
        txtTradingPurchase.Text = 0
        txtTradingSales.Text = 0
        txtTradingClosing.Text = 0
        txtTradingShortage.Text = 0

        For i = 0 To sprTrading_Sheet1.NonEmptyRowCount - 1
            ' Each running total is held as text and read back with Val for the next row, and a
            ' cell with non-numeric text adds 0. Column 5, summed into the closing box, is the
            ' value written by sprTrading_EditChange.
            txtTradingOpening.Text = Val(txtTradingOpening.Text) + Val(sprTrading_Sheet1.Cells(i, 2).Value)
            txtTradingPurchase.Text = Val(txtTradingPurchase.Text) + Val(sprTrading_Sheet1.Cells(i, 3).Value)
            txtTradingSales.Text = Val(txtTradingSales.Text) + Val(sprTrading_Sheet1.Cells(i, 4).Value)
            txtTradingClosing.Text = Val(txtTradingClosing.Text) + Val(sprTrading_Sheet1.Cells(i, 5).Value)
            txtTradingShortage.Text = Val(txtTradingShortage.Text) + Val(sprTrading_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Same rebuild for the raw material sheet: columns 2 to 7 feed six boxes and column 9 feeds
    ''' the shortage box, while column 8 is not totalled.
    ''' </summary>
    Private Sub sprRawManufacturing_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprRawManufacturing.Change
        Dim i As Integer
        txtRawOpening.Text = 0
        txtRawPurchase.Text = 0
        txtRawConsumption.Text = 0
        txtRawSales.Text = 0
        txtRawClosing.Text = 0
        txtRawYield.Text = 0
        txtRawShortage.Text = 0

        For i = 0 To sprRawManufacturing_Sheet1.NonEmptyRowCount - 1
            txtRawOpening.Text = Val(txtRawOpening.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 2).Value)
            txtRawPurchase.Text = Val(txtRawPurchase.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 3).Value)
            txtRawConsumption.Text = Val(txtRawConsumption.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 4).Value)
            txtRawSales.Text = Val(txtRawSales.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 5).Value)
            ' Column 6 is the closing value computed by sprRawManufacturing_EditChange.
            txtRawClosing.Text = Val(txtRawClosing.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 6).Value)
            txtRawYield.Text = Val(txtRawYield.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 7).Value)
            txtRawShortage.Text = Val(txtRawShortage.Text) + Val(sprRawManufacturing_Sheet1.Cells(i, 9).Value)
        Next
    End Sub

    ''' <summary>
    ''' Same rebuild for the finished goods sheet over columns 2 to 7, where column 6 is the closing
    ''' value from sprFinishedManufacturing_EditChange and column 7 feeds the shortage total.
    ''' </summary>
    Private Sub sprFinishedManufacturing_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprFinishedManufacturing.Change
        Dim i As Integer
        txtFinishedOpening.Text = 0
        txtFinishedPurchase.Text = 0
        txtFinishedQuantity.Text = 0
        txtFinishedSales.Text = 0
        txtFinishedClosing.Text = 0
        txtFinishedShortage.Text = 0

        For i = 0 To sprFinishedManufacturing_Sheet1.NonEmptyRowCount - 1
            txtFinishedOpening.Text = Val(txtFinishedOpening.Text) + Val(sprFinishedManufacturing_Sheet1.Cells(i, 2).Value)
            txtFinishedPurchase.Text = Val(txtFinishedPurchase.Text) + Val(sprFinishedManufacturing_Sheet1.Cells(i, 3).Value)
            txtFinishedQuantity.Text = Val(txtFinishedQuantity.Text) + Val(sprFinishedManufacturing_Sheet1.Cells(i, 4).Value)
            txtFinishedSales.Text = Val(txtFinishedSales.Text) + Val(sprFinishedManufacturing_Sheet1.Cells(i, 5).Value)
            txtFinishedClosing.Text = Val(txtFinishedClosing.Text) + Val(sprFinishedManufacturing_Sheet1.Cells(i, 6).Value)
            txtFinishedShortage.Text = Val(txtFinishedShortage.Text) + Val(sprFinishedManufacturing_Sheet1.Cells(i, 7).Value)
        Next
    End Sub
End Class
