' Keeps a set of FarPoint Spread grids on the form in step with each other. Clicking the button
' cell in column 4 of sprSTCG or sprLTCG opens a detail panel, and the panel's grid is summed back
' into that button cell when the panel's button is pressed. Each summing step then raises the main
' grid's Change handler. CalculateTotalCG reads fixed rows of both main grids, sends each net
' figure to either the loss row or the gain column of sprCGSetOffLOsses, and calls CGSetOff, which
' offsets losses against gains in a fixed order and copies column 8 into sprCurrYearSetoff and
' text boxes. All state lives in the form's controls, and every cell address is hard-coded, so the
' sheet layouts must match these row and column numbers.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the button cells in column 4 react. Rows 11 and 60 open a 400x92 panel next to the
    ''' mouse pointer, rows 63 and 66 open a wider panel at a fixed spot, and any other row does
    ''' nothing.
    ''' </summary>
    Private Sub sprSTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        If e.Column = 4 Then
            Select Case e.Row
                Case 11
                    pnlSTCG1.Size = New Point(400, 92)
                    ' The panel's top-left corner is placed 150 pixels left of and 120 above the
                    ' pointer: a pointer at (600, 400) gives (450, 280).
                    pnlSTCG1.Location = New Point(Windows.Forms.Control.MousePosition.X - 150, Windows.Forms.Control.MousePosition.Y - 120)
                    pnlSTCG1.Visible = True
                    pnlSTCG1.BringToFront()

                'Sale price of shares or units as a result of transfer of unlisted shares (in Rupees)
                Case 60

                    pnlSTCG2.Size = New Point(400, 92)
                    pnlSTCG2.Location = New Point(Windows.Forms.Control.MousePosition.X - 150, Windows.Forms.Control.MousePosition.Y - 120)
                    pnlSTCG2.Visible = True
                    pnlSTCG2.BringToFront()

                Case 63
                    pnlSTCG3.BringToFront()
                    pnlSTCG3.Visible = True
                    pnlSTCG3.Location = New Point(158, 507)
                    pnlSTCG3.Size = New Point(735, 93)
                Case 66
                    pnlstcg4.BringToFront()
                    pnlstcg4.Visible = True
                    pnlstcg4.Location = New Point(158, 507)
                    pnlstcg4.Size = New Point(735, 93)

            End Select
        End If
    End Sub


    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        ' Sums column 1 of the pnlSTCG2 grid into sprSTCG row 60, column 4, the same row whose
        ' button opened this panel, and then hides the panel.
        TotalSTCGDetails(sprSTCG2_Sheet1, 60, 4)
        pnlSTCG2.Visible = False
    End Sub

    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click
        ' Row 11 pairs with pnlSTCG1, matching the case in sprSTCG_ButtonClicked.
        TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False

    End Sub


    Private Sub btnSTCG3_Click(sender As Object, e As EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        ' The detail total has to be written into sprSTCG before sprSTCG_Change runs, so that the
        ' main grid recalculates from the new figure. sprSTCG3_Change ignores its arguments, which
        ' is why Nothing can be passed.
        sprSTCG3_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG4_Click(sender As Object, e As EventArgs) Handles btnSTCG4.Click
        pnlstcg4.Visible = False
        ' Same order as for panel 3: the total goes into row 57 first, and then the main grid's
        ' Change handler runs.
        sprSTCG4_Change(Nothing, Nothing)
        sprSTCG_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' When the user moves forward past the edge of the grid, a blank row is added so another entry
    ''' can be typed.
    ''' </summary>
    Private Sub sprSTCG3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If e.AdvanceNext Then
            sprSTCG3_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Adds up column 4 of the pnlSTCG3 grid and writes the sum as both the caption and the value
    ''' of a new button cell at sprSTCG row 54, column 4, so the cell stays clickable while showing
    ''' the number. Unlike TotalSTCGDetails, a total of 0 shows "0" instead of "Details".
    ''' </summary>
    Private Sub sprSTCG3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
        Dim DetailsSTCG3 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TotalConsideration As Double = 0
        For Roww = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
            ' Val turns empty or non-numeric text into 0 and reads leading digits only, so a blank
            ' row adds nothing and "1500abc" adds 1500.
            TotalConsideration += Val(sprSTCG3_Sheet1.Cells(Roww, 4).Value)
        Next
        DetailsSTCG3.Text = TotalConsideration
        sprSTCG_Sheet1.Cells(54, 4).CellType = DetailsSTCG3
        sprSTCG_Sheet1.Cells(54, 4).Value = TotalConsideration

    End Sub

    Private Sub sprSTCG4_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext Then
            sprSTCG4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as sprSTCG3_Change, but it sums column 5 and writes the total to sprSTCG row
    ''' 57, column 4.
    ''' </summary>
    Private Sub sprSTCG4_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
        Dim DetailsSTCG4 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TotalConsideration As Double = 0
        For Roww = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
            TotalConsideration += Val(sprSTCG4_Sheet1.Cells(Roww, 5).Value)
        Next
        DetailsSTCG4.Text = TotalConsideration
        sprSTCG_Sheet1.Cells(57, 4).CellType = DetailsSTCG4
        sprSTCG_Sheet1.Cells(57, 4).Value = TotalConsideration

    End Sub
    ''' <summary>
    ''' Used by panels 1 and 2. It sums column 1 of the given sheet into a new button cell at
    ''' (DetailRow, DetailCol) of sprSTCG; entries of 2500 and 1250.5 give a caption and value of
    ''' 3750.5. It then re-raises sprSTCG_Change so that dependent cells recompute. A new
    ''' ButtonCellType is built on each call, so every target cell keeps its own caption.
    ''' </summary>
    Sub TotalSTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim DetailsSTCG As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim Total As Double = 0
        For Roww As Integer = 0 To Spread.NonEmptyRowCount - 1
            Total += Val(Spread.Cells(Roww, 1).Value)
        Next
        ' A zero total covers both an empty grid and entries that cancel out, such as 500 and
        ' -500. In either case the button goes back to the "Details" caption while its value is 0.
        If Total = 0 Then
            DetailsSTCG.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsSTCG
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            DetailsSTCG.Text = Total
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsSTCG
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = Total
        End If
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    'Capital Gains Long Term
    Private Sub sprLTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        ' Maps the clicked sprLTCG row to its detail panel. Unlike the sprSTCG handler, the column
        ' is not checked, so only the row decides which panel opens.
        Dim pnl As Panel = Nothing
        Select Case e.Row

            'Full value of consideration received or accrued as a result of transfer of capital assets other than being exempt u/s 10(38) in the case of securities listed in a recognized stock exchange or a unit of an equity oriented fund or a zero coupon bond
            Case 11
                pnl = pnlLTCG1
            'Aggregate value of consideration received or accrued as a result of transfer of listed shares 
            Case 17
                pnl = pnlLTCG2
            'Aggregate value of consideration received or accrued as a result of sale of listed securities 
            Case 27
                pnl = pnlLTCG3
            'Full Value of Consideration Sold
            Case 37
                pnl = pnlLTCG4
            'Full Value of Consideration Purchased
            Case 42
                pnl = pnlLTCG5
            Case 57
                pnl = pnlLTCG6
            Case 72
                pnl = pnlLTCG7
            Case 75
                pnl = pnlLTCG8
            Case 78
                pnl = pnlLTCG9

        End Select
        ' The choice is made on the control's Name text. Rows 75 and 78 get a large panel at a
        ' fixed spot, and every other mapped row gets a 300x92 panel near the pointer; renaming
        ' either panel moves it into the pointer branch.
        If pnl.Name = "pnlLTCG8" Or pnl.Name = "pnlLTCG9" Then
            pnl.Size = New Point(922, 200)
            pnl.Location = New Point(175, 389)
            pnl.Visible = True
            pnl.BringToFront()
        Else
            pnl.Size = New Point(300, 92)
            pnl.Location = New Point(Windows.Forms.Control.MousePosition.X - 150, Windows.Forms.Control.MousePosition.Y - 120)
            pnl.Visible = True
            pnl.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors TotalSTCGDetails, but writes into sprLTCG and re-raises sprLTCG_Change. Because of
    ''' On Error Resume Next, an error on any line, including one coming back from sprLTCG_Change,
    ''' is dropped and execution goes on with the next line.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        On Error Resume Next
        Dim DetailsLTCG As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim Total As Double = 0
        For Roww As Integer = 0 To Spread.NonEmptyRowCount - 1
            Total += Val(Spread.Cells(Roww, 1).Value)

        Next
        If Total = 0 Then
            DetailsLTCG.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsLTCG
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            DetailsLTCG.Text = Total
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsLTCG
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = Total
        End If
        sprLTCG_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Copies the sprSTCG total (row 67) and the sprLTCG total (row 79) into text boxes, then
    ''' builds five net figures by adding fixed rows of column 4. Each net goes to one of two
    ''' places: a negative net is written as a positive amount in row 0 of sprCGSetOffLOsses
    ''' (columns 3 to 7), and a zero or positive net goes into column 2 (rows 1 to 5). The opposite
    ''' cell is blanked, so a figure never sits in both places. CGSetOff runs last, because it reads
    ''' these cells.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim STcgSetOffLossesBetween15Per As Double
        Dim STcgSetOffLossesBetween30Per As Double
        Dim STcgSetOffLossesBetweenpayAppRate As Double
        Dim LtCGSetoff As Double = 0
        Dim LTcgSetOffLossesBetween15Per As Double = 0
        STcgSetOffLossesBetween15Per = 0
        STcgSetOffLossesBetween30Per = 0
        STcgSetOffLossesBetweenpayAppRate = 0

        ' Setting Text raises txtTotalCGSTCG_TextChanged, which recomputes txtTotalCG using
        ' whatever txtTotalLTCG holds at that moment.
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(67, 4).Value)
        STcgSetOffLossesBetween15Per = Val(sprSTCG_Sheet1.Cells(26, 4).Value) + Val(sprSTCG_Sheet1.Cells(28, 4).Value)
        STcgSetOffLossesBetween30Per = Val(sprSTCG_Sheet1.Cells(44, 4).Value)
        STcgSetOffLossesBetweenpayAppRate = Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value) + Val(sprSTCG_Sheet1.Cells(61, 4).Value) + Val(sprSTCG_Sheet1.Cells(65, 4).Value) + Val(sprSTCG_Sheet1.Cells(66, 4).Value)
        ' A net of -3000 puts "3000" in (0,3) and blanks (1,2); a net of 4000 blanks (0,3) and
        ' puts "4000" in (1,2). A net of exactly 0 goes to the gain side as "0".
        If STcgSetOffLossesBetween15Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -STcgSetOffLossesBetween15Per
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = STcgSetOffLossesBetween15Per
        End If

        If STcgSetOffLossesBetween30Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -STcgSetOffLossesBetween30Per
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = STcgSetOffLossesBetween30Per
        End If

        If STcgSetOffLossesBetweenpayAppRate < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -STcgSetOffLossesBetweenpayAppRate
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = STcgSetOffLossesBetweenpayAppRate

        End If

        ' As with the sprSTCG total, this assignment raises txtTotalLTCG_TextChanged.
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(79, 4).Value)

        ' This sum is routed to column 7 and row 5 below, while LtCGSetoff (rows 38 and 43) goes
        ' to column 6 and row 4. CGSetOff reads these cells by position only.
        LTcgSetOffLossesBetween15Per = Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(73, 4).Value) + Val(sprLTCG_Sheet1.Cells(77, 4).Value) + Val(sprLTCG_Sheet1.Cells(78, 4).Value)

        LtCGSetoff = Val(sprLTCG_Sheet1.Cells(38, 4).Value) + Val(sprLTCG_Sheet1.Cells(43, 4).Value)
        If LtCGSetoff < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -LtCGSetoff
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = LtCGSetoff

        End If

        If LTcgSetOffLossesBetween15Per < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -LTcgSetOffLossesBetween15Per
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = LTcgSetOffLossesBetween15Per

        End If
        CGSetOff()

    End Sub


    ''' <summary>
    ''' Reads the losses from row 0 (columns 3 to 7) and the gains from column 2 of rows 1, 3, 4 and
    ''' 5. Each loss is then applied to the gains in a fixed order, and the amount each gain absorbs
    ''' is written to the cell at (gain row, loss column). The gain variables are never reduced
    ''' here, so every loss is measured against the full gain figures. At the end, column 8 of rows
    ''' 1 to 5 is published to sprCurrYearSetoff and the text boxes.
    ''' </summary>
    Private Sub CGSetOff()
        Dim STCG15Per As Double = 0
        Dim STCG30Per As Double = 0
        Dim STCGAppRate As Double = 0
        Dim LTCG15Per As Double = 0
        Dim LTCG20Per As Double = 0
        Dim NowSTCG15Per As Double = 0
        Dim NowSTCG30Per As Double = 0
        Dim NowSTCGAppRate As Double = 0
        Dim NowLTCG15Per As Double = 0
        Dim NowLTCG20Per As Double = 0
        Dim BalSTCG As Double = 0

        NowSTCG15Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        NowSTCG30Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        NowSTCGAppRate = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        NowLTCG15Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        NowLTCG20Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        STCG15Per = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        STCGAppRate = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        LTCG15Per = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        LTCG20Per = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value

        ' Blanks a fixed set of cells in each of rows 1 to 5 on every run, with one pass per row,
        ' before the allocations below write their amounts.
        Dim Rowww As Integer = 1
        Do
            If Rowww = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 7).Text = ""
            ElseIf Rowww = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 7).Text = ""
            ElseIf Rowww = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 7).Text = ""
            ElseIf Rowww = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 6).Text = ""
            ElseIf Rowww = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(Rowww, 7).Text = ""
            End If
            Rowww += 1
        Loop While Rowww <= 5

        ' The column 3 loss is absorbed by the row 3 gain first, then row 5, then row 4, and each
        ' step takes the smaller of the remaining loss and that gain. A loss of 10000 with gains
        ' of 4000, 3000 and 5000 writes 4000 to (3,3), 3000 to (5,3) and 3000 to (4,3).
        If NowSTCG15Per > 0 Then
            If STCGAppRate > 0 Then
                BalSTCG = STCGAppRate
                If BalSTCG >= NowSTCG15Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = NowSTCG15Per
                    NowSTCG15Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = BalSTCG
                    NowSTCG15Per -= BalSTCG
                End If
            End If
            If NowSTCG15Per > 0 Then
                If LTCG20Per > 0 Then
                    BalSTCG = LTCG20Per
                    If BalSTCG >= NowSTCG15Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = NowSTCG15Per
                        NowSTCG15Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = BalSTCG
                        NowSTCG15Per -= BalSTCG
                    End If
                End If
            End If
            If NowSTCG15Per > 0 Then
                If LTCG15Per > 0 Then
                    BalSTCG = LTCG15Per
                    If BalSTCG >= NowSTCG15Per Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = NowSTCG15Per
                        NowSTCG15Per = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = BalSTCG
                        NowSTCG15Per -= BalSTCG
                    End If
                End If
            End If
        End If

        ' The column 5 loss is absorbed by row 5 first, then row 1, then row 4. The row 1 step
        ' does not check the remaining loss, so when row 5 has already absorbed all of it, (1,5)
        ' receives 0.
        If NowSTCGAppRate > 0 Then
            If NowSTCGAppRate > 0 Then
                If LTCG20Per > 0 Then
                    BalSTCG = LTCG20Per
                    If BalSTCG >= NowSTCGAppRate Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = NowSTCGAppRate
                        NowSTCGAppRate = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = BalSTCG
                        NowSTCGAppRate -= BalSTCG
                    End If
                End If
            End If
            If STCG15Per > 0 Then
                BalSTCG = STCG15Per
                If BalSTCG >= NowSTCGAppRate Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = NowSTCGAppRate
                    NowSTCGAppRate = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = BalSTCG
                    NowSTCGAppRate -= BalSTCG
                End If
            End If
            If NowSTCGAppRate > 0 Then
                If LTCG15Per > 0 Then
                    BalSTCG = LTCG15Per
                    If BalSTCG >= NowSTCGAppRate Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = NowSTCGAppRate
                        NowSTCGAppRate = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = BalSTCG
                        NowSTCGAppRate -= BalSTCG
                    End If
                End If
            End If
        End If


        ' The column 6 loss can only be absorbed by row 5. When row 5 has no positive gain, (5,6)
        ' is set to 0 explicitly.
        If NowLTCG15Per > 0 Then
            If LTCG20Per > 0 Then
                BalSTCG = LTCG20Per
                If BalSTCG >= NowLTCG15Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = NowLTCG15Per
                    NowLTCG15Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = BalSTCG
                    NowLTCG15Per -= BalSTCG
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If

        ' The column 7 loss can only be absorbed by row 4, and (4,7) is set to 0 when row 4 has no
        ' positive gain.
        If NowLTCG20Per > 0 Then
            If LTCG15Per > 0 Then
                BalSTCG = LTCG15Per
                If BalSTCG >= NowLTCG20Per Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = NowLTCG20Per
                    NowLTCG20Per = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = BalSTCG
                    NowLTCG20Per -= BalSTCG
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If
        ' Copies whatever column 8 of rows 1 to 5 holds at this point into rows 5 to 9 of
        ' sprCurrYearSetoff column 1, and into the matching text boxes. Val turns blank cells into
        ' 0.
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

    End Sub


    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalLTCG.TextChanged
        ' The STCG figure is always added, but the LTCG figure only when it is positive: STCG
        ' -2000 with LTCG -5000 gives -2000, and STCG 3000 with LTCG 1000 gives 4000.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + IIf(Val(txtTotalLTCG.Text) > 0, Val(txtTotalLTCG.Text), 0)
    End Sub

    Private Sub txtTotalCGSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalCGSTCG.TextChanged
        ' This mirrors the handler above with the roles swapped, so the same inputs can give a
        ' different result depending on which box changed last: STCG -2000 with LTCG -5000 gives
        ' -5000 here.
        txtTotalCG.Text = Val(txtTotalLTCG.Text) + IIf(Val(txtTotalCGSTCG.Text) > 0, Val(txtTotalCGSTCG.Text), 0)
    End Sub

    ''' <summary>
    ''' Adds a blank row when the user advances forward past the edge of the grid, as the other
    ''' Advance handlers do.
    ''' </summary>
    Private Sub sprSchUD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then
            sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch10AA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Resets the six totals to 0, then adds columns 1 to 6 of each row into them, reading each
    ''' running sum back from its text box with Val. Afterwards it raises sprBfCfLosses_Change so
    ''' that the totals feed into the next grid.
    ''' </summary>
    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        txtUD1.Text = 0
        txtUD2.Text = 0
        txtUD3.Text = 0
        txtUD4.Text = 0
        txtUD5.Text = 0
        txtUD6.Text = 0
        For Roww As Integer = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(Roww, 1).Value)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(Roww, 2).Value)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(Roww, 3).Value)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(Roww, 4).Value)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(Roww, 5).Value)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(Roww, 6).Value)
        Next
        sprBfCfLosses_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Resets the total to 0 and adds up column 1 of every row up to NonEmptyRowCount, treating
    ''' blank or non-numeric cells as 0.
    ''' </summary>
    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        txtTotalSch10AA.Text = 0
        For Roww As Integer = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(Roww, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' spr80GA, spr80GB and spr80GC all grow by one row when the user advances forward past the
    ''' last cell.
    ''' </summary>
    Private Sub spr80GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub

End Class
