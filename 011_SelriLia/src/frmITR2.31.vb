' Copies the tax-return data entered on this form into the Crystal Reports document
' ReportToPreview, one method per printed page. Each method reads the form's spreadsheet grids and
' text boxes and writes them into named report fields through SetCrText. For the longer lists,
' each method either fills numbered fields row by row or shows a single report object instead.
' PreviewPage9 also fetches rows from the IT_TablePrint table through Connect.GetTable and binds
' them to three subreports. All four methods use On Error Resume Next, so a failing statement is
' skipped and the page is left partly filled rather than stopping.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR2 'For Schedule 80G, 80GG, 80GA,80G, 80GGA (Sec VI -A), ad Schedule SI, 
    Inherits System.Windows.Forms.Form

#Region "Form controls declarations"
#End Region

#Region "Preiview page7"
    ''' <summary>
    ''' Handles the four donation grids (80GA to 80GD) in turn with the same steps. If a grid has
    ''' fewer than 5 non-empty rows, the report object named after the grid is suppressed and each
    ''' row is written into fields named prefix, row number, column number. For example, with 3 rows
    ''' the fields txt80GA11 to txt80GA34 are written. With 5 or more rows, that object is shown
    ''' instead and no row fields are written. In both cases the grid totals are printed.
    ''' </summary>
    Private Sub PreviewPage7()
        ' Any failing statement, such as a report object name that the layout lacks, is skipped,
        ' and execution moves on to the next line.
        On Error Resume Next
        Dim i As Integer
        Dim s1 As String

        '''''Printing 80GA
        If spr80GA_Sheet1.NonEmptyRowCount < 5 Then
            ' Suppressing is set before the loop, so the object stays hidden even when the grid is
            ' empty and the loop body never runs.
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GA").ObjectFormat.EnableSuppress = True
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1

                s1 = ""
                s1 = spr80GA_Sheet1.Cells(i, 0).Text
                ' Each part is appended only when its cell is non-empty, so blank cells add no
                ' stray separators. For example, cells "A", "", "B" give "A B". Only this grid
                ' joins the second cell with a hyphen; the other grids use a space.
                If spr80GA_Sheet1.Cells(i, 1).Text <> "" Then s1 = s1 & "-" & spr80GA_Sheet1.Cells(i, 1).Text       'Section of IT Act:
                If spr80GA_Sheet1.Cells(i, 2).Text <> "" Then s1 = s1 & " " & spr80GA_Sheet1.Cells(i, 2).Text       ' Name of Donee
                If spr80GA_Sheet1.Cells(i, 3).Text <> "" Then s1 = s1 & " " & spr80GA_Sheet1.Cells(i, 3).Text       'Address
                If spr80GA_Sheet1.Cells(i, 4).Text <> "" Then s1 = s1 & " " & spr80GA_Sheet1.Cells(i, 4).Text       'City/ State
                SetCrText(ReportToPreview, "txt80GA" & (i + 1).ToString & "1", s1)
                SetCrText(ReportToPreview, "txt80GA" & (i + 1).ToString & "2", spr80GA_Sheet1.Cells(i, 5).Text)
                ' Val reads the leading numeric part of the cell, so empty or non-numeric text
                ' prints as 0.
                SetCrText(ReportToPreview, "txt80GA" & (i + 1).ToString & "3", Val(spr80GA_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txt80GA" & (i + 1).ToString & "4", Val(spr80GA_Sheet1.Cells(i, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GA").ObjectFormat.EnableSuppress = False

        End If
        ' Totals come from the form's total text boxes, not from summing the grid, and are written
        ' whatever the row count.
        SetCrText(ReportToPreview, "txtAmount80GA", Val(txtTotal80GA.Text))
        SetCrText(ReportToPreview, "txtTotal80GA", Val(txtElgAmtTotal80GA.Text))


        '''''Printing 80GB
        If spr80GB_Sheet1.NonEmptyRowCount < 5 Then
            ' Same threshold of 5 rows and the same field naming as the 80GA block, under the
            ' prefix txt80GB.
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GB").ObjectFormat.EnableSuppress = True
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                s1 = ""
                s1 = spr80GB_Sheet1.Cells(i, 0).Text
                If spr80GB_Sheet1.Cells(i, 1).Text <> "" Then s1 = s1 & " " & spr80GB_Sheet1.Cells(i, 1).Text
                If spr80GB_Sheet1.Cells(i, 2).Text <> "" Then s1 = s1 & " " & spr80GB_Sheet1.Cells(i, 2).Text
                If spr80GB_Sheet1.Cells(i, 3).Text <> "" Then s1 = s1 & " " & spr80GB_Sheet1.Cells(i, 3).Text
                If spr80GB_Sheet1.Cells(i, 4).Text <> "" Then s1 = s1 & " " & spr80GB_Sheet1.Cells(i, 4).Text
                SetCrText(ReportToPreview, "txt80GB" & (i + 1).ToString & "1", s1)
                SetCrText(ReportToPreview, "txt80GB" & (i + 1).ToString & "2", spr80GB_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txt80GB" & (i + 1).ToString & "3", Val(spr80GB_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txt80GB" & (i + 1).ToString & "4", Val(spr80GB_Sheet1.Cells(i, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GB").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtAmount80GB", Val(txtTotal80GB.Text))
        SetCrText(ReportToPreview, "txtTotal80GB", Val(txtElgAmtTotal80GB.Text))

        ''''''Printing 80GC
        If spr80GC_Sheet1.NonEmptyRowCount < 5 Then
            ' Same row-or-object switch for the 80GC grid, under the prefix txt80GC.
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GC").ObjectFormat.EnableSuppress = True
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                s1 = ""
                s1 = spr80GC_Sheet1.Cells(i, 0).Text
                If spr80GC_Sheet1.Cells(i, 1).Text <> "" Then s1 = s1 & " " & spr80GC_Sheet1.Cells(i, 1).Text
                If spr80GC_Sheet1.Cells(i, 2).Text <> "" Then s1 = s1 & " " & spr80GC_Sheet1.Cells(i, 2).Text
                If spr80GC_Sheet1.Cells(i, 3).Text <> "" Then s1 = s1 & " " & spr80GC_Sheet1.Cells(i, 3).Text
                If spr80GC_Sheet1.Cells(i, 4).Text <> "" Then s1 = s1 & " " & spr80GC_Sheet1.Cells(i, 4).Text
                SetCrText(ReportToPreview, "txt80GC" & (i + 1).ToString & "1", s1)
                SetCrText(ReportToPreview, "txt80GC" & (i + 1).ToString & "2", spr80GC_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txt80GC" & (i + 1).ToString & "3", Val(spr80GC_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txt80GC" & (i + 1).ToString & "4", Val(spr80GC_Sheet1.Cells(i, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GC").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtAmount80GC", Val(txtTotal80GC.Text))
        SetCrText(ReportToPreview, "txtTotal80GC", Val(txtElgAmtTotal80GC.Text))

        'Printing 80GD
        If spr80GD_Sheet1.NonEmptyRowCount < 5 Then
            ' Same row-or-object switch for the 80GD grid, under the prefix txt80GD.
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GD").ObjectFormat.EnableSuppress = True
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1

                s1 = ""
                s1 = spr80GD_Sheet1.Cells(i, 0).Text
                If spr80GD_Sheet1.Cells(i, 1).Text <> "" Then s1 = s1 & " " & spr80GD_Sheet1.Cells(i, 1).Text      'Section of IT Act:
                If spr80GD_Sheet1.Cells(i, 2).Text <> "" Then s1 = s1 & " " & spr80GD_Sheet1.Cells(i, 2).Text       ' Name of Donee
                If spr80GD_Sheet1.Cells(i, 3).Text <> "" Then s1 = s1 & " " & spr80GD_Sheet1.Cells(i, 3).Text       'Address
                If spr80GD_Sheet1.Cells(i, 4).Text <> "" Then s1 = s1 & " " & spr80GD_Sheet1.Cells(i, 4).Text       'City/ State
                SetCrText(ReportToPreview, "txt80GD" & (i + 1).ToString & "1", s1)
                SetCrText(ReportToPreview, "txt80GD" & (i + 1).ToString & "2", spr80GD_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txt80GD" & (i + 1).ToString & "3", Val(spr80GD_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txt80GD" & (i + 1).ToString & "4", Val(spr80GD_Sheet1.Cells(i, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection56").ReportObjects("txt80GD").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtAmount80GD", Val(txtTotal80GD.Text))
        SetCrText(ReportToPreview, "txtTotal80GD", Val(txtElgAmtTotal80GD.Text))

        ' The overall totals across all four grids come from the form's own total boxes.
        SetCrText(ReportToPreview, "txtTotalAmount", Val(txtTotalDonations.Text))
        SetCrText(ReportToPreview, "txtTotalDonations", Val(txtTotalElgDonation.Text))

    End Sub
#End Region

#Region "Prevew page 8"
    ''' <summary>
    ''' Fills the minor-income rows and the Schedule SI rows. The minor-income grid uses a lower
    ''' threshold than page 7: only 3 or fewer rows are written individually. Schedule SI rows are
    ''' always written, with no row limit.
    ''' </summary>
    Private Sub PreviewPage8()

        On Error Resume Next
        Dim i As Integer
        'Printing Schedule Minor 

        If sprMinorIncome_Sheet1.NonEmptyRowCount < 4 Then


            ' With fewer than 4 rows, txtSPI is hidden and rows go to fields such as
            ' txtScheduleSPIName1 to txtScheduleSPIName3. With 4 or more rows, txtSPI is shown and
            ' no rows are written.
            ReportToPreview.ReportDefinition.Sections("DetailSection12").ReportObjects("txtSPI").ObjectFormat.EnableSuppress = True

            For i = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleSPIName" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtScheduleSPIPAN" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleSPIRelation" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleSPINature" & (i + 1).ToString, sprMinorIncome_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleSPIAmount" & (i + 1).ToString, Val(sprMinorIncome_Sheet1.Cells(i, 4).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection12").ReportObjects("txtSPI").ObjectFormat.EnableSuppress = False

        End If


        'Printing Schedule SI (Except 115BAC)
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1

            ' Row i goes to fields suffixed i+1. A grid with more rows than the layout has fields
            ' leads to SetCrText calls on missing names, which the error handler skips.
            SetCrText(ReportToPreview, "txtSchSI" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 0).Text)
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text <> "" Then
                ' The check field is set only for rows with a first-column entry; otherwise it
                ' keeps whatever the report already holds.
                SetCrText(ReportToPreview, "chk1ScheduleSI" & (i + 1).ToString, "ü")
            End If
            ' Rate, income and tax are passed as raw cell text without Val, so they print exactly
            ' as the grid displays them.
            SetCrText(ReportToPreview, "txtRate" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 1).Text)
            SetCrText(ReportToPreview, "txtScheduleSIIncome" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 2).Text)
            SetCrText(ReportToPreview, "txtScheduleSITax" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 3).Text)
        Next
        ' The totals use the fixed suffix 16, apart from the per-row numbering above.
        SetCrText(ReportToPreview, "txtScheduleSIIncome16", txtSchdSITotal.Text)
        SetCrText(ReportToPreview, "txtScheduleSITax16", txtSITAXTotal.Text)

    End Sub
