' Sets up the one detail grid, sprITRDetails, and the group box around it, grbITRDetails, for
' whichever detail table the current ITRDetailsTag value selects, then calls ITRDetailsLoad.
' ITRDetailsSheet reads the tag once. It sets the sheet's column count, header labels, cell types,
' widths and drop-down lists, and sets the group box's title, size and location. One text cell
' type and one number cell type are built at the top and reused by many columns, while each
' drop-down column gets its own combo cell type and item list. The grid's width is taken from the
' group box width after the Select, so layout is complete before ITRDetailsLoad runs.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads ITRDetailsTag, so the tag must be set before this runs. A tag that matches no case
    ''' leaves the sheet with two columns whose labels and cell types are whatever the sheet already
    ''' held, and the group box keeps its earlier title, size and place.
    ''' </summary>
    Private Sub ITRDetailsSheet()
        ' Item list for the shared LTCG deduction branch. Only the nested Select fills it, and
        ' that Select names the same eight tags as the outer Case, so it is always assigned before
        ' being used as combo items.
        Dim dVlaue As String()
        ' Plain text cell type shared by every free-text column: names, PAN, address parts, PIN
        ' and the text year columns.
        Dim sectionCell As New FarPoint.Win.Spread.CellType.TextCellType
        ' A single number cell type instance assigned to every numeric column in every branch, so
        ' changing its settings here changes all amount, share, tonnage and month columns
        ' together.
        Dim numberCell As New FarPoint.Win.Spread.CellType.NumberCellType
        ' Limits entry to twelve digits either way, for example 999,999,999,999 down to
        ' -999,999,999,999. With zero decimal places the values are whole numbers.
        numberCell.MaximumValue = 999999999999
        numberCell.MinimumValue = -999999999999
        numberCell.DecimalPlaces = 0
        ' Default of two columns. Branches that never set their own count depend on it, so a
        ' two-column table never keeps extra columns from a wider layout set on the sheet earlier:
        ' STCG_6FDed, the PL nature/amount tags, PL_BadD and BP_Exempt.
        sprITRDetails_Sheet1.Columns.Count = 2
        ' Each branch sets the full layout for its tag: column count where needed, labels, cell
        ' types, widths, group box title, size and location.
        Select Case ITRDetailsTag
            ' Eight LTCG deduction tags share one two-column layout: a section drop-down and an
            ' amount. They differ only in the drop-down items and the group box title picked
            ' below.
            Case "LTCG_2dDed", "LTCG_3dDed", "LTCG_4dDed", "LTCG_5eDed", "LTCG_6bDed", "LTCG_7dDed", "LTCG_8eDed", "LTCG_10dDed"
                sprITRDetails_Sheet1.Columns.Count = 2
                sprITRDetails_Sheet1.Columns(0).Label = "Section"
                ' Picks the section list and title for the tag matched above. Every tag in the
                ' outer Case appears here, which is what guarantees dVlaue is set.
                Select Case ITRDetailsTag
                    Case "LTCG_2dDed"
                        dVlaue = New String() {"54EC", "54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.2d"
                    Case "LTCG_3dDed"
                        dVlaue = New String() {"54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No. 3d"
                    Case "LTCG_4dDed"
                        dVlaue = New String() {"54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.4d"
                    Case "LTCG_5eDed"
                        dVlaue = New String() {"54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.5e"
                    Case "LTCG_6bDed"
                        dVlaue = New String() {"54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.6d"
                    Case "LTCG_7dDed"
                        dVlaue = New String() {"54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.7d"
                    Case "LTCG_8eDed"
                        dVlaue = New String() {"54EE", "54F"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.8e"
                    Case "LTCG_10dDed"
                        ' The widest list of this group, five sections. The others offer two or
                        ' three.
                        dVlaue = New String() {"54D", "54EE", "54F", "54G", "54GA"}
                        grbITRDetails.Text = "Deduction Details of LTCG Sr No.10d"
                End Select

                ' A new combo cell type is built on each call, so the item list chosen above
                ' applies only to this configuration of column 0.
                Dim sectionValue As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                sectionValue.Items = dVlaue
                sprITRDetails_Sheet1.Columns(0).CellType = sectionValue
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                sprITRDetails_Sheet1.Columns(1).Width = 100
                ' Two-column tables use the 540 by 196 box; the width line after the Select then
                ' makes the grid 540 - 10 = 530 wide.
                grbITRDetails.Size = New Point(540, 196)
                ' Every branch places the box at the same point, 391,221. Only its size changes
                ' between tables.
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' Five-column table: three drop-downs (year of transfer, section claimed, year the new
            ' asset was acquired) and two numeric amount columns.
            Case "LTCG_DeemedInc"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Previous year in which asset transferred"
                ' The year choices are fixed literals, so offering another year means editing this
                ' array or the combo2 array below.
                Dim combo As String() = New String() {"2015-16", "2016-17"}
                Dim comboCell As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                comboCell.Items = combo
                sprITRDetails_Sheet1.Columns(0).CellType = comboCell
                sprITRDetails_Sheet1.Columns(0).Width = 120
                sprITRDetails_Sheet1.Columns(1).Label = "Section under which deduction claimed in that year"
                Dim combo1 As String() = New String() {"54", "54D", "54F", "54G", "54GA"}
                Dim comboCell1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                comboCell1.Items = combo1
                sprITRDetails_Sheet1.Columns(1).CellType = comboCell1
                sprITRDetails_Sheet1.Columns(1).Width = 150
                Dim combo2 As String() = New String() {"2016-17", "2017-18", "2018-19"}
                Dim comboCell2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                comboCell2.Items = combo2
                sprITRDetails_Sheet1.Columns(2).Label = "Year in which new asset acquired/constructed"
                sprITRDetails_Sheet1.Columns(2).CellType = comboCell2
                sprITRDetails_Sheet1.Columns(2).Width = 150
                sprITRDetails_Sheet1.Columns(3).Label = "Amount utilised for New Asset out of Capital Gains account"
                sprITRDetails_Sheet1.Columns(3).CellType = numberCell
                sprITRDetails_Sheet1.Columns(3).Width = 190
                sprITRDetails_Sheet1.Columns(4).Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)"
                sprITRDetails_Sheet1.Columns(4).CellType = numberCell
                sprITRDetails_Sheet1.Columns(4).Width = 170
                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
                ' Taller header row so the long column labels of this table have room.
                sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40
            Case "LTCG_DTAA"

            ' Seven-column property table. Identifiers, buyer details, address and PIN are free
            ' text, while percentage share and amount use the shared number cell type.
            Case "LTCG_Land"
                sprITRDetails_Sheet1.Columns.Count = 7
                grbITRDetails.Text = "LTCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Property No. (1,2,3..)"
                ' The property number is a text cell here, while the LTCG_LandDed and STCG_LandDed
                ' tables use the number cell type for their PropertyNo column.
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Name of Buyer"
                sprITRDetails_Sheet1.Columns(1).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "PAN of Buyer"
                sprITRDetails_Sheet1.Columns(2).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(2).Width = 100

                ' Because the shared number cell type has zero decimal places, a share is entered
                ' as a whole number within the same twelve-digit range as the amounts.
                sprITRDetails_Sheet1.Columns(3).Label = "Percentage share"
                sprITRDetails_Sheet1.Columns(3).CellType = numberCell
                sprITRDetails_Sheet1.Columns(3).Width = 100

                sprITRDetails_Sheet1.Columns(4).Label = "Amount"
                sprITRDetails_Sheet1.Columns(4).CellType = numberCell
                sprITRDetails_Sheet1.Columns(4).Width = 100

                sprITRDetails_Sheet1.Columns(5).Label = "Address of Property"
                sprITRDetails_Sheet1.Columns(5).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(5).Width = 150

                sprITRDetails_Sheet1.Columns(6).Label = "PinCode"
                sprITRDetails_Sheet1.Columns(6).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(6).Width = 100

                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' Three columns: property number, section drop-down and amount, in a 540-wide box.
            Case "LTCG_LandDed"
                sprITRDetails_Sheet1.Columns.Count = 3
                grbITRDetails.Text = "Deduction Details"
                sprITRDetails_Sheet1.Columns(0).Label = "PropertyNo"
                sprITRDetails_Sheet1.Columns(0).CellType = numberCell
                sprITRDetails_Sheet1.Columns(1).Width = 50
                sprITRDetails_Sheet1.Columns(1).Label = "Section"
                ' Eight section choices, the longest fixed list in this method.
                Dim line1 As String() = New String() {"54", "54B", "54D", "54EC", "54F", "54G", "54GA", "54GB"}
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                combo.Items = line1
                sprITRDetails_Sheet1.Columns(1).CellType = combo
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "Amount"
                sprITRDetails_Sheet1.Columns(2).CellType = numberCell
                sprITRDetails_Sheet1.Columns(2).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)

            ' Same five-column shape and widths as LTCG_DeemedInc, but both year columns are free
            ' text, and only the section column is a drop-down, with three items.
            Case "STCG_DeemedCG"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Previous year in which asset transferred"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 120
                sprITRDetails_Sheet1.Columns(1).Label = "Section under which deduction claimed in that year"
                Dim combo1 As String() = New String() {"54D", "54G", "54GA"}
                Dim comboCell1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                comboCell1.Items = combo1
                sprITRDetails_Sheet1.Columns(1).CellType = comboCell1
                sprITRDetails_Sheet1.Columns(1).Width = 150
                sprITRDetails_Sheet1.Columns(2).Label = "Year in which new asset acquired/constructed"
                sprITRDetails_Sheet1.Columns(2).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(2).Width = 150
                sprITRDetails_Sheet1.Columns(3).Label = "Amount utilised for New Asset out of Capital Gains account"
                sprITRDetails_Sheet1.Columns(3).CellType = numberCell
                sprITRDetails_Sheet1.Columns(3).Width = 190
                sprITRDetails_Sheet1.Columns(4).Label = "Amount not used for new asset or remained unutilized in Capital gains account (X)"
                sprITRDetails_Sheet1.Columns(4).CellType = numberCell
                sprITRDetails_Sheet1.Columns(4).Width = 170
                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40
            ' No column count is set in this branch, so it uses the two columns set before the
            ' Select.
            Case "STCG_6FDed"
                grbITRDetails.Text = "Deduction Details of STCG Sr No.6F"
                sprITRDetails_Sheet1.Columns(0).Label = "Section"
                Dim line1 As String() = New String() {"54D", "54G", "54GA"}
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                combo.Items = line1
                sprITRDetails_Sheet1.Columns(0).CellType = combo
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                sprITRDetails_Sheet1.Columns(1).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' Same three-column shape as LTCG_LandDed, with a shorter four-item section list.
            Case "STCG_LandDed"
                sprITRDetails_Sheet1.Columns.Count = 3
                grbITRDetails.Text = "Deduction Details of STCG Sr No.3d"
                sprITRDetails_Sheet1.Columns(0).Label = "PropertyNo"
                sprITRDetails_Sheet1.Columns(0).CellType = numberCell
                sprITRDetails_Sheet1.Columns(1).Width = 50
                sprITRDetails_Sheet1.Columns(1).Label = "Section"
                Dim line1 As String() = New String() {"54B", "54D", "54G", "54GA"}
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                combo.Items = line1
                sprITRDetails_Sheet1.Columns(1).CellType = combo
                sprITRDetails_Sheet1.Columns(1).Width = 100
                sprITRDetails_Sheet1.Columns(2).Label = "Amount"
                sprITRDetails_Sheet1.Columns(2).CellType = numberCell
                sprITRDetails_Sheet1.Columns(2).Width = 100
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' Same seven columns, types and widths as LTCG_Land. Only the group box title differs.
            Case "STCG_Land"
                sprITRDetails_Sheet1.Columns.Count = 7
                grbITRDetails.Text = "STCG Immovable property Details"
                sprITRDetails_Sheet1.Columns(0).Label = "Property No. (1,2,3..)"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Name of Buyer"
                sprITRDetails_Sheet1.Columns(1).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "PAN of Buyer"
                sprITRDetails_Sheet1.Columns(2).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(2).Width = 100

                sprITRDetails_Sheet1.Columns(3).Label = "Percentage share"
                sprITRDetails_Sheet1.Columns(3).CellType = numberCell
                sprITRDetails_Sheet1.Columns(3).Width = 100

                sprITRDetails_Sheet1.Columns(4).Label = "Amount"
                sprITRDetails_Sheet1.Columns(4).CellType = numberCell
                sprITRDetails_Sheet1.Columns(4).Width = 100

                sprITRDetails_Sheet1.Columns(5).Label = "Address of Property"
                sprITRDetails_Sheet1.Columns(5).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(5).Width = 150

                sprITRDetails_Sheet1.Columns(6).Label = "PinCode"
                sprITRDetails_Sheet1.Columns(6).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(6).Width = 100

                grbITRDetails.Size = New Point(840, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' PL_TR_OOR, PL_TR_ODE, PL_AOI, PL_OthEx, PL_BadD and BP_Exempt all build the same
            ' nature/amount pair on the default two columns. No width is set for their amount
            ' column in this method.
            Case "PL_TR_OOR"
                grbITRDetails.Text = "Other operating revenues (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            Case "PL_TR_ODE"
                grbITRDetails.Text = "Other direct expenses (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            Case "PL_AOI"
                grbITRDetails.Text = "Any Other Income (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            Case "PL_OthEx"
                grbITRDetails.Text = "Other Expenses (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' The PAN goes into a plain text cell; this method applies no format or length rule to
            ' it.
            Case "PL_BadD"
                grbITRDetails.Text = "Bad Debts (specify PAN and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "PAN"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
            ' Ten columns: name, five free-text address parts, a state drop-down, a country
            ' drop-down, PIN and amount. The 912-wide box gives a grid 902 wide.
            Case "PL_OthBadD"
                sprITRDetails_Sheet1.Columns.Count = 10
                grbITRDetails.Text = "Others (more than Rs. 1 lakh) where PAN is not available"
                sprITRDetails_Sheet1.Columns(0).Label = "Name"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 100
                sprITRDetails_Sheet1.Columns(1).Label = "Flat/Door/Block No."
                sprITRDetails_Sheet1.Columns(1).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(1).Width = 150
                sprITRDetails_Sheet1.Columns(2).Label = "Name of Premises/Building/VIllage"
                sprITRDetails_Sheet1.Columns(2).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(2).Width = 150
                sprITRDetails_Sheet1.Columns(3).Label = "Road/Street/Post Office"
                sprITRDetails_Sheet1.Columns(3).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(3).Width = 100
                sprITRDetails_Sheet1.Columns(4).Label = "Area/Locality"
                sprITRDetails_Sheet1.Columns(4).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(4).Width = 100
                sprITRDetails_Sheet1.Columns(5).Label = "Town/City/District"
                sprITRDetails_Sheet1.Columns(5).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(5).Width = 100
                sprITRDetails_Sheet1.Columns(6).Label = "State"
                Dim stateGroup As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                ' The state choices come from the shared list in TPITRMod1 rather than a literal
                ' array, so the list is maintained outside this form.
                stateGroup.Items = TPITRMod1.arrStateList
                ' Shows up to ten entries in the drop-down. Editable lets the user type into the
                ' cell as well as pick from the list.
                stateGroup.MaxDrop = 10
                stateGroup.ListOffset = 0
                stateGroup.ListWidth = 0
                stateGroup.Editable = True
                sprITRDetails_Sheet1.Columns(6).CellType = stateGroup
                sprITRDetails_Sheet1.Columns(6).Width = 100
                sprITRDetails_Sheet1.Columns(7).Label = "Country"
                ' Built the same way as the state column, with items from the shared country list
                ' in TPITRMod1.
                Dim countryGrid As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                countryGrid.Items = TPITRMod1.arrCountryList
                countryGrid.MaxDrop = 10
                countryGrid.ListOffset = 0
                countryGrid.ListWidth = 0
                countryGrid.Editable = True
                sprITRDetails_Sheet1.Columns(7).CellType = countryGrid
                sprITRDetails_Sheet1.Columns(7).Width = 100
                sprITRDetails_Sheet1.Columns(8).Label = "PIN"
                sprITRDetails_Sheet1.Columns(8).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(8).Width = 50
                sprITRDetails_Sheet1.Columns(9).Label = "Amount"
                sprITRDetails_Sheet1.Columns(9).CellType = numberCell
                grbITRDetails.Size = New Point(912, 193)
                grbITRDetails.Location = New Drawing.Point(391, 221)
                sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40
            ' Five-column table of goods carriages: registration, an ownership drop-down, tonnage,
            ' months held and presumptive income.
            Case "PL_44AE"
                sprITRDetails_Sheet1.Columns.Count = 5
                grbITRDetails.Text = "COMPUTATION OF PRESUMPTIVE INCOME FROM GOODS CARRIAGES u/s 44AE"
                sprITRDetails_Sheet1.Columns(0).Label = "Registration No of Goods"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 100

                sprITRDetails_Sheet1.Columns(1).Label = "Whether owned/leased/hired"
                Dim lineCombo As String() = New String() {"OWN", "LEASE", "HIRED"}
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                combo.Items = lineCombo
                sprITRDetails_Sheet1.Columns(1).CellType = combo
                sprITRDetails_Sheet1.Columns(1).Width = 100

                sprITRDetails_Sheet1.Columns(2).Label = "Tonnage capacity of goods carriage  (in MT)"
                sprITRDetails_Sheet1.Columns(2).CellType = numberCell
                sprITRDetails_Sheet1.Columns(2).Width = 110

                sprITRDetails_Sheet1.Columns(3).Label = "Number of months for which goods carriage was owned/ leased/hired by assesse"
                sprITRDetails_Sheet1.Columns(3).CellType = numberCell
                sprITRDetails_Sheet1.Columns(3).Width = 180

                ' The rate in this label is only header text. The column is an ordinary number
                ' cell, so this method does not compute the figure. By the label's rule, a 15 MT
                ' carriage held 12 months gives 1000 × 15 × 12 = 180,000, and a 10 MT one held 12
                ' months gives 7500 × 12 = 90,000.
                sprITRDetails_Sheet1.Columns(4).Label = "Presumptive income u/s 44AE for the goods carriage (Computed @ Rs.1000 per ton per month in case tonnage exceeds 12MT, or else @ Rs.7500 per month) or the amount claimed to have been actually earned, whichever is higher"
                sprITRDetails_Sheet1.Columns(4).CellType = numberCell
                sprITRDetails_Sheet1.Columns(4).Width = 370
                grbITRDetails.Size = New Point(912, 193)
                grbITRDetails.Location = New Drawing.Point(391, 221)
                ' Header row height 60, the tallest in this method, to fit the very long income
                ' label above.
                sprITRDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 60
            ' Same two-column nature/amount shape as the PL tags, relying on the default count of
            ' two.
            Case "BP_Exempt"
                grbITRDetails.Text = "Any Other Exempt Income (specify nature and amount)"
                sprITRDetails_Sheet1.Columns(0).Label = "Nature"
                sprITRDetails_Sheet1.Columns(0).CellType = sectionCell
                sprITRDetails_Sheet1.Columns(0).Width = 200
                sprITRDetails_Sheet1.Columns(1).Label = "Amount"
                sprITRDetails_Sheet1.Columns(1).CellType = numberCell
                grbITRDetails.Size = New Point(540, 196)
                grbITRDetails.Location = New Drawing.Point(391, 221)
        End Select
        ' Derived after the Select so it uses the size just set for the tag: 540 gives 530, 840
        ' gives 830, 912 gives 902. That keeps a 10-pixel margin inside the box.
        sprITRDetails.Width = grbITRDetails.Width - 10
        ' Called last, once the columns, cell types and sizes for the current tag are all in
        ' place.
        ITRDetailsLoad()
    End Sub
End Class
