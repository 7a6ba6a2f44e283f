' Part of a Windows Forms form for preparing and computing an income tax return. The code moves
' values between in-memory DataTables, spread grids and text boxes, and starts background work.
' ITRDetailsLoad depends on ITRDetailsTag being set before it runs, because the tag picks which of
' many tables fills the shared detail grid. It then calls sprITRDetails_Change so the grid's total
' follows the new contents. The other handlers rebuild dependent choices when the residential
' status changes and keep derived totals in step with edits. A button-style label runs a login
' routine on a BackgroundWorker so it does not block the form.
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports System
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports Microsoft.VisualBasic

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "ITR3_ITR4_Computation_Screen"

    ''' <summary>
    ''' Refills sprITRDetails from the DataTable that ITRDetailsTag names, copying column "colN" of
    ''' each table row into grid column N-1 of the same row index. An empty table leaves the loop
    ''' unrun, so the grid keeps two blank rows. A tag that matches no case does the same. The Int16
    ''' counter caps the row index at 32767.
    ''' </summary>
    Private Sub ITRDetailsLoad()

        '>>>>Loading of ITR Details<<<<<<

        sprITRDetails_Sheet1.RowCount = 0
        ' Dropping to zero rows first discards the previous tag's cells, so the two rows recreated
        ' here start blank before any table is copied in.
        sprITRDetails_Sheet1.RowCount = 2

        ' The total box is reset before the grid is refilled, so stale figures from the previously
        ' shown table are not carried over.
        txtITRDetails.Text = 0

        ' Each case copies a fixed number of columns: two for most tables, three for the LandDed
        ' tables, five for DeemedInc, DeemedCG and 44AE, seven for the Land tables, and ten for
        ' OthBadD. Every table must have columns named col1 up to that count, or the DataRow
        ' indexer throws. A DBNull value turns into an empty cell through ToString.
        Select Case ITRDetailsTag
            Case "LTCG_2dDed"
                For i As Int16 = 0 To dtLTCG_2dDed.Rows.Count - 1
                    ' The grid always keeps one spare row below the data: a row is added whenever
                    ' the row about to be written is the last one. With three table rows, i=0
                    ' needs no growth (0 < 1), i=1 grows the grid to 3, and i=2 grows it to 4.
                    ' Rows 0 to 2 end up holding data and row 3 stays blank.
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_2dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_2dDed.Rows(i)("col2").ToString
                Next i
            Case "LTCG_3dDed"
                For i As Int16 = 0 To dtLTCG_3dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_3dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_3dDed.Rows(i)("col2").ToString
                Next i
            Case "LTCG_4dDed"
                For i As Int16 = 0 To dtLTCG_4dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_4dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_4dDed.Rows(i)("col2").ToString
                Next i
            Case "LTCG_5eDed"
                For i As Int16 = 0 To dtLTCG_5eDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_5eDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_5eDed.Rows(i)("col2").ToString
                Next i


            Case "LTCG_6bDed"
                For i As Int16 = 0 To dtLTCG_6bDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_6bDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_6bDed.Rows(i)("col2").ToString
                Next i


            Case "LTCG_7dDed"
                For i As Int16 = 0 To dtLTCG_7dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_7dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_7dDed.Rows(i)("col2").ToString
                Next i

            Case "LTCG_8eDed"
                For i As Int16 = 0 To dtLTCG_8eDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_8eDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_8eDed.Rows(i)("col2").ToString
                Next i


            Case "LTCG_10dDed"
                For i As Int16 = 0 To dtLTCG_10dDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_10dDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_10dDed.Rows(i)("col2").ToString
                Next i



            ' Deemed-income rows fill grid columns 0 to 4 from col1 to col5.
            Case "LTCG_DeemedInc"
                For i As Int16 = 0 To dtLTCG_DeemedInc.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_DeemedInc.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_DeemedInc.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtLTCG_DeemedInc.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtLTCG_DeemedInc.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtLTCG_DeemedInc.Rows(i)("col5").ToString

                Next i
            ' Land sale rows fill seven grid columns, 0 to 6.
            Case "LTCG_Land"
                For i As Int16 = 0 To dtLTCG_Land.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_Land.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_Land.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtLTCG_Land.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtLTCG_Land.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtLTCG_Land.Rows(i)("col5").ToString
                    sprITRDetails_Sheet1.Cells(i, 5).Text = dtLTCG_Land.Rows(i)("col6").ToString
                    sprITRDetails_Sheet1.Cells(i, 6).Text = dtLTCG_Land.Rows(i)("col7").ToString


                Next i
            ' Three columns here, so a grid laid out for more columns shows the extra ones empty.
            Case "LTCG_LandDed"
                For i As Int16 = 0 To dtLTCG_LandDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtLTCG_LandDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtLTCG_LandDed.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtLTCG_LandDed.Rows(i)("col3").ToString
                Next i
            ' Same five-column layout as the long-term deemed-income case.
            Case "STCG_DeemedCG"
                For i As Int16 = 0 To dtSTCG_DeemedCG.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_DeemedCG.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_DeemedCG.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtSTCG_DeemedCG.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtSTCG_DeemedCG.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtSTCG_DeemedCG.Rows(i)("col5").ToString

                Next i
            Case "STCG_6FDed"
                For i As Int16 = 0 To dtSTCG_6FDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_6FDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_6FDed.Rows(i)("col2").ToString
                Next i
            Case "STCG_LandDed"
                For i As Int16 = 0 To dtSTCG_LandDed.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_LandDed.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_LandDed.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtSTCG_LandDed.Rows(i)("col3").ToString
                Next i



            ' Same seven-column layout as the long-term land case.
            Case "STCG_Land"
                For i As Int16 = 0 To dtSTCG_Land.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtSTCG_Land.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtSTCG_Land.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtSTCG_Land.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtSTCG_Land.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtSTCG_Land.Rows(i)("col5").ToString
                    sprITRDetails_Sheet1.Cells(i, 5).Text = dtSTCG_Land.Rows(i)("col6").ToString
                    sprITRDetails_Sheet1.Cells(i, 6).Text = dtSTCG_Land.Rows(i)("col7").ToString
                Next i

            ' Cases from here to the end copy into the same grid. Their column layout follows the
            ' table chosen, not the grid's previous contents.
            Case "PL_TR_OOR"
                For i As Int16 = 0 To dtPL_TR_OOR.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_TR_OOR.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_TR_OOR.Rows(i)("col2").ToString
                Next i

            Case "PL_TR_ODE"
                For i As Int16 = 0 To dtPL_TR_ODE.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_TR_ODE.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_TR_ODE.Rows(i)("col2").ToString
                Next i

            Case "PL_AOI"
                For i As Int16 = 0 To dtPL_AOI.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_AOI.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_AOI.Rows(i)("col2").ToString
                Next i

            Case "PL_OthEx"
                For i As Int16 = 0 To dtPL_OthEx.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_OthEx.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_OthEx.Rows(i)("col2").ToString
                Next i

            Case "PL_BadD"
                For i As Int16 = 0 To dtPL_BadD.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_BadD.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_BadD.Rows(i)("col2").ToString
                Next i

            ' The widest layout, with ten columns. Only col7 is transformed before display.
            Case "PL_OthBadD"
                For i As Int16 = 0 To dtPL_OthBadD.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_OthBadD.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_OthBadD.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtPL_OthBadD.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtPL_OthBadD.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtPL_OthBadD.Rows(i)("col5").ToString
                    sprITRDetails_Sheet1.Cells(i, 5).Text = dtPL_OthBadD.Rows(i)("col6").ToString
                    ' Column 6 shows what DecodeState returns for col7 rather than the stored
                    ' value itself.
                    sprITRDetails_Sheet1.Cells(i, 6).Text = DecodeState(dtPL_OthBadD.Rows(i)("col7").ToString)
                    sprITRDetails_Sheet1.Cells(i, 7).Text = dtPL_OthBadD.Rows(i)("col8").ToString
                    sprITRDetails_Sheet1.Cells(i, 8).Text = dtPL_OthBadD.Rows(i)("col9").ToString
                    sprITRDetails_Sheet1.Cells(i, 9).Text = dtPL_OthBadD.Rows(i)("col10").ToString
                Next i
            Case "PL_44AE"
                For i As Int16 = 0 To dtPL_44AE.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtPL_44AE.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtPL_44AE.Rows(i)("col2").ToString
                    sprITRDetails_Sheet1.Cells(i, 2).Text = dtPL_44AE.Rows(i)("col3").ToString
                    sprITRDetails_Sheet1.Cells(i, 3).Text = dtPL_44AE.Rows(i)("col4").ToString
                    sprITRDetails_Sheet1.Cells(i, 4).Text = dtPL_44AE.Rows(i)("col5").ToString
                Next i

            ' Last case. Like most others, it fills only the first two grid columns.
            Case "BP_Exempt"
                For i As Int16 = 0 To dtBP_Exempt.Rows.Count - 1
                    If i >= sprITRDetails_Sheet1.RowCount - 1 Then sprITRDetails_Sheet1.RowCount += 1
                    sprITRDetails_Sheet1.Cells(i, 0).Text = dtBP_Exempt.Rows(i)("col1").ToString
                    sprITRDetails_Sheet1.Cells(i, 1).Text = dtBP_Exempt.Rows(i)("col2").ToString
                Next i
        End Select

        ' Calls the grid's change handler directly with Nothing for both sender and arguments, so
        ' the handler's result reflects the freshly loaded rows without any user edit.
        sprITRDetails_Change(Nothing, Nothing)


    End Sub
