' Fills column 5 of the sprTB_Sheet1 grid with a reporting heading for each ledger row, chosen by
' the group row it sits under and, for some groups, by words in the row's own name in column 2. A
' single method does the work in two nested passes: the outer pass looks for group rows by their
' trimmed, upper-cased column 2 text, and for each match the inner pass walks the rows below until
' it reaches a row whose column 0 is "+" or "-". Every cell it assigns also gets the same light
' violet back colour (RGB 236, 229, 255), so filled cells stand out. Column 5 is only ever
' written, never cleared, so rows that match no rule keep whatever text and colour they already
' had.
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the grid and writes only column 5 text and back colour, so it can be rerun after
    ''' rows change; a second run overwrites cells where a rule matches again and leaves the rest
    ''' untouched.
    ''' </summary>
    Private Sub TreeViewItemForFirmSelected()
        ' i is the row being tested as a possible group heading; j is the row being labelled under
        ' it. Both are reused by every branch below.
        Dim i As Int16 = 0
        Dim j As Int16 = 0
        Dim str As String = ""
        ' The upper bound NonEmptyRowCount - 1 is evaluated once when the loop starts; on an empty
        ' grid the count is 0, the range 0 To -1 is empty, and nothing is written.
        For i = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            j = 0
            ' Trim and UCase make the heading match ignore surrounding spaces and letter case,
            ' e.g. "  capital account " becomes "CAPITAL ACCOUNT" and matches the first branch.
            ' Every row is tested, so any row whose name equals a heading starts a scan, wherever
            ' it sits.
            str = UCase(Trim(sprTB_Sheet1.Cells(i, 2).Text))
            ' Each heading is upper-cased with UCase before comparing, so the literal can be
            ' written in its natural case and still match the upper-cased str.
            If str = UCase("Capital Account") Then
                ' The scan starts on the row just below the heading and can run to the last
                ' non-empty row if no later "+" or "-" marker is found.
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        ' A "+" or "-" in column 0 marks the next group row, so the scan stops
                        ' there and only the heading's own rows are labelled. Example: heading at
                        ' row 3, plain rows 4 and 5, "+" at row 6, so rows 4 and 5 get the label
                        ' and row 6 is left alone.
                        Exit For
                    Else
                        ' Every row under this heading gets the same label, whatever its own name
                        ' says.
                        sprTB_Sheet1.Cells(j, 5).Text = "Proprietor’s Capital"
                        ' The tint set alongside each assigned label; every branch in this method
                        ' uses the same RGB value, so any labelled cell looks alike.
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Reserves & Surplus") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        sprTB_Sheet1.Cells(j, 5).Text = "Any Other Reserve"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Fixed Assets") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' Rows under this heading are labelled with the heading's own wording.
                        sprTB_Sheet1.Cells(j, 5).Text = "Fixed Assets"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Opening Stock") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' An "Opening Stock" group is mapped to the finished-goods wording, and
                        ' the next branch does the same for closing stock.
                        sprTB_Sheet1.Cells(j, 5).Text = "Opening Finished Goods"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Closing Stock") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        sprTB_Sheet1.Cells(j, 5).Text = "Closing Finished Goods"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Cash-in-Hand") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' The label is the same text as the group heading, so cash rows keep their
                        ' own group's wording in column 5.
                        sprTB_Sheet1.Cells(j, 5).Text = "Cash-in-Hand"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Unsecured Loans") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' A case-insensitive substring test on the row's own name decides the
                        ' label. Example: "Term Loan from Bank" contains "BANK" and becomes
                        ' Unsecured Loan From Banks; "Loan from Partner" does not and becomes
                        ' Unsecured Loan From Others. Every row under the heading gets one of the
                        ' two.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains("BANK") Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Unsecured Loan From Banks"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        Else
                            sprTB_Sheet1.Cells(j, 5).Text = "Unsecured Loan From Others"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next j
            ElseIf str = UCase("Secured Loans") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' Same bank test as the unsecured-loan branch, so each row under this
                        ' heading also receives exactly one of the two secured labels.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains("BANK") Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Secured Loan From Banks"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        Else
                            sprTB_Sheet1.Cells(j, 5).Text = "Secured Loan From Others"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next j
            ElseIf str = UCase("Sundry Debtors") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        sprTB_Sheet1.Cells(j, 5).Text = "Sundry Debtors"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Bank Accounts") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' Bank account rows are all labelled the same, with no test on the row's
                        ' own name.
                        sprTB_Sheet1.Cells(j, 5).Text = "Balance with Banks"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Deposits (Asset)") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' Deposits and the next heading, loans and advances, both map to this same
                        ' label, so their rows are treated alike in column 5.
                        sprTB_Sheet1.Cells(j, 5).Text = "Deposits and Loans"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Loans & Advances (Asset)") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        sprTB_Sheet1.Cells(j, 5).Text = "Deposits and Loans"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Sundry Creditors") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        sprTB_Sheet1.Cells(j, 5).Text = "Sundry Creditors"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Provisions") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' Tests run in order and the first match wins. Example: "Provision for
                        ' Income Tax" contains "INCOME" and gets Income Tax; "Wealth Tax
                        ' Provision" falls to the second test; any other name gets Other
                        ' Provisions, so every row here is labelled.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Income")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Income Tax"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Wealth")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Wealth Tax"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        Else
                            sprTB_Sheet1.Cells(j, 5).Text = "Other Provisions"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next j
            ElseIf str = UCase("Profit & Loss A/c") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' All rows under the profit and loss heading share this single label.
                        sprTB_Sheet1.Cells(j, 5).Text = "Profit and loss account/ Accumulated balance"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Sales Accounts") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' GOODS or PRODUCT is checked before SERVICE, so a name containing both,
                        ' such as "Goods and Service Sales", gets Sale of Goods. A row matching
                        ' neither keeps its earlier column 5 text and colour, because this chain
                        ' has no Else.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains("GOODS") Or UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains("PRODUCT") Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Sale of Goods"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains("SERVICE") Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Sale of Services"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next j
            ElseIf str = UCase("Indirect Incomes") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' First match wins, in the order written. Example: "Interest on Rent
                        ' Deposit" contains "RENT", which is tested before "INTEREST", so it gets
                        ' Rent. Rows matching none of these words are left as they were.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Rent")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Rent"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Commission")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Commission"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Dividend")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Dividend Income"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Interest")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Interest Income"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("fixed assets")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Profit on Sale of Fixed Assets"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Agricu")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Agricultural Income"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next j
            ElseIf str = UCase("Purchase Accounts") Then
                ' Every purchase row gets the same label with no test on its own name.
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        sprTB_Sheet1.Cells(j, 5).Text = "Purchases"
                        sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next j
            ElseIf str = UCase("Indirect Expenses") OrElse str = UCase("Direct Expenses") Then
                For j = i + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If j = i Then
                    ElseIf sprTB_Sheet1.Cells(j, 0).Text = "+" Or sprTB_Sheet1.Cells(j, 0).Text = "-" Then
                        Exit For
                    Else
                        ' Two independent If chains follow for each expense row; this first one
                        ' sets Freight when the row name contains "FREIGHT", and the second chain
                        ' below still runs afterwards.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Freight")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Freight"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(i, 2).Text)).Contains(UCase("Power and Fuel")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Power and Fuel"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If

                        ' Second chain, first match wins; because it runs after the first chain, a
                        ' match here replaces any label the first chain set. Example: "Freight and
                        ' Rent Charges" is set to Freight above, then contains "RENT" and ends up
                        ' as Rents. A row matching nothing in either chain keeps its earlier
                        ' column 5 value.
                        If UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Rent")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Rents"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Repairs to Building")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Repairs to Building"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Repairs to Machinery")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Repairs to Machinery"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Salaries and Wages")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Salaries and Wages"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Salary")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Salaries and Wages"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Bonus")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Bonus"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Medical Expenses")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Medical Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Leave Encashment")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Leave Encashment"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Insurance")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Other Insurance"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Medical Insurance")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Medical Insurance"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Life Insurance")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Life Insurance"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Entertainment")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Entertainment"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Hospitality")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Hospitality"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Conference")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Conference"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Advertisement")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Advertisement"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Commission")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Commission"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Royalty")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Royalty"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Hotel")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Hotel, Boarding and Lodging"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Travel")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Traveling Expenses other than on Foreign Traveling"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Foreign")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Foreign Travelling Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Conveyance")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Conveyance Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Telephone")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Telephone Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Guest")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Guest House Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Club")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Club Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Festival")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Festival Celebration Expenses"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Gift")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Gift"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Donation")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Donation"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Audit Fee")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Audit Fee"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Depreciation")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Depreciation"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Consum")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Consumption of Stores and Spare Parts"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Power")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Power and Fuel"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Interest")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Power and Fuel"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(j, 2).Text)).Contains(UCase("Sales Promotion")) Then
                            sprTB_Sheet1.Cells(j, 5).Text = "Sales Promotion (Other than Advertisement)"
                            sprTB_Sheet1.Cells(j, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next j
            End If
        Next i
    End Sub

End Class
