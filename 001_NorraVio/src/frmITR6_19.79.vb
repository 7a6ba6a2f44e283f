' Builds the column layout of the form's detail grid for whichever schedule line ITRDetailsTag
' names, then calls ITRDetailsLoad. One method reads the tag and resets the sheet to two columns.
' A Select Case then sets each column's header, cell type and width, along with the caption, size
' and position of the grbITRDetails group box that holds the grid. The cell type is free text,
' whole-number amounts, or a drop-down of fixed choices. After the branch the grid is sized to fit
' inside the group box, and the ten-column bad-debt layout reads the form's arrStateList and
' arrCountryList. ITRDetailsTag must be set before the call.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports System.Reflection.Emit
Imports System.Xml.XPath
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Linq

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call rebuilds the layout from ITRDetailsTag. Columns 0 and 1 survive the reset to two
    ''' columns, so any property a branch leaves alone on them keeps the value from an earlier call.
    ''' Examples are a width or the header row height.
    ''' </summary>
    Private Sub ITRDetailsSheet()
        ' Holds the section choices for the LTCG deduction drop-downs. It is sized with ReDim
        ' inside the branches that use it, and only those branches read it.
        Dim arrListOfLTCGSec As String()
        Dim st As TextCellType
        Dim nt As NumberCellType
        ' One text type and one number type are shared by every column that needs plain text or an
        ' amount, so a change to nt here affects every amount column in every layout.
        st = New TextCellType
        nt = New NumberCellType
        ' Amounts are limited to whole numbers from minus to plus 999,999,999,999 (twelve nines).
        ' With DecimalPlaces 0 a value is shown with no fraction digits, for example 125000 rather
        ' than 125000.00.
        nt.MaximumValue = "999999999999"
        nt.MinimumValue = "-999999999999"
        nt.DecimalPlaces = 0
        ' Every call starts from two columns. Branches that need more raise the count, and
        ' branches that set no count rely on this reset to get exactly two. Those branches are the
        ' nature-and-amount lists and STCG_6FDed.
        sprITRDetails_Sheet1.Columns.Count = 2
        ' A tag named in no Case gets only the two-column reset, and its caption, group box size
        ' and column types stay as they were.
        Select Case ITRDetailsTag
            ' These eight LTCG deduction tags share one two-column layout, a section drop-down
            ' plus an amount. Only the choice list and caption differ, so the inner Select picks
            ' them.
            Case "LTCG_2dDed", "LTCG_3dDed", "LTCG_4dDed", "LTCG_5eDed", "LTCG_6bDed", "LTCG_7dDed", "LTCG_8eDed", "LTCG_9dDed"
                sprITRDetails_Sheet1.Columns.Count = 2
                sprITRDetails_Sheet1.Columns(0).Label = "Section"
                Dim CmbST As FarPoint.Win.Spread.CellType.ComboBoxCellType
                ' The inner Select has a Case for each of the eight outer tags, so
                ' arrListOfLTCGSec is always filled before it is handed to the combo box.
                Select Case ITRDetailsTag
                    Case "LTCG_2dDed"
                        ' ReDim with upper bound 1 gives two slots, indexes 0 and 1.
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EC"
                        arrListOfLTCGSec(1) = "54EE"
                        ' The caption names the serial number whose deductions the grid collects,
                        ' so each tag gets its own title over the same columns.
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d"
                    Case "LTCG_3dDed"
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EE"
                        arrListOfLTCGSec(1) = "54F"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d"
                    Case "LTCG_4dDed"
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EE"
                        arrListOfLTCGSec(1) = "54F"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d"
                    Case "LTCG_5eDed"
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EE"
                        arrListOfLTCGSec(1) = "54F"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e"
                    Case "LTCG_6bDed"
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EE"
                        arrListOfLTCGSec(1) = "54F"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d"
                    Case "LTCG_7dDed"
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EE"
                        arrListOfLTCGSec(1) = "54F"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d"
                    Case "LTCG_8eDed"
                        ReDim arrListOfLTCGSec(1)
                        arrListOfLTCGSec(0) = "54EE"
                        arrListOfLTCGSec(1) = "54F"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e"
                    Case "LTCG_9dDed"
                        ' Sr No.9d offers four sections instead of two, so the bound grows to 3,
                        ' giving indexes 0 to 3.
                        ReDim arrListOfLTCGSec(3)
                        arrListOfLTCGSec(0) = "54D"
                        arrListOfLTCGSec(1) = "54EE"
                        arrListOfLTCGSec(2) = "54G"
                        arrListOfLTCGSec(3) = "54GA"
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.9d"
                End Select
                ' A new combo type is built on each call, so the list set here replaces whatever
                ' list column 0 showed for an earlier tag.
                CmbST = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbST.Items = arrListOfLTCGSec
                sprITRDetails_Sheet1.Columns(0).CellType = CmbST
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                sprITRDetails_Sheet1.Columns(1).Width = 100
                ' Two- and three-column layouts use a 540 by 196 group box. Every layout here uses
                ' location 391, 221, so a wider layout only grows to the right.
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Same two-column shape as the group above, with its own caption. Compared with 9d,
            ' its four-section list has 54F in place of 54EE.
            Case "LTCG_10dDed"
                sprITRDetails_Sheet1.Columns.Count = 2
                grbITRDetails.Text = "Deduction Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Section of LTCG Sr No.10d"
                ReDim arrListOfLTCGSec(3)
                arrListOfLTCGSec(0) = "54D"
                arrListOfLTCGSec(1) = "54F"
                arrListOfLTCGSec(2) = "54G"
                arrListOfLTCGSec(3) = "54GA"
                Dim CmbSectionDetails As FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbSectionDetails = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbSectionDetails.Items = arrListOfLTCGSec
                sprITRDetails_Sheet1.Columns(0).CellType = CmbSectionDetails
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                sprITRDetails_Sheet1.Columns(1).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Five-column layout for an amount carried from an earlier year: two year columns as
            ' text, a section drop-down and two amounts. The long labels need the taller header
            ' set at the end of the branch.
            Case "LTCG_DeemedInc"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Previous year in which asset transferred"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 120
                sprITRDetails_Sheet1.Columns(1).Label = "Section under which deduction claimed in that year"
                ' SecList(4) declares five elements, indexes 0 to 4. Each Case body is its own
                ' block scope, which is why the names SecList and CmbProp can be declared again in
                ' later branches.
                Dim SecList(4) As String
                SecList(0) = "54"
                SecList(1) = "54D"
                SecList(2) = "54F"
                SecList(3) = "54G"
                SecList(4) = "54GA"
                ' Each branch makes its own combo type because the shared st and nt carry no list,
                ' so lists of different tags never mix.
                Dim CmbProp As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbProp.Items = SecList
                sprITRDetails_Sheet1.Columns(1).CellType = CmbProp
                sprITRDetails_Sheet1.Columns(1).Width = 150
                sprITRDetails_Sheet1.Columns(2).Label = "Year in which new asset acquired/constructed"
                sprITRDetails_Sheet1.Columns(2).CellType = st
                sprITRDetails_Sheet1.Columns(2).Width = 150
                sprITRDetails_Sheet1.Columns(3).Label = "Amount utilised for New Asset out of Capital Gains account"
                sprITRDetails_Sheet1.Columns(3).CellType = nt
                sprITRDetails_Sheet1.Columns(3).Width = 190
                sprITRDetails_Sheet1.Columns(4).Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)"
                sprITRDetails_Sheet1.Columns(4).CellType = nt
                sprITRDetails_Sheet1.Columns(4).Width = 170
                ' Wide layouts use an 840-pixel box. These five column widths add to 120 + 150 +
                ' 150 + 190 + 170 = 780, which fits in the 830-pixel grid set at the end.
                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)
                ' Header row 0 is raised to 40 pixels for the long labels. Branches that do not
                ' set it leave the height from the previous call.
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 40
            Case "LTCG_DTAA"
            ' Seven columns per sold property: number, buyer name and PAN, percentage share,
            ' amount, address and PIN code. STCG_Land further down builds the same grid under
            ' another caption.
            Case "LTCG_Land"
                sprITRDetails_Sheet1.Columns.Count = 7
                grbITRDetails.Text = "LTCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Property No. (1,2,3..)"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Name of Buyer"
                sprITRDetails_Sheet1.Columns(1).CellType = st
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "PAN of Buyer"
                sprITRDetails_Sheet1.Columns(2).CellType = st
                sprITRDetails_Sheet1.Columns(2).Width = 100
                sprITRDetails_Sheet1.Columns(3).Label = "Percentage share"
                ' The share uses the shared whole-number type, so a percentage is shown without
                ' decimals.
                sprITRDetails_Sheet1.Columns(3).CellType = nt
                sprITRDetails_Sheet1.Columns(3).Width = 100
                sprITRDetails_Sheet1.Columns(4).Label = "Amount"
                sprITRDetails_Sheet1.Columns(4).CellType = nt
                sprITRDetails_Sheet1.Columns(4).Width = 100
                sprITRDetails_Sheet1.Columns(5).Label = "Address of Property"
                sprITRDetails_Sheet1.Columns(5).CellType = st
                sprITRDetails_Sheet1.Columns(5).Width = 150
                sprITRDetails_Sheet1.Columns(6).Label = "PinCode"
                sprITRDetails_Sheet1.Columns(6).CellType = st
                sprITRDetails_Sheet1.Columns(6).Width = 100
                ' The widths total 100 × 6 + 150 = 750, within the 830-pixel grid this box leads
                ' to.
                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Three columns: a numeric property number, a section drop-down with eight choices,
            ' and the amount.
            Case "LTCG_LandDed"
                sprITRDetails_Sheet1.Columns.Count = 3
                grbITRDetails.Text = "Deduction Details"
                sprITRDetails_Sheet1.Columns(0).Label = "PropertyNo"
                sprITRDetails_Sheet1.Columns(0).CellType = nt
                sprITRDetails_Sheet1.Columns(1).Width = 50
                sprITRDetails_Sheet1.Columns(1).Label = "Section"
                ' Bound 7 gives eight sections, 54 through 54GB.
                Dim SecList(7) As String
                SecList(0) = "54"
                SecList(1) = "54B"
                SecList(2) = "54D"
                SecList(3) = "54EC"
                SecList(4) = "54F"
                SecList(5) = "54G"
                SecList(6) = "54GA"
                SecList(7) = "54GB"
                Dim CmbProp As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbProp.Items = SecList
                sprITRDetails_Sheet1.Columns(1).CellType = CmbProp
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "Amount"
                sprITRDetails_Sheet1.Columns(2).CellType = nt
                sprITRDetails_Sheet1.Columns(2).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Same five-column shape as LTCG_DeemedInc, but the section drop-down lists only three
            ' sections.
            Case "STCG_DeemedCG"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Previous year in which asset transferred"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 120
                sprITRDetails_Sheet1.Columns(1).Label = "Section under which deduction claimed in that year"
                Dim SecListNew(2) As String
                SecListNew(0) = "54D"
                SecListNew(1) = "54G"
                SecListNew(2) = "54GA"
                ' A separate combo type keeps this three-item list apart from the five-item list
                ' of the LTCG branch.
                Dim CmbPropNew As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbPropNew.Items = SecListNew
                sprITRDetails_Sheet1.Columns(1).CellType = CmbPropNew
                sprITRDetails_Sheet1.Columns(1).Width = 150
                sprITRDetails_Sheet1.Columns(2).Label = "Year in which new asset acquired/constructed"
                sprITRDetails_Sheet1.Columns(2).CellType = st
                sprITRDetails_Sheet1.Columns(2).Width = 150
                sprITRDetails_Sheet1.Columns(3).Label = "Amount utilised for New Asset out of Capital Gains account"
                sprITRDetails_Sheet1.Columns(3).CellType = nt
                sprITRDetails_Sheet1.Columns(3).Width = 190
                sprITRDetails_Sheet1.Columns(4).Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)"
                sprITRDetails_Sheet1.Columns(4).CellType = nt
                sprITRDetails_Sheet1.Columns(4).Width = 170
                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 40

            ' This branch sets no column count, so its two columns come from the reset at the top
            ' of the method.
            Case "STCG_6FDed"
                grbITRDetails.Text = "Deduction Details of STCG Sr No.6F"
                sprITRDetails_Sheet1.Columns(0).Label = "Section"
                ' Three sections, indexes 0 to 2, for the STCG deduction drop-down.
                Dim arrListOfLTCGSecAA(2) As String
                arrListOfLTCGSecAA(0) = "54D"
                arrListOfLTCGSecAA(1) = "54G"
                arrListOfLTCGSecAA(2) = "54GA"

                Dim CmbSectionAA As FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbSectionAA = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbSectionAA.Items = arrListOfLTCGSecAA
                sprITRDetails_Sheet1.Columns(0).CellType = CmbSectionAA
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                sprITRDetails_Sheet1.Columns(1).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Three-column STCG counterpart of LTCG_LandDed, offering four sections where the LTCG
            ' list has eight.
            Case "STCG_LandDed"
                sprITRDetails_Sheet1.Columns.Count = 3
                grbITRDetails.Text = "Deduction Details of STCG Sr No.3d"
                sprITRDetails_Sheet1.Columns(0).Label = "PropertyNo"
                sprITRDetails_Sheet1.Columns(0).CellType = nt
                sprITRDetails_Sheet1.Columns(1).Width = 50
                sprITRDetails_Sheet1.Columns(1).Label = "Section"
                Dim SecListAA(3) As String
                SecListAA(0) = "54B"
                SecListAA(1) = "54D"
                SecListAA(2) = "54G"
                SecListAA(3) = "54GA"

                ' The list assigned here becomes the drop-down for column 1, with choices 54B to
                ' 54GA.
                Dim CmbProp As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbProp.Items = SecListAA

                sprITRDetails_Sheet1.Columns(1).CellType = CmbProp
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "Amount"
                sprITRDetails_Sheet1.Columns(2).CellType = nt
                sprITRDetails_Sheet1.Columns(2).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Same seven-column property grid as LTCG_Land; only the caption differs.
            Case "STCG_Land"
                sprITRDetails_Sheet1.Columns.Count = 7
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Property No. (1,2,3..)"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Name of Buyer"
                sprITRDetails_Sheet1.Columns(1).CellType = st
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "PAN of Buyer"
                sprITRDetails_Sheet1.Columns(2).CellType = st
                sprITRDetails_Sheet1.Columns(2).Width = 100
                sprITRDetails_Sheet1.Columns(3).Label = "Percentage share"
                sprITRDetails_Sheet1.Columns(3).CellType = nt
                sprITRDetails_Sheet1.Columns(3).Width = 100
                sprITRDetails_Sheet1.Columns(4).Label = "Amount"
                sprITRDetails_Sheet1.Columns(4).CellType = nt
                sprITRDetails_Sheet1.Columns(4).Width = 100
                sprITRDetails_Sheet1.Columns(5).Label = "Address of Property"
                sprITRDetails_Sheet1.Columns(5).CellType = st
                sprITRDetails_Sheet1.Columns(5).Width = 150
                sprITRDetails_Sheet1.Columns(6).Label = "PinCode"
                sprITRDetails_Sheet1.Columns(6).CellType = st
                sprITRDetails_Sheet1.Columns(6).Width = 100
                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' The nature-and-amount branches from here on share one shape: a 200-wide text column
            ' and an amount column. The amount column's width is not set in these branches, so
            ' column 1 keeps the width it had before.
            Case "BS_OthReserve"
                grbITRDetails.Text = "Other revenues (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Two tags that differ only by the PLIAS_ prefix share one branch and so build the
            ' same grid.
            Case "PL_TR_OOR", "PLIAS_TR_OOR"
                grbITRDetails.Text = "Other operating revenues (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            Case "PL_TR_ODE", "PLIAS_TR_ODE"
                grbITRDetails.Text = "Other direct expenses (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            Case "PL_AOI", "PLIAS_AOI"
                grbITRDetails.Text = "Any Other Income (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            Case "PL_OthEx", "PLIAS_OthEx"
                grbITRDetails.Text = "Other Expenses (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Same nature-and-amount shape for the reclassified and not-reclassified PLIAS items.
            Case "PLIAS_ItemsRecls", "PLIAS_ItemsNotRecls"
                grbITRDetails.Text = "Other (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Same shape, but column 0 collects a PAN instead of a nature.
            Case "PL_BadD", "PLIAS_BadD"
                grbITRDetails.Text = "Bad Debts (specify PAN and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "PAN"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Ten columns per debtor without a PAN: name, five address lines, state, country, PIN
            ' and amount. The box widens to 912 by 193 to hold them.
            Case "PL_OthBadD", "PLIAS_OthBadD"
                sprITRDetails_Sheet1.Columns.Count = 10
                grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available"
                sprITRDetails_Sheet1.Columns(0).Label = "Name"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Flat/Door/Block No."
                sprITRDetails_Sheet1.Columns(1).CellType = st
                sprITRDetails_Sheet1.Columns(1).Width = 150
                sprITRDetails_Sheet1.Columns(2).Label = "Name of Premises/Building/VIllage"
                sprITRDetails_Sheet1.Columns(2).CellType = st
                sprITRDetails_Sheet1.Columns(2).Width = 150
                sprITRDetails_Sheet1.Columns(3).Label = "Road/Street/Post Office"
                sprITRDetails_Sheet1.Columns(3).CellType = st
                sprITRDetails_Sheet1.Columns(3).Width = 100
                sprITRDetails_Sheet1.Columns(4).Label = "Area/Locality"
                sprITRDetails_Sheet1.Columns(4).CellType = st
                sprITRDetails_Sheet1.Columns(4).Width = 100
                sprITRDetails_Sheet1.Columns(5).Label = "Town/City/District"
                sprITRDetails_Sheet1.Columns(5).CellType = st
                sprITRDetails_Sheet1.Columns(5).Width = 100
                sprITRDetails_Sheet1.Columns(6).Label = "State"
                ' The state drop-down shows whatever arrStateList holds when this runs. MaxDrop 10
                ' limits the open list to ten visible rows, and Editable lets the user type into
                ' the cell as well as pick.
                Dim cmbState As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                cmbState.Items = arrStateList
                cmbState.MaxDrop = 10
                cmbState.ListOffset = 0
                cmbState.ListWidth = 0
                cmbState.Editable = True
                sprITRDetails_Sheet1.Columns(6).CellType = cmbState
                sprITRDetails_Sheet1.Columns(6).Width = 100
                sprITRDetails_Sheet1.Columns(7).Label = "Country"
                ' Configured the same way as the state column, drawing its choices from
                ' arrCountryList.
                Dim cmbCountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                cmbCountry.Items = arrCountryList
                cmbCountry.MaxDrop = 10
                cmbCountry.ListOffset = 0
                cmbCountry.ListWidth = 0
                cmbCountry.Editable = True
                sprITRDetails_Sheet1.Columns(7).CellType = cmbCountry
                sprITRDetails_Sheet1.Columns(7).Width = 100
                sprITRDetails_Sheet1.Columns(8).Label = "PIN"
                sprITRDetails_Sheet1.Columns(8).CellType = st
                sprITRDetails_Sheet1.Columns(8).Width = 50
                sprITRDetails_Sheet1.Columns(9).Label = "Amount"
                sprITRDetails_Sheet1.Columns(9).CellType = nt
                grbITRDetails.Size = New Point(912, 193)
                grbITRDetails.Location = New Point(391, 221)
                ' The taller header fits the longer address labels such as the premises and
                ' building column.
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 40


            ' Five columns for goods-carriage income: registration number, ownership choice,
            ' tonnage, months held, and the income figure.
            Case "PL_44AE", "PLIAS_44AE"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE"
                sprITRDetails_Sheet1.Columns(0).Label = "Registration No of Goods"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Whether owned/leased/hired"
                ' The ownership drop-down offers three fixed values, indexes 0 to 2.
                Dim arrSTCGSec44Ae(2) As String
                arrSTCGSec44Ae(0) = "OWN"
                arrSTCGSec44Ae(1) = "LEASE"
                arrSTCGSec44Ae(2) = "HIRED"

                Dim CmbSTCGSec44Ae As FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbSTCGSec44Ae = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CmbSTCGSec44Ae.Items = arrSTCGSec44Ae
                sprITRDetails_Sheet1.Columns(1).CellType = CmbSTCGSec44Ae
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "Tonnage capacity of goods carriage  (in MT)"

                ' Tonnage and months use the whole-number type, so tonnage is shown without
                ' decimals.
                sprITRDetails_Sheet1.Columns(2).CellType = nt
                sprITRDetails_Sheet1.Columns(2).Width = 110
                sprITRDetails_Sheet1.Columns(3).Label = "Number of months for which goods carriage was owned/ leased/hired by assesse"
                sprITRDetails_Sheet1.Columns(3).CellType = nt
                sprITRDetails_Sheet1.Columns(3).Width = 180
                ' The grid only records this figure; nothing here computes it. By the label's
                ' rule, a 15 MT carriage held 12 months gives 15 × 1,000 × 12 = 180,000, and a 10
                ' MT one gives 7,500 × 12 = 90,000.
                sprITRDetails_Sheet1.Columns(4).Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher"
                sprITRDetails_Sheet1.Columns(4).CellType = nt
                sprITRDetails_Sheet1.Columns(4).Width = 370
                ' Five columns still get the 912-wide box because the widths add up to 100 + 100 +
                ' 110 + 180 + 370 = 860. The 60-pixel header below makes room for the long income
                ' label.
                grbITRDetails.Size = New Point(912, 193)
                grbITRDetails.Location = New Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 60
            ' The remaining tags reuse the nature-and-amount shape, each with its own caption.
            Case "BP_Exempt"
                grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            Case "OL_Sale"
                grbITRDetails.Text = "Sale of Asset (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            ' Same shape, captioned for other receipts.
            Case "OL_RecOth"
                grbITRDetails.Text = "Other Receipts (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
            Case "OL_Payment"
                grbITRDetails.Text = "Other Payments (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = st
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = nt
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
        End Select
        ' Runs after the Select so the grid follows whichever box size the branch chose, leaving
        ' 10 pixels spare: 540 gives a 530 grid, 840 gives 830, and 912 gives 902.
        sprITRDetails.Width = grbITRDetails.Width - 10
        ' Called last, once column count, cell types and drop-down lists are final, so whatever
        ' ITRDetailsLoad puts into the sheet lands in the layout just built.
        ITRDetailsLoad()
    End Sub
End Class
