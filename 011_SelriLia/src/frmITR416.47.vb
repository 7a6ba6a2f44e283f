' Turns entries in FarPoint spread sheets on the frmITR416 form into running totals for the income
' heads of a return. BPSetOff takes the business schedule's result rows into a set-off sheet and a
' current-year set-off sheet, and each schedule grid is summed into text boxes whenever it
' changes. Several grids have button cells that open a floating detail panel. The panel's button
' adds up column 1 of its own sheet and writes the sum back into the cell that opened it; for
' capital gains it then calls CalculateTotalCG. TextChanged handlers pass values along in a chain:
' the business, capital gain and other-source subtotals each feed the handler that clamps
' negatives to zero and rebuilds txtTotal.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread


Imports System.Data.SqlTypes
Imports System.Math


Imports Microsoft.VisualBasic.ApplicationServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Guid

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "Business Profit"

    ''' <summary>
    ''' Fills the set-off sheet from column 5 of schedule rows 64, 69 and 76. A negative
    ''' NetProfitLoss is stored as a positive loss and set off first against row 69's profit, then
    ''' against row 76's. Example: NetProfitLoss -1000, row 69 = 300 and row 76 = 1000 give set-offs
    ''' of 300 and 700, leaving 0. The method ends by refilling the current-year set-off grid and
    ''' running its change handler.
    ''' </summary>
    Private Sub BPSetOff(ByVal NetProfitLoss As Double)

        Dim SpeculativeProfitLoss As Double = sprSchBP_Sheet1.Cells(69, 5).Value
        Dim SpecProfitLoss As Double = sprSchBP_Sheet1.Cells(76, 5).Value

        If NetProfitLoss < 0 Then

            sprBPSetOff_Sheet1.Cells(0, 3).Value = -(Val(NetProfitLoss))

            ' BalProfLoss is the part of the loss not yet set off. It only goes down, and the
            ' branches below never take it below zero.
            Dim BalProfLoss As Double = Val(-(Val(NetProfitLoss)))

            sprBPSetOff_Sheet1.Cells(3, 3).Value = BalProfLoss

            ' Column 2 shows the available profit and column 3 the part of the loss set against
            ' it. A profit of zero or less clears both cells so that amounts from an earlier run
            ' do not remain.
            If SpeculativeProfitLoss > 0 Then
                sprBPSetOff_Sheet1.Cells(4, 2).Value = Val(SpeculativeProfitLoss)
                If BalProfLoss >= SpeculativeProfitLoss Then
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = SpeculativeProfitLoss
                    BalProfLoss -= SpeculativeProfitLoss
                Else
                    sprBPSetOff_Sheet1.Cells(4, 3).Value = BalProfLoss
                    BalProfLoss = 0.0
                End If
            Else
                sprBPSetOff_Sheet1.Cells(4, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(4, 3).Text = ""
            End If

            If SpecProfitLoss > 0 Then
                sprBPSetOff_Sheet1.Cells(5, 2).Value = Val(SpecProfitLoss)
                ' Only the balance left after the row 69 set-off is applied here, so the order of
                ' these two blocks decides which profit absorbs the loss first. When that balance
                ' is already zero, column 3 is not written.
                If BalProfLoss > 0 Then
                    If BalProfLoss >= SpecProfitLoss Then
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = SpecProfitLoss
                        BalProfLoss -= SpecProfitLoss
                    Else
                        sprBPSetOff_Sheet1.Cells(5, 3).Value = BalProfLoss
                        BalProfLoss = 0.0
                    End If
                End If
            Else
                sprBPSetOff_Sheet1.Cells(5, 2).Text = ""
                sprBPSetOff_Sheet1.Cells(5, 3).Text = ""
            End If

            ' IIf shows a negative row 64 result as 0. Setting these boxes raises their
            ' TextChanged handler, which rebuilds txtBusinessIncome.
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(64, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(64, 5).Value)

            ' Column 4 is never written in this method. It is read after columns 2 and 3 are
            ' filled, and only a positive value replaces the text box; otherwise the earlier text
            ' stays.
            If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) > 0 Then
                txtPFFromSpeculativeBusiness.Text = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If

            If Val(sprBPSetOff_Sheet1.Cells(5, 4).Value) > 0 Then
                txtPFFromSpecifiedBusiness.Text = sprBPSetOff_Sheet1.Cells(5, 4).Value
            End If

            If Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) > 0 Then
                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If

        Else
            ' With no loss to set off, the loss balance cell is cleared and each head goes
            ' straight to its text box, shown as 0 when negative. The two profit cells in column 2
            ' then copy those boxes.
            sprBPSetOff_Sheet1.Cells(3, 3).Text = ""
            txtPGFromBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(64, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(64, 5).Value)
            txtPFFromSpeculativeBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(69, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(69, 5).Value)
            txtPFFromSpecifiedBusiness.Text = IIf(Val(sprSchBP_Sheet1.Cells(76, 5).Value) < 0, 0, sprSchBP_Sheet1.Cells(76, 5).Value)

            sprBPSetOff_Sheet1.Cells(4, 2).Text = txtPFFromSpeculativeBusiness.Text
            sprBPSetOff_Sheet1.Cells(5, 2).Text = txtPFFromSpecifiedBusiness.Text

        End If

        ' Unlike the boxes above, this total adds the raw values, so a negative head lowers it.
        ' Example: 5000, -200 and 0 give 4800.
        txtNetTotalFromBP.Text = Val(sprSchBP_Sheet1.Cells(64, 5).Value) + Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(sprSchBP_Sheet1.Cells(76, 5).Value)

        '/////// Current Year Setoff
        If Val(sprSchBP_Sheet1.Cells(64, 5).Value) > 0 Then
            ' A positive row 64 result becomes the income in row 3, and cell (0,3) is set to 0.
            ' Otherwise row 3 gets 0 and (0,3) takes row 7, column 3 of the set-off sheet. This
            ' block runs on both paths, so it decides the final value of (0,3).
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprSchBP_Sheet1.Cells(64, 5).Value)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
        End If

        '//////
        If Val(txtPFFromSpeculativeBusiness.Text) > 0 Then
            ' Rows 4 and 5 of the current-year grid follow the two profit text boxes; text that
            ' reads as zero or negative is entered as 0.
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(txtPFFromSpeculativeBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = 0
        End If

        '//////
        If Val(txtPFFromSpecifiedBusiness.Text) > 0 Then
            sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(txtPFFromSpecifiedBusiness.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = 0
        End If
        '/////////

        sprCurrYearSetoff_Change(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' Adds columns 1 to 6 of each row below NonEmptyRowCount into txtUD1 to txtUD6. The boxes are
    ''' cleared first, and Val of an empty string is 0, so every change starts the totals from zero.
    ''' Blank cells also count as 0.
    ''' </summary>
    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change

        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""

        For i As Integer = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(i, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(i, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(i, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(i, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(i, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(i, 6).Text)
        Next

    End Sub
    ''' <summary>
    ''' Uses the same running sum over column 1 only, reading cell Value instead of Text; Val turns
    ''' an empty cell into 0.
    ''' </summary>
    Private Sub sprSch10A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10A.Change

        txtTotalSch10A.Text = ""
        For i As Integer = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10A.Text = Val(txtTotalSch10A.Text) + Val(sprSch10A_Sheet1.Cells(i, 1).Value)
        Next

    End Sub

    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change

        txtTotalSch10AA.Text = ""
        For i As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next

    End Sub

#End Region

#Region "Capital Gain Special Rate"

    ''' <summary>
    ''' Only buttons in column 4 open a panel, and rows other than these four do nothing. Rows 11
    ''' and 51 place a small panel up and to the left of the cursor, near the clicked cell. Rows 54
    ''' and 57 use a fixed, wider position.
    ''' </summary>
    Private Sub sprSTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked

        Dim pnl As Panel

        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(400, 92)
                    pnlSTCG1.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()
                Case 51
                    pnlSTCG2.Size = New Point(400, 92)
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

#End Region

#Region "Business Activity"

    ''' <summary>
    ''' Each forward advance adds one row, so the user can keep entering activities with no fixed
    ''' row count.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' When the column 0 popup closes, the selected popup row's Code (column 3) goes to column 0
    ''' and its SubSector (column 2) goes to column 1. Nothing is copied if there is no selection or
    ''' the popup list is empty.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorClosed(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim sprPopup As FpSpread = CType(e.SubEditor, FarPoint.Win.Spread.FpSpread)

        If sprPopup.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If sprPopup.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = sprPopup.ActiveSheet.Cells(sprPopup.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = sprPopup.ActiveSheet.Cells(sprPopup.ActiveSheet.ActiveRowIndex, 2).Text
            End Select
        End If
    End Sub

    Private Sub sprBusinessActivity_SubEditorOpening(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening

        ' An error while styling the popup jumps to Whoa, which resumes at ExitHere and leaves the
        ' handler. Any settings already applied stay in place.
        On Error GoTo Whoa

        If e.Column <> 0 Then Exit Sub

        Dim sprPopup As FpSpread = CType(e.SubEditor, FarPoint.Win.Spread.FpSpread)

        sprPopup.BorderStyle = BorderStyle.FixedSingle
        sprPopup.Width = 545
        sprPopup.Height = 0
        ' Column 0 of the popup is hidden. The three visible columns are sized 150 + 250 + 50 =
        ' 450 pixels within the 545-pixel width.
        sprPopup.ActiveSheet.Columns(0).Visible = False

        sprPopup.ActiveSheet.ColumnHeader.Columns(1).ForeColor = System.Drawing.Color.Navy
        sprPopup.ActiveSheet.ColumnHeader.Columns(2).ForeColor = System.Drawing.Color.Navy
        sprPopup.ActiveSheet.ColumnHeader.Columns(3).ForeColor = System.Drawing.Color.Navy

        sprPopup.ActiveSheet.Columns(1).Label = "Sector"
        sprPopup.ActiveSheet.Columns(2).Label = "SubSector"
        sprPopup.ActiveSheet.Columns(3).Label = "Code"

        sprPopup.ActiveSheet.Columns(1).Width = 150
        sprPopup.ActiveSheet.Columns(2).Width = 250
        sprPopup.ActiveSheet.Columns(3).Width = 50

        ' Merging column 1 joins adjacent rows with the same sector into one cell, so subsectors
        ' appear grouped under their sector.
        sprPopup.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always

        ' Clearing the active row and column means no entry is preselected when the list appears.
        sprPopup.ActiveSheet.ActiveRowIndex = -1
        sprPopup.ActiveSheet.ActiveColumnIndex = -1

ExitHere:
        Exit Sub
Whoa:
        Resume ExitHere

    End Sub

    ''' <summary>
    ''' Only the column 3 button on row 12 opens pnlBP1; clicks on any other button are ignored.
    ''' </summary>
    Private Sub sprSchBP_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked

        If e.Column <> 3 Then
            Exit Sub
        End If

        Select Case e.Row
            Case 12
                pnlBP1.Visible = True
                pnlBP1.BringToFront()
            Case Else
                Exit Sub
        End Select

    End Sub
    ''' <summary>
    ''' Adds column 1 of the detail sheet into row 12, column 5 of the schedule. It then calls
    ''' sprSchBP_Change with Nothing arguments so the schedule recalculates, which means that
    ''' handler must not read sender or e.
    ''' </summary>
    Private Sub btnBP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBP1.Click

        Dim total As Double

        For i As Integer = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            total = total + Val(sprBP1_Sheet1.Cells(i, 1).Value)
        Next

        sprSchBP_Sheet1.Cells(12, 5).Value = total
        sprSchBP_Change(Nothing, Nothing)
        pnlBP1.Visible = False

    End Sub

#End Region

#Region "capital gain special rate"

    ''' <summary>
    ''' Row 11, column 4 is the cell whose button opened pnlSTCG1, so the total goes back where the
    ''' user clicked.
    ''' </summary>
    Private Sub btnSTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG1.Click

        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False

    End Sub

    ''' <summary>
    ''' Adds column 1 of the given sheet and writes the total as both the caption and the value of
    ''' the sprSTCG cell at DetailRow, DetailCol. A zero total puts back the Details caption with
    ''' value 0. Example: rows of 1500 and 2500 give a button reading 4000 with value 4000. A new
    ''' ButtonCellType is made on each call because the caption belongs to the cell type, and
    ''' sharing one instance would relabel every button that uses it.
    ''' </summary>
    Private Sub TotalSTCGDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)

        Dim sprButton As New ButtonCellType
        Dim total As Double

        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            total = total + Val(Spread.Cells(i, 1).Value)
        Next

        If total = 0 Then

            sprButton.Text = "Details"

            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = sprButton
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0

        Else

            sprButton.Text = total

            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = sprButton
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = total

        End If

        CalculateTotalCG()

    End Sub

    Private Sub btnSTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG2.Click

        TotalSTCGDetails(sprSTCG2_Sheet1, 51, 4)

        pnlSTCG2.Visible = False

    End Sub

#End Region

#Region "Long term Capital Gain"

    ''' <summary>
    ''' Picks the detail panel from the clicked row, and for rows 37 and 52 also from the column.
    ''' The two panels matched by Name get a wide, fixed layout; every other panel opens small, near
    ''' the cursor.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim pnl As Panel = Nothing

        Select Case e.Row
            Case 11
                pnl = pnlLTCG1
            Case 17
                pnl = pnlLTCG2
            Case 27
                pnl = pnlLTCG6
            Case 37
                Select Case e.Column
                    Case 4
                        pnl = pnlLTCG31
                    Case 5
                        pnl = pnlLTCG32
                End Select
            Case 42
                pnl = pnlLTCG4
            Case 52
                Select Case e.Column
                    Case 4
                        pnl = pnlLTCG51
                    Case 5
                        pnl = pnlLTCG52
                End Select
            Case 70
                pnl = pnlLTCG7
            Case 73
                pnl = pnlLTCG8
            Case 76
                pnl = pnlLTCG9
        End Select

        If pnl.Name = "pnlLTCG8" Or pnl.Name = "pnlLTCG9" Then
            pnl.Size = New Point(749, 90)
            pnl.Location = New Point(175, 389)
            pnl.Visible = True
            pnl.BringToFront()
        Else
            pnl.Size = New Point(300, 92)
            pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            pnl.Visible = True
            pnl.BringToFront()

        End If

    End Sub

    ''' <summary>
    ''' Works like TotalSTCGDetails but writes to sprLTCG before calling CalculateTotalCG.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim sprButton As New ButtonCellType
        Dim total As Double

        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            total = total + Val(Spread.Cells(i, 1).Value)
        Next

        If total = 0 Then
            sprButton.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = sprButton
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            sprButton.Text = total
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = sprButton
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = total
        End If
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Each handler below adds up its own sprDeduct sheet into the sprLTCG button cell that opened
    ''' its panel, then hides the panel. For example, btnLTCG32 targets row 37, column 5.
    ''' </summary>
    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click

        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False

    End Sub

    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        TotalLTCGDetails(sprDeduct2_Sheet1, 17, 4)

        pnlLTCG2.Visible = False
    End Sub

    Private Sub btnLTCG31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG31.Click
        TotalLTCGDetails(sprDeduct31_Sheet1, 37, 4)

        pnlLTCG31.Visible = False
    End Sub

    Private Sub btnLTCG32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG32.Click
        TotalLTCGDetails(sprDeduct32_Sheet1, 37, 5)

        pnlLTCG32.Visible = False
    End Sub

    Private Sub btnLTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG4.Click
        TotalLTCGDetails(sprDeduct4_Sheet1, 42, 4)

        pnlLTCG4.Visible = False

    End Sub

    Private Sub btnLTCG51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG51.Click
        TotalLTCGDetails(sprDeduct51_Sheet1, 52, 4)

        pnlLTCG51.Visible = False
    End Sub

    Private Sub btnLTCG52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG52.Click
        TotalLTCGDetails(sprDeduct52_Sheet1, 52, 5)

        pnlLTCG52.Visible = False
    End Sub

    Private Sub btnLTCG6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG6.Click
        TotalLTCGDetails(sprDeduct6_Sheet1, 27, 4)
        pnlLTCG6.Visible = False
    End Sub

    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        TotalLTCGDetails(sprDeduct7_Sheet1, 70, 4)

        pnlLTCG7.Visible = False

    End Sub

#End Region

#Region "Profit & Loss Account"

    ''' <summary>
    ''' Rows 5, 24, 110 and 112 each open their own detail panel near the cursor.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked

        Dim pnl As Panel = Nothing

        Select Case e.Row
            Case 5
                pnl = pnlPLDetails1

            Case 24
                pnl = pnlPLDetails2

            Case 110
                pnl = pnlPLDetails3

            Case 112
                pnl = pnlPLDetails4
        End Select
        pnl.Size = New Point(304, 150)
        pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 100)
        pnl.Visible = True
        pnl.BringToFront()
    End Sub

    ''' <summary>
    ''' Adds column 1 of the detail sheet into column 6 of the given profit and loss row. Unlike the
    ''' capital gain versions, it leaves the cell type unchanged and starts no further
    ''' recalculation.
    ''' </summary>
    Private Sub TotalPLDetails(ByVal Spread As SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)

        Dim total As Double
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            total = total + Val(Spread.Cells(i, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = total
    End Sub

    Private Sub btnPLDetails1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails1.Click
        TotalPLDetails(sprPLDetails1_Sheet1, 5, 6)
        pnlPLDetails1.Visible = False
    End Sub

    Private Sub btnPLDetails2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails2.Click
        TotalPLDetails(sprPLDetails2_Sheet1, 24, 6)
        pnlPLDetails2.Visible = False
    End Sub

    Private Sub btnPLDetails3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails3.Click
        TotalPLDetails(sprPLDetails3_Sheet1, 110, 6)
        pnlPLDetails3.Visible = False

    End Sub

    Private Sub btnPLDetails4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLDetails4.Click
        TotalPLDetails(sprPLDetails4_Sheet1, 112, 6)
        pnlPLDetails4.Visible = False
    End Sub

    ''' <summary>
    ''' Entering column 0 gives that cell the mcbBusinessCode cell type. The type is attached one
    ''' cell at a time when a cell is entered, which covers rows added by Advance.
    ''' </summary>
    Private Sub sprBusinessActivity_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBusinessActivity.EnterCell
        If e.Column = 0 Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
        End If
    End Sub


    ''' <summary>
    ''' Sets column 15 of each row to column 6 plus columns 11 to 13 minus column 14, and adds the
    ''' result to txtSalaryIncome, which starts at 0. Example: 500000 + 20000 + 10000 + 5000 - 50000
    ''' = 485000.
    ''' </summary>
    Private Sub sprSalary_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change

        txtSalaryIncome.Text = 0
        For i As Integer = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 15).Value = Val(sprSalary_Sheet1.Cells(i, 6).Value) + Val(sprSalary_Sheet1.Cells(i, 11).Value) + Val(sprSalary_Sheet1.Cells(i, 12).Value) + Val(sprSalary_Sheet1.Cells(i, 13).Value) - Val(sprSalary_Sheet1.Cells(i, 14).Value)
            txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(i, 15).Value
        Next

    End Sub

    ''' <summary>
    ''' A change in any of the three business boxes rebuilds txtBusinessIncome, which in turn raises
    ''' the grand-total handler below.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPFFromSpecifiedBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txtPGFromBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text)
    End Sub

    Private Sub txtTotalSTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        'total capital gain from special rate
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' Adds the three other-source boxes; writing the result raises the grand-total handler.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRaceHorseIncome.TextChanged, txtIncSplRate.TextChanged, txtOtherIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Negative subtotals are set to 0 before the sum, so a loss in one head never lowers txtTotal;
    ''' txtSalIncome is added as entered. Writing a clamped value back raises this handler once
    ''' more. On that pass every value is already non-negative, and setting Text to the same string
    ''' raises no TextChanged, so the chain stops.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalIncome.TextChanged, txtHPIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtCGIncome.TextChanged, txtBusinessIncome.TextChanged
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtBusinessIncome.Text = IIf(Val(txtBusinessIncome.Text) < 0, 0, Val(txtBusinessIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))
        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

#End Region

End Class
