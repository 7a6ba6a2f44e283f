' Supports the ITR-6 return-entry form, whose schedules are edited in FarPoint spreadsheet grids.
' FillITRDetails loads an IT_TablePrint result for the current assessment year and gives each
' detail schedule its own copy, then loads ScheduleSH_AL the same way. Change handlers rebuild
' subtotal cells from input cells and push each result down the chain: the manufacturing account
' feeds the trading sheet, the trading sheet feeds the profit and loss account, and the land
' capital-gains grids feed CalculateTotalCG. ButtonClicked handlers move the shared grbITRDetails
' group box onto the current tab, set ITRDetailsTag and only then call ITRDetailsSheet, which
' reads that tag.
Imports System.Math
Imports Microsoft.mshtml
Imports Microsoft.Office.Interop
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Remote
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Firefox
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Drawing

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub FillITRDetails(ByVal strMode As String)
        ' Every schedule table below starts from this one result, which holds rows stored under
        ' AssesseeNo '-1' for the chosen assessment year and ITR-6.
        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" & TPITRMod1.strAY & "' and ITRType='ITR-6'"
        dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql)
        ' DataTable.Copy duplicates both the schema and the rows, so each schedule is edited in
        ' its own table and changes to one never show up in another.
        dtBS_OthReserve = dtLTCG_2dDed.Copy
        dtLTCG_9dDed = dtLTCG_2dDed.Copy
        dtLTCG_DeemedInc = dtLTCG_2dDed.Copy
        dtLTCG_Land = dtLTCG_2dDed.Copy
        dtLTCG_LandDed = dtLTCG_2dDed.Copy
        dtSTCG_DeemedCG = dtLTCG_2dDed.Copy
        dtSTCG_6FDed = dtLTCG_2dDed.Copy
        dtSTCG_LandDed = dtLTCG_2dDed.Copy
        dtSTCG_Land = dtLTCG_2dDed.Copy
        dtPL_TR_OOR = dtLTCG_2dDed.Copy
        dtPL_TR_ODE = dtLTCG_2dDed.Copy
        dtPL_AOI = dtLTCG_2dDed.Copy
        dtPL_OthEx = dtLTCG_2dDed.Copy
        dtPL_BadD = dtLTCG_2dDed.Copy
        dtPL_OthBadD = dtLTCG_2dDed.Copy
        dtPL_44AE = dtLTCG_2dDed.Copy
        dtBP_Exempt = dtLTCG_2dDed.Copy
        dtPLIAS_TR_OOR = dtLTCG_2dDed.Copy
        dtPLIAS_TR_ODE = dtLTCG_2dDed.Copy
        dtPLIAS_AOI = dtLTCG_2dDed.Copy
        dtPLIAS_OthEx = dtLTCG_2dDed.Copy
        dtPLIAS_BadD = dtLTCG_2dDed.Copy
        dtPLIAS_OthBadD = dtLTCG_2dDed.Copy
        dtPLIAS_44AE = dtLTCG_2dDed.Copy
        dtPLIAS_ItemsNotRecls = dtLTCG_2dDed.Copy
        dtPLIAS_ItemsRecls = dtLTCG_2dDed.Copy

        dtOL_Sale = dtLTCG_2dDed.Copy
        dtOL_RecOth = dtLTCG_2dDed.Copy
        dtOL_Payment = dtLTCG_2dDed.Copy

        ' Clear empties the table object held before the reload, and the variable is then pointed
        ' at a freshly loaded table.
        dtScheduleSH_AL.Clear()
        TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo='-1' and AY='" & TPITRMod1.strAY.ToString & "'"
        dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql)
    End Sub
    ''' <summary>
    ''' Fits the grids on one tab, picked by intSheetNo, to their tab page, leaving 50 pixels of
    ''' width or 30 of height as margin. Index 0 and any index not listed change nothing.
    ''' </summary>
    Private Sub SetSpreadWidth(ByVal intSheetNo As Int16)
        Select Case intSheetNo
            Case 0

            Case 1
                sprBusiness.Width = TabPage29.Width - 50
                sprKeyPersons.Width = TabPage29.Width - 50
                sprHoldingStatus.Width = TabPage29.Width - 50
                sprSubsidaryStatus.Width = TabPage29.Width - 50
                sprFrnCompUltimatePrntCompDtls.Width = TabPage29.Width - 50
                sprFrnCompImmediatePrntCompDtls.Width = TabPage29.Width - 50
                sprOwnership.Width = TabPage29.Width - 50
                sprShareHolder.Width = TabPage29.Width - 50
                sprKeyPersons.Width = TabPage29.Width - 50
            Case 5
                sprOI.Height = TabPage26.Height - 30
            Case 11
                sprSchBP.Height = TabPage8.Height - 30
            Case 24
                sprTDS26QB.Width = TabPage12.Width - 50
                sprTDS16A.Width = TabPage12.Width - 50
            Case 26
                sprSchITR2FAA.Width = TabPage18.Width - 50
                sprSchITR2FA2.Width = TabPage18.Width - 50
                sprSchITR2FA3.Width = TabPage18.Width - 50
                sprSchITR2FA4.Width = TabPage18.Width - 50
                sprITR2SchFAB.Width = TabPage18.Width - 50
                sprITR2SchFAC.Width = TabPage18.Width - 50
                sprITR2SchFAD.Width = TabPage18.Width - 50
                sprITR2SchFAE.Width = TabPage18.Width - 50
                sprITR2SchFAF.Width = TabPage18.Width - 50
                sprITR2SchFAG.Width = TabPage18.Width - 50
        End Select

    End Sub
    ''' <summary>
    ''' The tag comes from column 5 of the clicked row rather than from the clicked column. Adding
    ''' grbITRDetails to this tab's Controls takes it off whatever tab held it before, because a
    ''' WinForms control has only one parent.
    ''' </summary>
    Private Sub sprTrading_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprTrading.ButtonClicked
        TabPage31.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprTrading_Sheet1.Cells(e.Row, 5).Tag
        ITRDetailsSheet()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Each total cell is rebuilt from its inputs, and the order matters because later totals read
    ''' earlier ones. For example, if rows 2 to 4 hold 100, 50 and 25, row 5 becomes 175, and that
    ''' value then feeds row 17. Val reads a blank cell as 0 and uses only the leading number in the
    ''' text.
    ''' </summary>
    Private Sub sprTrading_Change(sender As Object, e As ChangeEventArgs) Handles sprTrading.Change
        sprTrading_Sheet1.Cells(5, 6).Text = Val(sprTrading_Sheet1.Cells(2, 6).Value) + Val(sprTrading_Sheet1.Cells(3, 6).Value) + Val(sprTrading_Sheet1.Cells(4, 6).Value)
        sprTrading_Sheet1.Cells(16, 6).Text = Val(sprTrading_Sheet1.Cells(8, 6).Value) + Val(sprTrading_Sheet1.Cells(9, 6).Value) + Val(sprTrading_Sheet1.Cells(10, 6).Value) + Val(sprTrading_Sheet1.Cells(11, 6).Value) + Val(sprTrading_Sheet1.Cells(12, 6).Value) + Val(sprTrading_Sheet1.Cells(13, 6).Value) + Val(sprTrading_Sheet1.Cells(14, 6).Value) + Val(sprTrading_Sheet1.Cells(15, 6).Value)
        sprTrading_Sheet1.Cells(17, 6).Text = Val(sprTrading_Sheet1.Cells(5, 6).Value) + Val(sprTrading_Sheet1.Cells(6, 6).Value) + Val(sprTrading_Sheet1.Cells(16, 6).Value)
        sprTrading_Sheet1.Cells(19, 6).Text = Val(sprTrading_Sheet1.Cells(17, 6).Value) + Val(sprTrading_Sheet1.Cells(18, 6).Value)
        sprTrading_Sheet1.Cells(26, 6).Text = Val(sprTrading_Sheet1.Cells(23, 6).Value) + Val(sprTrading_Sheet1.Cells(24, 6).Value) + Val(sprTrading_Sheet1.Cells(25, 6).Value)
        sprTrading_Sheet1.Cells(39, 6).Text = Val(sprTrading_Sheet1.Cells(28, 6).Value) + Val(sprTrading_Sheet1.Cells(29, 6).Value) + Val(sprTrading_Sheet1.Cells(30, 6).Value) + Val(sprTrading_Sheet1.Cells(31, 6).Value) + Val(sprTrading_Sheet1.Cells(32, 6).Value) + Val(sprTrading_Sheet1.Cells(33, 6).Value) + Val(sprTrading_Sheet1.Cells(34, 6).Value) + Val(sprTrading_Sheet1.Cells(35, 6).Value) + Val(sprTrading_Sheet1.Cells(36, 6).Value) + Val(sprTrading_Sheet1.Cells(37, 6).Value) + Val(sprTrading_Sheet1.Cells(38, 6).Value)
        ' Row 41 is the net figure: row 19 minus rows 20, 21, 26, 39 and 40. For example, 1000 −
        ' 100 − 0 − 200 − 300 − 0 gives 400.
        sprTrading_Sheet1.Cells(41, 6).Text = Val(sprTrading_Sheet1.Cells(19, 6).Value) - Val(sprTrading_Sheet1.Cells(20, 6).Value) - Val(sprTrading_Sheet1.Cells(21, 6).Value) - Val(sprTrading_Sheet1.Cells(26, 6).Value) - Val(sprTrading_Sheet1.Cells(39, 6).Value) - Val(sprTrading_Sheet1.Cells(40, 6).Value)
        ' The net trading figure becomes the first row of the profit and loss account. That
        ' handler is called directly with Nothing for both arguments so its totals are rebuilt
        ' straight away.
        sprPLAccount_Sheet1.Cells(0, 6).Value = Val(sprTrading_Sheet1.Cells(41, 6).Value)
        sprPLAccount_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' When the user moves forward past the last cell, a new column is added for another land
    ''' entry, and SprLandWidth resizes the grid to fit the extra column.
    ''' </summary>
    Private Sub sprLTCGLand_Advance(sender As Object, e As AdvanceEventArgs) Handles sprLTCGLand.Advance
        If e.AdvanceNext = True Then
            sprLTCGLand_Sheet1.ColumnCount += 1
            SprLandWidth(sprLTCGLand_Sheet1)
        End If

    End Sub
    Private Sub sprSTCGLand_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCGLand.Advance
        If e.AdvanceNext = True Then
            sprSTCGLand_Sheet1.ColumnCount += 1
            SprLandWidth(sprSTCGLand_Sheet1)
        End If
    End Sub
    Private Sub sprSTCGLand_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSTCGLand.ButtonClicked
        TabPage6.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' Row 11 holds the deduction that the Change handler subtracts, so its button opens the
        ' deduction detail table. Every other row opens the land detail table.
        If e.Row = 11 Then
            ITRDetailsTag = "STCG_LandDed"
        Else
            ITRDetailsTag = "STCG_Land"
        End If
        ITRDetailsSheet()
        Exit Sub
    End Sub
    Private Sub sprSTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' A DTAA-tagged button shows pnlstcg4 at a fixed size and place instead of the shared
        ' detail box. Any other tag is passed to ITRDetailsSheet as the name of the detail table.
        If sprSTCG_Sheet1.Cells(e.Row, e.Column).Tag = "STCG_DTAA" Then
            pnlstcg4.BringToFront()
            pnlstcg4.Visible = True
            pnlstcg4.Size = New Point(879, 196)
            pnlstcg4.Location = New Point(119, 271)
        Else
            TabPage6.Controls.Add(grbITRDetails)
            grbITRDetails.BringToFront()
            grbITRDetails.Visible = True
            ITRDetailsTag = sprSTCG_Sheet1.Cells(e.Row, e.Column).Tag
            ITRDetailsSheet()
        End If
    End Sub

    Private Sub sprLTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        ' The LTCG version works the same way: a DTAA tag reveals pnlLTCG9, and any other tag
        ' opens the shared detail box on TabPage15.
        If sprLTCG_Sheet1.Cells(e.Row, e.Column).Tag = "LTCG_DTAA" Then
            pnlLTCG9.Visible = True
            pnlLTCG9.Size = New Point(953, 197)
            pnlLTCG9.Location = New Point(6, 426)

        Else
            TabPage15.Controls.Add(grbITRDetails)
            grbITRDetails.BringToFront()
            grbITRDetails.Visible = True
            ITRDetailsTag = sprLTCG_Sheet1.Cells(e.Row, e.Column).Tag
            ITRDetailsSheet()
        End If
    End Sub

    Private Sub sprLTCGLand_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprLTCGLand.ButtonClicked
        TabPage15.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        If e.Row = 11 Then
            ITRDetailsTag = "LTCG_LandDed"
        Else
            ITRDetailsTag = "LTCG_Land"
        End If

        ITRDetailsSheet()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Each entry column from 4 through the last non-empty column is worked out on its own, and no
    ''' column runs if there are four or fewer. Row 9 = rows 6+7+8, and row 10 = row 4 − row 9.
    ''' Example: 1000 − (200+100+50) = 650. A deduction of 700 in row 11 exceeds 650, so row 12 is
    ''' 0, while a deduction of 300 gives 350.
    ''' </summary>
    Private Sub sprLTCGLand_Change(sender As Object, e As ChangeEventArgs) Handles sprLTCGLand.Change
        For i = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            sprLTCGLand_Sheet1.Cells(9, i).Value = Val(sprLTCGLand_Sheet1.Cells(6, i).Value) + Val(sprLTCGLand_Sheet1.Cells(7, i).Value) + Val(sprLTCGLand_Sheet1.Cells(8, i).Value)
            sprLTCGLand_Sheet1.Cells(10, i).Value = Val(sprLTCGLand_Sheet1.Cells(4, i).Value) - Val(sprLTCGLand_Sheet1.Cells(9, i).Value)
            ' A result is only floored at 0 when a positive deduction is larger than row 10. If
            ' row 10 is −100 and the deduction is 0, row 12 stays −100.
            If Val(sprLTCGLand_Sheet1.Cells(11, i).Value) > 0 And Val(sprLTCGLand_Sheet1.Cells(11, i).Value) > Val(sprLTCGLand_Sheet1.Cells(10, i).Value) Then
                sprLTCGLand_Sheet1.Cells(12, i).Value = 0
            Else
                sprLTCGLand_Sheet1.Cells(12, i).Value = Val(sprLTCGLand_Sheet1.Cells(10, i).Value) - Val(sprLTCGLand_Sheet1.Cells(11, i).Value)
            End If

        Next
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Uses the same row layout and the same deduction rule as the long-term land grid, then
    ''' refreshes the combined capital-gains totals.
    ''' </summary>
    Private Sub sprSTCGLand_Change(sender As Object, e As ChangeEventArgs) Handles sprSTCGLand.Change
        For i = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            sprSTCGLand_Sheet1.Cells(9, i).Value = Val(sprSTCGLand_Sheet1.Cells(6, i).Value) + Val(sprSTCGLand_Sheet1.Cells(7, i).Value) + Val(sprSTCGLand_Sheet1.Cells(8, i).Value)
            sprSTCGLand_Sheet1.Cells(10, i).Value = Val(sprSTCGLand_Sheet1.Cells(4, i).Value) - Val(sprSTCGLand_Sheet1.Cells(9, i).Value)
            If Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > 0 And Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > Val(sprSTCGLand_Sheet1.Cells(10, i).Value) Then
                sprSTCGLand_Sheet1.Cells(12, i).Value = 0
            Else
                sprSTCGLand_Sheet1.Cells(12, i).Value = Val(sprSTCGLand_Sheet1.Cells(10, i).Value) - Val(sprSTCGLand_Sheet1.Cells(11, i).Value)
            End If
        Next
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Row 19 adds the opening items (rows 3, 4, 5) to the subtotals in rows 10 and 18, and row 24
    ''' subtracts row 23 from it. Example: 500 + 0 + 0 + 300 + 200 = 1000, and with row 23 at 150,
    ''' row 24 becomes 850.
    ''' </summary>
    Private Sub sprManu_Ac_Ind_Change(sender As Object, e As ChangeEventArgs) Handles sprManu_Ac_Ind.Change
        sprManu_Ac_Ind_Sheet1.Cells(3, 5).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(1, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(2, 5).Value)
        sprManu_Ac_Ind_Sheet1.Cells(10, 5).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(7, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(8, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(9, 5).Value)
        sprManu_Ac_Ind_Sheet1.Cells(18, 5).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(12, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(13, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(14, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(15, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(16, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(17, 5).Value)
        sprManu_Ac_Ind_Sheet1.Cells(19, 5).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(3, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(4, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(5, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(10, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(18, 5).Value)
        sprManu_Ac_Ind_Sheet1.Cells(23, 5).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(21, 5).Value) + Val(sprManu_Ac_Ind_Sheet1.Cells(22, 5).Value)
        sprManu_Ac_Ind_Sheet1.Cells(24, 5).Text = Val(sprManu_Ac_Ind_Sheet1.Cells(19, 5).Value) - Val(sprManu_Ac_Ind_Sheet1.Cells(23, 5).Value)
        ' The result goes to row 40, column 5 of spr_Trading_Ind, not to sprTrading, and that
        ' sheet's totals are rebuilt at once by calling its handler directly.
        spr_Trading_Ind_Sheet1.Cells(40, 5).Value = Val(sprManu_Ac_Ind_Sheet1.Cells(24, 5).Value)
        spr_Trading_Ind_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Unlike sprTrading, the tag here is read from the clicked cell itself, and the shared detail
    ''' box is hosted on TabPage32.
    ''' </summary>
    Private Sub spr_Trading_Ind_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles spr_Trading_Ind.ButtonClicked
        TabPage32.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = spr_Trading_Ind_Sheet1.Cells(e.Row, e.Column).Tag
        ITRDetailsSheet()
        Exit Sub
    End Sub
End Class
