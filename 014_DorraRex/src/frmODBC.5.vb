' Fills the form's tvBalanceSheet tree view with a fixed hierarchy of income-tax return headings
' for a company: one root for the balance sheet and one for the profit and loss account. The
' single method appends those two roots and builds each group by creating a parent TreeNode and
' adding child labels to it. Each grouping node is attached to its parent with Nodes.Add. Branch
' order in the tree matches the order of the Add calls. None of the imported OleDb, Office interop
' or SQLite namespaces is used by this code.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Imports System.Data.SQLite

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends two root nodes to tvBalanceSheet on every call and removes nothing first, so calling
    ''' it twice shows each root twice. Afterwards "ITR B/S" has 15 direct children (Share Capital
    ''' at index 0 through Short-Term Loans and Advances at index 14) and "ITR P &amp; L A/c" has
    ''' 11. Only Text is set on each node; no Name key is given, so Nodes.Find or the string indexer
    ''' cannot locate these nodes by key.
    ''' </summary>
    Private Sub TreeViewItemForCompany()

        'ITR-6 - Income Tax

        DorraRex.TextBackColor(tvBalanceSheet)

        ' Declaring the root As Object makes ForeColor and Nodes.Add late-bound and resolved at
        ' run time, which needs Option Strict Off. Late binding ignores case, so the lowercase
        ' nodes.add calls below reach the same Nodes.Add method.
        Dim tnItr6Balsheet As Object = New TreeNode("ITR B/S")
        tvBalanceSheet.Nodes.Add(tnItr6Balsheet)
        ' Only the two roots are coloured DarkViolet; every child keeps the tree view's default
        ' ForeColor.
        tnItr6Balsheet.ForeColor = Color.DarkViolet

        ' Share Capital is attached to the root before its children are added, while Reserves and
        ' Surplus below is filled first and attached afterwards. A TreeNode carries its subtree
        ' with it, so both orders give the same visible result.
        Dim tnShareCapital = New TreeNode("Share Capital")
        tnItr6Balsheet.Nodes.Add(tnShareCapital)
        tnShareCapital.Nodes.Add("Authorised")
        tnShareCapital.Nodes.Add("Issued, Subscribed and Fully Paid up")
        tnShareCapital.Nodes.Add("Subscribed but not Fully Paid")

        Dim tnReservesAndSurplus = New TreeNode("Reserves and Surplus")
        tnReservesAndSurplus.Nodes.Add("Capital Reserve")
        tnReservesAndSurplus.Nodes.Add("Capital Redemption Reserve")
        tnReservesAndSurplus.Nodes.Add("Securities Premium Reserve")
        tnReservesAndSurplus.Nodes.Add("Debenture Redemption Reserve")
        tnReservesAndSurplus.Nodes.Add("Revaluation Reserve")
        tnReservesAndSurplus.Nodes.Add("Share Options Outstanding Amount")
        tnReservesAndSurplus.Nodes.Add("Other Reserve")
        tnItr6Balsheet.Nodes.Add(tnReservesAndSurplus)

        Dim tnShareAppMoneyPendAllot = New TreeNode("Share Application Money Pending Allotment")
        tnShareAppMoneyPendAllot.Nodes.Add("Pending for less than one year")
        tnShareAppMoneyPendAllot.Nodes.Add("Pending for more than one year")
        tnItr6Balsheet.Nodes.Add(tnShareAppMoneyPendAllot)

        ' Long-Term Borrowings and its 11 leaves come first under Non-Current Liabilities,
        ' followed by five leaf headings, giving six children in total.
        Dim tnNonCurLiabilities = New TreeNode("Non-Current Liabilities")
        tnItr6Balsheet.Nodes.Add(tnNonCurLiabilities)

        Dim tnLongTermBorrowings = New TreeNode("Long-Term Borrowings")
        tnNonCurLiabilities.Nodes.Add(tnLongTermBorrowings)
        tnLongTermBorrowings.Nodes.Add("Bonds/Debentures - Foreign Currency")
        tnLongTermBorrowings.Nodes.Add("Bonds/Debentures - Rupee")
        tnLongTermBorrowings.Nodes.Add("Term Loans - Foreign Currency")
        tnLongTermBorrowings.Nodes.Add("Term Loans - From Banks")
        tnLongTermBorrowings.Nodes.Add("Term Loans - From Others")
        tnLongTermBorrowings.Nodes.Add("Deferred Payment Liabilities")
        tnLongTermBorrowings.Nodes.Add("Deposits from Related Parties")
        tnLongTermBorrowings.Nodes.Add("Other Deposits")
        tnLongTermBorrowings.Nodes.Add("Loans and Advances from Related Parties")
        tnLongTermBorrowings.Nodes.Add("Other Loans and Advances")
        tnLongTermBorrowings.Nodes.Add("Long Term Maturities of Finance Lease Obligations")

        tnNonCurLiabilities.Nodes.Add("Deferred Tax Liabilities (net)")
        tnNonCurLiabilities.Nodes.Add("Other Long Term Liabilities - Trade Payables")
        tnNonCurLiabilities.Nodes.Add("Other Long Term Liabilities - Others")
        tnNonCurLiabilities.Nodes.Add("Other Long Term Provisions - Employee Benefits")

        tnNonCurLiabilities.Nodes.Add("Other Long Term Provisions - Others")

        ' Current Liabilities ends with nine children: Short-Term Borrowings, six leaves, Other
        ' Current Liabilities, then Short-Term Provisions, in that order.
        Dim tnCurrentLiabilities = New TreeNode("Current Liabilities")
        tnItr6Balsheet.Nodes.Add(tnCurrentLiabilities)

        Dim tnShortTermBorrowings = New TreeNode("Short-Term Borrowings")
        tnCurrentLiabilities.Nodes.Add(tnShortTermBorrowings)
        tnShortTermBorrowings.Nodes.Add("Loans Repayable - From Banks")
        tnShortTermBorrowings.Nodes.Add("Loans Repayable - From Non-Banking Finance Companies")
        tnShortTermBorrowings.Nodes.Add("Loans Repayable - From Other Financial Institutions")
        tnShortTermBorrowings.Nodes.Add("Loans Repayable - From Others")
        ' The labels "Deposits from Related Parties", "Loans and Advances from Related Parties"
        ' and "Other Loans and Advances" also appear under Long-Term Borrowings. Text alone is
        ' therefore ambiguous, and only the parent chain (for example through FullPath) tells the
        ' two apart.
        tnCurrentLiabilities.Nodes.Add("Deposits from Related Parties")
        tnCurrentLiabilities.Nodes.Add("Loans and Advances from Related Parties")
        tnCurrentLiabilities.Nodes.Add("Other Loans and Advances")
        tnCurrentLiabilities.Nodes.Add("Other Deposits")
        tnCurrentLiabilities.Nodes.Add("Trade Payables - Outstanding for more than 1 year")
        tnCurrentLiabilities.Nodes.Add("Trade Payables - Others")

        Dim tnOtherCurrentLiabilities = New TreeNode("Other Current Liabilities")
        tnCurrentLiabilities.Nodes.Add(tnOtherCurrentLiabilities)
        tnOtherCurrentLiabilities.Nodes.Add("Current Maturities of Long-Term Debt")
        tnOtherCurrentLiabilities.Nodes.Add("Current Maturities of Finance Lease Obligations")
        tnOtherCurrentLiabilities.Nodes.Add("Interest Accrued but not due on Borrowings")
        tnOtherCurrentLiabilities.Nodes.Add("Interest Accrued and due on Borrowings")
        tnOtherCurrentLiabilities.Nodes.Add("Income Received in Advance")
        tnOtherCurrentLiabilities.Nodes.Add("Unpaid Dividends")
        tnOtherCurrentLiabilities.Nodes.Add("Application Money Received for Allotment")
        tnOtherCurrentLiabilities.Nodes.Add("Unpaid Matured Deposits and Interest Accrued thereon")
        tnOtherCurrentLiabilities.Nodes.Add("Unpaid Matured Debentures and Interest Accrued thereon")
        tnOtherCurrentLiabilities.Nodes.Add("Other Payables")

        Dim tnShortTermProvisions = New TreeNode("Short-Term Provisions")
        tnCurrentLiabilities.Nodes.Add(tnShortTermProvisions)
        tnShortTermProvisions.Nodes.Add("Employee Benefit")
        tnShortTermProvisions.Nodes.Add("Income Tax")
        tnShortTermProvisions.Nodes.Add("Wealth Tax")
        tnShortTermProvisions.Nodes.Add("Proposed Dividend")
        tnShortTermProvisions.Nodes.Add("Tax on Dividend")
        tnShortTermProvisions.Nodes.Add("Other Provisions")

        ' Fixed Assets has no nested groups; gross block, depreciation or amortisation, and
        ' impairment for each asset kind are separate sibling leaves.
        Dim tnFixedAssets = New TreeNode("Fixed Assets")
        tnItr6Balsheet.Nodes.Add(tnFixedAssets)

        tnFixedAssets.Nodes.Add("Tangible Assets - Gross Block")
        tnFixedAssets.Nodes.Add("Tangible Assets - Depreciation")
        tnFixedAssets.Nodes.Add("Tangible Assets - Impairment Losses")
        tnFixedAssets.Nodes.Add("Intangible Assets - Gross Block")
        tnFixedAssets.Nodes.Add("Intangible Assets - Amortization")
        tnFixedAssets.Nodes.Add("Intangible Assets - Impairment Losses")
        tnFixedAssets.Nodes.Add("Capital Work-in-Progress")
        tnFixedAssets.Nodes.Add("Intangible Assets under Development")

        Dim tnNonCurInvestments = New TreeNode("Non-Current Investments")
        tnItr6Balsheet.Nodes.Add(tnNonCurInvestments)
        tnNonCurInvestments.Nodes.Add("Property")
        tnNonCurInvestments.Nodes.Add("Listed Equities")
        tnNonCurInvestments.Nodes.Add("Unlisted Equities")
        tnNonCurInvestments.Nodes.Add("Preference Shares")
        tnNonCurInvestments.Nodes.Add("Government or Trust Securities")
        tnNonCurInvestments.Nodes.Add("Debenture or Bonds")
        tnNonCurInvestments.Nodes.Add("Mutual Funds")
        tnNonCurInvestments.Nodes.Add("Partnership Firms")
        tnNonCurInvestments.Nodes.Add("Others Investments")

        ' Deferred Tax Assets (Net) is a childless leaf placed directly under the balance-sheet
        ' root, at index 7 between Non-Current Investments and Long-Term Loans and Advances.
        tnItr6Balsheet.Nodes.Add("Deferred Tax Assets (Net)")

        Dim tnLongTermLoanAdv = New TreeNode("Long-Term Loans and Advances")
        tnItr6Balsheet.nodes.add(tnLongTermLoanAdv)
        tnLongTermLoanAdv.Nodes.Add("Capital Advances")
        tnLongTermLoanAdv.Nodes.Add("Security Deposits")
        tnLongTermLoanAdv.Nodes.Add("Loan from Related Parties")
        tnLongTermLoanAdv.Nodes.Add("Other Loans and Advances")
        tnLongTermLoanAdv.Nodes.Add("Loan for Business or Profession")
        tnLongTermLoanAdv.Nodes.Add("Loan not for Business or Profession")
        tnLongTermLoanAdv.Nodes.Add("Loan given to shareholder")

        Dim tnOtherNonCurrentAssets = New TreeNode("Other Non-Current Assets")
        tnItr6Balsheet.nodes.add(tnOtherNonCurrentAssets)
        tnOtherNonCurrentAssets.Nodes.Add("Long Term - Secured, considered good")
        tnOtherNonCurrentAssets.Nodes.Add("Long Term - Unsecured, considered good")
        tnOtherNonCurrentAssets.Nodes.Add("Long Term - Doubtful")
        tnOtherNonCurrentAssets.Nodes.Add("Others Non-Current Assets")

        ' Current Assets holds only the eight investment lines. The label "Listed Equities" also
        ' appears under Non-Current Investments, so a node's parent decides which one was meant.
        Dim tnCurrentAssets = New TreeNode("Current Assets")
        tnItr6Balsheet.nodes.add(tnCurrentAssets)

        tnCurrentAssets.Nodes.Add("Listed Equities")
        tnCurrentAssets.Nodes.Add("Unlisted Equities")
        tnCurrentAssets.Nodes.Add("Investment in Preference Shares")
        tnCurrentAssets.Nodes.Add("Investment in Government or Trust Securities")
        tnCurrentAssets.Nodes.Add("Investment in Debentures or Donds")
        tnCurrentAssets.Nodes.Add("Investment in Mutual Funds")
        tnCurrentAssets.Nodes.Add("Investment in Partnership Firms")
        tnCurrentAssets.Nodes.Add("Other Investment")

        ' Inventories, Trade Receivables, Cash and Cash Equivalents and Short-Term Loans and
        ' Advances are attached to the balance-sheet root itself, not under Current Assets. They
        ' appear as siblings of it at indexes 11 to 14.
        Dim tnInventories = New TreeNode("Inventories")
        tnItr6Balsheet.nodes.add(tnInventories)

        tnInventories.Nodes.Add("Raw Materials")
        tnInventories.Nodes.Add("Work-in-Progress")
        tnInventories.Nodes.Add("Finished Goods")
        tnInventories.Nodes.Add("Stock-in-Trade")
        tnInventories.Nodes.Add("Stores and Spares")
        tnInventories.Nodes.Add("Loose Tools")
        tnInventories.Nodes.Add("Others")

        Dim tnTradeReceivables = New TreeNode("Trade Receivables")
        tnItr6Balsheet.nodes.add(tnTradeReceivables)

        tnTradeReceivables.Nodes.Add("Outstanding for more than 6 months")
        tnTradeReceivables.Nodes.Add("Others")

        Dim tnCashAndCashEqui = New TreeNode("Cash and Cash Equivalents")
        tnItr6Balsheet.Nodes.Add(tnCashAndCashEqui)

        tnCashAndCashEqui.Nodes.Add("Balances with Banks")
        tnCashAndCashEqui.Nodes.Add("Cheques, Drafts in Hand")
        tnCashAndCashEqui.Nodes.Add("Cash in Hand")
        tnCashAndCashEqui.Nodes.Add("Others")

        Dim tnShortTermLoanAdvance = New TreeNode("Short-Term Loans and Advances")
        tnItr6Balsheet.nodes.add(tnShortTermLoanAdvance)

        tnShortTermLoanAdvance.Nodes.Add("Loan and Advances to Related Parties")
        tnShortTermLoanAdvance.Nodes.Add("Others")

        ' The profit and loss root is built the same way as the balance-sheet root and is also
        ' declared As Object, so its members are late-bound too.
        Dim tnItr6Placct As Object = New TreeNode("ITR P & L A/c")
        tnItr6Placct.ForeColor = Color.DarkViolet

        ' The profit and loss root is added to tvBalanceSheet after the whole balance-sheet
        ' subtree, so it is always the second of the two roots this method appends.
        tvBalanceSheet.Nodes.Add(tnItr6Placct)

        ' Each income group is filled with its leaves before being attached, so every group is
        ' complete at the moment it enters the tree.
        Dim tnSaleOfService = New TreeNode("Sales/ Gross Receipts of Business")
        tnSaleOfService.Nodes.Add("Sale of Goods")
        tnSaleOfService.Nodes.Add("Sale of Services")
        tnSaleOfService.Nodes.Add("Other Operating Revenues")
        tnItr6Placct.Nodes.Add(tnSaleOfService)

        Dim tnDutyTaxCessOnSales = New TreeNode("Duties, Taxes and Cess on Sales")
        tnDutyTaxCessOnSales.Nodes.Add("Sales Union Excise Duties")
        tnDutyTaxCessOnSales.Nodes.Add("Sales Service Tax")
        tnDutyTaxCessOnSales.Nodes.Add("Sales VAT/ Sales Tax")
        tnDutyTaxCessOnSales.Nodes.Add("Sales Any Other Duty, Tax and Cess")
        tnItr6Placct.Nodes.Add(tnDutyTaxCessOnSales)

        Dim tnOtherIncome = New TreeNode("Other Income")
        tnOtherIncome.Nodes.Add("Interest Income")
        tnOtherIncome.Nodes.Add("Dividend Income")
        tnOtherIncome.Nodes.Add("Profit on Sale of Fixed Assets")
        tnOtherIncome.Nodes.Add("Profit on Sale of Investment chargeable STT")
        tnOtherIncome.Nodes.Add("Profit on Sale of Other Investment")
        tnOtherIncome.Nodes.Add("Rent")
        tnOtherIncome.Nodes.Add("Commission")
        tnOtherIncome.Nodes.Add("Profit on Account of Currency Fluctuation")
        tnOtherIncome.Nodes.Add("Agricultural Income")
        tnOtherIncome.Nodes.Add("Any Other Income")
        tnItr6Placct.Nodes.Add(tnOtherIncome)

        ' Closing Stock is added before Opening Stock, giving them indexes 3 and 4 under the
        ' profit and loss root. Any code that reads these nodes by position depends on this order.
        Dim tnClosingStock = New TreeNode("Closing Stock")
        tnClosingStock.Nodes.Add("Closing Raw Material")
        tnClosingStock.Nodes.Add("Closing Work-in-Progress")
        tnClosingStock.Nodes.Add("Closing Finished Goods")
        tnItr6Placct.Nodes.Add(tnClosingStock)

        Dim tnOpeningStock = New TreeNode("Opening Stock")
        tnOpeningStock.Nodes.Add("Opening Raw Material")
        tnOpeningStock.Nodes.Add("Opening Work-in-Progress")
        tnOpeningStock.Nodes.Add("Opening Finished Goods")
        tnItr6Placct.Nodes.Add(tnOpeningStock)


        ' Purchases is a single leaf with no breakdown, at index 5 between Opening Stock and the
        ' duties-paid group.
        tnItr6Placct.Nodes.Add("Purchases")

        Dim tnDutyTaxPaid = New TreeNode("Duties and Taxes, Paid or Payable")
        tnDutyTaxPaid.Nodes.Add("Purchases Custom Duty")
        tnDutyTaxPaid.Nodes.Add("Purchases Counter Veiling Duty")
        tnDutyTaxPaid.Nodes.Add("Purchases Special Additional Duty")
        tnDutyTaxPaid.Nodes.Add("Purchases Union Excise Duty")
        tnDutyTaxPaid.Nodes.Add("Purchases Service Tax")
        tnDutyTaxPaid.Nodes.Add("Purchases VAT/ Sales Tax")
        tnDutyTaxPaid.Nodes.Add("Purchases Any Other Tax, Paid or Payable")
        tnItr6Placct.Nodes.Add(tnDutyTaxPaid)

        ' Expenses is built completely, including the nested Salary, Insurance and Rates and Taxes
        ' groups, and is attached to the root only at the end. It then becomes child index 7 of
        ' the profit and loss root.
        Dim tnExpences = New TreeNode("Expenses")
        tnExpences.Nodes.Add("Freight")
        tnExpences.Nodes.Add("Consumption of Stores and Spare Parts")
        tnExpences.Nodes.Add("Power and Fuel")
        tnExpences.Nodes.Add("Rents")
        tnExpences.Nodes.Add("Repairs to Building")
        tnExpences.Nodes.Add("Repairs to Machinery")

        ' Salary's ten leaves are added before the Salary node itself is placed under Expenses,
        ' right after the six direct expense leaves from Freight to Repairs to Machinery.
        Dim tnSalary = New TreeNode("Salary")
        tnSalary.Nodes.Add("Salaries and Wages")
        tnSalary.Nodes.Add("Bonus")
        tnSalary.Nodes.Add("Reimbursement of Medical Expenses")
        tnSalary.Nodes.Add("Leave Encashment")
        tnSalary.Nodes.Add("Leave Travel Benefits")
        tnSalary.Nodes.Add("Superannuation Fund")
        tnSalary.Nodes.Add("Provident Fund Contribution")
        tnSalary.Nodes.Add("Gratuity Fund Contribution")
        tnSalary.Nodes.Add("Any Other Fund Contribution")
        tnSalary.Nodes.Add("Any Other Benefit")

        ' Salary becomes the seventh child of Expenses and Insurance the eighth. The 14 leaves
        ' from Workmen and Staff Welfare Expenses to Telephone Expenses follow, then six more up
        ' to Donation.
        tnExpences.Nodes.Add(tnSalary)

        Dim tnInsurance = New TreeNode("Insurance")
        tnInsurance.Nodes.Add("Medical Insurance")
        tnInsurance.Nodes.Add("Life Insurance")
        tnInsurance.Nodes.Add("Keyman’s Insurance")
        tnInsurance.Nodes.Add("Other Insurance")

        tnExpences.Nodes.Add(tnInsurance)

        tnExpences.Nodes.Add("Workmen and Staff Welfare Expenses")
        tnExpences.Nodes.Add("Entertainment")
        tnExpences.Nodes.Add("Hospitality")
        tnExpences.Nodes.Add("Conference")
        tnExpences.Nodes.Add("Sales Promotion (Other than Advertisement)")
        tnExpences.Nodes.Add("Advertisement")
        ' "Commission" also appears under Other Income, and "Other Provisions" further down also
        ' appears under Short-Term Provisions. Matching on node Text alone cannot distinguish
        ' income from expense here.
        tnExpences.Nodes.Add("Commission")
        tnExpences.Nodes.Add("Royalty")
        tnExpences.Nodes.Add("Professional / Consultancy / Technical Services fees")
        tnExpences.Nodes.Add("Hotel, Boarding and Lodging")
        tnExpences.Nodes.Add("Traveling Expenses other than on Foreign Traveling")
        tnExpences.Nodes.Add("Foreign Travelling Expenses")
        tnExpences.Nodes.Add("Conveyance Expenses")
        tnExpences.Nodes.Add("Telephone Expenses")

        tnExpences.Nodes.Add("Guest House Expenses")
        tnExpences.Nodes.Add("Club Expenses")
        tnExpences.Nodes.Add("Festival Celebration Expenses")
        tnExpences.Nodes.Add("Scholarship")
        tnExpences.Nodes.Add("Gift")
        tnExpences.Nodes.Add("Donation")

        ' The rates-and-taxes group is the only nested group added to Expenses after its flat
        ' leaves begin, so it sits at position 29 among the 34 children of Expenses.
        Dim tnTaxesExcIncome = New TreeNode("Rates and Taxes, Paid or Payable (excluding taxes on income)")
        tnTaxesExcIncome.Nodes.Add("Union Excise Duty")
        tnTaxesExcIncome.Nodes.Add("Service Tax")
        tnTaxesExcIncome.Nodes.Add("VAT/ Sales Tax")
        tnTaxesExcIncome.Nodes.Add("Cess")
        tnTaxesExcIncome.Nodes.Add("Any Other Tax")

        tnExpences.Nodes.Add(tnTaxesExcIncome)

        tnExpences.Nodes.Add("Audit Fee")
        tnExpences.Nodes.Add("Salary/Remuneration to Partners of the Firm")
        tnExpences.Nodes.Add("Other Expenses")
        tnExpences.Nodes.Add("Bad Debts")
        tnExpences.Nodes.Add("Other Provisions")
        ' Attaching Expenses here places the whole 34-child subtree, with its three nested groups,
        ' under the profit and loss root in a single step.
        tnItr6Placct.Nodes.Add(tnExpences)

        ' The last three profit and loss headings are childless leaves directly under the root, at
        ' indexes 8, 9 and 10.
        tnItr6Placct.Nodes.Add("Depreciation")
        tnItr6Placct.Nodes.Add("Provision for Current Tax")
        tnItr6Placct.Nodes.Add("Provision for Deferred Tax and Deferred Liability")


    End Sub

End Class
