' Assigns a category label to the member rows of the spreadsheet sprTB_Sheet1, based on the group
' each row falls under. The single method walks the sheet from top to bottom. When a row's column
' 2 text matches one of a fixed set of group names, it writes a label into column 5 of each
' following row and tints that cell pale lavender. It stops at the next row whose column 0 holds a
' "+" or "-". Most groups give every member row the same label, while unsecured loans, provisions,
' sales, indirect incomes and expenses choose the label from keywords. The sheet is the only state
' read and written, so its text and marker columns must already be filled before the method runs.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient
Imports System.Exception
Imports FinancialDesktop.DITUtilityNameSpace.DITdllClass
Imports Scripting_ChromeDriver
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model.SerializationHelper
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Group names are matched against the whole header text, trimmed and compared in upper case.
    ''' So "  fixed assets " hits the Fixed Assets branch, but "Fixed Assets (Net)" hits no branch.
    ''' The branches form one If/ElseIf chain, so a header row starts at most one labelling pass.
    ''' The outer loop goes on to visit the member rows too, so a member whose own name equals a
    ''' group name starts a fresh pass from its own position. An empty sheet has a count of zero,
    ''' the loop runs from 0 to -1, and nothing changes.
    ''' </summary>
    Private Sub TreeViewItemForIndHufSelected()
        ' Index of the row being tested as a group header. It is Int16, so a non-empty row count
        ' above 32,768 overflows when the loop bound is converted.
        Dim clm As Int16
        clm = 0
        ' The end bound is evaluated once, before the first pass. Labelling only changes column 5
        ' text and colour, never which rows hold data.
        For clm = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            ' Index of the member row being labelled under the current header; the inner loop
            ' below reassigns it for every header.
            Dim rowsFIL As Int16
            rowsFIL = 0
            ' Each header test repeats the same trim-and-uppercase of column 2. A header row's own
            ' column 5 is never written, because every pass starts one row below it.
            If UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Capital Account") Then
                ' Walks the rows below the header. A row whose column 0 is exactly "+" or "-" ends
                ' the run and is not labelled. With no such row, labelling continues to the last
                ' non-empty row. Example: header at row 4, ledgers at rows 5 and 6, "+" in column
                ' 0 of row 7: rows 5 and 6 get "Proprietor's Capital" and row 7 is left alone.
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Overwrites whatever column 5 held. Every member row under this header
                        ' gets the same label, whatever its own name.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Proprietor’s Capital"
                        ' RGB 236,229,255 is the pale lavender used for every cell this method
                        ' writes, across all branches.
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Reserves & Surplus") Then
                ' Same run-until-marker pass; every member becomes "Any Other Reserve".
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Any Other Reserve"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Fixed Assets") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' The label here is the same as the group name.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Fixed Assets"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Opening Stock") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Opening and closing stock members go to finished-goods labels only;
                        ' there is no split by stock type.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Opening Finished Goods"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Closing Stock") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Mirrors the Opening Stock branch, with the closing label.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Closing Finished Goods"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Cash-in-Hand") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Every member under Cash-in-Hand gets the group's own name as its label.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Cash-in-Hand"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Unsecured Loans") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Case-insensitive substring test on the member's name in column 2. "Term
                        ' Loan from Bank" goes to Banks and "Loan from Director" to Others, so
                        ' every member here gets one of the two labels.
                        If UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains("BANK") Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Unsecured Loan From Banks"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        Else
                            ' Any name without BANK anywhere in it lands here, so no member of
                            ' this group keeps its earlier column 5 text.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Unsecured Loan From Others"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Sundry Debtors") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Debtor members keep the group name as their label, like Cash-in-Hand.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Sundry Debtors"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Bank Accounts") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Members of the Bank Accounts group get "Balance with Banks", whatever
                        ' their names.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Balance with Banks"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Deposits (Asset)") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Deposits (Asset) and Loans & Advances (Asset) both map to this label, so
                        ' column 5 no longer tells them apart.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Deposits and Loans"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Loans & Advances (Asset)") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Same label as the Deposits (Asset) branch above.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Deposits and Loans"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Sundry Creditors") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Creditor members keep the group name as their label.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Sundry Creditors"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Provisions") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        If Trim(sprTB_Sheet1.Cells(rowsFIL, 5).Text).Contains(UCase("Income")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Income Tax"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf Trim(sprTB_Sheet1.Cells(rowsFIL, 5).Text).Contains(UCase("Wealth")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Wealth Tax"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        Else
                            ' Provision rows that pass neither test above fall to Other
                            ' Provisions, so every member row under this header gets a label.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Other Provisions"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Profit & Loss A/c") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Every member under the Profit & Loss header gets this single combined
                        ' label.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Profit and loss account/ Accumulated balance"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Sales Accounts") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' GOODS or PRODUCT is checked before SERVICE, so "Product Services"
                        ' becomes Sale of Goods. A name with none of these words keeps its earlier
                        ' column 5 text and colour.
                        If UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains("GOODS") Or UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains("PRODUCT") Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Sale of Goods"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains("SERVICE") Then
                            ' Reached only for names containing SERVICE but neither GOODS nor
                            ' PRODUCT, e.g. "Service Charges Received".
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Sale of Services"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Indirect Incomes") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Keywords are tested in the order written and the first match wins.
                        ' "Interest on Rent Deposit" contains both RENT and INTEREST, so it
                        ' becomes Rent. Names matching no keyword are left unchanged. Matching is
                        ' by substring, so "Rent Received" also qualifies.
                        If UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Rent")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Rent"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Commission")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Commission"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Dividend")) Then
                            ' Checked before Interest, so "Dividend and Interest" becomes Dividend
                            ' Income.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Dividend Income"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Interest")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Interest Income"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("fixed assets")) Then
                            ' Matches the phrase "fixed assets" anywhere in the ledger name, in
                            ' any case.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Profit on Sale of Fixed Assets"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Agricu")) Then
                            ' The short stem "Agricu" catches both "Agriculture" and
                            ' "Agricultural" in a name.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Agricultural Income"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Purchase Accounts") Then
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' Every purchase member gets one label, with no keyword split.
                        sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Purchases"
                        sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                    End If
                Next
            ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Indirect Expenses") Or UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)) = UCase("Direct Expenses") Then
                ' Direct and Indirect Expenses share one keyword table, so a member's label does
                ' not show which of the two groups it came from.
                For rowsFIL = clm + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                    If rowsFIL = clm Then
                    ElseIf sprTB_Sheet1.Cells(rowsFIL, 0).Text = "+" Or sprTB_Sheet1.Cells(rowsFIL, 0).Text = "-" Then : Exit For
                    Else
                        ' This is the first of two separate If chains. Freight is set here, and
                        ' the second chain can still overwrite it. Example: "Freight and Rent"
                        ' first gets Freight, then Rents.
                        If UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Freight")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Freight"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(clm, 2).Text)).Contains(UCase("Power and Fuel")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Power and Fuel"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                        ' Second chain, checked in order, with the first match winning within it.
                        ' Because it is a separate If, a hit here replaces a Freight label set
                        ' above. Names matching neither chain keep their earlier column 5 text.
                        If UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Rent")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Rents"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Repairs to Building")) Then
                            ' Checked after Rent, so a name holding both phrases ends up as Rents.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Repairs to Building"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Repairs to Machinery")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Repairs to Machinery"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Salaries and Wages")) Then
                            ' The full phrase is tested before the shorter "Salary", though both
                            ' give the same label. "Salaries Payable" contains neither phrase,
                            ' since SALARIES does not contain SALARY.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Salaries and Wages"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Salary")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Salaries and Wages"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Bonus")) Then
                            ' Bonus sits after the salary tests, so "Salary Bonus" is labelled
                            ' Salaries and Wages.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Bonus"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Medical Expenses")) Then
                            ' Medical Expenses is tested before the insurance keywords, so a name
                            ' containing both phrases takes this label.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Medical Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Leave Encashment")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Leave Encashment"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Medical Insurance")) Then
                            ' Medical Insurance and Life Insurance are tested before the generic
                            ' Insurance keyword, so they keep their own labels.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Medical Insurance"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Life Insurance")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Life Insurance"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Insurance")) Then
                            ' Reached only when neither specific insurance phrase matched, e.g.
                            ' "Vehicle Insurance" becomes Other Insurance.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Other Insurance"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Entertainment")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Entertainment"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Hospitality")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Hospitality"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Conference")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Conference"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Advertisement")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Advertisement"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Commission")) Then
                            ' Same keyword and label as the income branch, so commission paid and
                            ' commission earned share a column 5 label and differ only by their
                            ' group.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Commission"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Royalty")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Royalty"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Hotel")) Then
                            ' Hotel is tested before Travel, so "Travel Hotel Bills" becomes
                            ' Hotel, Boarding and Lodging.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Hotel, Boarding and Lodging"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Foreign")) Then
                            ' Foreign is tested before Travel, so "Foreign Travel" gets the
                            ' foreign label rather than the general one below.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Foreign Travelling Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Travel")) Then
                            ' The "Travel" stem also matches "Travelling" and "Traveling" in
                            ' ledger names.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Traveling Expenses other than on Foreign Traveling"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Conveyance")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Conveyance Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Telephone")) Then
                            ' Only the word Telephone is tested; names that say just "Phone" or
                            ' "Mobile" keep their earlier text.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Telephone Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Guest")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Guest House Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Club")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Club Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Festival")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Festival Celebration Expenses"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Gift")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Gift"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Donation")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Donation"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Audit Fee")) Then
                            ' As a substring, "Audit Fee" also matches "Audit Fees".
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Audit Fee"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Depreciation")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Depreciation"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Consum")) Then
                            ' The stem "Consum" catches "Consumption" and "Consumables". It is
                            ' tested before Power, so "Power Consumption" gets this stores label.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Consumption of Stores and Spare Parts"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Power")) Then
                            ' Any name containing POWER that got this far takes the Power and Fuel
                            ' label.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Power and Fuel"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Interest")) Then
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Power and Fuel"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        ElseIf UCase(Trim(sprTB_Sheet1.Cells(rowsFIL, 2).Text)).Contains(UCase("Sales Promotion")) Then
                            ' This is the last test in the chain. "Sales Promotion and
                            ' Advertisement" already matched Advertisement above, so only names
                            ' without that word get this label.
                            sprTB_Sheet1.Cells(rowsFIL, 5).Text = "Sales Promotion (Other than Advertisement)"
                            sprTB_Sheet1.Cells(rowsFIL, 5).BackColor = Color.FromArgb(236, 229, 255)
                        End If
                    End If
                Next

            End If
        Next

    End Sub

End Class
