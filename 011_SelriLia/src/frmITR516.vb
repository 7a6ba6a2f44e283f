' Resets a multi-tab tax-return entry form and fills a business-code lookup list. ClearForm works
' in two passes. First it wipes a fixed set of spreadsheet sheets by their used extent. Then it
' walks every tab page, partly clears selected spreads by name, and calls ClearControlText for
' each page. AddBusinessCode builds a one-table DataSet through repeated AddBusinessCodeRow calls;
' the two share the BusinessID counter, which AddBusinessCode zeroes first. The upload picture's
' click handler passes the PAN text, the stored e-filing password field and the date-of-birth text
' to DITLogin.
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running counter written into the ID column. AddBusinessCode sets it to zero and
    ''' AddBusinessCodeRow increments it once per row, so IDs follow the order in which rows are
    ''' added.
    ''' </summary>
    Private BusinessID As Integer
    ''' <summary>
    ''' Passed as the password argument to DITLogin when the upload picture is clicked.
    ''' </summary>
    Private strefilingPwd As String

    ''' <summary>
    ''' Clears the sheets first and then adjusts the named spreads on every tab. For spreads on both
    ''' lists, the second pass only resets check boxes and blanks the few cells the first pass could
    ''' not reach.
    ''' </summary>
    Private Sub ClearForm()
        Dim tabPg As TabPage
        Dim frmControl As Object
        ' Each ClearRange starts at row 0, column 0 and spans NonEmptyRowCount by
        ' NonEmptyColumnCount, so it covers exactly the used area. An empty sheet has counts of 0
        ' and nothing is cleared. The final True asks FarPoint to clear data only, so cell types
        ' and formatting stay.
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' This runs after the sheet is cleared so the first cell gets strAY back. Setting it
        ' before ClearRange would let the clear erase it.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        sprSch10A_Sheet1.ClearRange(0, 0, sprSch10A_Sheet1.NonEmptyRowCount, sprSch10A_Sheet1.NonEmptyColumnCount, True)
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        ' Unlike the other sheets, this one is cleared from column 1 across 4 columns. Column 0
        ' and any column past 4 keep their contents; for example, with 6 used columns only columns
        ' 1 to 4 are emptied.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprOS2_Sheet1.ClearRange(0, 0, sprOS2_Sheet1.NonEmptyRowCount, sprOS2_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAG_Sheet1.ClearRange(0, 0, sprITR2SchFAG_Sheet1.NonEmptyRowCount, sprITR2SchFAG_Sheet1.NonEmptyColumnCount, True)
        sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, True)
        sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
        sprMemberInfo_Sheet1.ClearRange(0, 0, sprMemberInfo_Sheet1.NonEmptyRowCount, sprMemberInfo_Sheet1.NonEmptyColumnCount, True)

        ' Second pass over every tab page. Only controls placed directly on a page are visited, so
        ' spreads inside nested containers are not reached by this loop.
        For Each tabPg In TabControl1.TabPages
            For Each frmControl In tabPg.Controls
                ' The type test filters out non-spread controls before the DirectCast, so the cast
                ' cannot fail here.
                If TypeOf (frmControl) Is FpSpread Then
                    Dim goSpread As FpSpread = DirectCast(frmControl, FpSpread)
                    Dim intCol As Integer = 0
                    Dim intColCount As Integer

                    ' Picks where clearing starts for each named spread. Any spread whose name is
                    ' not listed hits Continue For, which moves on to the next control on the same
                    ' tab page.
                    Select Case DirectCast(frmControl, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            ' Despite its name, intColCount is the first column to clear, not a
                            ' count. A value of 1 keeps column 0, 2 keeps columns 0 and 1, and so
                            ' on.
                            intColCount = 1
                        Case "sprCGSetOffLOsses", "sprDEP", "sprDCG", "sprSch80IA", "sprSch80IB", "spr80ICIE"
                            intColCount = 2
                        Case "sprSCHAMT"
                            intColCount = 3
                        Case "sprSTCG", "sprLTCG", "sprOI"
                            intColCount = 4
                        Case "sprSchBP"
                            intColCount = 5
                        Case "sprSchAMTC"
                            ' In sprSchAMTC, column 5 of rows 0 and 1 is blanked directly, whether
                            ' or not those cells hold formulas. The loop below then starts at row
                            ' 7, so rows 0 to 6 are otherwise untouched.
                            goSpread.ActiveSheet.Cells(0, 5).Text = ""
                            goSpread.ActiveSheet.Cells(1, 5).Text = ""
                            ' intCol is used as the starting row in the loop below. It stays 0 for
                            ' every other listed spread.
                            intCol = 7
                            intColCount = 1
                        Case Else
                            Continue For
                    End Select
                    ' Rows run from intCol to the last used row, and columns from intColCount to
                    ' the last used column. For example, sprSchBP with 8 used columns and 3 used
                    ' rows gets columns 5, 6 and 7 cleared in rows 0 to 2.
                    For intRow As Integer = intCol To goSpread.ActiveSheet.NonEmptyRowCount - 1
                        For intColmn As Integer = intColCount To goSpread.ActiveSheet.NonEmptyColumnCount - 1
                            ' Check box cells are set back to unchecked by assigning False, rather
                            ' than being blanked only.
                            If TypeOf (goSpread.ActiveSheet.Cells(intRow, intColmn).CellType) Is CheckBoxCellType Then
                                goSpread.ActiveSheet.Cells(intRow, intColmn).Value = False
                            End If
                            ' Only cells without a formula are blanked, so computed cells keep
                            ' their formulas and work again once new input arrives.
                            If goSpread.ActiveSheet.Cells(intRow, intColmn).Formula = "" Then goSpread.ActiveSheet.Cells(intRow, intColmn).Text = ""
                        Next intColmn
                    Next intRow
                End If
            Next frmControl
            ' Called once per tab page, after that page's spreads have been handled.
            Call ClearControlText(tabPg)
        Next tabPg
    End Sub

    ''' <summary>
    ''' Passes the values in this order: PAN text, stored password field, masked date-of-birth text.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As System.Object, e As System.EventArgs) Handles PicUploadReturn.Click
        Call DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub

    ''' <summary>
    ''' Appends one row to the "BusinessCode" table, which AddBusinessCode must already have created
    ''' under that exact name. Values go in by position, so the order of the parameters must match
    ''' the order in which AddBusinessCode adds its columns: ID, Sector, SubSector, Code.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, ByVal Sector As String, ByVal SubSector As String, ByVal Code As String)
        Dim rowNew As DataRow
        ' Increments before the value is stored, so the first row after a reset gets ID 1, not 0.
        BusinessID += 1
        rowNew = dsBusinessCode.Tables("BusinessCode").NewRow

        ' Positions 0 to 3 depend on the column order set in AddBusinessCode. Adding or reordering
        ' columns there would shift these values into the wrong fields.
        rowNew.Item(0) = BusinessID
        rowNew.Item(1) = Sector
        rowNew.Item(2) = SubSector
        rowNew.Item(3) = Code

        dsBusinessCode.Tables("BusinessCode").Rows.Add(rowNew)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds the sector, sub-sector and code list in memory and binds it to mcbBusinessCode.
    ''' Nothing here is read from outside the form.
    ''' </summary>
    Private Sub AddBusinessCode()
        Dim dsBusinessCode As New DataSet
        Dim ColID As DataColumn
        Dim ColSector As DataColumn
        Dim ColSubSector As DataColumn
        Dim ColCode As DataColumn

        ' Without this reset, a second call would continue numbering from the previous run. For
        ' example, IDs would start at 75 instead of 1.
        BusinessID = 0
        ' These DataColumns are created with only a name, so they take the default String type. ID
        ' therefore holds the integer counter as text, such as "1".
        ColID = New DataColumn("ID")
        ColSector = New DataColumn("Sector")
        ColSubSector = New DataColumn("SubSector")
        ColCode = New DataColumn("Code")

        ' The table name must match the name AddBusinessCodeRow looks up, or that lookup will not
        ' find the table.
        dsBusinessCode.Tables.Add(New DataTable("BusinessCode"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(ColID)
        dsBusinessCode.Tables("BusinessCode").Columns.Add(ColSector)
        dsBusinessCode.Tables("BusinessCode").Columns.Add(ColSubSector)
        dsBusinessCode.Tables("BusinessCode").Columns.Add(ColCode)

        ' Codes are strings so their leading zero is kept. The first two digits follow the sector
        ' and the last two count within it, so "0101" is the first Manufacturing entry.
        ' Manufacturing rows take IDs 1 to 24, ending with "Others" as "0124".
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Agro-based Industries", "0101")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Automobile and Auto parts", "0102")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Cement", "0103")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Diamond Cutting", "0104")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Drugs and Pharmaceuticals", "0105")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Electronics including Computer Hardware", "0106")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Engineering Goods", "0107")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Fertilizers, Chemicals, Paints", "0108")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Flour & Rice Mills", "0109")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Food Processing Units", "0110")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Marble & Granite", "0111")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Paper", "0112")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Petroleum and Petrochemicals", "0113")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Power and Energy", "0114")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Printing & Publishing", "0115")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Rubber", "0116")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Steel", "0117")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Sugar", "0118")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tea, Coffee", "0119")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Textiles, Handloom, Power Looms", "0120")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tobacco", "0121")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tyre", "0122")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Vanaspati & Edible Oils", "0123")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Others", "0124")


        ' Numbering carries on from Manufacturing, so these four Trading rows get IDs 25 to 28
        ' while their codes restart at "0201".
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Chain Stores", "0201")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Retailers", "0202")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Wholesalers", "0203")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Others", "0204")


        ' A sector with a single entry still follows the pattern: code "0301", ID 29.
        AddBusinessCodeRow(dsBusinessCode, "Commission Agents", "General Commission Agents", "0301")

        AddBusinessCodeRow(dsBusinessCode, "Builders", "Builders", "0401")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Estate Agents", "0402")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Property Developers", "0403")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Others", "0404")

        ' Builders took IDs 30 to 33, so these five Contractors rows get IDs 34 to 38.
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Civil Contractors", "0501")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Excise Contractors", "0502")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Forest Contractors", "0503")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Mining Contractors", "0504")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Others", "0505")

        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Chartered Accountants, Companies Secretaries, etc.", "0601")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Fashion Designers", "0602")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Legal Professionals", "0603")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Medical Professionals", "0604")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Nursing Homes", "0605")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Specialty Hospitals", "0606")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Others", "0607")

        ' Professionals ended at ID 45, so the fourteen Service Sector rows run from ID 46
        ' ("0701") to ID 59 ("0714").
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Advertisement Agencies", "0701")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Beauty Parlours", "0702")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Consultancy Services", "0703")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Courier Agencies", "0704")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Computer Training/Educational and Coaching institutes", "0705")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Forex Dealers", "0706")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hospitality Services", "0707")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hotels", "0708")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "I.T. Enabled Services, BPO Service providers", "0709")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Security Agencies", "0710")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Software Development Agencies", "0711")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Transporters", "0712")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Travel Agents, Tour operators", "0713")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Others", "0714")

        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Banking Companies", "0801")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Chit FundS", "0802")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Institutions", "0803")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Service Providers", "0804")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Leasing Companies", "0805")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Money Lenders", "0806")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Non-Banking Finance Companies", "0807")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Share Brokers, Sub-brokers, etc.", "0808")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Others", "0809")

        ' Financial Service Sector ended at ID 68, so these six rows get IDs 69 to 74, making 74
        ' rows in total.
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Cable T.V. Productions", "0901")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Distribution", "0902")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Laboratories", "0903")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Motion Picture Producers", "0904")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Television Channels", "0905")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Others", "0906")

        ' Binds the only table in the DataSet. ColumnEdit is 3, which is Code's zero-based
        ' position in the table. AutoSearch lets the user type several characters to find an
        ' entry.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 25
        mcbBusinessCode.ColumnEdit = 3
        mcbBusinessCode.AutoSearch = AutoSearch.MultipleCharacter
    End Sub

End Class
