' A data-entry form built from FarPoint Spread grids, reacting to grid and control events.
' Mouse-down handlers record the grid last pressed in the shared activeSpread variable, and the
' Insert Row and Delete Row menu items act on that grid. After a delete, the grid's own Change
' handler is called again so that its totals are recomputed. Change handlers add up one column of
' a detail grid and write the total into text boxes or a summary cell. Combo close-up handlers
' split a "code - text" choice into two cells, and Enter/Leave pairs resize a grid while it has
' focus.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set in sprLTCG_ButtonClicked from the clicked row's column-2 tag just before ITRDetailsSheet
    ''' runs. ITRDetailsSheet takes no arguments, so this field is the only place the clicked row is
    ''' recorded.
    ''' </summary>
    Private ITRDetailsTag As String

    ''' <summary>
    ''' Adds up column 4 across the non-empty rows of sprSTCG1 and puts the total in sprSTCG row 44,
    ''' column 4, as a button cell. For example, cells holding 1000, 250.5 and a blank give 1250.5,
    ''' because Val turns a blank or non-numeric cell into 0.
    ''' </summary>
    Private Sub sprSTCG1_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG1.Change
        Dim objCellType As New ButtonCellType
        Dim TotalSPRateAmt As Double = 0

        With sprSTCG1_Sheet1
            For i As Integer = 0 To .NonEmptyRowCount - 1
                TotalSPRateAmt = TotalSPRateAmt + Val(.Cells(i, 4).Value)
            Next 'i

            ' Option Strict is Off, so the Double is converted to text for the button caption. A
            ' fresh ButtonCellType replaces the cell's type on every change, and the cell's value
            ' holds the same number.
            objCellType.Text = TotalSPRateAmt
            sprSTCG_Sheet1.Cells(44, 4).CellType = objCellType
            sprSTCG_Sheet1.Cells(44, 4).Value = TotalSPRateAmt

        End With
        ' Recalculates the summary grid by calling its handler directly with Nothing for sender
        ' and event arguments. sprSTCG_Change must therefore not read either argument.
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adds up column 0 of sprSTCG2 and writes the whole-number total to txtTotalSTCGDTAA. The
    ''' not-chargeable box is then set to that total minus the special-rate amount, so a total of
    ''' 1500 with 600 at special rate shows 900.
    ''' </summary>
    Private Sub sprSTCG2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG2.Change
        Dim TotalDTAAAmt As Double = 0
        With sprSTCG2_Sheet1
            For i As Integer = 0 To .NonEmptyRowCount - 1
                TotalDTAAAmt = TotalDTAAAmt + Val(.Cells(i, 0).Value)
            Next 'i
            ' Math.Round with no mode rounds halves to the even number, so 2.5 shows 2 and 3.5
            ' shows 4.
            txtTotalSTCGDTAA.Text = Math.Round(TotalDTAAAmt, 0)
            ' This line reads the rounded text written just above it. The two lines must stay in
            ' this order, or the difference would use the previous total.
            txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
        End With
    End Sub

    ''' <summary>
    ''' Toggles the tenant group box. When shown, it is placed at (11, 56), sized 500 by 200, and
    ''' brought in front of the controls it overlaps.
    ''' </summary>
    Private Sub btnTenantDetails_Click(sender As Object, e As EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(500, 200)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    Private Sub sprSTCG1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprDeduct7_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub

    ''' <summary>
    ''' Works like sprSTCG2_Change, but for the long-term grid. It sums column 0 into
    ''' txtTotalLTCGDTAA and subtracts txtLTCGSpecialRateIndiaDTAA to fill the not-chargeable box.
    ''' </summary>
    Private Sub sprDeduct8_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduct8.Change
        Dim TotalDTAAAmt As Double = 0
        Dim i As Int16
        With sprDeduct8_Sheet1
            For i = 0 To .NonEmptyRowCount - 1
                TotalDTAAAmt = TotalDTAAAmt + Val(.Cells(i, 0).Value)
            Next i
            txtTotalLTCGDTAA.Text = Math.Round(TotalDTAAAmt, 0)
            ' This reads the rounded total just written, so it must come after the line above.
            txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)
        End With
    End Sub

    ''' <summary>
    ''' When the chosen combo text contains a hyphen, it splits that text into two trimmed cells.
    ''' The part before the first hyphen stays in column 2 and the part after it goes to column 3,
    ''' so "12 - Abc" becomes "12" and "Abc".
    ''' </summary>
    Private Sub sprDeduct8_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDeduct8.ComboCloseUp
        Dim strTemp As String = ""
        With sprDeduct8_Sheet1
            If .Cells(e.Row, 2).Text.Contains("-") = True Then
                strTemp = .Cells(e.Row, 2).Text
                ' Split breaks the text at every hyphen, so for "A-B-C" column 3 receives only "B"
                ' and the text after the second hyphen is dropped.
                .Cells(e.Row, 2).Text = Trim(Split(strTemp, "-")(0))
                .Cells(e.Row, 3).Text = Trim(Split(strTemp, "-")(1))
            End If
        End With

    End Sub

    Private Sub sprDeduct8_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub

    Private Sub sprTenantDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    ''' <summary>
    ''' CalculateTotalCG runs only while blnLoadFormITR is False. Edits made while that flag is True
    ''' do not trigger a recalculation here.
    ''' </summary>
    Private Sub sprLTCG_Change(sender As Object, e As ChangeEventArgs) Handles sprLTCG.Change

        If cboResStatus.Text = "Non-Resident" Then
        Else
        End If
        If blnLoadFormITR = False Then CalculateTotalCG()

    End Sub

    ''' <summary>
    ''' The clicked row decides what opens. Rows 92 and 98 show panels pnlLTCG7 and pnlLTCG8 at (10,
    ''' 350), both 120 high, with widths 749 and 895. Any other row opens the details group box for
    ''' that row.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Select Case e.Row
            Case 92
                pnlLTCG7.Location = New Point(10, 350)
                pnlLTCG7.Visible = True
                pnlLTCG7.BringToFront()
                pnlLTCG7.Size = New Point(749, 120)
            Case 98
                pnlLTCG8.Location = New Point(10, 350)
                pnlLTCG8.Visible = True
                pnlLTCG8.BringToFront()
                pnlLTCG8.Size = New Point(895, 120)

            Case Else
                ' Adding the group box to TabPage15 moves it there from its current parent, so it
                ' is shown on this tab whichever tab held it before.
                TabPage15.Controls.Add(grbITRDetails)
                grbITRDetails.BringToFront()
                grbITRDetails.Visible = True
                ' The tag must be stored before ITRDetailsSheet is called, because that method
                ' gets the row only through this field.
                ITRDetailsTag = sprLTCG_Sheet1.Cells(e.Row, 2).Tag
                ITRDetailsSheet()
        End Select
    End Sub

    ''' <summary>
    ''' The grid is set to a fixed height of 700 each time the mouse enters it, and nothing in these
    ''' handlers sets it back. sprSTCG below behaves the same way.
    ''' </summary>
    Private Sub sprLTCG_MouseEnter(sender As Object, e As EventArgs) Handles sprLTCG.MouseEnter
        sprLTCG.Height = 700
    End Sub

    Private Sub sprSTCG_MouseEnter(sender As Object, e As EventArgs) Handles sprSTCG.MouseEnter
        sprSTCG.Height = 700
    End Sub

    ''' <summary>
    ''' Each click creates a new BackgroundWorker that runs bwDitLogin_DoWork off the UI thread,
    ''' then bwDitLogin_RunWorkerCompleted when it finishes. Clicking again before the first one
    ''' ends starts a second worker running at the same time.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        Dim UpdateXLExcel = New BackgroundWorker
        AddHandler UpdateXLExcel.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler UpdateXLExcel.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        UpdateXLExcel.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Each Enter/Leave pair grows a grid with MaximiseSpread when it gains focus and shrinks it
    ''' with MinimisedSprad when focus leaves. The pairs below follow the same pattern for the other
    ''' schedule and TDS grids.
    ''' </summary>
    Private Sub sprSchITR2FAA_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)
    End Sub
    Private Sub sprSchITR2FAA_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprITR2SchFAB_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub
    Private Sub sprITR2SchFAB_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub
    Private Sub sprITR2SchFAC_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub
    Private Sub sprITR2SchFAC_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub
    Private Sub sprITR2SchFAD_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub
    Private Sub sprITR2SchFAD_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAF_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAF_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub


    ''' <summary>
    ''' Uses the same hyphen split as sprDeduct8_ComboCloseUp, but on columns 0 and 1. The code
    ''' stays in column 0 and the text after the first hyphen goes to column 1.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            Dim strTemp As String
            strTemp = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAG_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub
    Private Sub sprITR2SchFAG_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub

    Private Sub spr80GA_CellClick(sender As Object, e As CellClickEventArgs) Handles spr80GA.CellClick
    End Sub


    ''' <summary>
    ''' Each mouse-down handler in this run sets activeSpread to its own grid. mnuInsertRow_Click
    ''' and mnuDeleteRow_Click then act on whichever grid was pressed last.
    ''' </summary>
    Private Sub sprSalary_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSalary.MouseDown
        activeSpread = sprSalary
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprOSOther_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub spr80GA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    Private Sub spr80GB_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprTDS16_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16.MouseDown
        activeSpread = sprTDS16
    End Sub

    Private Sub sprTDS16A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    Private Sub sprTDS26QB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    Private Sub sprSchBA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprMinorIncome_MouseDown(sender As Object, e As MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    ''' <summary>
    ''' This grid is recorded on MouseMove rather than MouseDown, so just passing the pointer over
    ''' it makes it the target of the row menu.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    Private Sub sprSchITR2FA2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA2.MouseDown
        activeSpread = sprSchITR2FA2
    End Sub

    Private Sub sprSchITR2FA3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA3.MouseDown
        activeSpread = sprSchITR2FA3
    End Sub

    Private Sub sprSchITR2FA4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA4.MouseDown
        activeSpread = sprSchITR2FA4
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub


    ''' <summary>
    ''' Reacts only to column 10. Column 11 gets the trimmed text after the first hyphen, or is
    ''' cleared if there is no hyphen, while column 10 keeps the full chosen text.
    ''' </summary>
    Private Sub sprITR2SchFAE_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        If e.Column = 10 Then
            Dim strTemp As String
            strTemp = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            If strTemp.Contains("-") = True Then
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strTemp, "-")(1))
            Else
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = ""
            End If
            ' SendKeys queues a Tab keystroke for the control that has focus, so focus moves on as
            ' soon as a choice is made.
            SendKeys.Send("{Tab}")

        End If
    End Sub
    Private Sub sprITR2SchFAE_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    ''' <summary>
    ''' Inserts rows into the grid last recorded in activeSpread, not necessarily the grid that
    ''' currently has focus.
    ''' </summary>
    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub sprTDS16_Enter(sender As Object, e As EventArgs) Handles sprTDS16.Enter
        MaximiseSpread(sprTDS16)
    End Sub

    Private Sub sprTDS16_Leave(sender As Object, e As EventArgs) Handles sprTDS16.Leave
        MinimisedSprad(sprTDS16)
    End Sub

    Private Sub sprTDS16A_Enter(sender As Object, e As EventArgs) Handles sprTDS16A.Enter
        MaximiseSpread(sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(sender As Object, e As EventArgs) Handles sprTDS16A.Leave
        MinimisedSprad(sprTDS16A)
    End Sub

    Private Sub sprTDS26QB_Enter(sender As Object, e As EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)
    End Sub

    Private Sub sprTDS26QB_Leave(sender As Object, e As EventArgs) Handles sprTDS26QB.Leave
        MinimisedSprad(sprTDS26QB)
    End Sub

    ''' <summary>
    ''' Removes entries from the grid last recorded in activeSpread, then calls that grid's Change
    ''' handler with Nothing arguments so dependent totals are refreshed. The handler is matched on
    ''' the control's Name string, so renaming a grid drops its recalculation without any error.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' For sprHouseProperty, columns are deleted instead of rows, and its totals are then
        ' recomputed.
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            Call sprHouseProperty_Change(Nothing, Nothing)
        Else
            DeleteRows(activeSpread)
            Select Case activeSpread.Name
                Case "sprSalary"
                    Call sprSalary_Change(Nothing, Nothing)
                Case "sprOtherAllowanceDetails"
                    Call sprOtherAllowanceDetails_Change(Nothing, Nothing)
                Case "sprOSOther"
                    Call sprOSOther_Change(Nothing, Nothing)
                ' The sprDTAA grid is refreshed through sprOS2_Change, the same handler used for
                ' sprOS2.
                Case "sprDTAA"
                    Call sprOS2_Change(Nothing, Nothing)
                Case "spr80GA"
                    Call spr80GA_Change(Nothing, Nothing)
                Case "sprOS2"
                    Call sprOS2_Change(Nothing, Nothing)
                Case "spr80GB"
                    Call spr80GB_Change(Nothing, Nothing)
                Case "spr80GC"
                    Call spr80GC_Change(Nothing, Nothing)
                Case "spr80GD"
                    Call spr80GD_Change(Nothing, Nothing)
                Case "sprIncChargebleIT3"
                    Call sprIncChargebleIT3_Change(Nothing, Nothing)
                Case "sprAdvanceTax"
                    Call sprAdvanceTax_Change(Nothing, Nothing)
                Case "sprTDS16"
                    Call sprTDS16_Change(Nothing, Nothing)
                Case "sprTDS16A"
                    Call sprTDS16A_Change(Nothing, Nothing)
                Case "sprTDS26QB"
                    Call sprTDS26QB_Change(Nothing, Nothing)
                Case "sprITR2SchdTR"
                    Call sprITR2SchdTR_Change(Nothing, Nothing)
                Case "sprCG112A"
                    Call sprCG112A_Change(Nothing, Nothing)
                Case "sprCG115AD"
                    Call sprCG115AD_Change(Nothing, Nothing)
                Case "sprCGDeduction54"
                    Call sprCGDeduction54_Change(Nothing, Nothing)
                Case "sprCGDeduction54B"
                    Call sprCGDeduction54B_Change(Nothing, Nothing)
                Case "sprCGDeduction54EE"
                    Call sprCGDeduction54EE_Change(Nothing, Nothing)
                Case "sprCGDeduction54F"
                    Call sprCGDeduction54F_Change(Nothing, Nothing)
                Case "sprCGDeduction54GB"
                    Call sprCGDeduction54GB_Change(Nothing, Nothing)
                Case "sprCGDeduction115F"
                    Call sprCGDeduction115F_Change(Nothing, Nothing)
            End Select
        End If
    End Sub
End Class
