' Loads an assessee's saved figures from database tables into the form's spread sheets:
' profit-and-loss detail lines, the house-property schedule with its co-owner and tenant grids and
' arrears rent, and the AMT credit and AMT schedules. Each query is built from the form fields
' intAssesseeNo and strAY or strFY, run through Connect.GetTable, and its rows are copied cell by
' cell. The form-level strsql and dt1 are shared scratch fields that each loader overwrites. After
' filling, the loaders call HPCalculation or the sheets' Change handlers so dependent cells are
' recomputed from the loaded inputs. The two longer loaders send any runtime error to ClsError for
' logging and reporting, then leave without finishing.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.KeyboardMap
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the given sheet with the FinAmountDetails rows whose Header matches strPLDetails:
    ''' description in column 0 and amount in column 1, one row per record.
    ''' </summary>
    Private Sub FillsprPL1Details(ByVal strPLDetails As String, ByVal sprSpreadSheet As SheetView)
        ' Wipes the existing contents first, so a shorter result leaves no stale rows from an
        ' earlier fill.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)
        strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & strFY.ToString() & "' AND Header='" & strPLDetails.ToString() & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' Grows the sheet once the fill reaches its last row, so one spare row always stays
            ' below the data; with 3 rows and 5 records, rows are added at i = 2, 3 and 4.
            If i >= sprSpreadSheet.Rows.Count - 1 Then
                sprSpreadSheet.Rows.Count += 1
            End If
            sprSpreadSheet.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i)("Discription").ToString()), "", dt.Rows(i)("Discription").ToString())
            sprSpreadSheet.Cells(i, 1).Value = IIf(IsDBNull(dt.Rows(i)("Amount")), "", dt.Rows(i)("Amount"))
        Next
    End Sub
    Private Sub FillScheduleHP()
        On Error GoTo L1
        Dim dtHDesc As New DataTable
        Dim drHDesc As DataRow
        Dim dblHPAnnualLetoutValue As Double
        Dim strPercentage As String
        ' Ordering by SrNo fixes which property lands in which column, so the same assessee always
        ' loads in the same column order.
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString() & " And AY = '" & strAY & "' order by SrNo"
        dtHDesc.Clear()
        dtHDesc = Connect.GetTable(strsql)
        ' Clearing starts at column 1 because each property occupies column i + 1; column 0 is
        ' left untouched.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)

        If dtHDesc.Rows.Count > 0 Then
            For i = 0 To dtHDesc.Rows.Count - 1
                ' When property i + 1 would fall at or beyond the last column, HPAdvanceNext is
                ' called before any cell of that column is written.
                If (i + 1) >= sprHouseProperty_Sheet1.ColumnCount Then
                    Call HPAdvanceNext()
                End If
                dblHPAnnualLetoutValue = 0
                drHDesc = dtHDesc.Rows(i)
                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(IsDBNull(drHDesc("Address")), "", drHDesc("Address"))
                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(IsDBNull(drHDesc("City")), "", drHDesc("City"))
                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(IsDBNull(drHDesc("State")), "", drHDesc("State"))
                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(IsDBNull(drHDesc("Pin")), "", drHDesc("Pin"))
                sprHouseProperty_Sheet1.Cells(4, i + 1).Value = IIf(IsDBNull(drHDesc("IsPropertyCoOwned")), False, drHDesc("IsPropertyCoOwned"))
                ' The stored share may carry a percent sign; "50%" becomes "50" and then 0.5 in
                ' row 5.
                strPercentage = IIf(IsDBNull(drHDesc("YourPercentage")), 0, drHDesc("YourPercentage"))
                strPercentage = strPercentage.Replace("%", "").Trim
                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(strPercentage) / 100
                ' If the co-owned flag is false or blank, the share is forced to 1 so the property
                ' is treated as wholly owned.
                If sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "" Then
                    sprHouseProperty_Sheet1.Cells(5, i + 1).Value = 1
                End If
                ' A positive let-out percentage takes priority over self-occupied; if neither is
                ' positive, row 6 stays blank from the earlier clear.
                If IIf(IsDBNull("PercentLetOut"), 0, Val(drHDesc("PercentLetOut"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let Out"
                ElseIf IIf(IsDBNull("PercentSO"), 0, Val(drHDesc("PercentSO"))) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                End If
                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(IsDBNull(drHDesc("RentReceived")), "", drHDesc("RentReceived"))
                dblHPAnnualLetoutValue = IIf(IsDBNull(drHDesc("AnnualLatableValue")), 0, drHDesc("AnnualLatableValue"))
                ' Row 9 keeps the larger of rent received and annual letable value; rent 100000
                ' with a letable value of 120000 stores 120000.
                If dblHPAnnualLetoutValue > Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) Then
                    sprHouseProperty_Sheet1.Cells(9, i + 1).Value = dblHPAnnualLetoutValue
                End If
                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = IIf(IsDBNull(drHDesc("MunicipalTax")), "", drHDesc("MunicipalTax"))
                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = IIf(IsDBNull(drHDesc("TotalDeduction")), "", drHDesc("TotalDeduction"))
                ' Recomputes this property's column right away, using the values just written into
                ' it.
                HPCalculation(i + 1)
            Next
            ' Raises the sheet's change handler with a synthetic event for row 0, column 1 so the
            ' sheet-wide figures are rebuilt after all columns are loaded.
            sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
        End If

        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " And AY = '" & strAY & "'"
        dtHDesc.Clear()
        dtHDesc = Connect.GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        If dtHDesc.Rows.Count > 0 Then
            For i = 0 To dtHDesc.Rows.Count - 1
                ' Co-owner rows are added one at a time as the record count passes the current row
                ' count; the HPNo in column 0 links each co-owner to a property.
                If i >= sprITR2CoOwnerProp_Sheet1.RowCount Then
                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                End If
                drHDesc = dtHDesc.Rows(i)
                sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(drHDesc("HPNo")), "", drHDesc("HPNo"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(drHDesc("NameOfCowner")), "", drHDesc("NameOfCowner"))
                sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(drHDesc("PANOfCowner")), "", drHDesc("PANOfCowner"))
                strPercentage = IIf(IsDBNull(drHDesc("SharePercent")), 0, drHDesc("SharePercent"))
                strPercentage = strPercentage.Replace("%", "").Trim
                ' Same percent-sign stripping and division by 100 as the property share, but
                ' written as text.
                sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = Val(strPercentage) / 100
            Next
        End If

        'Tenant Details
        strsql = "select * from HPTenantDetails where AssesseeNo='" & (intAssesseeNo.ToString) & "' and AY='" & strAY & "'"
        dtHDesc.Clear()
        dtHDesc = Connect.GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        If dtHDesc.Rows.Count > 0 Then
            For i = 0 To dtHDesc.Rows.Count - 1
                ' Tenant grid grows the same way as the co-owner grid.
                If i >= sprTenantDetails_Sheet1.RowCount Then
                    sprTenantDetails_Sheet1.RowCount += 1
                End If
                drHDesc = dtHDesc.Rows(i)
                sprTenantDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(drHDesc("HPNo")), "", drHDesc("HPNo"))
                sprTenantDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(drHDesc("NameOfTenant")), "", drHDesc("NameOfTenant"))
                sprTenantDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(drHDesc("PANOfTenant")), "", drHDesc("PANOfTenant"))
            Next
        End If

        ' Only the first row's ArrearsRent is shown; if there is no row, the text box keeps
        ' whatever it held.
        strsql = "Select UnrealisedRent,ArrearsRent from HPOtherDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            txtArrearRent25B.Text = dt1.Rows(0)("ArrearsRent").ToString
        End If

