' Builds the editable form behind the frmITR6 window, and empties its spreadsheet grids and
' tab-page controls so a new return can be entered. AddBusinessCode creates a sector / sub-sector
' / code table and binds it to the mcbBusinessCode combo cell type. It shares the counter
' BusinessID with AddBusinessCodeRow, which numbers each row in turn. TabControl1_DrawItem paints
' the tab headers, with the selected tab in bold. ClearForm first wipes the data of many grids
' over their used range, then blanks only the columns from a per-grid start column in a second set
' of grids, skipping formula cells.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo cell type that AddBusinessCode fills with the business-code table; assigning it to
    ''' grid cells happens outside these methods.
    ''' </summary>
    Dim mcbBusinessCode As New MultiColumnComboBoxCellType
    Dim dtTaxDetails As DataTable = New DataTable
    Dim strefilingPwd As String = ""
    Dim blnBPSetOff As Boolean = False
    Dim blnAutoCalculate As Boolean = False
    Dim intM As Integer = 0

    Private Sub AddBusinessCode()
        ' Any error while building the table is silently skipped and execution carries on, so a
        ' failed step can leave the list short or unbound without the caller knowing.
        On Error Resume Next
        Dim dsBusinessCode As New DataSet
        ' Resets the shared counter so IDs restart at 1 on every call; without it a second call
        ' would keep numbering from where the last one stopped.
        BusinessID = 0
        ' AddBusinessCodeRow finds the table by this exact name, so the two names must stay in
        ' step.
        dsBusinessCode.Tables.Add(New DataTable("BusinessCode"))
        ' The columns are created without a type, so they hold strings; the order ID, Sector,
        ' SubSector, Code matches the indices 0 to 3 that AddBusinessCodeRow writes to.
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("ID"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Sector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("SubSector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Code"))

        ' Codes are four-character strings whose first two digits follow the sector (01
        ' Manufacturing, 02 Trading, up to 09 Entertainment) and last two count sub-sectors from
        ' 01; keeping them as strings preserves the leading zero.
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Agro-based Industries", "0101")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Automobile and Auto parts", "0102")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Cement", "0103")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Diamond Cutting", "0104")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Drugs and Pharmaceuticals", "0105")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Electronics including Computer Hardware", "0106")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Engineering Goods", "0107")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Fertilizers, Chemicals, Paints", "0108")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Flour & Rice Mills", "0109")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Food Processing Units", "0110")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Marble & Granite", "0111")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Paper", "0112")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Petroleum and Petrochemicals", "0113")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Power and Energy", "0114")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Printing & Publishing", "0115")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Rubber", "0116")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Steel", "0117")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Sugar", "0118")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tea, Coffee", "0119")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Textiles, Handloom, Power Looms", "0120")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tobacco", "0121")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tyre", "0122")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Vanaspati & Edible Oils", "0123")
        Call AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Others", "0124")

        Call AddBusinessCodeRow(dsBusinessCode, "Trading", "Chain Stores", "0201")
        Call AddBusinessCodeRow(dsBusinessCode, "Trading", "Retailers", "0202")
        Call AddBusinessCodeRow(dsBusinessCode, "Trading", "Wholesalers", "0203")
        Call AddBusinessCodeRow(dsBusinessCode, "Trading", "Others", "0204")

        Call AddBusinessCodeRow(dsBusinessCode, "Commission Agents", "General Commission Agents", "0301")

        Call AddBusinessCodeRow(dsBusinessCode, "Builders", "Builders", "0401")
        Call AddBusinessCodeRow(dsBusinessCode, "Builders", "Estate Agents", "0402")
        Call AddBusinessCodeRow(dsBusinessCode, "Builders", "Property Developers", "0403")
        Call AddBusinessCodeRow(dsBusinessCode, "Builders", "Others", "0404")

        Call AddBusinessCodeRow(dsBusinessCode, "Contractors", "Civil Contractors", "0501")
        Call AddBusinessCodeRow(dsBusinessCode, "Contractors", "Excise Contractors", "0502")
        Call AddBusinessCodeRow(dsBusinessCode, "Contractors", "Forest Contractors", "0503")
        Call AddBusinessCodeRow(dsBusinessCode, "Contractors", "Mining Contractors", "0504")
        Call AddBusinessCodeRow(dsBusinessCode, "Contractors", "Others", "0505")

        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Chartered Accountants, Companies Secretaries, etc.", "0601")
        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Fashion Designers", "0602")
        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Legal Professionals", "0603")
        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Medical Professionals", "0604")
        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Nursing Homes", "0605")
        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Specialty Hospitals", "0606")
        Call AddBusinessCodeRow(dsBusinessCode, "Professionals", "Others", "0607")

        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Advertisement Agencies", "0701")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Beauty Parlours", "0702")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Consultancy Services", "0703")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Courier Agencies", "0704")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Computer Training/Educational and Coaching institutes", "0705")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Forex Dealers", "0706")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hospitality Services", "0707")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hotels", "0708")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "I.T. Enabled Services, BPO Service providers", "0709")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Security Agencies", "0710")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Software Development Agencies", "0711")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Transporters", "0712")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Travel Agents, Tour operators", "0713")
        Call AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Others", "0714")

        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Banking Companies", "0801")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Chit FundS", "0802")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Institutions", "0803")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Service Providers", "0804")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Leasing Companies", "0805")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Money Lenders", "0806")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Non-Banking Finance Companies", "0807")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Share Brokers, Sub-brokers, etc.", "0808")
        Call AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Others", "0809")

        Call AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Cable T.V. Productions", "0901")
        Call AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Distribution", "0902")
        Call AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Laboratories", "0903")
        Call AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Motion Picture Producers", "0904")
        Call AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Television Channels", "0905")
        Call AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Others", "0906")

        ' Tables(0) is the BusinessCode table, the only one added to this DataSet.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 10
        ' Column index 3 is Code, so the combo's edit part works with the code value rather than
        ' the sector names.
        mcbBusinessCode.ColumnEdit = 3
        ' MultipleCharacter search lets the user type several characters in a row to jump to a
        ' matching entry, instead of matching on one key at a time.
        mcbBusinessCode.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
    End Sub
    ''' <summary>
    ''' Increments BusinessID before writing it, so the first row after the reset gets ID 1; with
    ''' the 74 calls in AddBusinessCode, row "0101" gets ID 1 and row "0906" gets ID 74.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, Sector As String, SubSector As String, Code As String)
        Dim NewRow As DataRow
        BusinessID += 1
        ' NewRow only creates a row with the table's schema; it joins the table on the Rows.Add
        ' call below.
        NewRow = dsBusinessCode.Tables("BusinessCode").NewRow
        NewRow(0) = BusinessID
        NewRow(1) = Sector
        NewRow(2) = SubSector
        NewRow(3) = Code
        dsBusinessCode.Tables("BusinessCode").Rows.Add(NewRow)
    End Sub

    ''' <summary>
    ''' Paints each tab header itself: the selected tab is drawn bold and navy and placed by a
    ''' StringFormat, every other tab is drawn black in the form's font at a position computed by
    ''' hand.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        Dim tabCtl As TabControl = DirectCast(sender, TabControl)

        Dim g As Graphics

        Dim tabName As String
        Dim sizeF As SizeF
        Dim locX, locY As Integer

        g = e.Graphics

        tabName = tabCtl.TabPages(e.Index).Text
        ' The measured text height is only needed for the hand-placed, unselected case.
        sizeF = g.MeasureString(tabName, tabCtl.Font)

        locX = e.Bounds.Left + 6
        ' Centres the text vertically by halving the spare height; for example, bounds Top 2,
        ' Height 22 and a text height of 14 give locY = 2 + 4 = 6. The Single result is rounded
        ' when stored in the Integer.
        locY = e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2

        ' SelectedIndex is compared with the index being painted, so each DrawItem call handles
        ' one tab.
        If tabCtl.SelectedIndex = e.Index Then

            Dim f As New Font(TabControl1.Font, FontStyle.Bold)
            Dim myStringFormat As New StringFormat()
            myStringFormat.Alignment = StringAlignment.Near
            ' Near and Center alignment inside e.Bounds does the placement here, so the locX and
            ' locY offsets are not used for the selected tab.
            myStringFormat.LineAlignment = StringAlignment.Center
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, f, Brushes.Navy, e.Bounds, New StringFormat(myStringFormat))
        Else
            ' Uses Me.Font, not the tab control's font, for unselected tabs, so a different
            ' TabControl font affects only the measured height used for centring.
            g.DrawString(tabName, Me.Font, Brushes.Black, locX, locY)
        End If
    End Sub
    ''' <summary>
    ''' Only the "Revised" choice changes anything; choosing any other type leaves the return code,
    ''' receipt number and return date as they are.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnType.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after the list is cleared, and
        ' the handler then does nothing.
        If cboReturnType.SelectedIndex = -1 Then Exit Sub
        Select Case cboReturnType.Text
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
                ' Copies the acknowledgement number and date held in strAckNo and strAckDate into
                ' the receipt fields for the revised return.
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
        End Select
    End Sub



    ''' <summary>
    ''' Only when Software is not "IT" does the form become an MDI child of frmMain; otherwise it
    ''' opens as a top-level window.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If Software <> "IT" Then
            Me.MdiParent = frmMain
        End If
    End Sub

    ''' <summary>
    ''' Each ClearRange call starts at cell (0,0) and spans the sheet's used row and column counts;
    ''' the final True clears data only, so cell types, formats and formulas set up for the grid
    ''' remain.
    ''' </summary>
    Private Sub ClearForm()

        '18Aug2017
        '... Clear Audit Info
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        '... Clear Holding Status
        sprHoldingStatus_Sheet1.ClearRange(0, 0, sprHoldingStatus_Sheet1.NonEmptyRowCount, sprHoldingStatus_Sheet1.NonEmptyColumnCount, True)
        'Business Details Clear
        sprBusiness_Sheet1.ClearRange(0, 0, sprBusiness_Sheet1.NonEmptyRowCount, sprBusiness_Sheet1.NonEmptyColumnCount, True)
        'Key Persons clear
        sprKeyPersons_Sheet1.ClearRange(0, 0, sprKeyPersons_Sheet1.NonEmptyRowCount, sprKeyPersons_Sheet1.NonEmptyColumnCount, True)
        'ShareHolders details clear
        sprShareHolder_Sheet1.ClearRange(0, 0, sprShareHolder_Sheet1.NonEmptyRowCount, sprShareHolder_Sheet1.NonEmptyColumnCount, True)
        'Business Activity clear
        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        'Balancesheet details clear
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
        'Profit or Loss Clear
        sprPLDetails1_Sheet1.ClearRange(0, 0, sprPLDetails1_Sheet1.NonEmptyRowCount, sprPLDetails1_Sheet1.NonEmptyColumnCount, True)
        'Profit or Loss Clear
        sprPLDetails2_Sheet1.ClearRange(0, 0, sprPLDetails2_Sheet1.NonEmptyRowCount, sprPLDetails2_Sheet1.NonEmptyColumnCount, True)
        'Profit or Loss Clear
        sprPLDetails3_Sheet1.ClearRange(0, 0, sprPLDetails3_Sheet1.NonEmptyRowCount, sprPLDetails3_Sheet1.NonEmptyColumnCount, True)
        'Profit or Loss Clear
        sprPLDetails4_Sheet1.ClearRange(0, 0, sprPLDetails4_Sheet1.NonEmptyRowCount, sprPLDetails4_Sheet1.NonEmptyColumnCount, True)
        'goodsTraded Clear
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        'rawmaterial Clear
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        'Finished product Clear
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)
        'co-owner Clear
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        'BP1Details Clear
        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)
        ' When a sheet has no used rows the counts are 0 and the call clears nothing.
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
        'Deduction 1 Clear
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        'Deduction 2 Clear
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        'Deduction 8 Clear
        sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
        'Deduction C Capital gain Clear
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        ''Schedule UD
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' Row 0, column 0 of Schedule UD is refilled with strAY straight after the clear, so that
        ' cell never stays empty.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        ''Schedule 10A
        sprSch10A_Sheet1.ClearRange(0, 0, sprSch10A_Sheet1.NonEmptyRowCount, sprSch10A_Sheet1.NonEmptyColumnCount, True)
        ''Schedule 10AA
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)
        ''Schedule 80GA '' Donation to Approved Institution
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        ''Schedule 80GB
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        ''Schedule 80GC
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        ''Schedule 80GD '' Donation to Approved Institution
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)

        ''New Schedules for Chapter VI
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)

        ' These grids are cleared over their full used range, like those above, without the column
        ' offsets used in the loop below.
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)

        ' Starts at column 1 and spans 4 columns, so column 0 and any column after index 4 keep
        ' their contents.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)

        sprOS2_Sheet1.ClearRange(0, 0, sprOS2_Sheet1.NonEmptyRowCount, sprOS2_Sheet1.NonEmptyColumnCount, True)

        'Foreign Assets
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)

        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAG_Sheet1.ClearRange(0, 0, sprITR2SchFAG_Sheet1.NonEmptyRowCount, sprITR2SchFAG_Sheet1.NonEmptyColumnCount, True)

        ''Schedule BA charitable trust
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)


        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.NonEmptyRowCount, sprTenantDetails_Sheet1.NonEmptyColumnCount, True)

        ' Second pass over every tab page: listed grids are cleared cell by cell from a start
        ' column, so the leading columns keep their text.
        Dim tpg As System.Windows.Forms.TabPage
        For Each tpg In TabControl1.TabPages
            Dim ctrl As Object
            For Each ctrl In tpg.Controls
                If TypeOf ctrl Is FarPoint.Win.Spread.FpSpread Then
                    Dim spr As FarPoint.Win.Spread.FpSpread = CType(ctrl, FarPoint.Win.Spread.FpSpread)
                    Dim intCol As Integer
                    Dim intStartRow As Integer = 0
                    Select Case CType(ctrl, FarPoint.Win.Spread.FpSpread).Name
                        ' Each name maps to the first column to clear; for example sprSchBP keeps
                        ' columns 0 to 4 and clears from column 5 onward.
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses", "sprSTCG3", "sprDeduct7", "sprNatureOFCompany", "sprDeduction35"
                            intCol = 1
                        Case "sprCGSetOffLOsses", "sprDEP", "sprDCG", "sprSch80IA", "sprSch80IB", "sprMATC"
                            intCol = 2
                        Case "spr80ICIE", "sprSCHAMT"
                            intCol = 3
                        Case "sprSTCG", "sprLTCG", "sprOI", "sprDDT", "sprBBS", "sprMAT" 'CG Offchedule and Part E
                            intCol = 4
                        Case "sprSchBP"
                            intCol = 5
                        Case Else
                            ' Continue For moves to the next control, so grids not named above are
                            ' left as the first pass left them.
                            Continue For
                    End Select
                    ' intStartRow is always 0, so every used row from the top is visited; only the
                    ' active sheet of each grid is touched.
                    For intRow As Integer = intStartRow To spr.ActiveSheet.NonEmptyRowCount - 1
                        For C As Integer = intCol To spr.ActiveSheet.NonEmptyColumnCount - 1
                            ' Checkbox cells are reset to unchecked by setting their value to
                            ' False.
                            If TypeOf spr.ActiveSheet.Cells(intRow, C).CellType Is CheckBoxCellType Then

                                spr.ActiveSheet.Cells(intRow, C).Value = False
                            End If
                            ' Only cells without a formula are blanked, so calculated cells keep
                            ' their formulas; a checkbox cell with no formula is set to False and
                            ' then has its text emptied as well.
                            If spr.ActiveSheet.Cells(intRow, C).Formula = "" Then
                                spr.ActiveSheet.Cells(intRow, C).Text = ""
                            End If
                        Next
                    Next
                End If
            Next
            ' Runs once for every tab page, including pages with no listed grid, after that page's
            ' grids have been processed.
            TPITRMod1.ClearControlText(tpg)
        Next
    End Sub


End Class
