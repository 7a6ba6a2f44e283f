' Loads one assessee's house-property data for the current assessment year into the property,
' co-owner and tenant grids, and builds the special-rate income schedule from stored capital-gain
' and other tax rows. FillScheduleHP lays out one property per column and runs HPCalculation on
' each column as it is filled, then fires the sheet's change handler once all columns are loaded.
' FillScheduleSI writes schedule rows one after another and then totals them into two text boxes.
' Both methods share the form-level strsql, dt1, intAssesseeNo and strAY, and on any runtime error
' they log it through ClsError and leave.
Imports VB = Microsoft.VisualBasic

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.ComponentModel
Imports MySql.Data.MySqlClient


Partial Public Class frmITR2
   Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Properties are laid out by column: property n goes in column n, and each row holds one
    ''' field, such as row 0 for the address, row 9 for rent and row 16 for the total deduction.
    ''' </summary>
    Private Sub FillScheduleHP()
      On Error GoTo ERR1
        Dim rowCount As Integer

        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"

        Dim dt As New DataTable
        dt.Clear()
      Dim dr As DataRow
      Dim rentReceivedOrReceivable As Double
      Dim srnont As String

      srnont = 1
        dt = Connect.GetTable(strsql)
        With sprHouseProperty_Sheet1

            ' Clearing starts at column 1, so column 0 is never touched.
            .ClearRange(0, 1, .RowCount - 1, .ColumnCount - 1, True)
            If dt.Rows.Count > 0 Then
                For rowCount = 0 To dt.Rows.Count - 1
                    ' HPAdvanceNext is called before a property is written whenever that
                    ' property's column index reaches the current ColumnCount.
                    If (rowCount + 1) >= .ColumnCount Then
                        HPAdvanceNext()
                    End If

                    rentReceivedOrReceivable = 0

                    dr = dt.Rows(rowCount)
                    .Cells(0, rowCount + 1).Text = IIf(IsDBNull(dr("Address")), "", dr("Address"))
                    .Cells(1, rowCount + 1).Text = IIf(IsDBNull(dr("City")), "", dr("City"))
                    .Cells(2, rowCount + 1).Text = IIf(IsDBNull(dr("State")), "", dr("State"))
                    .Cells(3, rowCount + 1).Text = IIf(IsDBNull(dr("Pin")), "", dr("Pin"))
                    .Cells(4, rowCount + 1).Value = IIf(IsDBNull(dr("IsPropertyCoOwned")), False, (dr("IsPropertyCoOwned")))
                    Dim per As String
                    ' The share may be stored as text with a percent sign, for example "50%",
                    ' which is stripped to 50 and stored as the fraction 0.5.
                    per = IIf(IsDBNull(dr("YourPercentage")), 0, dr("YourPercentage"))
                    per = per.Replace("%", "").Trim
                    .Cells(5, rowCount + 1).Value = Val(per) / 100
                    ' A property that is not co-owned, with a cell value of False or blank, gets a
                    ' full share of 1.
                    If .Cells(4, rowCount + 1).Value = "False" Or .Cells(4, rowCount + 1).Value = "" Then
                        .Cells(5, rowCount + 1).Value = 1
                    End If

                    ' A positive let-out percentage marks the column "Let Out" and keeps that
                    ' value in srnont for the rent and tax steps. Otherwise a positive
                    ' self-occupied percentage chooses between the two self-occupied labels by an
                    ' exact text match. When neither percentage is positive, row 6 is left empty.
                    If IIf(IsDBNull("PercentLetOut"), 0, Val(dr("PercentLetOut"))) > 0 Then

                        srnont = IIf(IsDBNull("PercentLetOut"), 0, Val(dr("PercentLetOut").ToString))

                        .Cells(6, rowCount + 1).Text = "Let Out"

                    ElseIf IIf(IsDBNull("PercentSO"), 0, Val(dr("PercentSO"))) > 0 Then
                        If dr("DeemedTobeLetout").ToString = "Deemed to be let out" Then
                            .Cells(6, rowCount + 1).Text = "Deemed let out"
                        Else
                            .Cells(6, rowCount + 1).Text = "Self-Occupied"
                        End If

                    End If


                    ' Row 9 starts as the stored rent. When the annual lettable value is larger,
                    ' it is multiplied by srnont, or by 1 when srnont is 0, and replaces the rent
                    ' only if it is still larger. Example: rent 100000, value 120000 and srnont 0
                    ' give row 9 = 120000.
                    .Cells(9, rowCount + 1).Value = IIf(IsDBNull(dr("RentReceived")), "", dr("RentReceived").ToString) 'Rent received or receivable
                    rentReceivedOrReceivable = IIf(IsDBNull(dr("AnnualLatableValue")), 0, dr("AnnualLatableValue").ToString)
                    If rentReceivedOrReceivable > Val(.Cells(9, rowCount + 1).Value) Then
                        rentReceivedOrReceivable = rentReceivedOrReceivable * IIf(Val(srnont) = 0, 1, Val(srnont))

                        If Val(.Cells(9, rowCount + 1).Value) < rentReceivedOrReceivable Then
                            .Cells(9, rowCount + 1).Value = rentReceivedOrReceivable

                        End If

                    End If

                    ' srnont starts at 1 and keeps the last let-out value set in any earlier
                    ' iteration of the loop, so this multiplier carries over between properties.
                    .Cells(11, rowCount + 1).Value = IIf(IsDBNull(dr("MunicipalTax")), "", dr("MunicipalTax").ToString) * Val(srnont)

                    .Cells(16, rowCount + 1).Value = IIf(IsDBNull(dr("TotalDeduction")), "", dr("TotalDeduction").ToString) 'Total Deduction

                    ' The calculation runs per column, only after all of that column's inputs are
                    ' set.
                    Call HPCalculation(rowCount + 1)

                Next

                ' The change handler runs once, with a synthetic event for row 0 and column 1,
                ' after every column is loaded.
                sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))

            End If
            'co-owner details
            strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' and HPNo>0"
            ' Co-owner rows are read only for property numbers above 0, and the grid grows one row
            ' at a time to fit them.
            dt.Clear()
            dt = Connect.GetTable(strsql)
            With sprITR2CoOwnerProp_Sheet1
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                If dt.Rows.Count > 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        If i >= .RowCount Then
                            .RowCount += 1
                        End If
                        dr = dt.Rows(i)
                        .Cells(i, 0).Text = IIf(IsDBNull(dr("HPNo")), "", dr("HPNo"))
                        .Cells(i, 1).Text = IIf(IsDBNull(dr("NameOfCowner")), "", dr("NameOfCowner"))
                        .Cells(i, 2).Text = IIf(IsDBNull(dr("PANOfCowner")), "", dr("PANOfCowner"))
                        Dim dA As String
                        ' The share is converted the same way as the property share, so "25%"
                        ' becomes 0.25.
                        dA = IIf(IsDBNull(dr("SharePercent")), 0, dr("SharePercent"))
                        dA = dA.Replace("%", "").Trim
                        .Cells(i, 3).Text = Val(dA) / 100

                    Next
                End If
            End With

            'Tenant Details
            strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            ' Tenant rows match the assessee number as a quoted string and are listed in grid
            ' order with their property number in column 0.
            dt.Clear()
            dt = Connect.GetTable(strsql)
            With sprTenantDetails_Sheet1
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                If dt.Rows.Count > 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        If i >= .RowCount Then
                            .RowCount += 1
                        End If
                        dr = dt.Rows(i)

                        .Cells(i, 0).Text = IIf(IsDBNull(dr("HPNo")), "", dr("HPNo"))
                        .Cells(i, 1).Text = IIf(IsDBNull(dr("NameOfTenant")), "", dr("NameOfTenant"))
                        .Cells(i, 2).Text = IIf(IsDBNull(dr("PANOfTenant")), "", dr("PANOfTenant"))

                    Next
                End If
            End With

            ' Only the first HPOtherDetail row is used. When there is none, both text boxes keep
            ' whatever they already held.
            strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt1 = New DataTable
            dt1 = Connect.GetTable(strsql)

            If (dt1.Rows.Count > 0) Then
                txtRentEarlierYear.Text = dt1.Rows(0)("UnrealisedRent").ToString
                txtArrearsOfRent.Text = dt1.Rows(0)("ArrearsRent").ToString
            End If

        End With

