' Recalculates linked spreadsheet grids on the form and pushes totals between them. Change
' handlers on two grids recompute their derived rows. When the auto-calculate box is checked, they
' also fill rate-based rows before running Cal_DEP_DCG. Two further handlers copy a single total
' cell into another sheet. BPSetOff reads amounts from fixed cells of sprSchBP. It either spreads
' a loss across two positive amounts or, for a profit, clips those amounts at zero. Either way it
' writes the outcome to text boxes, sprBPSetOff and sprCurrYearSetoff.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads the loss against StatePF first and then PGLoss, each capped by what remains. For
    ''' example, a loss of 1000 with StatePF 300 and PGLoss 500 writes 300 and 500 and leaves 200
    ''' unabsorbed.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)
        Dim StatePF As Double
        Dim PGLoss As Double
        Dim Val5 As Double
        ' Val turns a blank or non-numeric cell into 0, so a missing amount simply skips its step.
        StatePF = Val(sprSchBP_Sheet1.Cells(114, 5).Value)
        PGLoss = Val(sprSchBP_Sheet1.Cells(121, 5).Value)
        ' Cleared up front so the box only holds a loss when a later branch sets it.
        txtBPLoss.Text = 0
        ' A result of exactly zero takes the loss branch and writes 0 as the loss.
        If NetProfitLoss <= 0 Then
            sprBPSetOff_Sheet1.Cells(0, 3).Value = (-Val(NetProfitLoss)) 'Normal Loss
            Val5 = Val(-Val(NetProfitLoss)) 'Normal Loss
            sprBPSetOff_Sheet1.Cells(3, 3).Value = Val5 'Normal Loss
            If StatePF > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(StatePF)
                ' Whichever of the remaining loss and the amount is smaller gets set off, so Val5
                ' never goes below zero.
                If Val5 >= StatePF Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = StatePF
                    Val5 = Val5 - StatePF
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = (Val5)
                    Val5 = 0
                End If
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If
            If PGLoss > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(PGLoss)
                ' When the first step used up the whole loss, the second amount is still shown but
                ' its set-off cell is left blank.
                If Val5 > 0 Then
                    If Val5 >= PGLoss Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = PGLoss
                        Val5 = Val5 - PGLoss
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = (Val5)
                        Val5 = 0
                    End If
                Else
                    sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(108, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(108, 5).Value)
            ' Column 4 is read back here rather than written. When it is not positive, these boxes
            ' keep whatever text they held before.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If
            If Val(sprBPSetOff_Sheet1.Cells(8, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
                txtBPLoss.Text = Val(sprBPSetOff_Sheet1.Cells(8, 3).Value)
            End If
        Else
            ' Profit branch: each of the three amounts is shown clipped at zero and nothing is set
            ' off.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = "" 'Normal Loss
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(108, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(108, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(114, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(114, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(121, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(121, 5).Value)
            If NetProfitLoss < 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text 'Normal Loss
                sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = 0
                sprBPSetOff_Sheet1.Cells(5, 2).Text = 0
            End If
            ' A positive row-108 amount goes to the current-year sheet; otherwise its magnitude
            ' becomes the loss. For example, -400 shows 400.
            If Val(sprSchBP_Sheet1.Cells(108, 5).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(sprSchBP_Sheet1.Cells(108, 5).Value)
                txtBPLoss.Text = 0
            Else
                sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
                txtBPLoss.Text = -(Val(sprSchBP_Sheet1.Cells(108, 5).Value))
            End If
        End If
        ' Row 108 is added unclipped while the other two are floored at zero. For example, -200,
        ' 300 and -50 give 50.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(108, 5).Value) + IIf(Val(sprSchBP_Sheet1.Cells(114, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(114, 5).Value)) + IIf(Val(sprSchBP_Sheet1.Cells(121, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(121, 5).Value))
        ' Both branches end by mirroring the two text boxes into rows 3 and 4 of the current-year
        ' sheet, with zero for non-positive values.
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
    ''' Auto-calculation only runs when the active column is past column 0; Cal_DEP_DCG runs on
    ''' every change.
    ''' </summary>
    Private Sub sprDPM_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        If chkAutoCalculatrDEM.Checked = True And sprDPM_Sheet1.ActiveColumnIndex > 0 Then
            DPMCalculation(e.Column)
        End If
        Cal_DEP_DCG()
    End Sub
    ''' <summary>
    ''' Recomputes rows for every column from 2 to 7 on any change, not just the edited cell.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        Dim GrossBlock As Double
        For i As Short = 2 To 7
            ' Row 3 is row 0 plus row 1 minus row 2, floored at zero. Row 6 below is row 4 minus
            ' row 5, also floored.
            sprDOA_Sheet1.Cells(3, i).Value = Val(sprDOA_Sheet1.Cells(0, i).Value) + Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(2, i).Value)
            If Val(sprDOA_Sheet1.Cells(3, i).Value) < 0 Then
                sprDOA_Sheet1.Cells(3, i).Value = 0
            End If
            GrossBlock = Val(sprDOA_Sheet1.Cells(2, i).Value) - Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(0, i).Value)
            sprDOA_Sheet1.Cells(6, i).Value = IIf(Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value))
            ' Rows 7 and 8 of the edited column are refilled before row 9 sums them, so the new
            ' values flow into rows 9, 11 and 15 in the same pass.
            If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then
                DOACalculation(e.Column)
            End If
            sprDOA_Sheet1.Cells(9, i).Value = Val(sprDOA_Sheet1.Cells(7, i).Value) + Val(sprDOA_Sheet1.Cells(8, i).Value)
            sprDOA_Sheet1.Cells(11, i).Value = Val(sprDOA_Sheet1.Cells(9, i).Value) - Val(sprDOA_Sheet1.Cells(10, i).Value)
            ' A nonzero row 14 forces row 15 to zero. Otherwise row 15 uses row 6 when nonzero, or
            ' rows 4 and 5 directly, less row 9 and floored at zero.
            If Val(sprDOA_Sheet1.Cells(14, i).Value) = 0 Then
                If Val(sprDOA_Sheet1.Cells(6, i).Value) = 0 Then
                    sprDOA_Sheet1.Cells(15, i).Value = IIf(Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value))
                Else
                    sprDOA_Sheet1.Cells(15, i).Value = IIf(Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(6, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(6, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value))
                End If
            Else
                sprDOA_Sheet1.Cells(15, i).Value = 0
            End If
        Next
        ' Column 1 sits outside the loop, so its row 15 is just a copy of row 0.
        sprDOA_Sheet1.Cells(15, 1).Value = Val(sprDOA_Sheet1.Cells(0, 1).Value)
        Cal_DEP_DCG()
    End Sub
    ''' <summary>
    ''' Each column gets its own rate for row 8 from row 4 and half that rate for row 9 from row 7.
    ''' For example, 1000 in column 1 gives 150 and 75. Math.Round without arguments rounds halves
    ''' to even, and columns other than 1 to 3 are left untouched.
    ''' </summary>
    Private Sub DPMCalculation(ByVal intCol As Integer)
        If intCol = 1 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.15)
            sprDPM_Sheet1.Cells(9, intCol).Value = System.Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.075)
        End If
        If intCol = 2 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.3)
            sprDPM_Sheet1.Cells(9, intCol).Value = System.Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.15)
        End If
        If intCol = 3 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.4)
            sprDPM_Sheet1.Cells(9, intCol).Value = System.Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.2)
        End If
    End Sub
    ''' <summary>
    ''' The same pattern for columns 2 to 7: row 7 from row 3, and row 8 from row 6 at half the
    ''' row-7 rate. For example, column 6 with 800 and 400 gives 200 and 50.
    ''' </summary>
    Private Sub DOACalculation(ByVal intCol As Integer)
        If intCol = 2 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.05)
            sprDOA_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.025)
        End If
        If intCol = 3 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 4 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.4)
            sprDOA_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.2)
        End If
        If intCol = 5 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 6 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.25)
            sprDOA_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.125)
        End If
        If intCol = 7 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.2) 'Major
            sprDOA_Sheet1.Cells(8, intCol).Value = System.Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.1) 'Minor
        End If
    End Sub
    ''' <summary>
    ''' Any edit copies the grid's row 13, column 2 total into the matching cell of sprSchBP.
    ''' </summary>
    Private Sub sprDEP_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        sprSchBP_Sheet1.Cells(45, 5).Value = Val(sprDEP_Sheet1.Cells(13, 2).Value)
    End Sub
    ''' <summary>
    ''' Any edit copies the grid's row 13, column 2 total into sprSTCG.
    ''' </summary>
    Private Sub sprDCG_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change
        sprSTCG_Sheet1.Cells(46, 4).Value = Val(sprDCG_Sheet1.Cells(13, 2).Value)
    End Sub
End Class
