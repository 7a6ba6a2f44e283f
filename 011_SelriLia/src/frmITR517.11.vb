' Moves tax figures between FarPoint Spread grids and text boxes on the frmITR517 form. BPSetOff
' takes a net business result and either absorbs a loss against two carried-forward amounts read
' from the business schedule or posts the profit figures. Either way it fills the text boxes and
' the current-year set-off grid. Change handlers copy the totals rows of the detail depreciation
' grids into summary grids, and the totals of those into the business and short-term schedules.
' Popup panels opened from button cells collect detail rows, and their OK buttons close the panel
' and total the rows back into that button cell; edits on the main capital gains grids call
' CalculateTotalCG.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "Procedure to set off the profit and loss between BP(now has been changed as business Income)"
    ''' <summary>
    ''' A NetProfitLoss of zero or below takes the loss branch, and a positive value takes the
    ''' profit branch. In the loss branch the loss is absorbed first by the amount in business
    ''' schedule row 73 and then by the one in row 80. For example, with a loss of -500, row 73 =
    ''' 300 and row 80 = 400, set-off row 4 gets 300, row 5 gets the remaining 200, and nothing is
    ''' left over.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        Dim BPLCF As Double
        Dim BLCF As Double

        ' Val turns a blank or non-numeric cell into 0, and a value of 0 skips the matching
        ' adjustment below.
        BPLCF = Val(sprSchBP_Sheet1.Cells(73, 5).Value)
        BLCF = Val(sprSchBP_Sheet1.Cells(80, 5).Value)

        If NetProfitLoss <= 0 Then 'Set off Losses
            Dim iNetLoss As Double
            ' The loss is stored as a positive amount, and iNetLoss holds the part still left to
            ' absorb.
            sprBPSetOff_Sheet1.Cells(0, 3).Value = -Val(NetProfitLoss)
            iNetLoss = Val(-Val(NetProfitLoss))
            sprBPSetOff_Sheet1.Cells(3, 3).Value = iNetLoss
            'Adjust (then remaining BP LCF) First
            If BPLCF > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(BPLCF)
                ' The amount used is the smaller of the remaining loss and the available amount,
                ' so neither can go below zero.
                If iNetLoss >= BPLCF Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = BPLCF
                    iNetLoss -= BPLCF
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = iNetLoss
                    iNetLoss = 0
                End If
            Else
                ' Blanking both cells stops figures from an earlier run staying on screen when
                ' there is nothing to set off.
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            'Adjust (then remaining PG LCF) First
            If BLCF > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(BLCF)
                ' The second amount is used only for loss left after the first. If none is left,
                ' its "used" cell is blanked, while the available amount in column 2 stays shown.
                If iNetLoss > 0 Then  'If excess BP LCF
                    If iNetLoss >= BLCF Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = BLCF
                        iNetLoss -= BLCF

                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = iNetLoss
                        iNetLoss = 0
                    End If
                Else    'If Not excess BP LCF
                    sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            ' The business profit from row 68 is shown clamped to zero, so a loss never appears
            ' here as a negative profit.
            txtPGFromBusiness.Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(68, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(68, 5).Value))

            ' Column 4 of rows 4 and 5 is not written in this method. These text boxes change only
            ' when the value is positive and otherwise keep their earlier text, which later feeds
            ' current-year rows 2 and 3.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = CStr(Val(sprBPSetOff_Sheet1.Cells(4, 4).Value))
            End If

            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If

            ' Only a positive row 7 figure resets current-year row 1 and shows the business loss;
            ' otherwise both keep their earlier values.
            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
                txtBPLoss.Text = CStr(Val(sprBPSetOff_Sheet1.Cells(7, 3).Value))
            End If
        Else 'Set off Profits
            ' The profit branch clears the loss cell that the loss branch fills.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            ' Each profit box shows its schedule row clamped at zero, so a negative row appears as
            ' 0.
            txtPGFromBusiness.Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(68, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(68, 5).Value))
            txtPFFromSpeculativeBusiness.Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(73, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(73, 5).Value))
            txtPFFromSpecifiedBusiness.Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(80, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(80, 5).Value))

            If NetProfitLoss < 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Text = CStr(txtPFFromSpeculativeBusiness.Text)
                sprBPSetOff_Sheet1.Cells(5, 2).Text = CStr(txtPFFromSpecifiedBusiness.Text)
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = CStr(0)
                sprBPSetOff_Sheet1.Cells(5, 2).Text = CStr(0)
            End If
            'Profit

            If Val(sprSchBP_Sheet1.Cells(68, 5).Value) > 0 Then
                ' A positive business result goes to current-year row 1. Otherwise row 1 is 0 and
                ' txtBPLoss shows the size of the loss; for example, row 68 = -1200 gives "1200".
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(sprSchBP_Sheet1.Cells(68, 5).Value)
                txtBPLoss.Text = CStr(0)
            Else
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
                txtBPLoss.Text = CStr(-Val(sprSchBP_Sheet1.Cells(68, 5).Value))
            End If
        End If
        ' This runs in both branches and adds the three rows as they stand, negatives included.
        ' For example, 1000 + (-200) + 50 gives 850.
        txtNetTotalFromBP.Text = CStr(Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(sprSchBP_Sheet1.Cells(80, 5).Value))

        ' Current-year rows 2 and 3 take the text box values when positive; a blank, zero or
        ' negative box gives 0.
        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Text = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        End If

        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Text = 0
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
        End If
    End Sub
