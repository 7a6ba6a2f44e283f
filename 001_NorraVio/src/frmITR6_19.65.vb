' Loads one assessee's saved company-status data for the current assessment year from four tables
' into this form's grids and controls. Every query filters on intAssesseeNo and strAY, so both
' must be set before this runs. Holding and subsidiary rows fill their grids in table order, and
' the single nature-of-business row fills fixed cells and combo boxes. Owner rows are routed by
' OwnerType into three grids, each with its own row counter. Grids grow one row at a time, and
' cells past the loaded rows are left as they are.
Imports Microsoft.Office.Interop
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub FillHoldingStatus_NatureOfCompany()
        ' These Short counters start at zero by Visual Basic default and track the next free row
        ' in each owner grid, independent of the loop index RCount.
        Dim intRow As Short
        Dim intRowImme As Short
        Dim intRowUltimateParent As Short
        Dim dt As New DataTable

        ' The assessee number goes in unquoted as a number, while the year text has each single
        ' quote doubled before it is wrapped in quotes, so a value such as O'x is sent as 'O''x'.
        strsql = "select * from HoldingStatus  where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        dt = Connect.GetTable(strsql)

        Dim RCount As Integer
        For RCount = 0 To dt.Rows.Count - 1
            ' The check keeps at least one empty row below the row being filled: with RowCount 1,
            ' row 0 raises it to 2 and row 1 raises it to 3. A grid that already has more rows
            ' than needed is not shrunk.
            If RCount >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                sprHoldingStatus_Sheet1.RowCount += 1
            End If
            sprHoldingStatus_Sheet1.Cells(RCount, 0).Text = dt.Rows(RCount).Item("PAN").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 1).Text = dt.Rows(RCount).Item("HoldingName").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 2).Text = dt.Rows(RCount).Item("HoldingAdd").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 3).Text = dt.Rows(RCount).Item("City").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 4).Text = dt.Rows(RCount).Item("State").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 5).Text = dt.Rows(RCount).Item("Pin").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 6).Text = dt.Rows(RCount).Item("ShareHeld").ToString
            sprHoldingStatus_Sheet1.Cells(RCount, 7).Text = dt.Rows(RCount).Item("CountryName").ToString
            ' Column 7 keeps the full country text; only when it holds a dash does column 8 get
            ' the trimmed piece after the first dash, so "ABC - 12" gives "12". Pieces after a
            ' second dash are dropped, and without a dash column 8 is not touched.
            If sprHoldingStatus_Sheet1.Cells(RCount, 7).Text.Contains("-") Then
                sprHoldingStatus_Sheet1.Cells(RCount, 8).Text = Trim(Split(sprHoldingStatus_Sheet1.Cells(RCount, 7).Text, "-")(1))
            End If
            sprHoldingStatus_Sheet1.Cells(RCount, 9).Text = dt.Rows(RCount).Item("ZipCode").ToString
        Next

        ' The subsidiary table is read with the same column names as the holding table, including
        ' HoldingName and HoldingAdd, and fills the same ten columns in the same order.
        strsql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        dt.Clear()
        dt = Connect.GetTable(strsql)

        For RCount = 0 To dt.Rows.Count - 1
            If RCount >= sprSubsidaryStatus_Sheet1.RowCount - 1 Then
                sprSubsidaryStatus_Sheet1.RowCount += 1
            End If
            sprSubsidaryStatus_Sheet1.Cells(RCount, 0).Text = dt.Rows(RCount).Item("PAN").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 1).Text = dt.Rows(RCount).Item("HoldingName").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 2).Text = dt.Rows(RCount).Item("HoldingAdd").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 3).Text = dt.Rows(RCount).Item("City").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 4).Text = dt.Rows(RCount).Item("State").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 5).Text = dt.Rows(RCount).Item("Pin").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 6).Text = dt.Rows(RCount).Item("ShareHeld").ToString
            sprSubsidaryStatus_Sheet1.Cells(RCount, 7).Text = dt.Rows(RCount).Item("CountryName").ToString
            If sprSubsidaryStatus_Sheet1.Cells(RCount, 7).Text.Contains("-") Then
                sprSubsidaryStatus_Sheet1.Cells(RCount, 8).Text = Trim(Split(sprSubsidaryStatus_Sheet1.Cells(RCount, 7).Text, "-")(1))
            End If
            sprSubsidaryStatus_Sheet1.Cells(RCount, 9).Text = dt.Rows(RCount).Item("ZipCode").ToString
        Next

        dt = New DataTable

        strsql = "Select * from CompanyNatureAndBusiness where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dt.Clear()
        dt = Connect.GetTable(strsql)

        ' Only the first returned row is used. If the table has no row for this assessee and year,
        ' the cells and controls keep whatever they held before.
        If dt.Rows.Count > 0 Then
            ' Rows 0 to 10 of column 1 are each tied to one field by position, so inserting or
            ' reordering rows in this sheet would put flags against the wrong rows.
            sprNatureOFCompany_Sheet1.Cells(0, 1).Text = dt.Rows(0).Item("IsPublicSectorCpy").ToString
            sprNatureOFCompany_Sheet1.Cells(1, 1).Text = dt.Rows(0).Item("IsCpyOwnedByRBI").ToString
            sprNatureOFCompany_Sheet1.Cells(2, 1).Text = dt.Rows(0).Item("IsCpyNotLessThan40Per").ToString
            sprNatureOFCompany_Sheet1.Cells(3, 1).Text = dt.Rows(0).Item("IsPublicSectorCpy3").ToString
            sprNatureOFCompany_Sheet1.Cells(4, 1).Text = dt.Rows(0).Item("IsBankingCpy").ToString
            sprNatureOFCompany_Sheet1.Cells(5, 1).Text = dt.Rows(0).Item("IsRandDRegisteredCpy").ToString
            sprNatureOFCompany_Sheet1.Cells(6, 1).Text = dt.Rows(0).Item("isNonBankingFinInst").ToString
            sprNatureOFCompany_Sheet1.Cells(7, 1).Text = dt.Rows(0).Item("CompanyUnlistedFlag").ToString
            sprNatureOFCompany_Sheet1.Cells(8, 1).Text = dt.Rows(0).Item("CompanySH1Flag").ToString
            sprNatureOFCompany_Sheet1.Cells(9, 1).Text = dt.Rows(0).Item("CompanyAL1Flag").ToString
            sprNatureOFCompany_Sheet1.Cells(10, 1).Text = dt.Rows(0).Item("CompanyAL2Flag").ToString
            ' Combo boxes receive the stored text directly, so the saved value must match the
            ' combo's text form to show as expected.
            cbo90A1.Text = dt.Rows(0).Item("ResidentSec90").ToString
            cboRegistratedLaw.Text = dt.Rows(0).Item("RegistratedLaw").ToString
            cboIAS.Text = dt.Rows(0).Item("FinancialStmtFlag").ToString
            cboIsIfsc.Text = dt.Rows(0).Item("IsIfsc").ToString
            cboSec581AFlag.Text = dt.Rows(0).Item("Sec581AFlag").ToString
            cboStartUpDPIITFlag.Text = dt.Rows(0).Item("StartUpDPIITFlag").ToString
            txtRecgnNumAllottedByDPIIT.Text = dt.Rows(0).Item("RecgnNumAllottedByDPIIT").ToString
            cboInterMinisterialCertFlag.Text = dt.Rows(0).Item("InterMinisterialCertFlag").ToString
            txtCertificationNumber.Text = dt.Rows(0).Item("InterMinisterialCert").ToString
            cboForm2AccordPara5DPIITFlag.Text = dt.Rows(0).Item("Form2AccordPara5DPIITFlag").ToString
            ' The stored value is assigned as its ToString text, so what the masked box shows
            ' depends on the form in which the value comes back from the table.
            mskDateOfFilingForm2.Text = dt.Rows(0).Item("DateOfFilingForm2").ToString
        End If

        ' Ordering by OwnerType and then RowNo keeps each owner type together and puts its rows
        ' into the grid in their saved RowNo order.
        strsql = "select * from OwnerInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' order by OwnerType,RowNo "
        dt.Clear()
        dt = New DataTable
        dt = Connect.GetTable(strsql)

        For RCount = 0 To dt.Rows.Count - 1
            ' Only the three listed OwnerType values are placed; a row with any other value is
            ' skipped and advances no counter.
            Select Case dt.Rows(RCount).Item("OwnerType").ToString
                Case "BeneficialOwner"
                    ' The same grow-by-one rule as the holding grid is applied, but against
                    ' intRow, since RCount counts rows of all owner types together.
                    If intRow >= sprOwnership_Sheet1.RowCount - 1 Then
                        sprOwnership_Sheet1.RowCount += 1
                    End If
                    sprOwnership_Sheet1.Cells(intRow, 0).Text = dt.Rows(RCount).Item("OwnerName").ToString
                    sprOwnership_Sheet1.Cells(intRow, 1).Text = dt.Rows(RCount).Item("OwnerPAN").ToString
                    sprOwnership_Sheet1.Cells(intRow, 2).Text = dt.Rows(RCount).Item("OwnerAdd").ToString
                    sprOwnership_Sheet1.Cells(intRow, 3).Text = dt.Rows(RCount).Item("OwnerCity").ToString
                    sprOwnership_Sheet1.Cells(intRow, 4).Text = dt.Rows(RCount).Item("OwnerState").ToString
                    sprOwnership_Sheet1.Cells(intRow, 5).Text = dt.Rows(RCount).Item("OwnerPin").ToString
                    sprOwnership_Sheet1.Cells(intRow, 6).Text = dt.Rows(RCount).Item("OwnerShare").ToString
                    ' For beneficial owners the country text is split on the first dash into
                    ' columns 7 and 8, so "ABC - 12" gives "ABC" and "12". Without a dash both
                    ' columns stay unfilled.
                    If dt.Rows(RCount).Item("OwnerCountry").ToString.Contains("-") Then
                        Dim OwnerCountry As String = dt.Rows(RCount).Item("OwnerCountry").ToString
                        sprOwnership_Sheet1.Cells(intRow, 7).Text = Trim(Split(OwnerCountry, "-")(0))
                        sprOwnership_Sheet1.Cells(intRow, 8).Text = Trim(Split(OwnerCountry, "-")(1))
                    End If
                    sprOwnership_Sheet1.Cells(intRow, 9).Text = dt.Rows(RCount).Item("OwnerZip").ToString
                    intRow += 1
                Case "ImmediateParent"

                    ' Immediate-parent rows use intRowImme, so their first row lands at grid row 0
                    ' even if beneficial-owner rows came earlier in the result.
                    If intRowImme >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1 Then
                        sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
                    End If
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 0).Text = dt.Rows(RCount).Item("OwnerName").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 1).Text = dt.Rows(RCount).Item("OwnerAdd").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 2).Text = dt.Rows(RCount).Item("OwnerCity").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 3).Text = dt.Rows(RCount).Item("OwnerState").ToString
                    ' Unlike the beneficial-owner grid, the parent grids store the whole
                    ' OwnerCountry text in one column, and their column order differs, with name
                    ' first and PAN at column 8.
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 4).Text = dt.Rows(RCount).Item("OwnerCountry").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 5).Text = dt.Rows(RCount).Item("OwnerPin").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 6).Text = dt.Rows(RCount).Item("OwnerZip").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 7).Text = dt.Rows(RCount).Item("OwnerConRes").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 8).Text = dt.Rows(RCount).Item("OwnerPAN").ToString
                    sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(intRowImme, 9).Text = dt.Rows(RCount).Item("OwnerTIN").ToString
                    intRowImme += 1
                Case "UltimateParent"

                    ' Ultimate-parent rows follow the same column layout and growth rule as the
                    ' immediate-parent grid, counted by intRowUltimateParent.
                    If intRowUltimateParent >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1 Then
                        sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
                    End If
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 0).Text = dt.Rows(RCount).Item("OwnerName").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 1).Text = dt.Rows(RCount).Item("OwnerAdd").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 2).Text = dt.Rows(RCount).Item("OwnerCity").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 3).Text = dt.Rows(RCount).Item("OwnerState").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 4).Text = dt.Rows(RCount).Item("OwnerCountry").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 5).Text = dt.Rows(RCount).Item("OwnerPin").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 6).Text = dt.Rows(RCount).Item("OwnerZip").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 7).Text = dt.Rows(RCount).Item("OwnerConRes").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 8).Text = dt.Rows(RCount).Item("OwnerPAN").ToString
                    sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(intRowUltimateParent, 9).Text = dt.Rows(RCount).Item("OwnerTIN").ToString
                    intRowUltimateParent += 1
            End Select
        Next
        ' Only the last table, from the owner query, is disposed here.
        dt.Dispose()
    End Sub

End Class