' Normal exit point; the error handler resumes here so the method never continues past a failure.
Line1:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR517 - FillScheduleHP")
        Call ClsError.ReportErrors()
        Resume Line1
    End Sub
    ''' <summary>
    ''' Fills the AMT credit schedule (rows 7 to 12 for credit years 2012-13 to 2017-18) and the AMT
    ''' deduction rows, then triggers both sheets' recalculation.
    ''' </summary>
    Private Sub FillAMTCITR5FromComputation()
        On Error GoTo L1
        Dim dtTaxCredit As New DataTable
        Dim lngCurrentADD As Long
        Dim lngPreviousADD As Long
        Dim intCol As Integer
        Dim strColValue As String
        ' Credit rows are loaded only when row 0 of dtTaxDetails shows a positive tax credit;
        ' otherwise the schedule keeps its current values, but both Change handlers still run.
        If Val(dtTaxDetails.Rows(0)("TaxCredit").ToString) > 0 Then
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' Order by CreditAY"
            dtTaxCredit = Connect.GetTable(strsql)
            If dtTaxCredit.Select("CreditAY='2017-18'").Length > 0 Then
                sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dtTaxCredit.Select("CreditAY='2017-18'")(0)("TaxBookProfit")), 0, dtTaxCredit.Select("CreditAY='2017-18'")(0)("TaxBookProfit")))
                sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dtTaxCredit.Select("CreditAY='2017-18'")(0)("TaxTaxableIncome")), 0, dtTaxCredit.Select("CreditAY='2017-18'")(0)("TaxTaxableIncome")))
                ' Taxable income above book profit puts the excess in (2,5); the other way round
                ' puts it in (11,1). Book 800 and taxable 500 give (11,1) = 300, but a 2016-17 row
                ' handled in the loop later overwrites (11,1).
                If Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC_Sheet1.Cells(11, 1).Value = 0
                Else
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC_Sheet1.Cells(11, 1).Value = Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(1, 5).Value)
                End If
            End If

            ' The CreditAY order from the query matters: each year's set-off is spread across rows
            ' already filled for earlier years.
            lngCurrentADD = 0
            For i = 0 To dtTaxCredit.Rows.Count - 1
                strColValue = dtTaxCredit.Rows(i)("CreditAY").ToString()
                Select Case strColValue
                    Case "2012-13"
                        ' The oldest year takes its set-off directly into column 2 with no
                        ' spreading.
                        sprSchAMTC_Sheet1.Cells(7, 1).Value = Val(dtTaxCredit.Rows(i)("AmountCredit").ToString())
                        sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(dtTaxCredit.Rows(i)("Setoff").ToString())
                    Case "2013-14"
                        sprSchAMTC_Sheet1.Cells(8, 1).Value = Val(dtTaxCredit.Rows(i)("AmountCredit").ToString())
                        ' Val returns a Double; storing it in a Long rounds it to a whole number.
                        lngCurrentADD = Val(dtTaxCredit.Rows(i)("Setoff").ToString())
                        If Val(sprSchAMTC_Sheet1.Cells(7, 3).Value) > 0 Then
                            lngPreviousADD = Val(sprSchAMTC_Sheet1.Cells(7, 3).Value)
                            If lngPreviousADD > lngCurrentADD Then
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + lngCurrentADD
                            Else
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + lngPreviousADD
                            End If
                        End If
                    Case "2014-15"
                        sprSchAMTC_Sheet1.Cells(9, 1).Value = Val(dtTaxCredit.Rows(i)("AmountCredit").ToString())
                        lngCurrentADD = Val(dtTaxCredit.Rows(i)("Setoff").ToString())
                        ' Spreads this year's set-off over rows 7 and 8, oldest first, capping
                        ' each at that row's column 3 value as it now stands on the sheet. Set-off
                        ' 100 with column 3 values 60 and 80 adds 60 to row 7 and the remaining 40
                        ' to row 8.
                        For intCol = 7 To 8
                            If Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value) > 0 Then
                                lngPreviousADD = Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value)
                                If lngPreviousADD > lngCurrentADD Then
                                    sprSchAMTC_Sheet1.Cells(intCol, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 2).Value) + lngCurrentADD
                                    lngCurrentADD = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intCol, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 2).Value) + lngPreviousADD
                                    lngCurrentADD = lngCurrentADD - lngPreviousADD
                                End If
                            End If
                        Next
                    Case "2015-16"
                        sprSchAMTC_Sheet1.Cells(10, 1).Value = Val(dtTaxCredit.Rows(i)("AmountCredit").ToString())
                        lngCurrentADD = Val(dtTaxCredit.Rows(i)("Setoff").ToString())
                        ' Same oldest-first spreading as above, now over rows 7 to 9.
                        For intCol = 7 To 9
                            If Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value) > 0 Then
                                lngPreviousADD = Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value)
                                If lngPreviousADD > lngCurrentADD Then
                                    sprSchAMTC_Sheet1.Cells(intCol, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 2).Value) + lngCurrentADD
                                    lngCurrentADD = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intCol, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 2).Value) + lngPreviousADD
                                    lngCurrentADD = lngCurrentADD - lngPreviousADD
                                End If
                            End If
                        Next
                    Case "2016-17"
                        sprSchAMTC_Sheet1.Cells(11, 1).Value = Val(dtTaxCredit.Rows(i)("AmountCredit").ToString())
                        lngCurrentADD = Val(dtTaxCredit.Rows(i)("Setoff").ToString())
                        ' Same spreading over rows 7 to 10.
                        For intCol = 7 To 10
                            If Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value) > 0 Then
                                lngPreviousADD = Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value)
                                If lngPreviousADD > lngCurrentADD Then
                                    sprSchAMTC_Sheet1.Cells(intCol, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 2).Value) + lngCurrentADD
                                    lngCurrentADD = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intCol, 2).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 2).Value) + lngPreviousADD
                                    lngCurrentADD = lngCurrentADD - lngPreviousADD
                                End If
                            End If
                        Next
                    Case "2017-18"
                        sprSchAMTC_Sheet1.Cells(12, 1).Value = Val(dtTaxCredit.Rows(i)("AmountCredit").ToString())
                        ' For 2017-18 the roles swap: lngPreviousADD holds the remaining set-off,
                        ' and the amounts go into column 4 instead of column 2.
                        lngPreviousADD = Val(dtTaxCredit.Rows(i)("Setoff").ToString())
                        For intCol = 7 To 11
                            If Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value) > 0 Then
                                lngCurrentADD = Val(sprSchAMTC_Sheet1.Cells(intCol, 3).Value)
                                If lngCurrentADD > lngPreviousADD Then
                                    sprSchAMTC_Sheet1.Cells(intCol, 4).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 4).Value) + lngPreviousADD
                                    lngPreviousADD = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intCol, 4).Value = Val(sprSchAMTC_Sheet1.Cells(intCol, 4).Value) + lngCurrentADD
                                    lngPreviousADD = lngPreviousADD - lngCurrentADD
                                End If
                            End If
                        Next
                End Select
            Next
        End If
        ' Recalculates the credit schedule from everything loaded above, with no sender or event
        ' arguments.
        sprSchAMTC_Change(Nothing, Nothing)
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Every returned row writes the same three cells, so with several rows the last one
            ' wins.
            For intM = 0 To dt1.Rows.Count - 1
                sprSCHAMT_Sheet1.Cells(2, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("DeductionChapVI")), 0, dt1.Rows(intM)("DeductionChapVI").ToString())
                sprSCHAMT_Sheet1.Cells(3, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("Deduction10A")), 0, dt1.Rows(intM)("Deduction10A").ToString())
                sprSCHAMT_Sheet1.Cells(4, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("Deduction35AD")), 0, dt1.Rows(intM)("Deduction35AD").ToString())
            Next
        End If
        ' Recalculates the AMT sheet after its three deduction inputs are set.
        sprSCHAMT_Change(Nothing, Nothing)
Line1:
        Exit Sub
L1:
        ' The logged label names frmITR5, not this class, so search logs by that text.
        Call ClsError.LogError("frmITR5 - FillAMTCITR5FromComputation")
        Call ClsError.ReportErrors()
        Resume Line1
    End Sub
End Class
