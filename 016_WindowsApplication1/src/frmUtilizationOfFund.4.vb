' Shows one of five detail panels at a time, and lets four spreadsheet grids grow by one row when
' the user advances forward off a grid.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hiding all five panels first leaves only the chosen one visible, as long as ctrl is one of
    ''' them.
    ''' </summary>
    Private Sub ShowGroupBox(ctrl As Panel)
        pnlDetails.Visible = False
        pnlInvestment.Visible = False
        pnlUtilization.Visible = False
        pnlOtherDetails.Visible = False
        pnl115TD.Visible = False
        ctrl.Visible = True    'Make choosen gbox visible
        ctrl.Dock = DockStyle.Fill  'Fill panel area with group box
    End Sub

    Private Sub sprAccumulated_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAccumulated.Advance

        If e.AdvanceNext Then
            ' The new blank row is inserted at NonEmptyRowCount, just after the filled rows when
            ' they start at the top. For example, with 3 filled rows it lands at index 3.
            sprAccumulated_Sheet1.AddRows(sprAccumulated_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    ''' <summary>
    ''' Part A follows the same row-adding rule as sprAccumulated.
    ''' </summary>
    Private Sub sprPartA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartA.Advance

        If e.AdvanceNext Then
            sprPartA_Sheet1.AddRows(sprPartA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprPartB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartB.Advance

        If e.AdvanceNext Then
            sprPartB_Sheet1.AddRows(sprPartB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Part C repeats the rule. When AdvanceNext is false, no row is added.
    ''' </summary>
    Private Sub sprPartC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartC.Advance

        If e.AdvanceNext Then
            sprPartC_Sheet1.AddRows(sprPartC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

End Class
