' Fills a two-column detail grid from one of seven deduction tables chosen by a tag, and keeps the
' 112A and 115AD capital-gains schedule grids computed row by row and in total. Typing in a
' schedule row recomputes that row's derived columns. The grid's Change event then sums the
' columns into textboxes and copies whole-number totals into fixed rows of column 4 on the sprLTCG
' sheet. It then calls sprLTCG_Change unless blnLoadFormITR is True. The director grid calls a
' maximise helper on Enter and a minimise helper on Leave, and records itself in activeSpread on
' mouse down.
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the source DataTable by ITRDetailsTag and copies its col1 and col2 into grid columns
    ''' 0 and 1 in row order. A tag matching none of the seven cases leaves two empty rows and a
    ''' zero in txtITRDetails.
    ''' </summary>
    Private Sub ITRDetailsLoad()
        Dim shtView As SheetView
        ' Dropping to zero rows before restoring two discards whatever a previous tag loaded.
        sprITRDetails_Sheet1.RowCount = 0
        sprITRDetails_Sheet1.RowCount = 2
        txtITRDetails.Text = 0
        Select Case ITRDetailsTag
            Case "LTCG_2dDed"
                ' The counter is Int16, so a table with more than 32,767 rows would overflow it.
                For i As Int16 = 0 To dtLTCG_2dDed.Rows.Count - 1
                    ' Keeps one spare row below the last filled one: starting at 2 rows, i=0 adds
                    ' none, i=1 grows to 3, i=2 grows to 4. So three source rows end in four grid
                    ' rows, and an empty table stays at two.
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_2dDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_2dDed.Rows(i).Item("col2").ToString
                Next
            Case "LTCG_3dDed"
                For i As Int16 = 0 To dtLTCG_3dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_3dDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_3dDed.Rows(i).Item("col2").ToString
                Next
            Case "LTCG_4eDed"
                For i As Int16 = 0 To dtLTCG_4eDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_4eDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_4eDed.Rows(i).Item("col2").ToString
                Next
            Case "LTCG_5bDed"
                For i As Int16 = 0 To dtLTCG_5bDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_5bDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_5bDed.Rows(i).Item("col2").ToString
                Next
            Case "LTCG_6dDed"
                For i As Int16 = 0 To dtLTCG_6dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_6dDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_6dDed.Rows(i).Item("col2").ToString
                Next
            Case "LTCG_7eDed"
                For i As Int16 = 0 To dtLTCG_7eDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_7eDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_7eDed.Rows(i).Item("col2").ToString
                Next
            Case "LTCG_9dDed"
                For i As Int16 = 0 To dtLTCG_9dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then
                        shtView = sprITRDetails_Sheet1
                        shtView.RowCount = shtView.RowCount + 1
                    End If
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_9dDed.Rows(i).Item("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_9dDed.Rows(i).Item("col2").ToString
                Next
        End Select
        ' Runs the detail grid's Change handler directly so its totals reflect the rows just
        ' loaded; that handler must accept Nothing for both arguments.
        sprITRDetails_Change(Nothing, Nothing)
    End Sub
    Private Sub sprDirector_Enter(sender As Object, e As EventArgs) Handles sprDirector.Enter
        ' Called each time the grid gains focus; the Leave handler below makes the matching
        ' minimise call.
        MaximiseSpread(sprDirector)
    End Sub

    Private Sub sprDirector_Leave(sender As Object, e As EventArgs) Handles sprDirector.Leave
        MinimisedSprad(sprDirector)
    End Sub

    Private Sub sprDirector_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDirector.MouseDown
        ' Stores this grid in the form-level activeSpread field on each mouse press.
        activeSpread = sprDirector
    End Sub

    ''' <summary>
    ''' AdvanceNext is True when the user moves forward past the last cell, so a new row is appended
    ''' and entry can continue downward.
    ''' </summary>
    Private Sub sprCG112A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCG112A.Advance
        If e.AdvanceNext Then
            Dim shtView As SheetView = sprCG112A_Sheet1
            shtView.RowCount = shtView.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds every 112A total from scratch. The textboxes are cleared first because each one is
    ''' its own running sum, and Val("") gives 0 for the first addition.
    ''' </summary>
    Private Sub sprCG112A_Change(sender As Object, e As ChangeEventArgs) Handles sprCG112A.Change
        txtSaleValue112A.Text = ""
        txtCostAcqWithoutIndx112A.Text = ""
        txtAcquisitionCost112A.Text = ""
        txtLTCGBeforelowerB1B2112A.Text = ""
        txtFairMktValueCapAst112A.Text = ""
        txtFullValueConsdr112A.Text = ""
        txtCostImprvWithoutIndx112A.Text = ""
        txtExpExclCnctTransfer112A.Text = ""
        txtDeductions112A.Text = ""
        txtBalance112A.Text = ""
        ' Only rows up to the last one holding data are summed; trailing empty rows are skipped.
        For i As Int16 = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1
            ' Each step converts the textbox back to a number, adds the cell, and stores the
            ' result as text again.
            txtSaleValue112A.Text = Val(txtSaleValue112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 4).Value)
            txtCostAcqWithoutIndx112A.Text = Val(txtCostAcqWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 5).Value)
            txtAcquisitionCost112A.Text = Val(txtAcquisitionCost112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 6).Value)
            txtLTCGBeforelowerB1B2112A.Text = Val(txtLTCGBeforelowerB1B2112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 7).Value)
            txtFairMktValueCapAst112A.Text = Val(txtFairMktValueCapAst112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 9).Value)
            txtFullValueConsdr112A.Text = Val(txtFullValueConsdr112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 10).Value)
            txtCostImprvWithoutIndx112A.Text = Val(txtCostImprvWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 11).Value)
            txtExpExclCnctTransfer112A.Text = Val(txtExpExclCnctTransfer112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 12).Value)
            txtDeductions112A.Text = Val(txtDeductions112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 13).Value)
            txtBalance112A.Text = Val(txtBalance112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 14).Value)
        Next
        ' Only the balance is rounded to two decimals here; the other totals keep the precision
        ' the sums produce.
        txtBalance112A.Text = Math.Round(Val(txtBalance112A.Text), 2)
        ' Totals go to sprLTCG column 4 rounded to whole numbers. Math.Round rounds halves to the
        ' even neighbour, so 2.5 becomes 2 and 3.5 becomes 4. Row 22 is not written here.
        sprLTCG_Sheet1.Cells(21, 4).Value = Math.Round(Val(txtSaleValue112A.Text))
        ' Rows 23 and 24 both receive the column 5 total. The column 6, deduction and balance
        ' totals are not copied to the sheet.
        sprLTCG_Sheet1.Cells(23, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(24, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(25, 4).Value = Math.Round(Val(txtLTCGBeforelowerB1B2112A.Text))
        sprLTCG_Sheet1.Cells(26, 4).Value = Math.Round(Val(txtFairMktValueCapAst112A.Text))
        sprLTCG_Sheet1.Cells(27, 4).Value = Math.Round(Val(txtFullValueConsdr112A.Text))
        sprLTCG_Sheet1.Cells(28, 4).Value = Math.Round(Val(txtCostImprvWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(29, 4).Value = Math.Round(Val(txtExpExclCnctTransfer112A.Text))
        ' While blnLoadFormITR is True the LTCG sheet is not recalculated, so bulk loading does
        ' not cascade on every change.
        If blnLoadFormITR = False Then sprLTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub sprCG112A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprCG112A.EditChange
        ' e.Row is narrowed to Int16 for the row argument, so rows above 32,767 would overflow.
        Cal_Capital112A(e.Row)
    End Sub
    ''' <summary>
    ''' Derives one row's columns in a fixed order, because each value reads the ones before it. For
    ''' example, col2=10, col3=150, col8=120, col6=1000, col11=0 and col12=50 give col4=1500 and
    ''' col10=1500. Then col9=1200, col7=min(1200,1500)=1200 and col5=max(1200,1000)=1200. Finally
    ''' col13=0+50+1200=1250 and col14=1500-1250=250.
    ''' </summary>
    Private Sub Cal_Capital112A(ByVal intRow As Int16)
        sprCG112A_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 3).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 10).Value = Val(sprCG112A_Sheet1.Cells(intRow, 4).Value) 'Mv_110 FULL VALUE CONSIDERATION
        sprCG112A_Sheet1.Cells(intRow, 9).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 8).Value), 2) ' Mv_61(b) * stock
        ' Column 7 takes the smaller of columns 9 and 4, so it needs both written above. On a tie
        ' the column 9 value is used, which is the same number.
        sprCG112A_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 9).Value) > Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 9).Value))
        ' Column 5 takes the larger of columns 7 and 6, so it needs column 7 computed first.
        sprCG112A_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 7).Value) < Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 7).Value))
        ' Column 13 adds columns 11 and 12 to column 5, so column 5 must be computed first; column
        ' 14 then takes this total from column 4.
        sprCG112A_Sheet1.Cells(intRow, 13).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 11).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 12).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 14).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 4).Value) - Val(sprCG112A_Sheet1.Cells(intRow, 13).Value), 2)
    End Sub
    '---------------------------------------------------------115AD--------------------------------------------------------------
    Private Sub sprCG115AD_Change(sender As Object, e As ChangeEventArgs) Handles sprCG115AD.Change
        ' Same totalling as the 112A grid, applied to the 115AD grid and its own textboxes, with
        ' results sent to sprLTCG rows 55 to 63.
        txtSaleValue115AD.Text = ""
        txtCostAcqWithoutIndx115AD.Text = ""
        txtAcquisitionCost115AD.Text = ""
        txtLTCGBeforelowerB1B2115AD.Text = ""
        txtFairMktValueCapAst115AD.Text = ""
        txtFullValueConsdr115AD.Text = ""
        txtCostImprvWithoutIndx115AD.Text = ""
        txtExpExclCnctTransfer115AD.Text = ""
        txtDeductions115AD.Text = ""
        txtBalance115AD.Text = ""
        For i As Int16 = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1
            txtSaleValue115AD.Text = Val(txtSaleValue115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 4).Value)
            txtCostAcqWithoutIndx115AD.Text = Val(txtCostAcqWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 5).Value)
            txtAcquisitionCost115AD.Text = Val(txtAcquisitionCost115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 6).Value)
            txtLTCGBeforelowerB1B2115AD.Text = Val(txtLTCGBeforelowerB1B2115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 7).Value)
            txtFairMktValueCapAst115AD.Text = Val(txtFairMktValueCapAst115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 9).Value)
            txtFullValueConsdr115AD.Text = Val(txtFullValueConsdr115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 10).Value)
            txtCostImprvWithoutIndx115AD.Text = Val(txtCostImprvWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 11).Value)
            txtExpExclCnctTransfer115AD.Text = Val(txtExpExclCnctTransfer115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 12).Value)
            txtDeductions115AD.Text = Val(txtDeductions115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 13).Value)
            ' Unlike the 112A balance, this balance total is not rounded to two decimals before
            ' use.
            txtBalance115AD.Text = Val(txtBalance115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 14).Value)
        Next
        ' Row 56 is not written. Rows 57 and 58 both get the column 5 total, and each value is
        ' rounded to the even neighbour on halves.
        sprLTCG_Sheet1.Cells(55, 4).Value = Math.Round(Val(txtSaleValue115AD.Text))
        sprLTCG_Sheet1.Cells(57, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(58, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(59, 4).Value = Math.Round(Val(txtLTCGBeforelowerB1B2115AD.Text))
        sprLTCG_Sheet1.Cells(60, 4).Value = Math.Round(Val(txtFairMktValueCapAst115AD.Text))
        sprLTCG_Sheet1.Cells(61, 4).Value = Math.Round(Val(txtFullValueConsdr115AD.Text))
        sprLTCG_Sheet1.Cells(62, 4).Value = Math.Round(Val(txtCostImprvWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(63, 4).Value = Math.Round(Val(txtExpExclCnctTransfer115AD.Text))
        ' Recalculation of the LTCG sheet is again skipped while the form is loading.
        If blnLoadFormITR = False Then sprLTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Uses the same column formulas and order as Cal_Capital112A, on the 115AD grid; the worked
    ''' numbers there apply unchanged.
    ''' </summary>
    Private Sub Cal_Capital115AD(ByVal intRow As Int16)
        sprCG115AD_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 3).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 10).Value = Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value) 'Mv_110 FULL VALUE CONSIDERATION
        sprCG115AD_Sheet1.Cells(intRow, 9).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 8).Value), 2) ' Mv_61(b) * stock
        sprCG115AD_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value) > Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value))
        sprCG115AD_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value) < Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value))
        sprCG115AD_Sheet1.Cells(intRow, 13).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 11).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 12).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 14).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value) - Val(sprCG115AD_Sheet1.Cells(intRow, 13).Value), 2)
    End Sub
    Private Sub sprCG115AD_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprCG115AD.EditChange
        ' Each edit recomputes only the edited row; the grid's Change handler then refreshes the
        ' totals and the LTCG sheet.
        Cal_Capital115AD(e.Row)
    End Sub
End Class
