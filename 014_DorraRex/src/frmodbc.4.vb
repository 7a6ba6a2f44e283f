' Fills the tvBalanceSheet tree on the form with two fixed hierarchies of accounting heads: a
' balance sheet tree and a profit and loss tree. Each is a root node holding group nodes and plain
' leaf items. TreeViewItemForFirm does all the work in one pass: it first calls
' DorraRex.TextBackColor on the tree, then builds the nodes in code order. It only appends and
' never clears tvBalanceSheet.Nodes, so each extra call adds another copy of both roots. Every
' label is a fixed literal, and nothing is read from the ODBC connection or any other source here.
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Data.Odbc
Imports HtmlAgilityPack
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Newtonsoft.Json
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

#Region "ALRITRA Income Tax TreeView"
    ''' <summary>
    ''' Builds the tree top-down. Sibling order on screen is the order of the Nodes.Add calls on
    ''' each parent, not the order in which the nodes are created. Call this once per load, or clear
    ''' the nodes first, because existing nodes are kept.
    ''' </summary>
    Private Sub TreeViewItemForFirm()

        'ForeColor
        Call DorraRex.TextBackColor(tvBalanceSheet)
        ' Declared As Object, so the ForeColor and Nodes calls on this root are bound at run time
        ' rather than checked at compile time. Turning Option Strict on would need it typed As
        ' TreeNode.
        Dim dbstrfirmitr As Object = New TreeNode("ITR B/S")
        tvBalanceSheet.Nodes.Add(dbstrfirmitr)
        ' Only this root gets the colour. A child's ForeColor is not inherited from its parent
        ' node, so the children draw in the TreeView's own colour.
        dbstrfirmitr.ForeColor = Color.DarkViolet
        dbstrfirmitr.Nodes.Add("Partners/Members Capital")

        ' A group can be filled before or after it is attached, because the TreeNode is a
        ' reference and items added later still show under the parent. Here the group is filled
        ' first and attached afterwards.
        Dim dbstrf1itr As New TreeNode("Reserves and Surplus")
        dbstrf1itr.Nodes.Add("Revaluation Reserve")
        dbstrf1itr.Nodes.Add("Capital Reserve")
        dbstrf1itr.Nodes.Add("Statutory Reserve")
        dbstrf1itr.Nodes.Add("Any Other Reserve")
        dbstrf1itr.Nodes.Add("Credit Balance of Profit and Loss Account")
        dbstrfirmitr.Nodes.Add(dbstrf1itr)

        ' Attached before its items are added, the opposite of the reserves group above; both
        ' orders give the same result.
        Dim dbstrf2itr As New TreeNode("Loan Funds")
        dbstrfirmitr.Nodes.Add(dbstrf2itr)
        dbstrf2itr.Nodes.Add("Secured Loan From Banks")
        dbstrf2itr.Nodes.Add("Secured Loan From Others")
        dbstrf2itr.Nodes.Add("Secured Foreign Currency Loans")
        dbstrf2itr.Nodes.Add("Unsecured Loan From Banks")
        dbstrf2itr.Nodes.Add("Unsecured Loan From Others")
        dbstrf2itr.Nodes.Add("Unsecured Foreign Currency Loans")
        dbstrf2itr.Nodes.Add("Unsecured Loan From Section 40A(2)(b)")
        ' Added after Loan Funds, so it shows as a sibling following that group, not inside it.
        dbstrfirmitr.Nodes.Add("Deferred Tax Liability")

        Dim dbstrf3itr As New TreeNode("Advances")
        dbstrfirmitr.Nodes.Add(dbstrf3itr)
        dbstrf3itr.Nodes.Add("From Section 40A(2)(b)")
        dbstrf3itr.Nodes.Add("From Others")
        ' Fixed Assets and Capital Work-in-Progress are plain leaves with no sub-items, placed
        ' directly after the Advances group.
        dbstrfirmitr.Nodes.Add("Fixed Assets")
        dbstrfirmitr.Nodes.Add("Capital Work-in-Progress")

        ' Fifteen items: eight Long Term entries followed by seven Short Term ones. The prefixes
        ' are part of each node's Text.
        Dim dbstrf5itr As New TreeNode("Investment")
        dbstrfirmitr.Nodes.Add(dbstrf5itr)
        dbstrf5itr.Nodes.Add("Long Term - Investment in Property")
        dbstrf5itr.Nodes.Add("Long Term - Listed Equities")
        dbstrf5itr.Nodes.Add("Long Term - Unlisted Equities")
        dbstrf5itr.Nodes.Add("Long Term - Preference Shares")
        dbstrf5itr.Nodes.Add("Long Term - Government or Trust Securities")
        dbstrf5itr.Nodes.Add("Long Term - Debenture or Bonds")
        dbstrf5itr.Nodes.Add("Long Term - Mutual Funds")
        dbstrf5itr.Nodes.Add("Long Term - Others")
        dbstrf5itr.Nodes.Add("Short Term - Listed Equities")
        dbstrf5itr.Nodes.Add("Short Term - Unlisted Equities")
        dbstrf5itr.Nodes.Add("Short Term - Preference Shares")
        dbstrf5itr.Nodes.Add("Short Term - Government or Trust Securities")
        dbstrf5itr.Nodes.Add("Short Term - Debenture or Bonds")
        dbstrf5itr.Nodes.Add("Short Term - Mutual Funds")
        dbstrf5itr.Nodes.Add("Short Term - Others")

        Dim dbstrf6itr As New TreeNode("Current Assets")
        dbstrfirmitr.Nodes.Add(dbstrf6itr)
        dbstrf6itr.Nodes.Add("Raw Materials")
        dbstrf6itr.Nodes.Add("Work-in-progress")
        dbstrf6itr.Nodes.Add("Finished Goods")
        dbstrf6itr.Nodes.Add("Stock-in-Trade")
        dbstrf6itr.Nodes.Add("Stores/Consumables including Packing Material")
        dbstrf6itr.Nodes.Add("Loose Tools")
        dbstrf6itr.Nodes.Add("Other Inventories")
        dbstrf6itr.Nodes.Add("Sundry Debtors")
        dbstrf6itr.Nodes.Add("Balance with Banks")
        dbstrf6itr.Nodes.Add("Cash-in-Hand")
        dbstrf6itr.Nodes.Add("Other Cash and Bank Balances ")
        dbstrf6itr.Nodes.Add("Other Current Assets")

        Dim dbstrf7itr As New TreeNode("Loans and Advances")
        dbstrfirmitr.Nodes.Add(dbstrf7itr)
        dbstrf7itr.Nodes.Add("Advances")
        dbstrf7itr.Nodes.Add("Deposits and Loans")
        dbstrf7itr.Nodes.Add("Balance with Revenue Authorities")

        ' Created and attached after Loans and Advances, so under the root it follows Current
        ' Assets and Loans and Advances, even though its variable number is lower.
        Dim dbstrf4itr As New TreeNode("Current Liabilities")
        dbstrfirmitr.Nodes.Add(dbstrf4itr)
        dbstrf4itr.Nodes.Add("Sundry Creditors")
        dbstrf4itr.Nodes.Add("Liability for Leased Assets")
        dbstrf4itr.Nodes.Add("Interest Accrued and due on Borrowings")
        dbstrf4itr.Nodes.Add("Interest Accrued but not due on Borrowings")
        dbstrf4itr.Nodes.Add("Income Received in Advance")
        dbstrf4itr.Nodes.Add("Other Payables")

        Dim dbstrf8itr As New TreeNode("Provisions")
        dbstrfirmitr.Nodes.Add(dbstrf8itr)
        dbstrf8itr.Nodes.Add("Income Tax")
        dbstrf8itr.Nodes.Add("Wealth Tax")
        dbstrf8itr.Nodes.Add("Leave Encashment/Superannuation/Gratuity")
        dbstrf8itr.Nodes.Add("Other Provisions")
        ' Three closing leaves, so the balance sheet root ends with these after the Provisions
        ' group.
        dbstrfirmitr.Nodes.Add("Miscellaneous Expenditure")
        dbstrfirmitr.Nodes.Add("Deferred Tax Asset")
        dbstrfirmitr.Nodes.Add("Debit Balance in Profit and Loss Account/Accumulated Balance")

        ' Second root, added as a sibling of the balance sheet root at the top level of the
        ' TreeView. Its ForeColor is set before it is added, which has the same effect as setting
        ' it afterwards.
        Dim dbstrf9itr As Object = New TreeNode("ITR P & L A/c")
        dbstrf9itr.ForeColor = Color.DarkViolet
        tvBalanceSheet.Nodes.Add(dbstrf9itr)

        ' Filled with its three items first, then attached as the first group under the profit and
        ' loss root.
        Dim dbstrf10itr As New TreeNode("Sales/ Gross Receipts of Business")
        dbstrf10itr.Nodes.Add("Sale of Goods")
        dbstrf10itr.Nodes.Add("Sale of Services")
        dbstrf10itr.Nodes.Add("Other Operating Revenues")
        dbstrf9itr.Nodes.Add(dbstrf10itr)

        Dim dbstrf11itr As New TreeNode("Duties, Taxes and Cess on Sales")
        dbstrf11itr.Nodes.Add("Sales Union Excise Duties")
        dbstrf11itr.Nodes.Add("Sales Service Tax")
        dbstrf11itr.Nodes.Add("Sales VAT/ Sales Tax")
        dbstrf11itr.Nodes.Add("Sales Any Other Duty, Tax and Cess")
        dbstrf9itr.Nodes.Add(dbstrf11itr)

        Dim dbstrf19itr As New TreeNode("Other Income")
        dbstrf19itr.Nodes.Add("Rent")
        dbstrf19itr.Nodes.Add("Commission")
        dbstrf19itr.Nodes.Add("Dividend Income")
        dbstrf19itr.Nodes.Add("Interest Income")
        dbstrf19itr.Nodes.Add("Profit on Sale of Fixed Assets")
        dbstrf19itr.Nodes.Add("Profit on Sale of Investment chargeable STT")
        dbstrf19itr.Nodes.Add("Profit on Sale of Other Investment")
        dbstrf19itr.Nodes.Add("Profit on Account of Currency Fluctuation")
        dbstrf19itr.Nodes.Add("Agricultural Income")
        dbstrf19itr.Nodes.Add("Any Other Income")
        dbstrf9itr.Nodes.Add(dbstrf19itr)

        ' Closing Stock sits ahead of Opening Stock in the tree, following the order of the Add
        ' calls.
        Dim dbstrf12itr As New TreeNode("Closing Stock")
        dbstrf12itr.Nodes.Add("Closing Raw Material")
        dbstrf12itr.Nodes.Add("Closing Work-in-Progress")
        dbstrf12itr.Nodes.Add("Closing Finished Goods")
        dbstrf9itr.Nodes.Add(dbstrf12itr)

        Dim dbstrf13itr As New TreeNode("Opening Stock")
        dbstrf13itr.Nodes.Add("Opening Raw Material")
        dbstrf13itr.Nodes.Add("Opening Work-in-Progress")
        dbstrf13itr.Nodes.Add("Opening Finished Goods")
        dbstrf9itr.Nodes.Add(dbstrf13itr)
        ' Purchases is a leaf directly under the profit and loss root, between the Opening Stock
        ' group and the purchase duties group.
        dbstrf9itr.Nodes.Add("Purchases")

        Dim dbstrf14itr As New TreeNode("Duties and Taxes, Paid or Payable")
        dbstrf14itr.Nodes.Add("Purchases Custom Duty")
        dbstrf14itr.Nodes.Add("Purchases Counter Veiling Duty")
        dbstrf14itr.Nodes.Add("Purchases Special Additional Duty")
        dbstrf14itr.Nodes.Add("Purchases Union Excise Duty")
        dbstrf14itr.Nodes.Add("Purchases Service Tax")
        dbstrf14itr.Nodes.Add("Purchases VAT/ Sales Tax")
        dbstrf14itr.Nodes.Add("Purchases Any Other Tax, Paid or Payable")
        dbstrf9itr.Nodes.Add(dbstrf14itr)

        ' Expenses is the deepest group. Its nested Salary, Insurance and rates-and-taxes groups
        ' are mixed in among plain leaves, so their items sit three levels below the top of the
        ' TreeView.
        Dim dbstrf15itr As New TreeNode("Expenses")
        dbstrf15itr.Nodes.Add("Freight")
        dbstrf15itr.Nodes.Add("Consumption of Stores and Spare Parts")
        dbstrf15itr.Nodes.Add("Power and Fuel")
        dbstrf15itr.Nodes.Add("Rents")
        dbstrf15itr.Nodes.Add("Repairs to Building")
        dbstrf15itr.Nodes.Add("Repairs to Machinery")

        ' Salary nests under Expenses, not under the root. It is attached after the six leaves
        ' above, so it appears seventh in that group.
        Dim dbstrf16itr As New TreeNode("Salary")
        dbstrf16itr.Nodes.Add("Salaries and Wages")
        dbstrf16itr.Nodes.Add("Bonus")
        dbstrf16itr.Nodes.Add("Reimbursement of Medical Expenses")
        dbstrf16itr.Nodes.Add("Leave Encashment")
        dbstrf16itr.Nodes.Add("Leave Travel Benefits")
        dbstrf16itr.Nodes.Add("Superannuation Fund")
        dbstrf16itr.Nodes.Add("Provident Fund Contribution")
        dbstrf16itr.Nodes.Add("Gratuity Fund Contribution")
        dbstrf16itr.Nodes.Add("Any Other Fund Contribution")
        dbstrf16itr.Nodes.Add("Any Other Benefit")
        dbstrf15itr.Nodes.Add(dbstrf16itr)

        ' Attached right after Salary, so Insurance is the eighth child of Expenses.
        Dim dbstrf17itr As New TreeNode("Insurance")
        dbstrf17itr.Nodes.Add("Medical Insurance")
        dbstrf17itr.Nodes.Add("Life Insurance")
        dbstrf17itr.Nodes.Add("Keyman’s Insurance")
        dbstrf17itr.Nodes.Add("Other Insurance")
        dbstrf15itr.Nodes.Add(dbstrf17itr)

        ' These leaves follow the Salary and Insurance groups inside Expenses.
        dbstrf15itr.Nodes.Add("Workmen and Staff Welfare Expenses")
        dbstrf15itr.Nodes.Add("Entertainment")
        dbstrf15itr.Nodes.Add("Hospitality")
        dbstrf15itr.Nodes.Add("Conference")
        dbstrf15itr.Nodes.Add("Sales Promotion (Other than Advertisement)")
        dbstrf15itr.Nodes.Add("Advertisement")
        ' Commission also appears under Other Income. The two nodes share the same Text but have
        ' different parents, so anything telling them apart must use the node's parent or
        ' position, not its text.
        dbstrf15itr.Nodes.Add("Commission")
        dbstrf15itr.Nodes.Add("Royalty")
        dbstrf15itr.Nodes.Add("Professional / Consultancy / Technical Services fees")
        dbstrf15itr.Nodes.Add("Hotel, Boarding and Lodging")
        dbstrf15itr.Nodes.Add("Traveling Expenses other than on Foreign Traveling")
        dbstrf15itr.Nodes.Add("Foreign Travelling Expenses")
        dbstrf15itr.Nodes.Add("Conveyance Expenses")
        dbstrf15itr.Nodes.Add("Telephone Expenses")
        dbstrf15itr.Nodes.Add("Guest House Expenses")
        dbstrf15itr.Nodes.Add("Club Expenses")
        dbstrf15itr.Nodes.Add("Festival Celebration Expenses")
        dbstrf15itr.Nodes.Add("Scholarship")
        dbstrf15itr.Nodes.Add("Gift")
        dbstrf15itr.Nodes.Add("Donation")

        ' Kept apart from the sales and purchase duty groups. Some labels, such as Service Tax,
        ' recur there with a Sales or Purchases prefix, and only the prefix tells them apart by
        ' text.
        Dim dbstrf18itr As New TreeNode("Rates and Taxes, Paid or Payable (excluding taxes on income)")
        dbstrf18itr.Nodes.Add("Union Excise Duty")
        dbstrf18itr.Nodes.Add("Service Tax")
        dbstrf18itr.Nodes.Add("VAT/ Sales Tax")
        dbstrf18itr.Nodes.Add("Cess")
        dbstrf18itr.Nodes.Add("Any Other Tax")
        dbstrf15itr.Nodes.Add(dbstrf18itr)

        dbstrf15itr.Nodes.Add("Audit Fee")
        dbstrf15itr.Nodes.Add("Salary/Remuneration to Partners of the Firm")
        dbstrf15itr.Nodes.Add("Other Expenses")
        dbstrf15itr.Nodes.Add("Bad Debts")
        dbstrf15itr.Nodes.Add("Other provisions")
        ' Expenses is attached only here, after all its children, including the three sub-groups,
        ' have been added.
        dbstrf9itr.Nodes.Add(dbstrf15itr)
        ' Three closing leaves end the profit and loss root after the Expenses group.
        dbstrf9itr.Nodes.Add("Depreciation")
        dbstrf9itr.Nodes.Add("Provision for Current Tax")
        dbstrf9itr.Nodes.Add("Provision for Deferred Tax and Deferred Liability")

    End Sub
#End Region

End Class
