' Loads the tax-paid and tax-deducted grids of the frmITR6 form from the database for the current
' assessee (intAssesseeNo) and assessment year (strAY). Rows from the advance tax,
' pre-self-assessment and SATax tables go into one payments sheet. TDSDetails rows are then split
' across the 26QB, 16A and TCS sheets. Each sheet has its own write cursor and grows one row at a
' time so a spare row stays below the cursor. After each group is filled, that sheet's Change
' handler is called directly with a synthetic event at cell 0,0, so the handler's own logic runs
' over the loaded rows.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word.WdReplace
Imports Microsoft.Office.Core
Imports System
Imports System.Data
Imports MySql.Data.MySqlClient
Imports DITwebutility
Imports DitWebdriver
Imports WebDriver
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into the existing sheets without clearing them first, and uses the shared strsql
    ''' field for every query.
    ''' </summary>
    Private Sub FillScheduleTDS()
        ' Each cursor starts at 0 by VB default. rowTaxPaid is shared by three queries, so
        ' payments stack in order: advance tax, then TaxPaidbeforeSelfAssessment, then SATax.
        Dim i, rowTDS16A, rowtds26QB, rowTCS, rowTaxPaid As Integer
        ' strAY & "" turns Nothing into an empty string before escaping. AssesseeNo is
        ' concatenated as a number without quotes.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & MySqlHelper.EscapeString(strAY & "") & "'"
        Dim dt As DataTable = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Grows the sheet once the cursor reaches its last row. For example, with RowCount 5
            ' and cursor 4, RowCount becomes 6, row 4 is written and row 5 stays empty.
            If rowTaxPaid >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' A null ChallanAmount counts as 0, and Val reads text with no leading digits as 0.
            ' Rows with an amount of 0 or less are skipped without advancing the cursor, so the
            ' next challan reuses that row.
            If IIf(IsDBNull(dt.Rows(i).Item("ChallanAmount")), 0, Val(dt.Rows(i).Item("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 1).Text = dt.Rows(i).Item("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 2).Text = dt.Rows(i).Item("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 3).Text = dt.Rows(i).Item("ChallanNo").ToString
                ' Column 4 gets a numeric Value rather than Text, unlike the other columns.
                sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 4).Value = Val(dt.Rows(i).Item("ChallanAmount").ToString)
                rowTaxPaid = rowTaxPaid + 1
            End If
        Next

        ' Unlike advance tax, payments from this table and from SATax are written with no amount
        ' filter, both labelled "SA Tax".
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY & "") & "' ;"
        dt = New DataTable
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If rowTaxPaid >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 1).Text = dt.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 2).Text = dt.Rows(i).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 3).Text = dt.Rows(i).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 4).Value = Val(dt.Rows(i).Item("Amount").ToString)
            rowTaxPaid = rowTaxPaid + 1
        Next

        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & MySqlHelper.EscapeString(strAY & "") & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If rowTaxPaid >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 1).Text = dt.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 2).Text = dt.Rows(i).Item("DateOfPayment").ToString
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 3).Text = dt.Rows(i).Item("ChallanSrNo").ToString
            sprAdvanceTax_Sheet1.Cells(rowTaxPaid, 4).Value = Val(dt.Rows(i).Item("Amount").ToString)
            rowTaxPaid = rowTaxPaid + 1
        Next
        ' Runs the payments sheet handler once, after all three sources are in place.
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & MySqlHelper.EscapeString(strAY & "") & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        ' When there are no rows, the loop is skipped, but the three Change handlers below still
        ' run.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' All three sheets are grown on every iteration, whichever one receives the row,
                ' so each keeps a spare row below its cursor.
                If rowTDS16A >= sprTDS16A_Sheet1.RowCount - 1 Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If rowtds26QB >= sprTDS26QB_Sheet1.RowCount - 1 Then
                    sprTDS26QB_Sheet1.RowCount += 1
                End If
                If rowTCS >= sprTCS_Sheet1.RowCount - 1 Then
                    sprTCS_Sheet1.RowCount += 1
                End If

                ' Routing depends on an exact Description match first, then on the TDSTCS text. A
                ' row whose TDSTCS is neither "TCS" nor "TDS" (for example blank or lowercase) is
                ' written nowhere.
                If dt.Rows(i).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    sprTDS26QB_Sheet1.Cells(rowtds26QB, 1).Text = dt.Rows(i).Item("DeductorTAN").ToString
                    sprTDS26QB_Sheet1.Cells(rowtds26QB, 2).Text = dt.Rows(i).Item("DeductorName").ToString
                    sprTDS26QB_Sheet1.Cells(rowtds26QB, 3).Text = dt.Rows(i).Item("CertificateNo").ToString
                    ' Val turns the amount into a number, which is then stored as cell Text.
                    sprTDS26QB_Sheet1.Cells(rowtds26QB, 5).Text = Val(dt.Rows(i).Item("AmountBroughtfd").ToString)
                    ' The deducted year is shown only when a positive amount was brought forward.
                    If Val(dt.Rows(i).Item("AmountBroughtfd").ToString) > 0 Then sprTDS26QB_Sheet1.Cells(rowtds26QB, 4).Text = dt.Rows(i).Item("DeductedYear").ToString
                    ' A non-blank TDSFor selects the Other PAN layout. Tax deducted goes to column
                    ' 8, claimed to 12, OthIncome to 7 and 11, and OthPAN to 9 and 13. The Self
                    ' layout uses columns 6 and 10 instead. Column 14 carries the amount forward
                    ' in both layouts.
                    If Trim(dt.Rows(i).Item("TDSFor").ToString) <> "" Then
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 0).Text = "O - Other PAN"
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 8).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 12).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 7).Text = Val(dt.Rows(i).Item("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 11).Text = Val(dt.Rows(i).Item("OthIncome").ToString)
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 9).Text = dt.Rows(i).Item("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 13).Text = dt.Rows(i).Item("OthPAN").ToString
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString

                    Else
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 0).Text = "S - Self"
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 6).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 10).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                        sprTDS26QB_Sheet1.Cells(rowtds26QB, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                    End If
                    rowtds26QB = rowtds26QB + 1
                Else
                    ' The TCS sheet starts at column 0 with the TAN. It has no Self or Other PAN
                    ' split and writes raw text without Val.
                    If dt.Rows(i).Item("TDSTCS").ToString = "TCS" Then
                        sprTCS_Sheet1.Cells(rowTCS, 0).Text = dt.Rows(i).Item("DeductorTAN").ToString
                        sprTCS_Sheet1.Cells(rowTCS, 1).Text = dt.Rows(i).Item("DeductorName").ToString
                        sprTCS_Sheet1.Cells(rowTCS, 2).Text = dt.Rows(i).Item("DeductedYear").ToString
                        sprTCS_Sheet1.Cells(rowTCS, 3).Text = dt.Rows(i).Item("AmountBroughtfd").ToString
                        sprTCS_Sheet1.Cells(rowTCS, 4).Text = dt.Rows(i).Item("TaxDeducted").ToString
                        sprTCS_Sheet1.Cells(rowTCS, 5).Text = dt.Rows(i).Item("AmountClaimed").ToString
                        sprTCS_Sheet1.Cells(rowTCS, 6).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                        rowTCS = rowTCS + 1
                    ElseIf dt.Rows(i).Item("TDSTCS").ToString = "TDS" Then
                        sprTDS16A_Sheet1.Cells(rowTDS16A, 1).Text = dt.Rows(i).Item("DeductorTAN").ToString
                        sprTDS16A_Sheet1.Cells(rowTDS16A, 2).Text = dt.Rows(i).Item("DeductorName").ToString
                        sprTDS16A_Sheet1.Cells(rowTDS16A, 3).Text = dt.Rows(i).Item("CertificateNo").ToString
                        sprTDS16A_Sheet1.Cells(rowTDS16A, 5).Text = Val(dt.Rows(i).Item("AmountBroughtfd").ToString)
                        If Val(dt.Rows(i).Item("AmountBroughtfd").ToString) > 0 Then sprTDS16A_Sheet1.Cells(rowTDS16A, 4).Text = dt.Rows(i).Item("DeductedYear").ToString
                        If Trim(dt.Rows(i).Item("TDSFor").ToString) <> "" Then
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 0).Text = "O - Other PAN"
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 8).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 12).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 7).Text = Val(dt.Rows(i).Item("OthIncome").ToString)
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 11).Text = Val(dt.Rows(i).Item("OthIncome").ToString)
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 9).Text = dt.Rows(i).Item("OthPAN").ToString
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 13).Text = dt.Rows(i).Item("OthPAN").ToString
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                        Else
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 0).Text = "S - Self"
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 6).Text = Val(dt.Rows(i).Item("TaxDeducted").ToString)
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 10).Text = Val(dt.Rows(i).Item("AmountClaimed").ToString)
                            sprTDS16A_Sheet1.Cells(rowTDS16A, 14).Text = dt.Rows(i).Item("AmountCarryfd").ToString
                        End If
                        rowTDS16A = rowTDS16A + 1
                    End If
                End If
            Next
        End If
        ' The handlers run in the order 26QB, 16A, TCS, each after every TDSDetails row has been
        ' placed.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub
End Class
