' Fills three grids of the ITR-4 form from the database for the assessee in intAssesseeNo and the
' year in strAY: the special-rate income grid, the grid of other persons' income, and the
' partner-firm grid. One method reads each table in turn through GetTable into the shared strsql,
' dt1 and dtOth variables. It gathers amounts into local doubles, then writes rows and column
' totals to the sheets and text boxes. intAssesseeNo and strAY must be set before the call. The
' method ends by calling the partner grid's Change handler directly.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.DataSet
Imports CrystalDecisions.Enterprise
Imports System.Data.Odbc
Imports System.Math
Imports FarPoint.Win.Spread

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form


#Region "Schedule SI Winnings"
    ''' <summary>
    ''' Runs the work in a fixed order: capital-gain amounts, then other-source amounts, then the
    ''' special-rate rows and totals, then other persons' income, then partner firms; each block
    ''' replaces the DataTable the previous block used.
    ''' </summary>
    Private Sub FillScheduleSPI_IP()
        Dim intRowIndex As Int16 = 0
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim SIwinning, SIOtherSLP111Arate, SIOtherSLP111Arate2 As Double
        Dim SIOtherSLP111B, NI, TxNI As Double
        Dim intMinorRow, i As Int16
        If dt1.Rows.Count > 0 Then
            'SchIT3
            'Schedule CG
            intRowIndex = 1

            ' Only the first two rows count, because intRowIndex rises for every row, even rows
            ' whose LTCG is zero or less; rows with LTCG 0, 5000 and 800 give Arate 0 and Arate2
            ' 5000, and the 800 is ignored.
            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM)("LTCG").ToString) > 0 Then
                    If (intRowIndex = 1) Then
                        SIOtherSLP111Arate = Val(dt1.Rows(intM)("LTCG").ToString)
                    ElseIf (intRowIndex = 2) Then
                        SIOtherSLP111Arate2 = Val(dt1.Rows(intM)("LTCG").ToString)
                    End If
                End If
                intRowIndex = intRowIndex + 1
            Next
        End If


        ' AssesseeNo is quoted here, unlike the first query.
        strsql = "select * from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            'Schedule OS
            For intM = 0 To dt1.Rows.Count - 1
                ' Descriptions must match exactly, and a later row with the same description
                ' overwrites the amounts from an earlier one.
                If IIf(IsDBNull(dt1.Rows(intM)("Description").ToString), "", dt1.Rows(intM)("Description").ToString) = "STCG Taxable@15%" Then
                    NI = Val(dt1.Rows(intM)("Income").ToString)
                    TxNI = Val(dt1.Rows(intM)("Tax").ToString)

                ElseIf IIf(IsDBNull(dt1.Rows(intM)("Description").ToString), "", dt1.Rows(intM)("Description").ToString) = "Winning Receipts" Then
                    SIwinning = Val(dt1.Rows(intM)("Income").ToString)
                    SIOtherSLP111B = Val(dt1.Rows(intM)("Tax").ToString)

                End If
            Next
        End If
        ' Rows are written from row 0, and only categories with a positive amount get a row, so
        ' the filled rows sit together at the top.
        intRowIndex = 0

        If SIOtherSLP111Arate > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 2).Text = SIOtherSLP111Arate
            ' Each tax cell is the amount times the rate in column 1, e.g. 50000 at 0.1 gives
            ' 5000.
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 3).Text = SIOtherSLP111Arate * 0.1
            intRowIndex = intRowIndex + 1
        End If
        If SIOtherSLP111Arate2 > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 2).Text = SIOtherSLP111Arate2
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 3).Text = SIOtherSLP111Arate2 * 0.2
            intRowIndex = intRowIndex + 1
        End If
        ' The row depends on the stored tax, but its tax cell is worked out again from the income:
        ' 20000 at 0.15 gives 3000, whatever value TxNI holds.
        If TxNI > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 2).Text = NI
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 3).Text = NI * 0.15
            intRowIndex = intRowIndex + 1
        End If
        If SIOtherSLP111B > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 0).Text = "115BB (Winnings from lotteries, puzzles, " & _
                "races, games etc.)"
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 1).Text = 0.3
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 2).Text = SIwinning
            ' Only the winnings tax is rounded; Math.Round rounds halves to even, so 12345 times
            ' 0.3, which is 3703.5, becomes 3704.
            sprIncChargebleIT3_Sheet1.Cells(intRowIndex, 3).Text = Math.Round(SIwinning * 0.3)
            intRowIndex = intRowIndex + 1
        End If

        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        ' The totals add up the first NonEmptyRowCount rows, and Val turns empty cells into 0.
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)
        Next

        '----------------------------------------------------------------------
        'Other Persons Income
        Dim dtOth As New DataTable

        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        dtOth = GetTable(strsql)

        If dtOth.Rows.Count > 0 Then
            For i = 0 To dtOth.Rows.Count - 1

                ' The sheet grows one row at a time, so intMinorRow can never be more than one row
                ' past the end.
                If sprMinorIncome_Sheet1.RowCount <= intMinorRow Then : sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1 : End If
                sprMinorIncome_Sheet1.Cells(intMinorRow, 0).Text = dtOth.Rows(i)("MinorName").ToString
                sprMinorIncome_Sheet1.Cells(intMinorRow, 1).Text = dtOth.Rows(i)("MinorPAN").ToString
                sprMinorIncome_Sheet1.Cells(intMinorRow, 2).Text = dtOth.Rows(i)("Relation").ToString
                sprMinorIncome_Sheet1.Cells(intMinorRow, 3).Text = dtOth.Rows(i)("NatureOfIncome").ToString
                sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value = Val(dtOth.Rows(i)("Income").ToString)
                ' 1500 is taken off each person's income and the result is never below zero: 4000
                ' becomes 2500, and 1200 becomes 0.
                If Val(sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value) > 1500 Then
                    sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value = Val(sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value) - 1500
                Else
                    sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value = 0
                End If

                intMinorRow = intMinorRow + 1

            Next

        End If

        'Other Income of Relatives
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtOth = New DataTable
        dtOth = GetTable(strsql)
        If dtOth.Rows.Count > 0 Then
            ' Only the first relatives row is read; each nonzero amount gets a row of its own with
            ' only column 4 filled. A row is added before each check, but when the amount is zero
            ' intMinorRow does not move, so the next check reuses that row.
            If sprMinorIncome_Sheet1.RowCount <= intMinorRow Then : sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1 : End If
            If Val(dtOth.Rows(0)("SpouceIncome").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value = Val(dtOth.Rows(0)("SpouceIncome").ToString)
                intMinorRow = intMinorRow + 1
            End If
            If sprMinorIncome_Sheet1.RowCount <= intMinorRow Then : sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1 : End If
            If Val(dtOth.Rows(0)("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value = Val(dtOth.Rows(0)("AssetToSpouce").ToString)
                intMinorRow = intMinorRow + 1
            End If
            If sprMinorIncome_Sheet1.RowCount <= intMinorRow Then : sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1 : End If
            If Val(dtOth.Rows(0)("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intMinorRow, 4).Value = Val(dtOth.Rows(0)("AssetToSunsWife").ToString)
                intMinorRow = intMinorRow + 1
            End If
        End If

        '-------------------------------------------------------------------------------
        'Schedule IF

        Dim dtSchIF As New DataTable
        strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtSchIF.Clear()
        dtSchIF = GetTable(strsql)
        ' Clears the whole partner grid first, so firms from an earlier load do not stay when
        ' fewer rows come back.
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, True)
        If dtSchIF.Rows.Count > 0 Then
            For j As Integer = 0 To dtSchIF.Rows.Count - 1
                If sprSchIFPartenerDetail_Sheet1.RowCount <= j Then : sprSchIFPartenerDetail_Sheet1.RowCount = sprSchIFPartenerDetail_Sheet1.RowCount + 1 : End If
                Dim drSchdIF As DataRow
                drSchdIF = dtSchIF.Rows(j)
                sprSchIFPartenerDetail_Sheet1.Cells(j, 0).Text = drSchdIF.Item("FirmName")
                sprSchIFPartenerDetail_Sheet1.Cells(j, 1).Text = drSchdIF.Item("FirmPAN")
                ' Only the first character of FirmAudited is shown, and only when the value is not
                ' empty.
                If (drSchdIF.Item("FirmAudited").ToString <> "") Then
                    sprSchIFPartenerDetail_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(drSchdIF.Item("FirmAudited")), "", drSchdIF.Item("FirmAudited").ToString.Substring(0, 1))
                End If

                sprSchIFPartenerDetail_Sheet1.Cells(j, 4).Value = IIf(IsDBNull(drSchdIF.Item("ProfitShare")), "", drSchdIF.Item("ProfitShare"))

                ' The percentage is stored as a fraction, so 25 becomes 0.25; a null value leaves
                ' the cell as an empty string.
                sprSchIFPartenerDetail_Sheet1.Cells(j, 3).Value = IIf(IsDBNull(drSchdIF.Item("ProfitPercent")), "", (drSchdIF.Item("ProfitPercent") / 100))
                sprSchIFPartenerDetail_Sheet1.Cells(j, 5).Value = IIf(IsDBNull(drSchdIF.Item("CapitalBalanceOn31stMarch")), "", drSchdIF.Item("CapitalBalanceOn31stMarch"))

            Next
            txtNumberOfFirms.Text = dtSchIF.Rows.Count
            ' Calls the Change handler with a new Object as sender and event arguments for cell
            ' 0,0, only when at least one firm was loaded.
            sprSchIFPartenerDetail_Change(New Object, New ChangeEventArgs(New SpreadView(sprSchIFPartenerDetail), 0, 0))
        End If

    End Sub

#End Region

End Class
