' Loads the current assessee's donation rows for the selected assessment year and distributes them
' across four donation grids (80GA, 80GB, 80GC, 80GD) according to each row's category text. The
' query depends on the form-level fields intAssesseeNo and strAY, and it reuses the shared strsql
' variable and the Connect helper. After every row is placed, each grid's change handler is run so
' that anything derived from the grid contents is recomputed from the freshly loaded values.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.DataTable
Imports System.Math
Imports System.Convert
Imports System.Double
Imports System.DayOfWeek
Imports WORD = Microsoft.Office.Interop.Word
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Net.Mail

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Functions"

    ''' <summary>
    ''' Copies the donations into the four grids, one row per record, with eight columns: name,
    ''' address, city, state, pin code, PAN, amount and deductible amount.
    ''' </summary>
    Private Sub FillDonations()
        Dim dt4 As New DataTable
        ' a, b, c and d are the next free row index in the 80GA, 80GB, 80GC and 80GD grids. Each
        ' one advances only when a record is written to its own grid.
        Dim i, a, b, c, d As Integer
        Dim strtext As String
        a = 0
        b = 0
        c = 0
        d = 0
        ' The assessee number is inserted unquoted as a number. Each single quote in strAY is
        ' doubled so that the SQL string literal stays closed.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dt4 = Connect.GetTable(strsql)
        ' With no matching rows the loop is skipped, but the four change handlers below still run.
        If dt4.Rows.Count > 0 Then
            For i = 0 To dt4.Rows.Count - 1
                ' A null category becomes an empty string, which the first Case list matches. Such
                ' records therefore land in the 80GA grid.
                strtext = IIf(IsDBNull(dt4.Rows(i)("strDonation")), "", dt4.Rows(i)("strDonation"))
                Select Case strtext
                    ' Only exact matches against these texts pick a grid. A category that appears
                    ' in none of the four Case lists has no Case Else, so the record is skipped
                    ' and no grid row is used.
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        ' A grid grows by a single row only when the write index reaches its
                        ' current row count. For example, a grid with 3 rows and a = 3 becomes 4
                        ' rows and row 3 is filled. Rows that already exist are overwritten in
                        ' place.
                        If a >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        spr80GA_Sheet1.Cells(a, 0).Text = IIf(IsDBNull(dt4.Rows(i)("DonationFor")), "", dt4.Rows(i)("DonationFor"))
                        spr80GA_Sheet1.Cells(a, 1).Text = IIf(IsDBNull(dt4.Rows(i)("Address1")), "", dt4.Rows(i)("Address1"))
                        spr80GA_Sheet1.Cells(a, 2).Text = IIf(IsDBNull(dt4.Rows(i)("City")), "", dt4.Rows(i)("City"))
                        spr80GA_Sheet1.Cells(a, 3).Text = IIf(IsDBNull(dt4.Rows(i)("State")), "", dt4.Rows(i)("State"))
                        spr80GA_Sheet1.Cells(a, 4).Text = IIf(IsDBNull(dt4.Rows(i)("PinCode")), "", dt4.Rows(i)("PinCode"))
                        spr80GA_Sheet1.Cells(a, 5).Text = IIf(IsDBNull(dt4.Rows(i)("PAN")), "", dt4.Rows(i)("PAN"))
                        ' Null amounts become 0, and Val parses the leading numeric part of the
                        ' stored value. For example, "1500" gives 1500. The two amount columns are
                        ' set through Value, while the text columns are set through Text.
                        spr80GA_Sheet1.Cells(a, 6).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationAmt")), 0, dt4.Rows(i)("DonationAmt")))
                        spr80GA_Sheet1.Cells(a, 7).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationDeductibleAmt")), 0, dt4.Rows(i)("DonationDeductibleAmt")))
                        a += 1
                    ' These four funds go to the 80GB grid and advance b, using the same column
                    ' layout as 80GA.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        If b >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        spr80GB_Sheet1.Cells(b, 0).Text = IIf(IsDBNull(dt4.Rows(i)("DonationFor")), "", dt4.Rows(i)("DonationFor"))
                        spr80GB_Sheet1.Cells(b, 1).Text = IIf(IsDBNull(dt4.Rows(i)("Address1")), "", dt4.Rows(i)("Address1"))
                        spr80GB_Sheet1.Cells(b, 2).Text = IIf(IsDBNull(dt4.Rows(i)("City")), "", dt4.Rows(i)("City"))
                        spr80GB_Sheet1.Cells(b, 3).Text = IIf(IsDBNull(dt4.Rows(i)("State")), "", dt4.Rows(i)("State"))
                        spr80GB_Sheet1.Cells(b, 4).Text = IIf(IsDBNull(dt4.Rows(i)("PinCode")), "", dt4.Rows(i)("PinCode"))
                        spr80GB_Sheet1.Cells(b, 5).Text = IIf(IsDBNull(dt4.Rows(i)("PAN")), "", dt4.Rows(i)("PAN"))
                        spr80GB_Sheet1.Cells(b, 6).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationAmt")), 0, dt4.Rows(i)("DonationAmt")))
                        spr80GB_Sheet1.Cells(b, 7).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationDeductibleAmt")), 0, dt4.Rows(i)("DonationDeductibleAmt")))
                        b += 1
                    ' The 100% qualifying category has its own grid, 80GC, tracked by c.
                    Case "Donations deductible 100% of Qualifying amount"
                        If c >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        spr80GC_Sheet1.Cells(c, 0).Text = IIf(IsDBNull(dt4.Rows(i)("DonationFor")), "", dt4.Rows(i)("DonationFor"))
                        spr80GC_Sheet1.Cells(c, 1).Text = IIf(IsDBNull(dt4.Rows(i)("Address1")), "", dt4.Rows(i)("Address1"))
                        spr80GC_Sheet1.Cells(c, 2).Text = IIf(IsDBNull(dt4.Rows(i)("City")), "", dt4.Rows(i)("City"))
                        spr80GC_Sheet1.Cells(c, 3).Text = IIf(IsDBNull(dt4.Rows(i)("State")), "", dt4.Rows(i)("State"))
                        spr80GC_Sheet1.Cells(c, 4).Text = IIf(IsDBNull(dt4.Rows(i)("PinCode")), "", dt4.Rows(i)("PinCode"))
                        spr80GC_Sheet1.Cells(c, 5).Text = IIf(IsDBNull(dt4.Rows(i)("PAN")), "", dt4.Rows(i)("PAN"))
                        spr80GC_Sheet1.Cells(c, 6).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationAmt")), 0, dt4.Rows(i)("DonationAmt")))
                        spr80GC_Sheet1.Cells(c, 7).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationDeductibleAmt")), 0, dt4.Rows(i)("DonationDeductibleAmt")))
                        c += 1
                    ' The 50% qualifying category goes to the 80GD grid, tracked by d.
                    Case "Donations deductible 50% of Qualifying amount"
                        If d >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        spr80GD_Sheet1.Cells(d, 0).Text = IIf(IsDBNull(dt4.Rows(i)("DonationFor")), "", dt4.Rows(i)("DonationFor"))
                        spr80GD_Sheet1.Cells(d, 1).Text = IIf(IsDBNull(dt4.Rows(i)("Address1")), "", dt4.Rows(i)("Address1"))
                        spr80GD_Sheet1.Cells(d, 2).Text = IIf(IsDBNull(dt4.Rows(i)("City")), "", dt4.Rows(i)("City"))
                        spr80GD_Sheet1.Cells(d, 3).Text = IIf(IsDBNull(dt4.Rows(i)("State")), "", dt4.Rows(i)("State"))
                        spr80GD_Sheet1.Cells(d, 4).Text = IIf(IsDBNull(dt4.Rows(i)("PinCode")), "", dt4.Rows(i)("PinCode"))
                        spr80GD_Sheet1.Cells(d, 5).Text = IIf(IsDBNull(dt4.Rows(i)("PAN")), "", dt4.Rows(i)("PAN"))
                        spr80GD_Sheet1.Cells(d, 6).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationAmt")), 0, dt4.Rows(i)("DonationAmt")))
                        spr80GD_Sheet1.Cells(d, 7).Value = Val(IIf(IsDBNull(dt4.Rows(i)("DonationDeductibleAmt")), 0, dt4.Rows(i)("DonationDeductibleAmt")))
                        d += 1
                End Select
            Next
        End If
        ' The change handlers are called directly with Nothing for both sender and event
        ' arguments, so they run here even though the user edited no cell. They are invoked once
        ' each, with 80GB first, after all grids are filled.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub
#End Region

End Class
