' Loads a JSON prefill file that the user picks and copies the shareholding and asset-liability
' entries of its lastFiledITR node into the form's Spread grids. One click handler does all the
' work. It deserializes the file into an ITR6Prefill.Rootobject, walks scheduleSH and then
' scheduleAL, and fills one sheet for each non-null list, one item per row starting at row 0.
' Every list follows the same steps: a Short row counter, a guard that grows the sheet's RowCount
' as the counter nears the last row, cell-by-cell text assignment, and date conversion only when
' IsDate accepts the value. The sheets are not cleared first, so rows and cells that the file does
' not reach keep whatever they already held, and a second import writes again from row 0.
Imports System.IO
Imports FarPoint.Win.Spread
Imports BriteRex.API21
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the import each time picPrefil is clicked and returns nothing; its only effect is the
    ''' text placed in the sheets, and it computes no totals and saves nothing. The sections are
    ''' visited in a fixed order, scheduleSH and then scheduleAL. Each parent object and each list
    ''' has its own null check, so a file that carries only some lists fills only their grids and
    ''' leaves the other grids as they were.
    ''' </summary>
    Private Sub picPrefil_Click(sender As Object, e As EventArgs) Handles picPrefil.Click
        ' The dialog is created for this click alone and lists only files that match *.json. The
        ' chosen path is read once, further down, and is not kept anywhere on the form.
        Dim fd_OpenFile As New OpenFileDialog()
        fd_OpenFile.Filter = "Json File (*.json)|*.json"
        fd_OpenFile.FilterIndex = 0
        ' Cancelling ends the handler before any file is read, so every grid keeps its current
        ' content. Any other dialog result goes on to read the selected file.
        If fd_OpenFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim intRow As Integer = 0
        Dim result As New ITR6Prefill.Rootobject
        ' The whole file is read into memory as one string and passed to Json.NET. Json.NET binds
        ' JSON properties to the ITR6Prefill classes and by default ignores case differences in
        ' property names. The parsed object then replaces the empty Rootobject created just above.
        Dim json As String = System.IO.File.ReadAllText(fd_OpenFile.FileName)
        result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ITR6Prefill.Rootobject)(json)

        'LastFiledITR-ScheduleSH
        If result.lastFiledITR Is Nothing Then
            ' Without a lastFiledITR node there is nothing to import, so the handler stops here
            ' before it touches any sheet. Every later branch reads lastFiledITR directly without
            ' checking it again, and relies on this early exit.
            Exit Sub
        End If
        ' The schedule SH block has two sub-objects, ShrhldngUnlistedCompany and ShrhldngStartUps,
        ' each checked on its own. Either one may be missing while the other still fills its
        ' grids.
        If Not IsNothing(result.lastFiledITR.scheduleSH) Then
            intRow = 0
            ' This parent holds two lists. Each list is checked again below, so a present parent
            ' with only one list fills only that list's sheet.
            If Not IsNothing(result.lastFiledITR.scheduleSH.ShrhldngUnlistedCompany) Then

                If Not IsNothing(result.lastFiledITR.scheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC) Then
                    ' ij is both the position of the item and the row it is written to. It
                    ' restarts at 0 for every list, so each grid is filled from its top row no
                    ' matter how many rows an earlier list used. As a Short it tops out at 32767,
                    ' and with VB's default overflow checking one more increment raises an
                    ' OverflowException.
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsshendpreviousyearuc In result.lastFiledITR.scheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC
                        ' Growth rule used by every list: when ij reaches RowCount - 1, one row is
                        ' added before writing. Worked example with RowCount 3 and five items:
                        ' rows 0 and 1 already exist; at ij 2, 3 and 4 the test passes and adds a
                        ' row each time, so RowCount ends at 6, one more than the item count. A
                        ' sheet that starts at 0 rows ends with exactly one row per item, and a
                        ' sheet already longer than the list keeps its size.
                        If ij >= (sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1) Then
                            sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1
                        End If
                        ' Columns are addressed by fixed index, so these assignments must match
                        ' the sheet's column order. A layout change in the grid means the indices
                        ' in this loop have to change with it.
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 0).Text = x.ShareholderName
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 1).Text = x.ResidentialStatus
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 2).Text = x.ShareType
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 4).Text = x.Pan
                        ' The allotment date is written only when IsDate accepts it under the
                        ' current culture; CDate then parses it by the same rules. The format puts
                        ' the day first, with a two-digit day, a two-digit month and a four-digit
                        ' year. The slash in a custom .NET date format stands for the culture's
                        ' date separator, so the printed separator follows regional settings. When
                        ' IsDate rejects the value, column 5 is not assigned and keeps any earlier
                        ' text.
                        If IsDate(x.AllotmentDate) Then
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 5).Text = CDate(x.AllotmentDate).ToString("dd/MM/yyyy")
                        End If
                        ' CStr turns the property into text whatever its declared type. For
                        ' numeric properties the conversion uses the current culture, so decimal
                        ' separators in these columns follow the machine's regional settings.
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 6).Text = CStr(x.NumberOfSharesHeld)
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 7).Text = CStr(x.FaceValuePerShare)
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 8).Text = CStr(x.IssuePricePerShare)
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells(ij, 9).Text = CStr(x.AmountReceived)
                        ' ij is advanced only after every cell of the item is set. That keeps all
                        ' of one item's fields on a single row and places the next item directly
                        ' below, with no gaps.
                        ij += 1
                    Next
                End If

                ' The second unlisted-company list goes to its own grid with a fresh counter. Its
                ' row count does not depend on how many rows the first list used.
                If Not IsNothing(result.lastFiledITR.scheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr
                        If ij >= (sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1) Then
                            sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1
                        End If
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ApplicantName)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 1).Text = CStr(x.ResidentialStatus)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 2).Text = CStr(x.ShareType)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 3).Text = CStr(x.ShareTypeOthers)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 4).Text = CStr(x.PAN)
                        ' ApplicationDate follows the same rule as the allotment date above.
                        ' Column 5 is filled only for values IsDate recognises and otherwise keeps
                        ' what it held.
                        If IsDate(x.ApplicationDate) Then
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 5).Text = CDate(x.ApplicationDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 6).Text = CStr(x.NumberOfSharesApplied)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 7).Text = CStr(x.ApplicationMoneyReceived)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 8).Text = CStr(x.FaceValuePerShare)
                        sprDtlsEquityShareEndPrvYr_Sheet1.Cells(ij, 9).Text = CStr(x.ProposedIssuePrice)
                        ' This counter increment is the only thing that moves to the next row. The
                        ' row-growth guard at the top of the loop depends on it to know which row
                        ' comes next.
                        ij += 1
                    Next
                End If
            End If

            intRow = 0
            ' Start-up shareholding is handled in the same two-list shape as the unlisted-company
            ' block. It has its own checks on the parent and on each list, so it runs whether or
            ' not the unlisted-company part was present.
            If Not IsNothing(result.lastFiledITR.scheduleSH.ShrhldngStartUps) Then
                If Not IsNothing(result.lastFiledITR.scheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU
                        If ij >= (sprDtlsSHEndPreviousYearSU_Sheet1.RowCount - 1) Then
                            sprDtlsSHEndPreviousYearSU_Sheet1.RowCount += 1
                        End If
                        ' Column 0 of every row gets the fixed text DtlsSHEndPreviousYearSU, not a
                        ' value from the item. Every filled row in this grid therefore carries the
                        ' same label there, and the item's own fields start at column 1.
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 0).Text = "DtlsSHEndPreviousYearSU"
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 1).Text = CStr(x.ShareholderName)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 2).Text = CStr(x.ShareholderCategory)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 2).Text = CStr(x.ShareType)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 3).Text = CStr(x.ShareTypeOthers)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 4).Text = CStr(x.PAN)
                        ' Allotment dates here obey the same IsDate guard as in the
                        ' unlisted-company grid. A row can end up with all of its amounts filled
                        ' while column 5 stays as it was.
                        If IsDate(x.AllotmentDate) Then
                            sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 5).Text = CDate(x.AllotmentDate).ToString("dd/MM/yyyy")
                        End If
                        ' Columns 6 to 10 take the count, face value, issue price, paid-up value
                        ' and premium for each holding. They are copied as text, and nothing
                        ' checks that they agree with one another.
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 6).Text = CStr(x.NumberOfSharesHeld)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 7).Text = CStr(x.FaceValuePerShare)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 8).Text = CStr(x.IssuePricePerShare)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 9).Text = CStr(x.PaidUpValuePerShare)
                        sprDtlsSHEndPreviousYearSU_Sheet1.Cells(ij, 10).Text = CStr(x.SharePremium)
                        ij += 1
                    Next
                End If

                ' The application-money list uses the same null check, counter and growth rule as
                ' the other lists. Its sheet therefore ends with at least as many rows as the list
                ' has items.
                If Not IsNothing(result.lastFiledITR.scheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr
                        ' Rows are grown before any cell of the current item is touched, so the
                        ' row that ij points to always exists when the assignments below run.
                        If ij >= (sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount - 1) Then
                            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount += 1
                        End If


                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ApplicantName)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ApplicantCategory)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ShareType)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ShareTypeOthers)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.PAN)
                        If IsDate(x.ApplicationDate) Then
                            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CDate(x.ApplicationDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.NumberOfSharesApplied)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.FaceValuePerShare)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ProposedIssuePrice)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ShareApplicationMoney)
                        sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.Cells(ij, 0).Text = CStr(x.ShareApplicationPremium)
                        ij += 1
                    Next
                End If
            End If
        End If

        'LastFiledITR-ScheduleAL
        If Not IsNothing(result.lastFiledITR.scheduleAL) Then
            ' The scheduleAL block is checked independently of scheduleSH, so it still runs when
            ' the file had no shareholding data. Inside it, AsstLiabilitiesUnlistedCompany and
            ' AsstLiabilitiesStartUps each feed their own set of grids.
            If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany) Then
                ' Residential building rows take the address and pin code as text. The acquisition
                ' date goes to column 2 only when it parses, and cost and purpose follow in
                ' columns 3 and 4.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC) Then
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsbldlandreshouseuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC
                        If ij >= (sprDtlsBldLandResHouseUC_Sheet1.RowCount - 1) Then
                            sprDtlsBldLandResHouseUC_Sheet1.RowCount += 1
                        End If
                        ' CStr is applied even to the address and pin code, so whatever type these
                        ' properties have is turned into plain text before it reaches the grid.
                        sprDtlsBldLandResHouseUC_Sheet1.Cells(ij, 0).Text = CStr(x.Address)
                        sprDtlsBldLandResHouseUC_Sheet1.Cells(ij, 1).Text = CStr(x.PinCode)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsBldLandResHouseUC_Sheet1.Cells(ij, 2).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsBldLandResHouseUC_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        sprDtlsBldLandResHouseUC_Sheet1.Cells(ij, 4).Text = CStr(x.Purpose)
                        ij += 1
                    Next
                End If

                ' The non-residential building list is written with the same five column indices
                ' as the residential one, so the two grids hold matching fields in matching
                ' positions.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC) Then
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsbldlandnotreshouseuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC
                        If ij >= (sprDtlsBldLandNotResHouseUC_Sheet1.RowCount - 1) Then
                            sprDtlsBldLandNotResHouseUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsBldLandNotResHouseUC_Sheet1.Cells(ij, 0).Text = CStr(x.Address)
                        sprDtlsBldLandNotResHouseUC_Sheet1.Cells(ij, 1).Text = CStr(x.PinCode)
                        ' A date that IsDate rejects leaves column 2 as it was, while cost and
                        ' purpose are still written. That can leave a partly filled row when the
                        ' file has a malformed date.
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsBldLandNotResHouseUC_Sheet1.Cells(ij, 2).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsBldLandNotResHouseUC_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        sprDtlsBldLandNotResHouseUC_Sheet1.Cells(ij, 4).Value = CStr(x.Purpose)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsListedEquityShares
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC) Then
                    ' Listed equity rows hold one position per item as four groups of three
                    ' columns: opening balance in columns 0 to 2, shares acquired in 3 to 5,
                    ' shares transferred in 6 to 8 and closing balance in 9 to 11. Each group
                    ' holds a count, a share type and an amount. The closing figures are copied as
                    ' received, not derived from the other groups.
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC
                        If ij >= (sprDtlsListedEquitySharesUC_Sheet1.RowCount - 1) Then
                            sprDtlsListedEquitySharesUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 0).Text = CStr(x.OpenBalNumberOfShares)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 1).Text = CStr(x.OpenBalShareType)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 2).Text = CStr(x.OpenBalAcquisitionCost)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 3).Text = CStr(x.ShrsAcqNumberOfShares)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 4).Text = CStr(x.ShrsAcqShareType)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 5).Text = CStr(x.ShrsAcqAcquisitionCost)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 6).Text = CStr(x.ShrsTrsNumberOfShares)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 7).Text = CStr(x.ShrsTrsShareType)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 8).Text = CStr(x.ShrsTrsSaleConsdr)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 9).Text = CStr(x.ClBalNumberOfShares)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 10).Text = CStr(x.ClBalShareType)
                        sprDtlsListedEquitySharesUC_Sheet1.Cells(ij, 11).Text = CStr(x.ClBalAcquisitionCost)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsUnListedEquityShares
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC) Then
                    ' Four fields are taken for each unlisted equity holding: company name, Pan,
                    ' and the opening number of shares and cost, in columns 0 to 3.
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsunlistedequitysharesuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC
                        If ij >= (sprDtlsUnListedEquitySharesUC_Sheet1.RowCount - 1) Then
                            sprDtlsUnListedEquitySharesUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsUnListedEquitySharesUC_Sheet1.Cells(ij, 0).Text = CStr(x.CompanyName)
                        sprDtlsUnListedEquitySharesUC_Sheet1.Cells(ij, 1).Text = CStr(x.Pan)
                        sprDtlsUnListedEquitySharesUC_Sheet1.Cells(ij, 2).Text = CStr(x.OpenBalNumberOfShares)
                        sprDtlsUnListedEquitySharesUC_Sheet1.Cells(ij, 3).Text = CStr(x.OpenBalAcquisitionCost)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsOtherSecurities
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC) Then
                    ' For other securities, column 0 takes the securities type, and columns 2 to 4
                    ' take the listed/unlisted flag and the opening number and cost.
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsothersecuritiesuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC
                        If ij >= (sprDtlsOtherSecuritiesUC_Sheet1.RowCount - 1) Then
                            sprDtlsOtherSecuritiesUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsOtherSecuritiesUC_Sheet1.Cells(ij, 0).Text = CStr(x.SecuritiesType)
                        sprDtlsOtherSecuritiesUC_Sheet1.Cells(ij, 2).Text = CStr(x.ListedUnlistedFlag)
                        sprDtlsOtherSecuritiesUC_Sheet1.Cells(ij, 3).Text = CStr(x.OpenBalNumberOfSecurities)
                        sprDtlsOtherSecuritiesUC_Sheet1.Cells(ij, 4).Text = CStr(x.OpenBalAcquisitionCost)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsCapitalContributionOthEntity
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC) Then
                    ' Capital contribution rows carry an opening balance, the amounts contributed
                    ' and withdrawn, a profit, loss or dividend figure, and a closing balance. All
                    ' of them are copied as given, with no check that the closing balance follows
                    ' from the others.
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC
                        If ij >= (sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount - 1) Then
                            sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 0).Text = CStr(x.EntityName)
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 1).Text = CStr(x.PAN)
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 2).Text = CStr(x.OpeningBalance)
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 3).Text = CStr(x.AmtContributedDrgTheYr)
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 4).Text = CStr(x.AmtWithdrawnDrgTheYr)
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 5).Text = CStr(x.AmtprofitLossDividend)
                        sprDtlsCapitalContributionOthEntityUC_Sheet1.Cells(ij, 6).Text = CStr(x.ClosingBalance)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsLoansAdvances
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC) Then
                    ' Each loan or advance is reduced to three cells: person name, Pan and opening
                    ' balance, one item per row.
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsloansadvancesuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC
                        If ij >= (sprDtlsLoansAdvancesUC_Sheet1.RowCount - 1) Then
                            sprDtlsLoansAdvancesUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsLoansAdvancesUC_Sheet1.Cells(ij, 0).Text = CStr(x.PersonName)
                        sprDtlsLoansAdvancesUC_Sheet1.Cells(ij, 1).Text = CStr(x.Pan)
                        sprDtlsLoansAdvancesUC_Sheet1.Cells(ij, 2).Text = CStr(x.OpeningBalance)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsVehiclestransport
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC) Then
                    ' Vehicle rows put the cost before the date, in columns 3 and 4. The building
                    ' grids do the reverse, with the date in column 2 and the cost in column 3, so
                    ' code that reads these sheets back must use each grid's own indices.
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsvehiclestransportuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC
                        If ij >= (sprDtlsVehiclestransportUC_Sheet1.RowCount - 1) Then
                            sprDtlsVehiclestransportUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsVehiclestransportUC_Sheet1.Cells(ij, 0).Text = CStr(x.AssetParticulars)
                        sprDtlsVehiclestransportUC_Sheet1.Cells(ij, 1).Text = CStr(x.AssetParticularsOthers)
                        sprDtlsVehiclestransportUC_Sheet1.Cells(ij, 2).Text = CStr(x.RegNumVehicle)
                        sprDtlsVehiclestransportUC_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        ' The acquisition date is the last field of a vehicle row, so a rejected
                        ' date simply leaves the final column unchanged.
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsVehiclestransportUC_Sheet1.Cells(ij, 4).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsJewelleryArchCollections
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC) Then
                    ' Jewellery and archaeological collections share one list here. The quantity
                    ' is converted with CStr like the money fields, and the purpose goes in column
                    ' 5 after the date.
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC
                        If ij >= (sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount - 1) Then
                            sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(ij, 0).Text = CStr(x.AssetParticulars)
                        sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(ij, 1).Text = CStr(x.AssetParticularsOthers)
                        sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(ij, 2).Text = CStr(x.Quantity)
                        sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(ij, 4).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsJewelleryArchCollectionsUC_Sheet1.Cells(ij, 5).Text = CStr(x.Purpose)
                        ij += 1
                    Next
                End If

                'LastFiledITR-ScheduleAL-DtlsLiabilities
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC) Then
                    ' Liabilities use the same three-column shape as loans and advances: person
                    ' name, Pan and opening balance.
                    Dim ij As Short = 0
                    For Each x As ITR6Prefill.Dtlsliabilitiesuc In result.lastFiledITR.scheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC
                        If ij >= (sprDtlsLiabilitiesUC_Sheet1.RowCount - 1) Then
                            sprDtlsLiabilitiesUC_Sheet1.RowCount += 1
                        End If
                        sprDtlsLiabilitiesUC_Sheet1.Cells(ij, 0).Text = CStr(x.PersonName)
                        sprDtlsLiabilitiesUC_Sheet1.Cells(ij, 1).Text = CStr(x.Pan)
                        sprDtlsLiabilitiesUC_Sheet1.Cells(ij, 2).Text = CStr(x.OpeningBalance)
                        ij += 1
                    Next
                End If
            End If

            ' The start-up asset block follows the same pattern but with wider rows. Most of its
            ' lists add a transfer flag and a transfer date after the acquisition fields, and
            ' several end with a closing balance.
            If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps) Then
                ' The residential start-up grid extends the unlisted-company layout with two
                ' columns, the transfer flag in 5 and the transfer date in 6.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU
                        If ij >= (sprDtlsBldLandResHouseSU_Sheet1.RowCount - 1) Then
                            sprDtlsBldLandResHouseSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 0).Text = CStr(x.Address)
                        sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 1).Text = CStr(x.PinCode)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 2).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 4).Text = CStr(x.Purpose)
                        ' The transfer flag and the transfer date are written independently. The
                        ' flag is always copied, but column 6 is filled only when the date parses,
                        ' so a row can show a flag and no date.
                        sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 5).Text = CStr(x.TransferFlag)
                        If IsDate(x.TransferDate) Then
                            sprDtlsBldLandResHouseSU_Sheet1.Cells(ij, 6).Text = CDate(x.TransferDate).ToString("dd/MM/yyyy")
                        End If
                        ij += 1
                    Next
                End If

                ' The non-residential start-up list uses the same seven column indices as the
                ' residential start-up list, including the conditional transfer date in column 6.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU
                        If ij >= (sprDtlsBldLandNotResHouseSU_Sheet1.RowCount - 1) Then
                            sprDtlsBldLandNotResHouseSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 0).Text = CStr(x.Address)
                        sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 1).Text = CStr(x.PinCode)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 2).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 4).Text = CStr(x.Purpose)
                        sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 5).Text = CStr(x.TransferFlag)
                        If IsDate(x.TransferDate) Then
                            sprDtlsBldLandNotResHouseSU_Sheet1.Cells(ij, 6).Text = CDate(x.TransferDate).ToString("dd/MM/yyyy")
                        End If
                        ij += 1
                    Next
                End If


                ' Start-up loans and advances use the same null check, counter and row-growth rule
                ' as every other list in this handler.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU
                        If ij >= (sprDtlsLoansAdvancesSU_Sheet1.RowCount - 1) Then
                            sprDtlsLoansAdvancesSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.PersonName)
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.PAN)
                        If IsDate(x.LoansAdvancesDate) Then
                            sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CDate(x.LoansAdvancesDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.AmtLoansAdvances)
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.Amount)
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.LoansAdvancesFlag)
                        If IsDate(x.RepaymentDate) Then
                            sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CDate(x.RepaymentDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.ClosingBalance)
                        sprDtlsLoansAdvancesSU_Sheet1.Cells(ij, 0).Text = CStr(x.InterestRate)
                        ij += 1
                    Next
                End If
                ' Unlike the unlisted-company version, this grid has a contribution date in column
                ' 2 and no opening balance. The amounts contributed and withdrawn, the profit,
                ' loss or dividend figure and the closing balance run from column 3 to 6.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU
                        If ij >= (sprDtlsCapitalContributionSU_Sheet1.RowCount - 1) Then
                            sprDtlsCapitalContributionSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 0).Text = CStr(x.EntityName)
                        sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 1).Text = CStr(x.PAN)
                        If IsDate(x.CapitalContributionDate) Then
                            sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 2).Text = CDate(x.CapitalContributionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 3).Text = CStr(x.AmtContribution)
                        sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 4).Text = CStr(x.AmtWithdrawn)
                        sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 5).Text = CStr(x.AmtprofitLossDividend)
                        sprDtlsCapitalContributionSU_Sheet1.Cells(ij, 6).Text = CStr(x.ClosingBalance)
                        ij += 1
                    Next
                End If
                ' Acquired shares and securities fill ten columns: entity, Pan, type and its
                ' free-text alternative, count, cost, acquisition date, transfer flag, transfer
                ' date and closing balance. The two dates are checked separately, so either date
                ' column can stay unset while the rest of the row is filled.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU
                        If ij >= (sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount - 1) Then
                            sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 0).Text = CStr(x.EntityCompanyName)
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 1).Text = CStr(x.PAN)
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 2).Text = CStr(x.SharesSecuritiesType)
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 3).Text = CStr(x.SharesSecuritiesTypeOthers)
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 4).Text = CStr(x.NumSharesSecuritiesAcq)
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 5).Text = CStr(x.AcquisitionCost)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 6).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 7).Text = CStr(x.TransferFlag)
                        If IsDate(x.TransferDate) Then
                            sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 8).Text = CDate(x.TransferDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsAcqustSharesSecuritiesSU_Sheet1.Cells(ij, 9).Text = CStr(x.ClosingBalance)
                        ij += 1
                    Next
                End If
                ' The start-up vehicle grid repeats the first five columns of the unlisted-company
                ' vehicle grid and adds purpose, transfer flag and transfer date in columns 5 to
                ' 7.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU
                        If ij >= (sprDtlsVehiclestransportSU_Sheet1.RowCount - 1) Then
                            sprDtlsVehiclestransportSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 0).Text = CStr(x.AssetParticulars)
                        sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 1).Text = CStr(x.AssetParticularsOthers)
                        sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 2).Text = CStr(x.RegNumVehicle)
                        sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 4).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 5).Text = CStr(x.Purpose)
                        sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 6).Text = CStr(x.TransferFlag)
                        If IsDate(x.TransferDate) Then
                            sprDtlsVehiclestransportSU_Sheet1.Cells(ij, 7).Text = CDate(x.TransferDate).ToString("dd/MM/yyyy")
                        End If
                        ij += 1
                    Next
                End If
                ' The jewellery grid has no AssetParticularsOthers column, so each later field
                ' sits one column to the left of its place in the archaeological grid below. For
                ' example, quantity is column 1 here and column 2 there.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU
                        If ij >= (sprDtlsJewelleryAcquiredSU_Sheet1.RowCount - 1) Then
                            sprDtlsJewelleryAcquiredSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 0).Text = CStr(x.AssetParticulars)
                        sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 1).Text = CStr(x.Quantity)
                        sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 2).Text = CStr(x.AcquisitionCost)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 3).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 4).Text = CStr(x.Purpose)
                        sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 5).Text = CStr(x.TransferFlag)
                        If IsDate(x.TransferDate) Then
                            sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 6).Text = CDate(x.TransferDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsJewelleryAcquiredSU_Sheet1.Cells(ij, 7).Text = CStr(x.ClosingBalance)
                        ij += 1
                    Next
                End If
                ' Archaeological collections use nine columns, ending with the transfer flag, a
                ' conditional transfer date in column 7 and the closing balance in column 8.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU
                        If ij >= (sprDtlsArchaeologicalCollctSU_Sheet1.RowCount - 1) Then
                            sprDtlsArchaeologicalCollctSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 0).Text = CStr(x.AssetParticulars)
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 1).Text = CStr(x.AssetParticularsOthers)
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 2).Text = CStr(x.Quantity)
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 3).Text = CStr(x.AcquisitionCost)
                        If IsDate(x.AcquisitionDate) Then
                            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 4).Text = CDate(x.AcquisitionDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 5).Text = CStr(x.Purpose)
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 6).Text = CStr(x.TransferFlag)
                        If IsDate(x.TransferDate) Then
                            sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 7).Text = CDate(x.TransferDate).ToString("dd/MM/yyyy")
                        End If
                        sprDtlsArchaeologicalCollctSU_Sheet1.Cells(ij, 8).Text = CStr(x.ClosingBalance)
                        ij += 1
                    Next
                End If
                ' Each start-up liability gets eight columns: person, Pan, opening balance,
                ' amounts received and paid, interest credited, closing balance and interest rate.
                ' None of these figures are reconciled here.
                If Not IsNothing(result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU) Then
                    Dim ij As Short = 0
                    For Each x In result.lastFiledITR.scheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU
                        If ij >= (sprDtlsLiabilitiesSU_Sheet1.RowCount - 1) Then
                            sprDtlsLiabilitiesSU_Sheet1.RowCount += 1
                        End If
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 0).Text = CStr(x.PersonName)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 1).Text = CStr(x.PAN)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 2).Text = CStr(x.OpeningBalance)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 3).Text = CStr(x.AmountReceived)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 4).Text = CStr(x.AmountPaid)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 5).Text = CStr(x.InterestCredited)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 6).Text = CStr(x.ClosingBalance)
                        sprDtlsLiabilitiesSU_Sheet1.Cells(ij, 7).Text = CStr(x.InterestRate)
                        ' Advancing after the last cell keeps this grid to one item per row, as in
                        ' every list above. This is the final write of the handler.
                        ij += 1
                    Next
                End If
            End If
        End If
    End Sub


End Class