' After an error the procedure is logged by name and reported, and control resumes here, so grids
' filled before the failure stay as they are.
EXIT1:
        Exit Sub
ERR1:
        ClsError.LogError("frmITR2 - FillScheduleHP")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub


    ''' <summary>
    ''' M is the next free schedule row, so each category present takes the next row in turn. The
    ''' 111A row is written whether or not STCG tax exists.
    ''' </summary>
    Private Sub FillScheduleSI()
      On Error GoTo ERR1
        Dim M As Int16
        M = 0

        Dim dLTCG10, dLTCG20, STCGIncome, STCGTax, WRIncome, WRTax As Double
        ' The LTCG10 and LTCG20 descriptions pick the two long-term amounts. A later matching row
        ' overwrites an earlier one.
        strsql = "select LTCG,Desctiption from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If dt1.Rows(intM)("Desctiption").ToString = "LTCG10" Then
                    dLTCG10 = Val(dt1.Rows(intM)("LTCG").ToString)
                ElseIf dt1.Rows(intM)("Desctiption").ToString = "LTCG20" Then
                    dLTCG20 = Val(dt1.Rows(intM)("LTCG").ToString)
                End If
            Next
        End If

        M = 0
        ' Example: dLTCG10 = 250000 puts 25000 tax in row 0, and a positive dLTCG20 then goes in
        ' row 1. Math.Round rounds a .5 midpoint to the even whole number.
        If dLTCG10 > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Description).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Rate).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.AmountOn).Text = dLTCG10
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Tax).Text = Math.Round(dLTCG10 * 0.1)
            M = M + 1

        End If
        If dLTCG20 > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Description).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Rate).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.AmountOn).Text = dLTCG20
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Tax).Text = Math.Round(dLTCG20 * 0.2)
            M = M + 1

        End If

        strsql = "select * from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                ' Descriptions must match exactly. Both the income and the stored tax are kept,
                ' but only the stored tax decides whether the row gets computed values.
                If dt1.Rows(intM)("Description").ToString = "STCG Taxable@15%" Then
                    STCGIncome = Val(dt1.Rows(intM)("Income").ToString)
                    STCGTax = Val(dt1.Rows(intM)("Tax").ToString)

                ElseIf dt1.Rows(intM)("Description").ToString = "Winning Receipts" Then
                    WRIncome = Val(dt1.Rows(intM)("Income").ToString)
                    WRTax = Val(dt1.Rows(intM)("Tax").ToString)

                End If

            Next

        End If
        ' The choice depends on the stored tax, but the written tax is 15% of the income, rounded.
        If STCGTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Description).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Rate).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.AmountOn).Text = STCGIncome
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Tax).Text = Math.Round(STCGIncome * 0.15)
            M = M + 1

        Else
            ' Without STCG tax, the row keeps the description and rate with a tax of 0, and its
            ' AmountOn cell is not written here.
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Description).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Rate).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Tax).Text = STCGIncome
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Tax).Text = 0
            M = M + 1

        End If
        ' The winnings row appears only when the stored tax is positive, at a rate of 30% of the
        ' income.
        If WRTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Description).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Rate).Text = 0.3
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.AmountOn).Text = WRIncome
            sprIncChargebleIT3_Sheet1.Cells(M, enumScheduleIT3.Tax).Text = Math.Round(WRIncome * 0.3)
            M = M + 1

        End If
        ' The totals sum columns 2 and 3 over NonEmptyRowCount rows, and Val treats blank cells as
        ' 0. Example: rows (250000, 25000) and a 111A row with no amount and tax 0 give totals of
        ' 250000 and 25000.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""

        For M = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(M, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(M, 3).Value)
        Next
' Errors are logged under this procedure's name, and rows written before the failure stay in the
' sheet.
EXIT1:
        Exit Sub
ERR1:
        ClsError.LogError("frmITR2 - FillScheduleSI")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub


End Class
