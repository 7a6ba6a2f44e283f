' Sets up the ITR details grid on a form for one kind of schedule entry. One method reads the
' ITRDetailsTag field and reshapes the FarPoint sheet sprITRDetails_Sheet1 into the column layout
' for that tag, setting labels, cell types, widths and combo lists. It then sizes and places the
' grbITRDetails group box, fits the grid inside it and calls ITRDetailsLoad. The tag must be set
' before the call, since it alone picks the layout. The column count and the visibility of the two
' 44AE salary controls are reset at the start of each call. Other column properties and the header
' row height are written only by the cases that need them, so they carry over from the previous
' layout.
Option Explicit On

Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win


Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "ITR DETAILS"

    ''' <summary>
    ''' Rebuilds the grid layout for the current ITRDetailsTag. Each call starts from two columns
    ''' with the 44AE salary label and text box hidden, and the matching Case then sets its own
    ''' column count and columns. A tag that matches no Case leaves two columns with whatever
    ''' labels, types and group box text were set last. The grid is still resized and ITRDetailsLoad
    ''' is still called.
    ''' </summary>
    Private Sub ITRDetailsSheet()
        ' One text cell type instance is reused by every free-text column in every case below.
        Dim textCellType As New TextCellType
        ' Shared numeric cell type for every amount, share, tonnage, month and property-number
        ' column in all layouts.
        Dim numCellType1 As New NumberCellType
        ' The string limits are converted to numbers, giving a range of minus to plus
        ' 999,999,999,999 with no decimals.
        numCellType1.MaximumValue = "999999999999"
        numCellType1.MinimumValue = "-999999999999"
        numCellType1.DecimalPlaces = 0

        numCellType1.DecimalPlaces = 0
        ' Default of two columns. The STCG_6FDed, PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx, PL_BadD
        ' and BP_Exempt cases set no count and rely on it.
        sprITRDetails_Sheet1.Columns.Count = 2
        ' Hidden on every call so that they show only for the PL_44AE layout, which turns them
        ' back on.
        lbl44AESal.Visible = False
        txtSalRemrtnToPartnerFirm.Visible = False
        ' The group box is always placed at (391, 221), and only its size varies. It is 540 wide
        ' for the two- and three-column layouts, 840 for the five- and seven-column ones, and 912
        ' for the ten-column list and the 44AE table.
        Select Case ITRDetailsTag
            ' Two-column deduction layout where the section picker offers only 54EC and 54EE.
            Case "LTCG_2dDed" '2(d)
                sprITRDetails_Sheet1.Columns.Count = 2
                grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d"
                sprITRDetails_Sheet1.Columns(0).Label = "Section"
                Dim strs As String() = New String() {"54EC", "54EE"}
                ' Each case builds its own ComboBoxCellType with its own section list, so editing
                ' one list changes only that tag's grid.
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(0).CellType = cb
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(1).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Same two-column deduction layout as LTCG_2dDed, with a four-section list.
            Case "LTCG_9dDed"
                sprITRDetails_Sheet1.Columns.Count = 2
                grbITRDetails.Text = "Deduction Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Section of LTCG Sr No.9d"
                Dim strs As String() = New String() {"54D", "54EE", "54G", "54GA"}
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(0).CellType = cb
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(1).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Shares the five-column layout and the caption text of STCG_DeemedCG below. Only the
            ' section list differs, with 54 and 54F added here.
            Case "LTCG_DeemedInc"
                ' Five columns: the year of transfer, the section claimed then, the year of the
                ' new asset, the amount used, and the amount not used.
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Previous year in which asset transferred"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 120

                sprITRDetails_Sheet1.Columns(1).Label = "Section under which deduction claimed in that year"
                Dim strs As String() = New String() {"54", "54D", "54F", "54G", "54GA"}
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(1).CellType = cb
                sprITRDetails_Sheet1.Columns(1).Width = 150

                sprITRDetails_Sheet1.Columns(2).Label = "Year in which new asset acquired/constructed"
                sprITRDetails_Sheet1.Columns(2).CellType = textCellType
                sprITRDetails_Sheet1.Columns(2).Width = 150

                sprITRDetails_Sheet1.Columns(3).Label = "Amount utilised for New Asset out of Capital Gains account"
                sprITRDetails_Sheet1.Columns(3).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(3).Width = 190

                sprITRDetails_Sheet1.Columns(4).Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)"
                sprITRDetails_Sheet1.Columns(4).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(4).Width = 170

                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)
                ' The long header labels need a taller header row. This height is not reset at the
                ' top of the method, so it stays for later tags that do not set it.
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 40

            ' Seven columns for each property sold. Property No. is free text here, while the
            ' LTCG_LandDed and STCG_LandDed layouts take PropertyNo through the numeric cell type.
            Case "LTCG_Land" 'asset transfer details
                sprITRDetails_Sheet1.Columns.Count = 7
                grbITRDetails.Text = "LTCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Property No. (1,2,3..)"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Name of Buyer"
                sprITRDetails_Sheet1.Columns(1).CellType = textCellType
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "PAN of Buyer"
                sprITRDetails_Sheet1.Columns(2).CellType = textCellType
                sprITRDetails_Sheet1.Columns(2).Width = 100

                sprITRDetails_Sheet1.Columns(3).Label = "Percentage share"
                sprITRDetails_Sheet1.Columns(3).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(3).Width = 100

                sprITRDetails_Sheet1.Columns(4).Label = "Amount"
                sprITRDetails_Sheet1.Columns(4).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(4).Width = 100

                sprITRDetails_Sheet1.Columns(5).Label = "Address of Property"
                sprITRDetails_Sheet1.Columns(5).CellType = textCellType
                sprITRDetails_Sheet1.Columns(5).Width = 150

                sprITRDetails_Sheet1.Columns(6).Label = "PinCode"
                sprITRDetails_Sheet1.Columns(6).CellType = textCellType
                sprITRDetails_Sheet1.Columns(6).Width = 100

                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Three columns tie each deduction to a property number, a section and an amount.
            Case "LTCG_LandDed"
                sprITRDetails_Sheet1.Columns.Count = 3
                grbITRDetails.Text = "Deduction Details"
                sprITRDetails_Sheet1.Columns(0).Label = "PropertyNo"
                sprITRDetails_Sheet1.Columns(0).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(1).Width = 50

                sprITRDetails_Sheet1.Columns(1).Label = "Section"
                Dim strs As String() = New String() {"54D", "54EC", "54EE", "54G", "54GA"}
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(1).CellType = cb
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "Amount"
                sprITRDetails_Sheet1.Columns(2).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(2).Width = 100

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Same five columns as LTCG_DeemedInc, but the section list holds only 54D, 54G and
            ' 54GA.
            Case "STCG_DeemedCG"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Previous year in which asset transferred"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 120

                sprITRDetails_Sheet1.Columns(1).Label = "Section under which deduction claimed in that year"
                Dim strs As String() = New String() {"54D", "54G", "54GA"}
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(1).CellType = cb
                sprITRDetails_Sheet1.Columns(1).Width = 150

                sprITRDetails_Sheet1.Columns(2).Label = "Year in which new asset acquired/constructed"
                sprITRDetails_Sheet1.Columns(2).CellType = textCellType
                sprITRDetails_Sheet1.Columns(2).Width = 150

                sprITRDetails_Sheet1.Columns(3).Label = "Amount utilised for New Asset out of Capital Gains account"
                sprITRDetails_Sheet1.Columns(3).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(3).Width = 190

                sprITRDetails_Sheet1.Columns(4).Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)"
                sprITRDetails_Sheet1.Columns(4).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(4).Width = 170

                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 40

            ' No column count is set here, so the two columns set at the start of the method
            ' apply.
            Case "STCG_6FDed"
                'STCG
                grbITRDetails.Text = "Deduction Details of STCG Sr No.6F"
                sprITRDetails_Sheet1.Columns(0).Label = "Section"
                Dim strs As String() = New String() {"54D", "54G", "54GA"}
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(0).CellType = cb
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(1).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Same three-column layout as LTCG_LandDed, with a section list that leaves out 54EC
            ' and 54EE.
            Case "STCG_LandDed"
                sprITRDetails_Sheet1.Columns.Count = 3
                grbITRDetails.Text = "Deduction Details of STCG Sr No.3d"
                sprITRDetails_Sheet1.Columns(0).Label = "PropertyNo"
                sprITRDetails_Sheet1.Columns(0).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(1).Width = 50

                sprITRDetails_Sheet1.Columns(1).Label = "Section"
                Dim strs As String() = New String() {"54D", "54G", "54GA"}
                Dim cb = New ComboBoxCellType
                cb.Items = strs
                sprITRDetails_Sheet1.Columns(1).CellType = cb
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "Amount"
                sprITRDetails_Sheet1.Columns(2).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(2).Width = 100

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Mirrors LTCG_Land column for column; only the group box caption differs.
            Case "STCG_Land" 'asset transfer details
                sprITRDetails_Sheet1.Columns.Count = 7
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Property No. (1,2,3..)"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Name of Buyer"
                sprITRDetails_Sheet1.Columns(1).CellType = textCellType
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "PAN of Buyer"
                sprITRDetails_Sheet1.Columns(2).CellType = textCellType
                sprITRDetails_Sheet1.Columns(2).Width = 100

                sprITRDetails_Sheet1.Columns(3).Label = "Percentage share"
                sprITRDetails_Sheet1.Columns(3).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(3).Width = 100

                sprITRDetails_Sheet1.Columns(4).Label = "Amount"
                sprITRDetails_Sheet1.Columns(4).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(4).Width = 100

                sprITRDetails_Sheet1.Columns(5).Label = "Address of Property"
                sprITRDetails_Sheet1.Columns(5).CellType = textCellType
                sprITRDetails_Sheet1.Columns(5).Width = 150

                sprITRDetails_Sheet1.Columns(6).Label = "PinCode"
                sprITRDetails_Sheet1.Columns(6).CellType = textCellType
                sprITRDetails_Sheet1.Columns(6).Width = 100

                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' This layout, PL_TR_ODE, PL_AOI, PL_OthEx and BP_Exempt differ only in caption. None
            ' of them sets the Amount column's width, so column 1 keeps the width from the last
            ' layout that set it.
            Case "PL_TR_OOR" ' Other operating revenues "TO (In other operating revenues)"
                grbITRDetails.Text = "Other operating revenues (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 200

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Two-column nature and amount list, the same as PL_TR_OOR.
            Case "PL_TR_ODE" 'Other direct expenses (including “Prodcution consumable store”) "TO"(In other direct expenses)
                grbITRDetails.Text = "Other direct expenses (specify nature and amount)"

                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 200

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Two-column nature and amount list, the same as PL_TR_OOR.
            Case "PL_AOI" 'Any other income "AOI" (Any Other Income)
                grbITRDetails.Text = "Any Other Income (specify nature and amount)"

                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 200

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Two-column nature and amount list, the same as PL_TR_OOR.
            Case "PL_OthEx" 'Other Expenses
                grbITRDetails.Text = "Other Expenses (specify nature and amount)"

                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 200

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' The PAN is taken in a plain text column, and nothing in this method limits its
            ' format or length.
            Case "PL_BadD" 'Bad Debts"
                grbITRDetails.Text = "Bad Debts (specify PAN and amount)"

                sprITRDetails_Sheet1.Columns(0).Label = "PAN"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 200

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)

            ' Ten columns: a name, a four-part address text block, State and Country pickers, PIN,
            ' and the amount last at index 9.
            Case "PL_OthBadD" 'Others (more than Rs. 1 lakh) where PAN is not available 
                sprITRDetails_Sheet1.Columns.Count = 10
                grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available"

                sprITRDetails_Sheet1.Columns(0).Label = "Name"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Flat/Door/Block No."
                sprITRDetails_Sheet1.Columns(1).CellType = textCellType
                sprITRDetails_Sheet1.Columns(1).Width = 150

                sprITRDetails_Sheet1.Columns(2).Label = "Name of Premises/Building/VIllage"
                sprITRDetails_Sheet1.Columns(2).CellType = textCellType
                sprITRDetails_Sheet1.Columns(2).Width = 150

                sprITRDetails_Sheet1.Columns(3).Label = "Road/Street/Post Office"
                sprITRDetails_Sheet1.Columns(3).CellType = textCellType
                sprITRDetails_Sheet1.Columns(3).Width = 100

                sprITRDetails_Sheet1.Columns(4).Label = "Area/Locality"
                sprITRDetails_Sheet1.Columns(4).CellType = textCellType
                sprITRDetails_Sheet1.Columns(4).Width = 100

                sprITRDetails_Sheet1.Columns(5).Label = "Town/City/District"
                sprITRDetails_Sheet1.Columns(5).CellType = textCellType
                sprITRDetails_Sheet1.Columns(5).Width = 100

                sprITRDetails_Sheet1.Columns(6).Label = "State"
                ' The state and country lists come from the form's arrStateList and arrCountryList
                ' fields. Editable lets the user type a value that is not in the list, and MaxDrop
                ' shows up to ten entries before the list scrolls.
                Dim cbStateName = New ComboBoxCellType
                cbStateName.Items = arrStateList
                cbStateName.MaxDrop = 10
                cbStateName.ListOffset = 0
                cbStateName.ListWidth = 0
                cbStateName.Editable = True
                sprITRDetails_Sheet1.Columns(6).CellType = cbStateName
                sprITRDetails_Sheet1.Columns(6).Width = 100

                sprITRDetails_Sheet1.Columns(7).Label = "Country"
                Dim cbCountryName = New ComboBoxCellType
                cbCountryName.Items = arrCountryList
                cbCountryName.MaxDrop = 10
                cbCountryName.ListOffset = 0
                cbCountryName.ListWidth = 0
                cbCountryName.Editable = True
                sprITRDetails_Sheet1.Columns(7).CellType = cbCountryName
                sprITRDetails_Sheet1.Columns(7).Width = 100

                sprITRDetails_Sheet1.Columns(8).Label = "PIN"
                sprITRDetails_Sheet1.Columns(8).CellType = textCellType
                sprITRDetails_Sheet1.Columns(8).Width = 50

                sprITRDetails_Sheet1.Columns(9).Label = "Amount"
                sprITRDetails_Sheet1.Columns(9).CellType = numCellType1

                ' The widest box is needed to show ten columns. The height of 193 is slightly less
                ' than the 196 used elsewhere.
                grbITRDetails.Size = New Point(912, 193)
                grbITRDetails.Location = New Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 40

            ' The only layout that shows the salary label and text box hidden at the top of the
            ' method. It uses five columns for each goods carriage.
            Case "PL_44AE"
                lbl44AESal.Visible = True
                txtSalRemrtnToPartnerFirm.Visible = True
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE"
                sprITRDetails_Sheet1.Columns(0).Label = "Registration No of Goods"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Whether owned/leased/hired"
                ' The ownership column accepts OWN, LEASE or HIRED from its own combo cell type.
                Dim StrArr As String() = New String() {"OWN", "LEASE", "HIRED"}
                Dim CbCmbType2 As New ComboBoxCellType
                CbCmbType2.Items = StrArr
                sprITRDetails_Sheet1.Columns(1).CellType = CbCmbType2
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "Tonnage capacity of goods carriage  (in MT)"
                sprITRDetails_Sheet1.Columns(2).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(2).Width = 110

                sprITRDetails_Sheet1.Columns(3).Label = "Number of months for which goods carriage was owned/ leased/hired by assesse"
                sprITRDetails_Sheet1.Columns(3).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(3).Width = 180

                ' The grid only stores this figure, and nothing in this method computes it. By the
                ' header's rule, a 15 MT carriage held for 12 months gives 1000 × 15 × 12 =
                ' 180,000. A 10 MT carriage gives 7500 × 12 = 90,000, or the actual earnings if
                ' these are higher.
                sprITRDetails_Sheet1.Columns(4).Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher"
                sprITRDetails_Sheet1.Columns(4).CellType = numCellType1
                sprITRDetails_Sheet1.Columns(4).Width = 370

                ' Extra height over the other layouts leaves room for the taller header row and
                ' the salary controls.
                grbITRDetails.Size = New Point(912, 210)
                grbITRDetails.Location = New Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows(0).Height = 60

            ' Same two-column nature and amount layout as the PL cases above.
            Case "BP_Exempt" 'Other Exempt
                grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)"

                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = textCellType
                sprITRDetails_Sheet1.Columns(0).Width = 200

                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numCellType1

                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Point(391, 221)
        End Select

        ' Keeps the grid 10 pixels narrower than its group box, so 840 gives 830 and 540 gives
        ' 530. Only the width is adjusted; the grid's height is left as it was.
        sprITRDetails.Width = grbITRDetails.Width - 10
        ' Called last so that it runs against the column count and cell types just configured for
        ' this tag.
        ITRDetailsLoad()

    End Sub


#End Region


End Class
