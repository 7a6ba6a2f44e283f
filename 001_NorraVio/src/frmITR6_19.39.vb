' Handles grid and button events on this form. Several spreadsheet grids gain a row whenever the
' user advances forward past their last cell. Three grids' button cells move one shared details
' group box onto their own tab, store the clicked row's cell Tag in ITRDetailsTag, and then call
' ITRDetailsSheet. HPAdvanceNext widens the house property sheet by one column cloned from its
' current last column. BPSetOff reads business figures from the sprSchBP sheet, sets a loss off
' against two income rows in turn, and fills the Part C header text boxes and the
' sprCurrYearSetoff sheet, reading some of those text boxes back at the end.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the Tag of the clicked button cell's row; each ButtonClicked handler sets it
    ''' immediately before calling ITRDetailsSheet.
    ''' </summary>
    Dim ITRDetailsTag As String

    ''' <summary>
    ''' Appends one column to the house property sheet, copying width, header font and, row by row,
    ''' font, cell type and formula from the previous last column. The new header label evaluates as
    ''' ColumnCount - 1 after the increment, so a sheet growing from 3 to 4 columns labels the new
    ''' one "3".
    ''' </summary>
    Private Sub HPAdvanceNext()
45:         On Error Resume Next
46:         sprHouseProperty_Sheet1.ColumnCount += 1
47:         sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 2).Width
48:         sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
49:         sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns(sprHouseProperty_Sheet1.ColumnCount - 2).Font
52:         For rowcnthp As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
53:             sprHouseProperty_Sheet1.Cells(rowcnthp, (sprHouseProperty_Sheet1.ColumnCount - 1)).Font = sprHouseProperty_Sheet1.Cells(rowcnthp, (sprHouseProperty_Sheet1.ColumnCount - 2)).Font
54:             sprHouseProperty_Sheet1.Cells(rowcnthp, (sprHouseProperty_Sheet1.ColumnCount - 1)).CellType = sprHouseProperty_Sheet1.Cells(rowcnthp, (sprHouseProperty_Sheet1.ColumnCount - 2)).CellType
55:             sprHouseProperty_Sheet1.Cells(rowcnthp, (sprHouseProperty_Sheet1.ColumnCount - 1)).Formula = sprHouseProperty_Sheet1.Cells(rowcnthp, (sprHouseProperty_Sheet1.ColumnCount - 2)).Formula
57:         Next

    End Sub

    Private Sub sprAuditSec_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        ' AdvanceNext is true only when moving forward past the end, so backward movement never
        ' adds a row.
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprHoldingStatus_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHoldingStatus.Advance
        If e.AdvanceNext Then
            sprHoldingStatus_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBusiness_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusiness.Advance
        If e.AdvanceNext Then
            sprBusiness_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprKeyPersons_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprKeyPersons.Advance
        If e.AdvanceNext Then
            sprKeyPersons_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprShareHolder_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprShareHolder.Advance
        If e.AdvanceNext Then
            sprShareHolder_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBalanceSheet_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBalanceSheet.ButtonClicked
        TabPage24.Controls.Add(grbITRDetails)
        ' BringToFront keeps the group box above the tab's other controls once it has been moved
        ' there.
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' The balance sheet keeps its row tags in column 3, while the P&L grid reads column 5.
        ITRDetailsTag = sprBalanceSheet_Sheet1.Cells(e.Row, 3).Tag
        ITRDetailsSheet()
    End Sub

    ''' <summary>
    ''' Writes 0.0 into row 14, column 5 of the balance sheet.
    ''' </summary>
    Private Sub btnBSDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TotSTCG20Per As Double = 0.0
        sprBalanceSheet_Sheet1.Cells(14, 5).Value = TotSTCG20Per

    End Sub

    Private Sub sprPLAccount_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        ' Adding the group box to this tab's Controls reparents it, because a WinForms control has
        ' only one parent; the same box then leaves whichever tab held it before.
        TabPage25.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprPLAccount_Sheet1.Cells(e.Row, 5).Tag
        ITRDetailsSheet()
    End Sub

    Private Sub cboHoldingStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHoldingStatus.SelectedIndexChanged

    End Sub

    Private Sub sprGoodsTraded_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRawmaterial_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFinishedProduct_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Val turns blank or non-numeric cells into 0 throughout. CYilp and CYeBp come from sprSchBP
    ''' rows 111 and 118, column 5. After either branch, txtNetTotalFromBP is set to row 98 plus
    ''' rows 111 and 118, with negative values of those two rows treated as 0.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        Dim CYilp As Double
        Dim CYeBp As Double

        CYilp = Val(sprSchBP_Sheet1.Cells(111, 5).Value)
        CYeBp = Val(sprSchBP_Sheet1.Cells(118, 5).Value)

        ' A zero or negative NetProfitLoss counts as a loss. Its positive amount goes to rows 0
        ' and 3, then is set off first against CYilp and then against CYeBp. Example:
        ' NetProfitLoss -50000, CYilp 30000 and CYeBp 40000 give (4,3)=30000, leaving 20000, then
        ' (5,3)=20000, leaving 0.
        If NetProfitLoss <= 0 Then
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -Val(NetProfitLoss)

            Dim BFLalane As Double
            BFLalane = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = BFLalane

            If CYilp > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(CYilp)
                ' With NetProfitLoss exactly 0, BFLalane is 0, so this test fails when CYilp is
                ' positive and (4,3) is set to 0.
                If BFLalane >= CYilp Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = CYilp
                    BFLalane = BFLalane - CYilp
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = BFLalane
                    BFLalane = 0
                End If
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If
            If CYeBp > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(CYeBp)
                ' If the first set-off used up the whole loss, the amount column for row 5 is
                ' cleared instead of being set to 0.
                If BFLalane > 0 Then
                    If BFLalane >= CYeBp Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = CYeBp
                        BFLalane = BFLalane - CYeBp
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = BFLalane
                        BFLalane = 0
                    End If
                Else
                    sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If
            'Data Sent To Part C Header
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(98, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(98, 5).Value)
            ' Column 4 of rows 4, 5 and 8 is read but never written here. When those values are
            ' not positive, the text boxes and set-off cells keep whatever they held before.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If
            If Val(sprBPSetOff_Sheet1.Cells(8, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(sprBPSetOff_Sheet1.Cells(8, 3).Value)
            End If
        Else
            ' A profit clears the loss row, and each Part C text box takes its sprSchBP value with
            ' negatives floored at 0.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(98, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(98, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(111, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(111, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(118, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(118, 5).Value)
            If NetProfitLoss < 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
                sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = 0
                sprBPSetOff_Sheet1.Cells(5, 2).Text = 0
            End If
            ' A positive row 98 goes to (2,1) with (0,3) zeroed. Otherwise its negation is written
            ' to (0,3), so a -8000 result gives 8000.
            If Val(sprSchBP_Sheet1.Cells(98, 5).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = Val(sprSchBP_Sheet1.Cells(98, 5).Value)
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = 0
            Else
                sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = -Val(sprSchBP_Sheet1.Cells(98, 5).Value)
            End If
        End If
        'Data Sent To Part C Header
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(98, 5).Value) + IIf(Val(sprSchBP_Sheet1.Cells(111, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(111, 5).Value)) + IIf(Val(sprSchBP_Sheet1.Cells(118, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(118, 5).Value))
        ' Rows 3 and 4 of the current-year set-off sheet mirror the two text boxes when positive;
        ' otherwise both Text and Value are forced to 0.
        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Text = 0
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
        End If

        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Text = 0
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = 0
        End If

    End Sub

    ''' <summary>
    ''' This one handler serves both text boxes, so editing either recomputes the sum. Blanks count
    ''' as 0, so 12000 and 3000 give 15000.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRentEarlierYear.TextChanged, txtTotalHousePropIncome.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text)
    End Sub

    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        ' Toggles the co-owner panel, bringing it to the front only when it is being shown.
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If

    End Sub

    Private Sub sprSchBP_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        TabPage8.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' This handler reads the row tag from column 3, as the balance sheet handler does.
        ITRDetailsTag = sprSchBP_Sheet1.Cells(e.Row, 3).Tag
        ITRDetailsSheet()
    End Sub
End Class
