' Shows one of three FarPoint sheets inside Panel2 according to the selected radio button, and
' keeps column 6 totals in step as cells change. Subtotals cascade from the manufacturing sheet
' into the trading sheet and then into the PL sheet. The manufacturing handler writes its final
' figure into trading row 40 and then runs the trading handler, which writes row 0 of the PL sheet
' and calls sprPLComp_19_Change. Editing a later sheet only recomputes from that sheet onward.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Data.SQLite
Imports System.Math
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType.TextCellType
Imports FarPoint.Win.Spread.CellType.DateTimeCellType
Imports ElvaTec

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

#Region "Spread Sheet Functionality"
    ''' <summary>
    ''' All three sheets are hidden before the match, so at most one is visible afterwards.
    ''' </summary>
    Private Sub ShowSpreadSheet(ByVal strSheetName As String)
        sprManu_Ac_Ind.Visible = False
        spr_Trading_Ind.Visible = False
        sprPLComp_19.Visible = False

        ' A name other than "Manu", "Trading" or "PL" leaves every sheet hidden.
        Select Case strSheetName
            Case "Manu"

                sprManu_Ac_Ind.Location = New System.Drawing.Point(0, 10)
                ' The sheet is placed 10 pixels down and sized 50 pixels smaller than Panel2 in
                ' each direction, for example 750 by 550 in an 800 by 600 panel.
                sprManu_Ac_Ind.Size = New System.Drawing.Point(Panel2.Width - 50, Panel2.Height - 50)

                sprManu_Ac_Ind.Visible = True

            Case "Trading"
                spr_Trading_Ind.Location = New System.Drawing.Point(0, 10)
                spr_Trading_Ind.Size = New System.Drawing.Point(Panel2.Width - 50, Panel2.Height - 50)
                spr_Trading_Ind.Visible = True
            Case "PL"
                sprPLComp_19.Location = New System.Drawing.Point(0, 10)
                sprPLComp_19.Size = New System.Drawing.Point(Panel2.Width - 50, Panel2.Height - 50)

                sprPLComp_19.Visible = True


        End Select


    End Sub

    ''' <summary>
    ''' CheckedChanged is raised whenever the checked state changes, including when this button is
    ''' cleared.
    ''' </summary>
    Private Sub rdoTrading_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTrading.CheckedChanged
        ShowSpreadSheet("Trading")
    End Sub

    Private Sub rdoPL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPL.CheckedChanged
        ShowSpreadSheet("PL")
    End Sub

    Private Sub rdoManufacturing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoManufacturing.CheckedChanged
        ShowSpreadSheet("Manu")
    End Sub

#End Region
#Region "Formula"
    ''' <summary>
    ''' Val turns each cell into a number, so blank or non-numeric cells count as zero and text is
    ''' read only up to its first non-numeric character.
    ''' </summary>
    Public Sub sprManu_Ac_Ind_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprManu_Ac_Ind.Change
        sprManu_Ac_Ind_Sheet1.Cells(3, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(10, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(18, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value)
        ' Rows 3, 10 and 18 must already be updated before this line, because row 19 adds them to
        ' rows 4 and 5.
        sprManu_Ac_Ind_Sheet1.Cells(19, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(3, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(10, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(18, 6).Value)
        sprManu_Ac_Ind_Sheet1.Cells(23, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value)
        ' Row 24 is row 19 less row 23, for example 900 - 150 = 750.
        sprManu_Ac_Ind_Sheet1.Cells(24, 6).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(19, 6).Value) - Val(sprManu_Ac_Ind_Sheet1.Cells(23, 6).Value)

        ' The manufacturing result feeds trading row 40, which row 41 deducts.
        spr_Trading_Ind_Sheet1.Cells(40, 6).Value = Val(sprManu_Ac_Ind_Sheet1.Cells(24, 6).Value)
        ' The handler is called directly with Nothing for both arguments, so it must not read
        ' sender or e.
        spr_Trading_Ind_Change(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' Rows 5, 16, 26 and 39 are group sums, row 17 adds rows 5, 6 and 16, and row 19 adds row 18
    ''' to row 17.
    ''' </summary>
    Public Sub spr_Trading_Ind_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr_Trading_Ind.Change

        spr_Trading_Ind_Sheet1.Cells(5, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(2, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(3, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(4, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(16, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(8, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(9, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(10, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(11, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(12, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(13, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(14, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(15, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(17, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(5, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(6, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(16, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(19, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(17, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(18, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(26, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(23, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(24, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(25, 6).Value)
        spr_Trading_Ind_Sheet1.Cells(39, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(28, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(29, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(30, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(31, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(32, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(33, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(34, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(35, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(36, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(37, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(38, 6).Value)
        ' Row 19 less rows 20, 21, 26, 39 and 40, for example 5000 - 200 - 100 - 300 - 1000 - 750
        ' = 2650.
        spr_Trading_Ind_Sheet1.Cells(41, 6).Text = Val(spr_Trading_Ind_Sheet1.Cells(19, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(20, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(21, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(26, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(39, 6).Value) - Val(spr_Trading_Ind_Sheet1.Cells(40, 6).Value)

        ' Row 43 is not computed here, so the PL opening figure combines the derived row 41 with
        ' whatever is in row 43.
        sprPLComp_19_Sheet1.Cells(0, 6).Value = Val(spr_Trading_Ind_Sheet1.Cells(41, 6).Value) + Val(spr_Trading_Ind_Sheet1.Cells(43, 6).Value)

        sprPLComp_19_Change(Nothing, Nothing)

    End Sub
#End Region
End Class
