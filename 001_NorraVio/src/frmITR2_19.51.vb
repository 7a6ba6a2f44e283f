' Code-behind for a form built on FarPoint Spread grids that keeps totals, cell shading and
' deduction tables in step with what the user types. The grid handlers record the last clicked
' grid in activeSpread, grow a sheet row by row, split combo picks into two cells, and re-add
' deduction amounts into text boxes. The shared ITRDetailsTag selects both how ITRDetailsSheet
' lays out and captions the popup detail grid and which sprLTCG cell and DataTable
' btnITRDetails_Click fills. ITRDetailsSheet must run for a tag before the user confirms with that
' button, so the grid's columns match what the button reads.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the clicked grid in the shared activeSpread field so other code can act on whichever
    ''' grid was last clicked.
    ''' </summary>
    Private Sub sprOtherExemptDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherExemptDetails.MouseDown
        activeSpread = sprOtherExemptDetails
    End Sub

    ''' <summary>
    ''' Each forward Advance adds one row, so the sheet grows as the user moves on and never runs
    ''' out of rows to fill.
    ''' </summary>
    Private Sub sprUnlisted_Advance(sender As Object, e As AdvanceEventArgs) Handles sprUnlisted.Advance
        If e.AdvanceNext = True Then sprUnlisted_Sheet1.RowCount += 1
    End Sub

    Private Sub sprUnlisted_MouseDown(sender As Object, e As MouseEventArgs) Handles sprUnlisted.MouseDown
        activeSpread = sprUnlisted
    End Sub

    ''' <summary>
    ''' A combo pick written as "code - text" is split on the hyphen: the left part stays in column
    ''' 2 and the right part goes to column 3, both trimmed. For example "A - B" leaves "A" in
    ''' column 2 and "B" in column 3. Contains("-") guarantees Split returns at least two pieces, so
    ''' index 1 exists. Any pieces after a second hyphen are dropped.
    ''' </summary>
    Private Sub sprEmtDTAA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprEmtDTAA.ComboCloseUp
        If sprEmtDTAA_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            Dim s As String = sprEmtDTAA_Sheet1.Cells(e.Row, 2).Text
            sprEmtDTAA_Sheet1.Cells(e.Row, 2).Text = Trim(Split(s, "-")(0))
            sprEmtDTAA_Sheet1.Cells(e.Row, 3).Text = Trim(Split(s, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Val copies only the leading number, so "12abc" gives 12 and empty or non-numeric text gives
    ''' 0.
    ''' </summary>
    Private Sub txtAMTJC_TextChanged(sender As Object, e As EventArgs) Handles txtAMTJC.TextChanged
        txtdeemedIncome.Text = Val(txtAMTJC.Text)
    End Sub


    ''' <summary>
    ''' Shading depends only on an exact match of column 0 with "O - Other PAN". A match greys
    ''' columns 5, 9, 10 and 11 and whitens 6 and 7; any other value, including empty, does the
    ''' reverse. Only BackColor changes, so the cells stay editable. sprTDS26QB_ComboCloseUp repeats
    ''' this for its own sheet, so the two must be changed together.
    ''' </summary>
    Private Sub sprTDS16A_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS16A.ComboCloseUp
        If sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 5).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 9).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 10).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 11).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 6).BackColor = Color.White
            sprTDS16A_Sheet1.Cells(e.Row, 7).BackColor = Color.White
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 5).BackColor = Color.White
            sprTDS16A_Sheet1.Cells(e.Row, 9).BackColor = Color.White
            sprTDS16A_Sheet1.Cells(e.Row, 10).BackColor = Color.White
            sprTDS16A_Sheet1.Cells(e.Row, 11).BackColor = Color.White
            sprTDS16A_Sheet1.Cells(e.Row, 6).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 7).BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub

    Private Sub sprTDS26QB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS26QB.ComboCloseUp
        If sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS26QB_Sheet1.Cells(e.Row, 5).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 9).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 10).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 11).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 6).BackColor = Color.White
            sprTDS26QB_Sheet1.Cells(e.Row, 7).BackColor = Color.White
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 5).BackColor = Color.White
            sprTDS26QB_Sheet1.Cells(e.Row, 9).BackColor = Color.White
            sprTDS26QB_Sheet1.Cells(e.Row, 10).BackColor = Color.White
            sprTDS26QB_Sheet1.Cells(e.Row, 11).BackColor = Color.White
            sprTDS26QB_Sheet1.Cells(e.Row, 6).BackColor = Color.FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 7).BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub

    ''' <summary>
    ''' The total is rebuilt from scratch on every change instead of adjusted, so edits and
    ''' deletions are both reflected. Rows run from 0 up to NonEmptyRowCount - 1. On an empty sheet
    ''' the loop does not run and the box stays blank rather than showing 0.
    ''' </summary>
    Private Sub sprCGDeduction54EE_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EE.Change
        txtTotalDeduction54EE.Text = ""
        For i As Int16 = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' The tag picks which column is summed; the seven LTCG tags and any unlisted tag use column 1.
    ''' </summary>
    Private Sub sprITRDetails_Change(sender As Object, e As ChangeEventArgs) Handles sprITRDetails.Change
        Dim iSrNo As Int16 = 1

        Select Case ITRDetailsTag
            Case "LTCG_2dDed"
                iSrNo = 1
            Case "LTCG_3dDed"
                iSrNo = 1
            Case "LTCG_4eDed"
                iSrNo = 1
            Case "LTCG_5bDed"
                iSrNo = 1
            Case "LTCG_6dDed"
                iSrNo = 1
            Case "LTCG_7eDed"
                iSrNo = 1
            Case "LTCG_9dDed"
                iSrNo = 1

            Case "STCG_Land", "LTCG_Land"
                iSrNo = 4
        End Select

        ' Starting from 0 means an empty grid shows a total of 0. Each pass reads the running
        ' total back through Val, so values 100 and 250 give 350.
        txtITRDetails.Text = 0
        For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
            txtITRDetails.Text = Val(txtITRDetails.Text) + Val(sprITRDetails_Sheet1.Cells(i, iSrNo).Value)
        Next
    End Sub

    ''' <summary>
    ''' Hiding the popup and recomputing the total first ensures the value written below matches the
    ''' grid even if no Change event fired. The handler reads neither sender nor e, so calling it
    ''' with Nothing is fine.
    ''' </summary>
    Private Sub btnITRDetails_Click(sender As Object, e As EventArgs) Handles btnITRDetails.Click
        grbITRDetails.Visible = False
        sprITRDetails_Change(Nothing, Nothing)

        ' Each tag writes the total into its own row of column 4 in sprLTCG and rebuilds its own
        ' DataTable. Clear before re-adding replaces the earlier entries for that tag, so pressing
        ' the button again does not duplicate rows. Tags not listed only hide the popup and
        ' recompute.
        Select Case ITRDetailsTag
            Case "LTCG_2dDed"
                sprLTCG_Sheet1.Cells(8, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_2dDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_2dDed.NewRow()
                    ' Every stored row carries the assessee, assessment year, tag and fixed type,
                    ' with the section text in Col1 and the numeric amount in Col2.
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_2dDed.Rows.Add(drow)
                Next

            Case "LTCG_3dDed"
                sprLTCG_Sheet1.Cells(18, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_3dDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_3dDed.NewRow()
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_3dDed.Rows.Add(drow)
                Next

            Case "LTCG_4eDed"
                sprLTCG_Sheet1.Cells(33, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_4eDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_4eDed.NewRow()
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_4eDed.Rows.Add(drow)
                Next

            Case "LTCG_5bDed"
                sprLTCG_Sheet1.Cells(37, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_5bDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_5bDed.NewRow()
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_5bDed.Rows.Add(drow)
                Next

            Case "LTCG_6dDed"
                sprLTCG_Sheet1.Cells(52, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_6dDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_6dDed.NewRow()
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_6dDed.Rows.Add(drow)
                Next

            Case "LTCG_7eDed"
                sprLTCG_Sheet1.Cells(67, 4).Value = Val(txtITRDetails.Text)
                dtLTCG_7eDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_7eDed.NewRow()
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_7eDed.Rows.Add(drow)
                Next

            Case "LTCG_9dDed"
                ' This total is capped at the value in row 88 of column 4. For example, a total of
                ' 150000 against 100000 in row 88 stores 100000, and a total of 80000 stores
                ' 80000.
                sprLTCG_Sheet1.Cells(89, 4).Value = IIf(Val(txtITRDetails.Text) > Val(sprLTCG_Sheet1.Cells(88, 4).Value), Val(sprLTCG_Sheet1.Cells(88, 4).Value), Val(txtITRDetails.Text))
                dtLTCG_9dDed.Clear()
                For i As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
                    Dim drow As DataRow = dtLTCG_9dDed.NewRow()
                    drow("AssesseeNo") = intAssesseeNo
                    drow("AY") = strAY
                    drow("Description") = ITRDetailsTag
                    drow("Col1") = sprITRDetails_Sheet1.Cells(i, 0).Text
                    drow("Col2") = Val(sprITRDetails_Sheet1.Cells(i, 1).Value)
                    drow("ITRType") = "ITR-2"
                    dtLTCG_9dDed.Rows.Add(drow)
                Next

        End Select
    End Sub

    ''' <summary>
    ''' Sets up the detail grid for the current tag and then calls ITRDetailsLoad, so the columns
    ''' exist before anything is loaded into them.
    ''' </summary>
    Private Sub ITRDetailsSheet()
        Dim txtCell As New TextCellType
        Dim numCell As New NumberCellType
        ' Amounts are limited to whole numbers between minus and plus 999999999999.
        numCell.MaximumValue = "999999999999"
        numCell.MinimumValue = "-999999999999"
        numCell.DecimalPlaces = 0

        sprITRDetails_Sheet1.Columns.Count = 2

        ' A tag not listed here leaves the caption unchanged.
        Select Case ITRDetailsTag
            Case "LTCG_2dDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d"
            Case "LTCG_3dDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.3d"
            Case "LTCG_4eDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.4ed"
            Case "LTCG_5bDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.5b"
            Case "LTCG_6dDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d"
            Case "LTCG_7eDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.7e"
            Case "LTCG_9dDed" : grbITRDetails.Text = "Deduction Details of LTCG Sr No.9d"
        End Select

        sprITRDetails_Sheet1.Columns(0).Label = "Section"
        ' Column 0 offers only the two section codes; btnITRDetails_Click stores its text as Col1.
        Dim stCh5() As String = {"54EE", "54F"}
        Dim combo5 As New ComboBoxCellType
        combo5.Items = stCh5
        sprITRDetails_Sheet1.Columns(0).CellType = combo5
        sprITRDetails_Sheet1.Columns(0).Width = 100

        sprITRDetails_Sheet1.Columns(1).Label = "Amount"
        sprITRDetails_Sheet1.Columns(1).CellType = numCell
        sprITRDetails_Sheet1.Columns(1).Width = 100

        grbITRDetails.Size = New Point(540, 196)
        grbITRDetails.Location = New Point(391, 221)
        ' Making the grid 10 pixels narrower than the group box keeps it inside the box's border.
        sprITRDetails.Width = grbITRDetails.Width - 10
        ITRDetailsLoad()
    End Sub

End Class
