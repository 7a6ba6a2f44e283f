' Resets the form's data-entry grids and other controls, starts a login from a picture-box click,
' and fills a business code drop-down from a fixed table. ClearForm first empties a fixed list of
' named sheets and puts back one seed value. It then shrinks one sheet to a single row and walks
' every tab page, clearing selected spreads from a per-grid starting column while keeping cells
' that hold formulas. AddBusinessCode builds an in-memory DataTable through repeated calls to
' AddBusinessCodeRow, and the two share the BusinessID counter, so the counter must be reset
' before the first row is added. The finished table becomes the drop-down's list source.
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports FarPoint.Win
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause receive these controls' events;
    ''' sprExempt_Sheet1 is the sheet whose rows ClearForm rebuilds.
    ''' </summary>
    Friend WithEvents Label361 As System.Windows.Forms.Label
    Friend WithEvents sprExempt As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprExempt_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents picFin As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Running counter that gives each business code row its ID; AddBusinessCode resets it and
    ''' AddBusinessCodeRow increments it before each use.
    ''' </summary>
    Dim BusinessID As Int32
#Region "Clear Form"
    ''' <summary>
    ''' Each ClearRange spans from cell (0,0) to the sheet's non-empty row and column counts, so
    ''' only the used block is cleared; the final True asks for data only, leaving cell types and
    ''' formatting in place for the next entry.
    ''' </summary>
    Private Sub ClearForm()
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
        ' This must come after the ClearRange on the same sheet just above, otherwise the clear
        ' would wipe the value straight back out.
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
        ' Unlike the other sheets, this one is cleared from column 1 and only four columns wide,
        ' so column 0 keeps its contents; with five columns, columns 1 to 4 are emptied and column
        ' 0 stays.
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

        ' Setting RowCount to 0 drops every row, including any added at run time, and setting it
        ' back to 1 leaves a single blank row for new input.
        sprExempt_Sheet1.RowCount = 0
        sprExempt_Sheet1.RowCount = 1

        ' Only controls placed directly on each tab page are examined, so a spread nested inside
        ' another container on the page is not reached by this loop.
        For Each card As TabPage In TabControl1.TabPages
            For Each SubControl As Object In card.Controls
                If TypeOf SubControl Is FarPoint.Win.Spread.FpSpread Then
                    Dim SprdTemp As FarPoint.Win.Spread.FpSpread = SubControl
                    Dim CCol As Int32
                    Dim RRow As Int32 = 0
                    Dim ColDetails As String = CType(SubControl, FarPoint.Win.Spread.FpSpread).Name
                    ' The grid's name picks the first column to clear, so label or heading columns
                    ' to its left are kept; for example sprSchBP starts at 5, leaving columns 0 to
                    ' 4 untouched.
                    Select Case ColDetails
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            CCol = 1
                        Case "sprCGSetOffLOsses", "sprDEP", "sprDCG", "sprSch80IA", "sprSch80IB", "spr80ICIE"
                            CCol = 2
                        Case "sprSCHAMT"
                            CCol = 3
                        Case "sprSTCG", "sprLTCG", "sprOI"
                            CCol = 4
                        Case "sprSchBP"
                            CCol = 5
                        Case "sprOtherGross"
                            CCol = 1
                        ' Column 5 of the first two rows is blanked outright, whether or not it
                        ' holds a formula, and the general pass below then starts at row 7 instead
                        ' of row 0.
                        Case "sprSchAMTC"
                            SprdTemp.ActiveSheet.Cells(0, 5).Text = ""
                            SprdTemp.ActiveSheet.Cells(1, 5).Text = ""
                            RRow = 7
                            CCol = 1
                        ' Continue For here moves on to the next control on the tab page, so any
                        ' spread not named above keeps its contents.
                        Case Else
                            Continue For
                    End Select
                    For CRow As Int32 = RRow To SprdTemp.ActiveSheet.NonEmptyRowCount - 1
                        For cCol1 As Int32 = CCol To SprdTemp.ActiveSheet.NonEmptyColumnCount - 1
                            ' Check box cells are reset to False before the formula test, so an
                            ' unticked box results even where the cell holds a formula.
                            If TypeOf (SprdTemp.ActiveSheet.Cells(CRow, cCol1).CellType) Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                SprdTemp.ActiveSheet.Cells(CRow, cCol1).Value = False
                            End If
                            ' Cells with a formula are left alone so their computed values come
                            ' back once inputs are re-entered; only cells without a formula have
                            ' their text emptied.
                            If (SprdTemp.ActiveSheet.Cells(CRow, cCol1).Formula = "") Then
                                SprdTemp.ActiveSheet.Cells(CRow, cCol1).Text = ""
                            End If
                        Next cCol1
                    Next CRow
                End If
            Next
            ' Runs once per tab page after that page's spreads are processed, handing the whole
            ' page to ClearControlText.
            ClearControlText(card)
        Next

    End Sub
    ''' <summary>
    ''' Passes the text of txtPAN, the strefilingPwd value and the text of mskDOB to DITLogin;
    ''' nothing from the call is used afterwards.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)


    End Sub