#End Region


#Region "Tab_2"

    ''' <summary>
    ''' Rebuilds the list of residency conditions each time the status selection changes. Clearing
    ''' first means earlier entries and any earlier sub-choice are dropped. A SelectedIndex of -1
    ''' matches no case and leaves the list empty.
    ''' </summary>
    Private Sub cboResStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboResStatus.SelectedIndexChanged

        cboSubResident.Items.Clear()
        ' Disabled before the Select so that moving away from index 1 turns the non-resident group
        ' off again. Only index 1 re-enables it.
        grbnonResident.Enabled = False

        Select Case cboResStatus.SelectedIndex

            ' Index 0 offers two alternative tests, so the user still has to pick one in
            ' cboSubResident.
            Case 0

                cboSubResident.Items.Add("You were in India for 182 days or more during the previous year [section 6(1)(a)]")


                cboSubResident.Items.Add("You were in India for 60 days or more during the previous year, and have been in India for 365 days or more within the 4 preceding years [section (6)(1)(c)] [where Explanation 1 is not applicable]")

            ' Index 1 is the only branch that enables the non-resident details group.
            Case 1

                cboSubResident.Items.Add("You were a non-resident during the previous year")

                grbnonResident.Enabled = True


            ' Index 2 offers two alternative conditions, in the same way as index 0.
            Case 2

                cboSubResident.Items.Add("You have been a non-resident in India in 9 out of 10 preceding years [section 6(6)(a)]")

                cboSubResident.Items.Add("You have been in India for 729 days or less during the 7 preceding years [section 6(6)(a)]")

        End Select


    End Sub
#End Region

#Region "Tab_7"

    ''' <summary>
    ''' While a row of spr80RA is being edited, column 8 of that row is set to the sum of columns 6
    ''' and 7. Val reads only the leading number of each value and treats blank or non-numeric text
    ''' as 0. For example, "1500" and "250.5" give 1750.5, and "1500" with "abc" gives 1500. Only
    ''' the edited row is recomputed.
    ''' </summary>
    Private Sub spr80RA_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80RA.EditChange

        spr80RA_Sheet1.Cells(e.Row, 8).Value = Val(spr80RA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80RA_Sheet1.Cells(e.Row, 7).Value)

    End Sub
#End Region

#Region "Tab_10"
    ''' <summary>
    ''' Recomputes the exempt DTAA total from column 0 of every row up to the last non-empty one.
    ''' The text box itself holds the running sum and is re-read with Val on each pass. Blank rows
    ''' in between add 0: for example, 1000, blank and 500 give 1500.
    ''' </summary>
    Private Sub sprEmtDTAA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprEmtDTAA.Change

        ' Reset to 0 so that the sum starts fresh on every grid change instead of adding to the
        ' previous total.
        txtExemptDTAA.Text = 0
        With sprEmtDTAA_Sheet1
            For i = 0 To .NonEmptyRowCount - 1
                txtExemptDTAA.Text = Val(txtExemptDTAA.Text) + Val(.Cells(i, 0).Value)
            Next
        End With

    End Sub


#End Region

#Region "Computation"

    ''' <summary>
    ''' Income from house property is the computed house-property total plus the pass-through amount
    ''' in txtHPPassInc, for example 12000 + 3000 = 15000. This recalculation runs only when
    ''' txtTotalHousePropIncome changes, so editing txtHPPassInc alone does not refresh it here.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalHousePropIncome.TextChanged

        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtHPPassInc.Text)

    End Sub

#End Region

    ''' <summary>
    ''' Runs the login routine off the UI thread. A new BackgroundWorker is created on each call, so
    ''' repeated clicks each start their own worker and the routine can run more than once at the
    ''' same time.
    ''' </summary>
    Private Sub lblChrome_Click(sender As Object, e As EventArgs)

        Dim vTask As New System.ComponentModel.BackgroundWorker

        ' Both handlers are attached before RunWorkerAsync so that the work and the completion
        ' callback are in place when the worker starts. The completion handler is raised through
        ' the creating thread's synchronization context, which here is the form's thread.
        AddHandler vTask.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler vTask.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted

        ' Called with no argument, so the DoWork handler receives Nothing as its argument.
        vTask.RunWorkerAsync()



    End Sub

End Class
