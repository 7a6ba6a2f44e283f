' Loads the assessee's donation records for the current assessment year and spreads them across
' four donation grids on the form, one per group of recipient names. FillDonations runs the query
' through Connect.GetTable, sorts each row by its strDonation text with a Select Case, and writes
' eight fields into the next free row of the matching grid. A grid grows by one row when needed.
' Each grid keeps its own row counter, so the grids fill independently from their top row. Once
' every row is placed, the four grids' Change handlers are called so their follow-up code runs
' against the new contents.
Option Strict Off
Option Explicit On
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Fill Donations"

    ''' <summary>
    ''' Takes no parameters: it reads intAssesseeNo and strAY, which must be set before it is
    ''' called, and writes the shared strsql.
    ''' </summary>
    Private Sub FillDonations()
        Dim dTable As DataTable
        Dim cnt As Integer
        ' These hold the next row to write in each grid. They start at 0, so a grid's earlier
        ' contents are overwritten from the top rather than appended to.
        Dim cntSpr80GARow As Integer = 0
        Dim cntSpr80GBRow As Integer = 0
        Dim cntSpr80GCRow As Integer = 0
        Dim cntSpr80GDRow As Integer = 0
        ' This empty table is replaced at once by the one Connect.GetTable returns.
        dTable = New DataTable
        ' The assessment year is quoted as text with any single quote doubled, so a value
        ' containing an apostrophe stays inside the literal. The assessee number goes in unquoted.
        strsql = "select * from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        ' strsql is not declared here, so it is shared state outside this method and keeps this
        ' query text afterwards.
        dTable = Connect.GetTable(strsql)

        If dTable.Rows.Count > 0 Then
            ' Rows are taken in the order GetTable returns them, and that order decides which grid
            ' row each record lands on.
            For cnt = 0 To dTable.Rows.Count - 1
                Dim ss As String
                ' A null strDonation becomes an empty string, which the first Case list includes,
                ' so such records go to spr80GA.
                ss = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("strDonation")) = True, "", dTable.Rows(cnt).Item("strDonation")))
                ' The recipient name must equal one of the listed strings exactly. A name found in
                ' none of the four lists matches no Case, and that record appears in no grid.
                Select Case ss
                    ' Fills spr80GA with the same eight-column layout the other three groups use.
                    ' Columns 0 to 5 take text, with null shown as blank. Columns 6 and 7 take the
                    ' donation and deductible amounts through Val, with null read as 0.
                    Case "National Defence Fund", "Maharashtra Chief Minister's Relief Fund", "Prime Minister's National Relief Fund", "Prime Minister's Armenia Earthquake Relief Fund", "National Foundation for Communal Harmony", "Approved University or Educational Institution of National Eminence", "Africa (Public Contribution-India) Fund", "Donations having no monitory ceiling", "Chief Minister Relief Fund", "Clean Ganga Fund", "", "National Children's Fund", "Zila Saksharta Samiti", "National Blood Transfusion Council and State Council for Blood Transfusion", "State Govt for the Medical Relief to the poor", "Central Welfare Fund of the Air Force", "Central Welfare Fund of the Indian Naval Benevolent", "Central Welfare Fund of the Army", "Andhra Pradesh Chief Minister Cyclone Relief Fund", "National Illness Assistance Fund", "Lieutenant Govt Relief Fund", "National Sport Fund", "National Cultural Fund", "Technology Development and Application Fund", "Swachh Bharat Kosh", "National fund for control of Drug Abuse"
                        'spr80GA
                        If cntSpr80GARow >= spr80GA_Sheet1.RowCount Then spr80GA_Sheet1.RowCount += 1
                        'Donation For
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 0).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationFor")) = True, "", dTable.Rows(cnt).Item("DonationFor")))
                        'Address 1
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 1).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("Address1")) = True, "", dTable.Rows(cnt).Item("Address1")))
                        'City
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 2).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("City")) = True, "", dTable.Rows(cnt).Item("City")))
                        'State
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 3).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("State")) = True, "", dTable.Rows(cnt).Item("State")))
                        'PinCode
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 4).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PinCode")) = True, "", dTable.Rows(cnt).Item("PinCode")))
                        'PAN
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 5).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PAN")) = True, "", dTable.Rows(cnt).Item("PAN")))
                        'DonationAmt
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 6).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationAmt")) = True, 0, dTable.Rows(cnt).Item("DonationAmt")))
                        'DonationDeductibleAmt
                        spr80GA_Sheet1.Cells(cntSpr80GARow, 7).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationDeductibleAmt")) = True, 0, dTable.Rows(cnt).Item("DonationDeductibleAmt")))
                        ' The counter advances only after the row is written, and the RowCount
                        ' check above grows the grid only when the counter has reached it.
                        ' Example: counter 2 with RowCount 2 gives RowCount 3, row 2 filled and
                        ' counter 3. With RowCount 5, row 2 is overwritten and the grid keeps 5
                        ' rows.
                        cntSpr80GARow += 1

                    ' These four recipient names go to spr80GB, which is filled the same way with
                    ' its own counter. Its rows therefore do not depend on how many records went
                    ' to spr80GA.
                    Case "Prime Minister's Drought Relief Fund", "Jawaharlal Nehru Memorial Fund", "Indira Gandhi Memorial Trust", "Rajiv Gandhi Foundation"
                        'spr80GB
                        If cntSpr80GBRow >= spr80GB_Sheet1.RowCount Then spr80GB_Sheet1.RowCount += 1
                        'Donation For
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 0).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationFor")) = True, "", dTable.Rows(cnt).Item("DonationFor")))
                        'Address 1
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 1).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("Address1")) = True, "", dTable.Rows(cnt).Item("Address1")))
                        'City
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 2).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("City")) = True, "", dTable.Rows(cnt).Item("City")))
                        'State
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 3).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("State")) = True, "", dTable.Rows(cnt).Item("State")))
                        'PinCode
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 4).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PinCode")) = True, "", dTable.Rows(cnt).Item("PinCode")))
                        'PAN
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 5).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PAN")) = True, "", dTable.Rows(cnt).Item("PAN")))
                        'DonationAmt
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 6).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationAmt")) = True, 0, dTable.Rows(cnt).Item("DonationAmt")))
                        'DonationDeductibleAmt
                        spr80GB_Sheet1.Cells(cntSpr80GBRow, 7).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationDeductibleAmt")) = True, 0, dTable.Rows(cnt).Item("DonationDeductibleAmt")))
                        cntSpr80GBRow += 1
                    ' Only this exact text sends a record to spr80GC; the 50% text below goes to
                    ' spr80GD instead.
                    Case "Donations deductible 100% of Qualifying amount"
                        'spr80GC
                        If cntSpr80GCRow >= spr80GC_Sheet1.RowCount Then spr80GC_Sheet1.RowCount += 1
                        'Donation For
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 0).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationFor")) = True, "", dTable.Rows(cnt).Item("DonationFor")))
                        'Address 1
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 1).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("Address1")) = True, "", dTable.Rows(cnt).Item("Address1")))
                        'City
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 2).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("City")) = True, "", dTable.Rows(cnt).Item("City")))
                        'State
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 3).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("State")) = True, "", dTable.Rows(cnt).Item("State")))
                        'PinCode
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 4).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PinCode")) = True, "", dTable.Rows(cnt).Item("PinCode")))
                        'PAN
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 5).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PAN")) = True, "", dTable.Rows(cnt).Item("PAN")))
                        'DonationAmt
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 6).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationAmt")) = True, 0, dTable.Rows(cnt).Item("DonationAmt")))
                        'DonationDeductibleAmt
                        spr80GC_Sheet1.Cells(cntSpr80GCRow, 7).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationDeductibleAmt")) = True, 0, dTable.Rows(cnt).Item("DonationDeductibleAmt")))
                        cntSpr80GCRow += 1
                    ' spr80GD receives records marked with the 50% text, again with its own
                    ' counter and the same one-row growth rule.
                    Case "Donations deductible 50% of Qualifying amount"
                        'spr80GD
                        If cntSpr80GDRow >= spr80GD_Sheet1.RowCount Then spr80GD_Sheet1.RowCount += 1
                        'Donation For
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 0).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationFor")) = True, "", dTable.Rows(cnt).Item("DonationFor")))
                        'Address 1
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 1).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("Address1")) = True, "", dTable.Rows(cnt).Item("Address1")))
                        'City
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 2).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("City")) = True, "", dTable.Rows(cnt).Item("City")))
                        'State
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 3).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("State")) = True, "", dTable.Rows(cnt).Item("State")))
                        'PinCode
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 4).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PinCode")) = True, "", dTable.Rows(cnt).Item("PinCode")))
                        'PAN
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 5).Text = CStr(IIf(IsDBNull(dTable.Rows(cnt).Item("PAN")) = True, "", dTable.Rows(cnt).Item("PAN")))
                        'DonationAmt
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 6).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationAmt")) = True, 0, dTable.Rows(cnt).Item("DonationAmt")))
                        'DonationDeductibleAmt
                        spr80GD_Sheet1.Cells(cntSpr80GDRow, 7).Value = Val(IIf(IsDBNull(dTable.Rows(cnt).Item("DonationDeductibleAmt")) = True, 0, dTable.Rows(cnt).Item("DonationDeductibleAmt")))
                        cntSpr80GDRow += 1
                End Select

            Next
        End If
        ' The Change handlers are called directly with Nothing for both sender and event
        ' arguments. They run even when the query returned no rows, in the order spr80GB, spr80GA,
        ' spr80GC, spr80GD.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub

#End Region
End Class