#End Region

    ''' <summary>
    ''' Adds one row to the BusinessCode table, filling items by position, so the values must follow
    ''' the column order ID, Sector, SubSector, Code set up in AddBusinessCode. The table must exist
    ''' before the call, or the Tables lookup returns nothing. Because BusinessID is incremented
    ''' first, IDs start at 1 after a reset.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, ByVal Sector As String, ByVal SubSector As String, ByVal Code As String)
        BusinessID += 1
        Dim datarow As DataRow

        datarow = dsBusinessCode.Tables("BusinessCode").NewRow
        datarow.Item(0) = BusinessID
        datarow.Item(1) = Sector
        datarow.Item(2) = SubSector
        datarow.Item(3) = Code
        dsBusinessCode.Tables("BusinessCode").Rows.Add(datarow)
    End Sub
    ''' <summary>
    ''' Builds the 75-row business code list and binds it to mcbBusinessCode; calling it again
    ''' starts over with a new DataSet and IDs from 1.
    ''' </summary>
    Private Sub AddBusinessCode()
        Dim dsBusinessCode As New DataSet
        ' Assigning Nothing to an Int32 sets it to 0, so the first AddBusinessCodeRow call below
        ' produces ID 1.
        BusinessID = Nothing

        dsBusinessCode.Tables.Add(New DataTable("BusinessCode"))

        ' These columns are created without a data type, so they hold strings; the ID is stored as
        ' text such as "1", and codes keep their leading zero, for example "0101".
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("ID"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Sector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("SubSector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Code"))

        ' Each code's first two digits identify the sector group and the last two number the entry
        ' within it. For example, after the 24 manufacturing rows, Trading/Chain Stores gets ID 25
        ' and Trading/Retailers gets ID 26 with code "0202".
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

        AddBusinessCodeRow(dsBusinessCode, "Trading", "Chain Stores", "0201")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Retailers", "0202")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Wholesalers", "0203")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Others", "0204")

        AddBusinessCodeRow(dsBusinessCode, "Commission Agents", "General Commission Agents", "0301")

        AddBusinessCodeRow(dsBusinessCode, "Builders", "Builders", "0401")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Estate Agents", "0402")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Property Developers", "0403")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Others", "0404")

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

        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Cable T.V. Productions", "0901")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Distribution", "0902")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Laboratories", "0903")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Motion Picture Producers", "0904")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Television Channels", "0905")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Others", "0906")

        AddBusinessCodeRow(dsBusinessCode, "Other Sector", "Others", "1001")

        ' The list is bound only after every row has been added, so the drop-down receives the
        ' complete table in insertion order.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)

        ' With 75 entries and at most 25 shown at once, the drop-down list has to scroll; the
        ' wider list leaves room for long sub-sector names.
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 25

        ' Index 3 is the zero-based position of the Code column, so the edit portion works with
        ' the code rather than the ID or the names, and typed characters are matched as a
        ' multi-character search.
        mcbBusinessCode.ColumnEdit = 3
        mcbBusinessCode.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter

    End Sub

End Class