#End Region

#Region "Previews page 9"
    ''' <summary>
    ''' Writes the exempt-income amounts through Val, so blank boxes print as 0. It then loads three
    ''' subreports from IT_TablePrint rows for the current assessee and assessment year, split by
    ''' the Description value.
    ''' </summary>
    Private Sub PreviewPage9()
        On Error Resume Next


        SetCrText(ReportToPreview, "txtInterestExmptIncome", Val(txtInterestExmptIncome.Text))
        SetCrText(ReportToPreview, "txtDividendExmptIncome", Val(txtDividendExmptIncome.Text))
        SetCrText(ReportToPreview, "txtLTCGExmptIncome", Val(txtLTCGExmptIncome.Text))
        SetCrText(ReportToPreview, "txtNetAgriIncome", Val(txtNetAgriIncome.Text))
        SetCrText(ReportToPreview, "txtExpenditureIncome", Val(txtExpenditureIncome.Text))
        SetCrText(ReportToPreview, "txtUnabsorbedAgriIncome", Val(txtUnabsorbedAgriIncome.Text))
        SetCrText(ReportToPreview, "txtGrossAgri", Val(txtGrossAgri.Text))
        SetCrText(ReportToPreview, "txtOtherExemptIncome", Val(txtOtherExemptIncome.Text))
        ' The total is read from txtISchEITotal rather than computed from the boxes above.
        SetCrText(ReportToPreview, "txtTotalExemptIncome", Val(txtISchEITotal.Text))

        '''''Printing IT
        Dim DS2 As New DataSet
        Dim DT1 As New DataTable
        ' intAssesseeNo is numeric and concatenated directly. Apostrophes in strAY are doubled so
        ' the year stays inside its quoted SQL literal.
        strsql = "SELECT  * from [IT_TablePrint] Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "' " & "  AND Description='IT'"
        DT1 = Connect.GetTable(strsql)
        ' The IT subreport is bound to the rows whose Description is 'IT'. If the query fails, the
        ' error handler skips the binding and the subreport keeps its previous data.
        ReportToPreview.Subreports("IT").SetDataSource(DT1)

        Dim DT2 As New DataTable
        strsql = "SELECT  * from [IT_TablePrint] as TablePrint  Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'" & "  AND Description='TDS1'"
        DT2 = Connect.GetTable(strsql)
        ' Rows tagged TDS1 feed the subreport named TDS1.
        ReportToPreview.OpenSubreport("TDS1").SetDataSource(DT2)

        Dim DT3 As New DataTable
        strsql = "SELECT  * from [IT_TablePrint] as TablePrint  Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'" & "  AND Description='TDS2'"
        DT3 = Connect.GetTable(strsql)
        ' Rows tagged TDS2 feed the subreport named TDS2. This uses the same query shape as the
        ' two above, with only the Description filter changed.
        ReportToPreview.OpenSubreport("TDS2").SetDataSource(DT3)


    End Sub

#End Region

#Region "Preview page 10"

    ''' <summary>
    ''' Contains no statements after the error handler, so calling it leaves the report unchanged.
    ''' </summary>
    Private Sub PreviewPage10()
        On Error Resume Next


    End Sub

#End Region

End Class