#End Region

#Region "Total Depreciation to Add"
    ''' <summary>
    ''' Any change in sprDPM recopies the whole of row 12 (columns 1–7) into sprDEP column 3, rows
    ''' 1–7, and row 14 into sprDCG column 2, rows 1–7. The target grids therefore always mirror the
    ''' current source totals.
    ''' </summary>
    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        sprDEP_Sheet1.Cells(1, 3).Value = Val(sprDPM_Sheet1.Cells(12, 1).Value)
        sprDEP_Sheet1.Cells(2, 3).Value = Val(sprDPM_Sheet1.Cells(12, 2).Value)
        sprDEP_Sheet1.Cells(3, 3).Value = Val(sprDPM_Sheet1.Cells(12, 3).Value)
        sprDEP_Sheet1.Cells(4, 3).Value = Val(sprDPM_Sheet1.Cells(12, 4).Value)
        sprDEP_Sheet1.Cells(5, 3).Value = Val(sprDPM_Sheet1.Cells(12, 5).Value)
        sprDEP_Sheet1.Cells(6, 3).Value = Val(sprDPM_Sheet1.Cells(12, 6).Value)
        sprDEP_Sheet1.Cells(7, 3).Value = Val(sprDPM_Sheet1.Cells(12, 7).Value)

        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(14, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(14, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(14, 3).Value)
        sprDCG_Sheet1.Cells(4, 2).Value = Val(sprDPM_Sheet1.Cells(14, 4).Value)
        sprDCG_Sheet1.Cells(5, 2).Value = Val(sprDPM_Sheet1.Cells(14, 5).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDPM_Sheet1.Cells(14, 6).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDPM_Sheet1.Cells(14, 7).Value)

    End Sub

    ''' <summary>
    ''' sprDOA row 9 goes to sprDEP and row 11 to sprDCG. Its six columns map to target rows 10–12
    ''' and 14–16, so target row 13 is not written here.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        sprDEP_Sheet1.Cells(10, 3).Value = Val(sprDOA_Sheet1.Cells(9, 1).Value)
        sprDEP_Sheet1.Cells(11, 3).Value = Val(sprDOA_Sheet1.Cells(9, 2).Value)
        sprDEP_Sheet1.Cells(12, 3).Value = Val(sprDOA_Sheet1.Cells(9, 3).Value)
        sprDEP_Sheet1.Cells(14, 3).Value = Val(sprDOA_Sheet1.Cells(9, 4).Value)
        sprDEP_Sheet1.Cells(15, 3).Value = Val(sprDOA_Sheet1.Cells(9, 5).Value)
        sprDEP_Sheet1.Cells(16, 3).Value = Val(sprDOA_Sheet1.Cells(9, 6).Value)

        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 1).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        sprDCG_Sheet1.Cells(14, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)
        sprDCG_Sheet1.Cells(15, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDCG_Sheet1.Cells(16, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)

    End Sub

    Private Sub sprDEP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        ' The sprDEP total in row 17 becomes the business schedule figure in row 26, column 5.
        sprSchBP_Sheet1.Cells(26, 5).Value = Val(sprDEP_Sheet1.Cells(17, 3).Value)
    End Sub

    Private Sub sprDCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change
        ' The sprDCG total in row 17 is copied into the short-term capital gains grid at row 50,
        ' column 4.
        sprSTCG_Sheet1.Cells(50, 4).Value = Val(sprDCG_Sheet1.Cells(17, 2).Value)

    End Sub
#End Region

#Region "Purpose : LTCG"
    ''' <summary>
    ''' Button rows 11, 63, 66 and 69 each open their own detail panel. The panels for rows 66 and
    ''' 69 open wide at a fixed spot, and the others open small beside the mouse pointer.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim y As Panel
        Select Case e.Row
            Case 11
                y = pnlLTCG1
            Case 63
                y = pnlLTCG2
            Case 66
                y = pnlLTCG8
            Case 69
                y = pnlLTCG9
        End Select
        If y.Name = "pnlLTCG8" Or y.Name = "pnlLTCG9" Then
            y.Size = New Point(749, 90)
            y.Location = New Point(175, 389)
            y.Visible = True
            y.BringToFront()
        Else
            y.Size = New Point(300, 92)
            ' Subtracting half the 300-pixel width centres the small panel horizontally on the
            ' pointer, and the 120 offset raises it above the pointer.
            y.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            y.Visible = True
            y.BringToFront()
        End If
    End Sub

    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub
#End Region

#Region "Purpose : STCG"
    'STCG
    Private Sub sprSTCG1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        ' The grid gains a row when the user moves forward past its last cell, so the list grows
        ' as entries are typed.
        If e.AdvanceNext = True Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext = True Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
#End Region

#Region "Purpose : LTCG"
    'Advance Next in LTCG
    Private Sub sprDeduct1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct1.Advance
        If (e.AdvanceNext = True) Then
            sprDeduct1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct2.Advance
        If (e.AdvanceNext = True) Then
            sprDeduct2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduct8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
        ' The shared form-level activeSpread field records which deduction grid the user last
        ' clicked.
        activeSpread = sprDeduct8
    End Sub

    Private Sub sprDeduct9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct9.MouseDown
        activeSpread = sprDeduct9
    End Sub

    ''' <summary>
    ''' The panel is hidden and column 4 of the first NonEmptyRowCount rows of sprDeduct8 is summed,
    ''' with blank cells counting as 0. The total goes both as the button caption and as the cell
    ''' value in LTCG row 66. For example, rows of 1000, blank and 250 give 1250.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim objButton As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dCalculatedValue As Double
        Dim i As Short
        dCalculatedValue = 0
        For i = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            dCalculatedValue += Val(sprDeduct8_Sheet1.Cells(i, 4).Value)
        Next i
        objButton.Text = CStr(dCalculatedValue)
        sprLTCG_Sheet1.Cells(66, 4).CellType = objButton
        sprLTCG_Sheet1.Cells(66, 4).Value = dCalculatedValue
    End Sub

    ''' <summary>
    ''' This works like the row 66 total, but sums column 5 of sprDeduct9 into LTCG row 69.
    ''' </summary>
    Private Sub btnLTCG9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim objButton As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dCalculatedValue As Double
        Dim i As Short
        dCalculatedValue = 0
        For i = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            dCalculatedValue += Val(sprDeduct9_Sheet1.Cells(i, 5).Value)
        Next i
        objButton.Text = CStr(dCalculatedValue)
        sprLTCG_Sheet1.Cells(69, 4).CellType = objButton
        sprLTCG_Sheet1.Cells(69, 4).Value = dCalculatedValue
    End Sub

    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click
        ' The target row 11 and column 4 match the button cell that opened pnlLTCG1 in
        ' sprLTCG_ButtonClicked.
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub

    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        ' Row 63 matches the button cell that opens pnlLTCG2.
        TotalLTCGDetails(sprDeduct2_Sheet1, 63, 4)
        pnlLTCG2.Visible = False
    End Sub

#End Region

#Region "Purpose : Common CG"
    'CG Deduct

    Private Sub sprCGDeduct_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If (e.AdvanceNext = True) Then
            sprCGDeduct_Sheet1.RowCount += 1
        End If
    End Sub

#End Region

#Region "Purpose : STCG"

    ''' <summary>
    ''' Column 4 of sprSTCG3 is summed into the button cell at STCG row 54. The cell keeps working
    ''' as a button while its caption and value both show the total, and this runs on every edit in
    ''' sprSTCG3.
    ''' </summary>
    Private Sub sprSTCG3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim objButton As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim iCnt As Integer
        Dim dSum As Double
        dSum = 0
        For iCnt = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            dSum = dSum + Val(sprSTCG3_Sheet1.Cells(iCnt, 4).Value)
        Next
        objButton.Text = CStr(dSum)
        sprSTCG_Sheet1.Cells(54, 4).CellType = objButton
        sprSTCG_Sheet1.Cells(54, 4).Value = dSum
    End Sub

    ''' <summary>
    ''' This works the same way, but sums column 5 of sprSTCG4 into STCG row 57.
    ''' </summary>
    Private Sub sprSTCG4_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim objButton As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim iCnt As Integer
        Dim dSum As Double
        dSum = 0
        For iCnt = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            dSum = dSum + Val(sprSTCG4_Sheet1.Cells(iCnt, 5).Value)
        Next
        objButton.Text = CStr(dSum)
        sprSTCG_Sheet1.Cells(57, 4).CellType = objButton
        sprSTCG_Sheet1.Cells(57, 4).Value = dSum
    End Sub

    Private Sub btnSTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG1.Click
        ' The target rows 11 and 51 match the button rows that open pnlSTCG1 and pnlSTCG2.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub

    Private Sub btnSTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG2.Click
        TotalSTCGDetails(sprSTCG2_Sheet1, 51, 4)
        pnlSTCG2.Visible = False
    End Sub

    Private Sub btnSTCG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        ' Passing Nothing works because the handler reads neither sender nor e; it reruns the
        ' total when the panel closes.
        sprSTCG3_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG4.Click
        pnlSTCG4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Only buttons in column 4 respond. Rows 11 and 51 open a small panel near the pointer,
        ' and rows 54 and 57 open a wide one at a fixed spot.
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(250, 92)
                    pnlSTCG1.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()
                Case 51
                    pnlSTCG2.Size = New Point(250, 92)
                    pnlSTCG2.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()

                Case 54
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Point(158, 507)
                    pnlSTCG3.Size = New Point(735, 93)

                Case 57
                    pnlSTCG4.BringToFront()
                    pnlSTCG4.Visible = True
                    pnlSTCG4.Location = New Point(158, 507)
                    pnlSTCG4.Size = New Point(735, 93)
            End Select
        End If
    End Sub

    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalCGSTCG.TextChanged, txtTotalLTCG.TextChanged
        ' Both text boxes share this handler. A negative long-term total counts as 0, but the
        ' short-term total is added as it is; for example, short-term -100 with long-term -300
        ' gives -100, and 200 with 500 gives 700.
        txtTotalCG.Text = CStr(Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text)))
    End Sub

#End Region
End Class
