' Fills the form's two tree views with fixed category outlines: tvBalanceSheet gets a root
' captioned "ITR B/S" and tvPL a root captioned "ITR P & L A/c", each holding group nodes with
' leaf captions beneath them. One local variable is reused for both roots and the n1–n10 group
' variables are reused across both trees, so each tree must be finished before its variables are
' reassigned. Neither view is cleared here, so every call appends another root to each view.
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DorraRex.TextBackColor is applied to both views before any node is added, so whatever it
    ''' sets is in place before the trees are built. Leaf captions are the only data each node
    ''' carries: no Tag, Name or key is set. Code that looks nodes up must therefore match the exact
    ''' Text. That includes the typographic apostrophe in "Proprietor’s Capital" and "Keyman’s
    ''' Insurance", and the fact that "Commission" appears both under Other Income and under
    ''' Expenses.
    ''' </summary>
    Private Sub TreeViewItemForIndHuf()
        DorraRex.TextBackColor(tvBalanceSheet)
        DorraRex.TextBackColor(tvPL)
        ' Declared as Object, so the ForeColor and Nodes calls on it are late-bound and resolved
        ' at run time. This works only while every value assigned to it is a TreeNode.
        Dim dad As Object
        dad = New TreeNode("ITR B/S")
        tvBalanceSheet.Nodes.Add(dad)
        ' Only the two roots are coloured. Child nodes keep the tree view's default ForeColor.
        dad.ForeColor = Color.DarkViolet
        dad.Nodes.Add("Proprietor’s Capital")
        ' The declaration order of these group variables does not set the display order. Sibling
        ' order comes from the order of the Nodes.Add calls, so a new category has to be inserted
        ' at the matching point among those calls.
        Dim n1, n2, n3, n4, n5, n6, n7, n8, n9, n10 As TreeNode

        n1 = New TreeNode("Reserves and Surplus")
        dad.Nodes.Add(n1)
        n1.Nodes.Add("Revaluation Reserve")
        n1.Nodes.Add("Capital Reserve")
        n1.Nodes.Add("Statutory Reserve")
        n1.Nodes.Add("Any Other Reserve")

        n2 = New TreeNode("Loan Funds")
        dad.Nodes.Add(n2)
        n2.Nodes.Add("Secured Loan From Banks")
        n2.Nodes.Add("Secured Loan From Others")
        n2.Nodes.Add("Foreign Currency Loans")
        n2.Nodes.Add("Unsecured Loan From Banks")
        n2.Nodes.Add("Unsecured Loan From Others")

        dad.Nodes.Add("Deferred Tax Liability")
        dad.Nodes.Add("Fixed Assets")
        dad.Nodes.Add("Capital Work-in-Progress")

        n3 = New TreeNode("Investment")
        dad.Nodes.Add(n3)
        n3.Nodes.Add("Long Term - Quoted Securities")
        n3.Nodes.Add("Long Term - Unquoted Securities")
        n3.Nodes.Add("Short Term - Equity Shares")
        n3.Nodes.Add("Short Term - Preference Shares")
        n3.Nodes.Add("Short Term - Debentures")


        n4 = New TreeNode("Current Assets")
        dad.Nodes.Add(n4)
        n4.Nodes.Add("Stores/Consumables including Packing Material")
        n4.Nodes.Add("Raw Materials")
        n4.Nodes.Add("Stock-in-Process")
        n4.Nodes.Add("Finished Goods/Traded Goods")
        n4.Nodes.Add("Sundry Debtors")
        n4.Nodes.Add("Cash-in-Hand")
        n4.Nodes.Add("Balance with Banks")
        n4.Nodes.Add("Other Current Assets")

        n5 = New TreeNode("Loans and Advances")
        dad.Nodes.Add(n5)
        n5.Nodes.Add("Advances")
        n5.Nodes.Add("Deposits and Loans")
        n5.Nodes.Add("Balance with Revenue Authorities")

        n6 = New TreeNode("Current Liabilities")
        dad.Nodes.Add(n6)
        n6.Nodes.Add("Sundry Creditors")
        n6.Nodes.Add("Liability for Leased Assets")
        n6.Nodes.Add("Interest Accrued on above")
        n6.Nodes.Add("Interest Accrued but not due on Loans")

        n7 = New TreeNode("Provisions")
        dad.Nodes.Add(n7)
        n7.Nodes.Add("Income Tax")
        n7.Nodes.Add("Wealth Tax")
        n7.Nodes.Add("Leave Encashment/Superannuation/Gratuity")
        n7.Nodes.Add("Other Provisions")

        dad.Nodes.Add("Miscellaneous Expenditure")
        dad.Nodes.Add("Deferred Tax Asset")

        ' Reassigning dad here leaves the balance sheet root already attached to tvBalanceSheet.
        ' From this point every Add builds the P&L tree.
        dad = New TreeNode("ITR P & L A/c")
        dad.ForeColor = Color.DarkViolet
        tvPL.Nodes.Add(dad)

        n1 = New TreeNode("Sales/ Gross Receipts of Business")
        n1.Nodes.Add("Sale of Goods")
        n1.Nodes.Add("Sale of Services")
        n1.Nodes.Add("Other Operating Revenues")
        ' In the P&L tree each group is filled before it is attached, the reverse of the balance
        ' sheet order. Both orders give the same result, because Nodes.Add attaches the node
        ' object itself along with any children it already has.
        dad.Nodes.Add(n1)

        n2 = New TreeNode("Duties, Taxes and Cess on Sales")
        n2.Nodes.Add("Sales Union Excise Duties")
        n2.Nodes.Add("Sales Service Tax")
        n2.Nodes.Add("Sales VAT/ Sales Tax")
        n2.Nodes.Add("Sales Any Other Duty, Tax and Cess")
        dad.Nodes.Add(n2)


        n3 = New TreeNode("Other Income")
        n3.Nodes.Add("Rent")
        n3.Nodes.Add("Commission")
        n3.Nodes.Add("Dividend Income")
        n3.Nodes.Add("Interest Income")
        n3.Nodes.Add("Profit on Sale of Fixed Assets")
        n3.Nodes.Add("Profit on Sale of Investment chargeable STT")
        n3.Nodes.Add("Profit on Sale of Other Investment")
        n3.Nodes.Add("Profit on Account of Currency Fluctuation")
        n3.Nodes.Add("Agricultural Income")
        n3.Nodes.Add("Any Other Income")
        dad.Nodes.Add(n3)

        n4 = New TreeNode("Closing Stock")
        n4.Nodes.Add("Closing Raw Material")
        n4.Nodes.Add("Closing Work-in-Progress")
        n4.Nodes.Add("Closing Finished Goods")
        dad.Nodes.Add(n4)

        n5 = New TreeNode("Opening Stock")
        n5.Nodes.Add("Opening Raw Material")
        n5.Nodes.Add("Opening Work-in-Progress")
        n5.Nodes.Add("Opening Finished Goods")
        dad.Nodes.Add(n5)

        ' A plain string Add creates a leaf directly under the root. Purchases, like Depreciation,
        ' therefore has no subgroups.
        dad.Nodes.Add("Purchases")

        n6 = New TreeNode("Duties and Taxes, Paid or Payable")
        n6.Nodes.Add("Purchases Custom Duty")
        n6.Nodes.Add("Purchases Counter Veiling Duty")
        n6.Nodes.Add("Purchases Special Additional Duty")
        n6.Nodes.Add("Purchases Union Excise Duty")
        n6.Nodes.Add("Purchases Service Tax")
        n6.Nodes.Add("Purchases VAT/ Sales Tax")
        n6.Nodes.Add("Purchases Any Other Tax, Paid or Payable")
        dad.Nodes.Add(n6)


        n7 = New TreeNode("Expenses")
        n7.Nodes.Add("Freight")
        n7.Nodes.Add("Consumption of Stores and Spare Parts")
        n7.Nodes.Add("Power and Fuel")
        n7.Nodes.Add("Rents")
        n7.Nodes.Add("Repairs to Building")
        n7.Nodes.Add("Repairs to Machinery")

        n8 = New TreeNode("Salary")
        n8.Nodes.Add("Salaries and Wages")
        n8.Nodes.Add("Bonus")
        n8.Nodes.Add("Reimbursement of Medical Expenses")
        n8.Nodes.Add("Leave Encashment")
        n8.Nodes.Add("Leave Travel Benefits")
        n8.Nodes.Add("Superannuation Fund")
        n8.Nodes.Add("Provident Fund Contribution")
        n8.Nodes.Add("Gratuity Fund Contribution")
        n8.Nodes.Add("Any Other Fund Contribution")
        n8.Nodes.Add("Any Other Benefit")
        ' Salary becomes a group inside Expenses, making a third level. The path is root >
        ' Expenses > Salary > item.
        n7.Nodes.Add(n8)

        n9 = New TreeNode("Insurance")
        n9.Nodes.Add("Medical Insurance")
        n9.Nodes.Add("Life Insurance")
        n9.Nodes.Add("Keyman’s Insurance")
        n9.Nodes.Add("Other Insurance")
        n7.Nodes.Add(n9)

        n7.Nodes.Add("Workmen and Staff Welfare Expenses")
        n7.Nodes.Add("Entertainment")
        n7.Nodes.Add("Hospitality")
        n7.Nodes.Add("Conference")
        n7.Nodes.Add("Sales Promotion (Other than Advertisement)")
        n7.Nodes.Add("Advertisement")
        n7.Nodes.Add("Commission")
        n7.Nodes.Add("Royalty")
        n7.Nodes.Add("Professional / Consultancy / Technical Services fees")
        n7.Nodes.Add("Hotel, Boarding and Lodging")
        n7.Nodes.Add("Traveling Expenses other than on Foreign Traveling")
        n7.Nodes.Add("Foreign Travelling Expenses")
        n7.Nodes.Add("Conveyance Expenses")
        n7.Nodes.Add("Telephone Expenses")
        n7.Nodes.Add("Guest House Expenses")
        n7.Nodes.Add("Club Expenses")
        n7.Nodes.Add("Festival Celebration Expenses")
        n7.Nodes.Add("Scholarship")
        n7.Nodes.Add("Gift")
        n7.Nodes.Add("Donation")

        ' This is the third nested group under Expenses, after Salary and Insurance. Its leaves
        ' repeat tax names such as "Service Tax" that also appear, with a "Sales" or "Purchases"
        ' prefix, under the two duty groups.
        n10 = New TreeNode("Rates and Taxes, Paid or Payable (excluding taxes on income)")
        n10.Nodes.Add("Union Excise Duty")
        n10.Nodes.Add("Service Tax")
        n10.Nodes.Add("VAT/ Sales Tax")
        n10.Nodes.Add("Cess")
        n10.Nodes.Add("Any Other Tax")
        n7.Nodes.Add(n10)

        n7.Nodes.Add("Audit Fee")
        n7.Nodes.Add("Other Expenses")
        n7.Nodes.Add("Bad Debts")
        ' Expenses is attached last, after all its leaves and nested groups have been added. It
        ' therefore appears after the duty group and before Depreciation.
        dad.Nodes.Add(n7)

        ' Depreciation is the final sibling under the P&L root. Because nodes are appended, it
        ' shows last in the tree.
        dad.Nodes.Add("Depreciation")

    End Sub
End Class
