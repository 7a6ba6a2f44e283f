''' <summary>
''' Supplies fixed lists of balance-sheet and profit-and-loss line items, each returned as a newly
''' built DataTable with the columns Id, Item, GroupName and SubGroupName. Each method does the same
''' thing: it defines the four columns, then appends hard-coded rows, numbering them with a 16-bit
''' counter that starts at zero and is increased between rows, so Ids come purely from statement
''' order. The class has no fields, so the methods share no state, need no set-up and can be called
''' in any order and as often as needed. Each row passes only three values, so SubGroupName is left
''' at its column default, and grouping is expressed as text in GroupName rather than as links
''' between Ids.
''' </summary>
Public Class clsBSPLItem
    ''' <summary>
    ''' Builds the asset-side list, in which GroupName links items into a tree by text. A row's
    ''' GroupName is often the Item of another row in this same table, so a caller can climb from a
    ''' detail item to its heading by matching strings. The climb ends at one of two kinds of row.
    ''' One kind has a GroupName equal to its own Item, such as Fixed Assets. The other names a
    ''' GroupName that no row here carries as Item, such as Plant and Machinery.
    ''' </summary>
    Public Function FillBSAsset() As DataTable
        ' A new table is created on every call and nothing here keeps a reference to it, so
        ' changes a caller makes to the returned rows never show up in a later call.
        Dim dt As New DataTable
        ' The column is typed Integer while the counter below is Int16. Each Int16 value widens to
        ' Integer when the row is stored, so no value is lost.
        dt.Columns.Add("Id", GetType(Integer))
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("GroupName", GetType(String))
        ' No row in this method passes a fourth value, so SubGroupName stays at the column default
        ' (DBNull) in all 63 rows. Code that reads this column must expect that, not text.
        dt.Columns.Add("SubGroupName", GetType(String))
        ' An Int16 starts at zero in Visual Basic, so the first row gets Id 0 and the last of the
        ' 63 rows gets Id 62. Int16 reaches 32,767, far above the row count here.
        Dim Id As Int16
        ' Values map to columns by position: the counter goes to Id, the first string to Item and
        ' the second to GroupName. Each of the other methods also starts at Id 0, so an Id
        ' identifies an item only together with the method that produced it.
        dt.Rows.Add(Id, "Advances Recoverable in Cash or in kind or for value to be Received", "Loan and Advances")
        ' The increment between Add calls keeps the Ids consecutive. Because Ids follow statement
        ' order, inserting or moving a row shifts the Id of every later row, and an Id saved from
        ' an earlier call would then name a different item. Adding new rows at the end keeps the
        ' existing Ids.
        Id = Id + 1
        dt.Rows.Add(Id, "Air Condition", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Balance with Revenue Authorities, etc.", "Loan and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Building", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Car", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Capital work in progress", "Fixed Assets")
        Id = Id + 1
        ' Worked chain: Cash at Bank (Id 7) names Cash and Bank Balance, which is the Item at Id
        ' 6. That row names Current Assets, the Item at Id 12, whose own group Current
        ' Assets,Loans and Advances is not an Item in this table, so the climb stops there.
        dt.Rows.Add(Id, "Cash and Bank Balance", "Current Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Cash at Bank", "Cash and Bank Balance")
        Id = Id + 1
        dt.Rows.Add(Id, "Cash in Hand", "Cash and Bank Balance")
        Id = Id + 1
        dt.Rows.Add(Id, "Computer", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Closing Stock", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "Copy Right", "Intangible Assets")
        Id = Id + 1
        ' Current Assets is both an Item and the GroupName of detail rows such as Inventories,
        ' Mutual Fund and Other Current Assets, which makes it an intermediate level between those
        ' rows and their top group.
        dt.Rows.Add(Id, "Current Assets", "Current Assets,Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Current assets, Loans and Advances", "Current Assets,Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Cycle", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Debit Balance in Profit and Loss Account/ accumulated balance", "Debit balance in Profit and Loss Account")
        Id = Id + 1
        dt.Rows.Add(Id, "Deferred Tax Asset", "Deferred Tax Asset")
        Id = Id + 1
        dt.Rows.Add(Id, "Deposits, Loans and advances to corporates and Others", "Loan and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Electric Fittings", "Furniture and Fitting")
        Id = Id + 1
        ' Finished Goods here belongs to Inventories, but the profit-and-loss lists also contain a
        ' Finished Goods row, under Opening Stock and under Closing Stock. An Item string
        ' therefore identifies a line only within one table.
        dt.Rows.Add(Id, "Finished Goods", "Inventories")
        Id = Id + 1
        ' Item and GroupName are equal here, which marks this row as a top heading: following
        ' GroupName from this row leads back to the same row.
        dt.Rows.Add(Id, "Fixed Assets", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Franchies", "Intangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Furniture and Fitting", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Infrastructure Bonds", "Govt. and Other Securities-Quoted")
        Id = Id + 1
        ' Two-level example: Copy Right and Franchies name Intangible Assets, and this row in turn
        ' names Fixed Assets, which points to itself. Renaming this Item would break that link
        ' unless the GroupName of both detail rows changed to match.
        dt.Rows.Add(Id, "Intangible Assets", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Inventories", "Current Assets")
        Id = Id + 1
        ' Investments is another self-grouped heading; Long-Term Investment names it directly.
        dt.Rows.Add(Id, "Investments", "Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Loan and Advances", "Current Assets,Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Investment", "Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Debenture or bonds", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Govt. and Other Securities-Quoted", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Govt. and Other Securities-Unquoted", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Government or Trust Securities", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Investment in Property", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Listed Equity Shares", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Mutual Funds", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Others", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Preference Shares", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Long-Term Unlisted Equity Shares", "Long Term Investment")
        Id = Id + 1
        dt.Rows.Add(Id, "Loose Tools", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "Miscellaneous expenditure not written off or adjusted", "Miscellaneous expenditure not written off or adjusted")
        Id = Id + 1
        dt.Rows.Add(Id, "Mobile Phone", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Motor Car", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Motor Cycle", "Plant and Machinery")
        Id = Id + 1
        dt.Rows.Add(Id, "Mutual Fund", "Current Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Inventories", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Current Assets", "Current Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Raw Materials", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Investment", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Debenture or bonds", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Government or trust securities", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Listed Equity Shares", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Mutual Funds", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Others", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Preference Shares", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Short-Term Unlisted Equity Shares", "Short Term Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "Stock-in-progress", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "Stores/Consumables including Packing Material", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "Sundry Debtors", "Sundry Debtors")
        Id = Id + 1
        dt.Rows.Add(Id, "Sundry Debtors for more than one year", "Sundry Debtors")
        Id = Id + 1
        dt.Rows.Add(Id, "Traded Goods", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "ULIP", "Long Term Investment")
        Id = Id + 1
        ' Work in Progress is the final row and gets Id 62; the method returns right after adding
        ' it.
        dt.Rows.Add(Id, "Work in Progress", "Inventories")
        Return dt
    End Function
    ''' <summary>
    ''' Builds the liability-side list in the same form as FillBSAsset, with parent groups linked by
    ''' matching text. It holds 40 rows with Ids 0 to 39, numbered independently of the asset Ids.
    ''' </summary>
    Public Function FillBSLiability() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Id", GetType(Integer))
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("GroupName", GetType(String))
        dt.Columns.Add("SubGroupName", GetType(String))
        ' Each method declares its own counter, so numbering starts again at 0 here rather than
        ' continuing from the asset list.
        Dim Id As Int16
        dt.Rows.Add(Id, "Advance from Others", "Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Advance from persons specified in section 40A(2)(b) of the I.T. act", "Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Advances", "Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Any Other Reserve", "Reserve and Surplus")
        Id = Id + 1
        ' Capital is self-grouped, so it is a top heading with no parent to climb to.
        dt.Rows.Add(Id, "Capital", "Capital")
        Id = Id + 1
        dt.Rows.Add(Id, "Capital Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "Credit Balance of Profit and Loss account", "Credit balance of Profit and loss account")
        Id = Id + 1
        dt.Rows.Add(Id, "Current Liabilities", "Current Liabilities and Provision")
        Id = Id + 1
        ' Depreciation is an Item in several lists with different meanings by group: here it
        ' groups under itself, in the profit-and-loss debit list it falls under Indirect Expenses,
        ' and in FillBSAssetCom it is an indented detail under Tangible Assets.
        dt.Rows.Add(Id, "Depreciation", "Depreciation")
        Id = Id + 1
        dt.Rows.Add(Id, "Deferred Tax Liability", "Deferred Tax Liability")
        Id = Id + 1
        dt.Rows.Add(Id, "Income Received in advance", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest Accrued and due on borrowings", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest Accrued but not due on borrowings", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest Accrued on above", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Liability for Leased Assets", "Current Liabilities")
        Id = Id + 1
        ' Loan Funds groups under itself and is the parent that Secured Loans and Unsecured Loans
        ' both name. The loan detail rows further down name those two in turn.
        dt.Rows.Add(Id, "Loan Funds", "Loan Funds")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Provision", "Provisions")
        Id = Id + 1
        dt.Rows.Add(Id, "Others Payable", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Income Tax", "Provisions")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Leave encashment", "Provisions")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Wealth Tax", "Provisions")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Superannuation", "Provisions")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Gratuity", "Provisions")
        Id = Id + 1
        ' Provisions is the parent of the Provision for rows above. Its own GroupName is not an
        ' Item in this list, so a climb from those detail rows ends one step above this row.
        dt.Rows.Add(Id, "Provisions", "Current Liabilities and Provisions")
        Id = Id + 1
        dt.Rows.Add(Id, "Reserve and Surplus", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "Revaluation Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "Rupee Loans", "Secured Loans")
        Id = Id + 1
        dt.Rows.Add(Id, "Secured Foreign Currency Loans", "Secured Loans")
        Id = Id + 1
        dt.Rows.Add(Id, "Secured Loans", "Loan Funds")
        Id = Id + 1
        ' Worked chain: Secured Rupee Loans From Banks is Id 29 and names Secured Loans (Id 28).
        ' That row names Loan Funds (Id 15), which names itself, so the climb covers three rows.
        dt.Rows.Add(Id, "Secured Rupee Loans From Banks", "Secured Loans")
        Id = Id + 1
        dt.Rows.Add(Id, "Secured Rupee Loans From Others", "Secured Loans")
        Id = Id + 1
        dt.Rows.Add(Id, "Statutory Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "Sundry Creditors", "Sundry Creditors")
        Id = Id + 1
        dt.Rows.Add(Id, "Sundry Creditors for more than one year", "Sundry Creditors")
        Id = Id + 1
        dt.Rows.Add(Id, "Sundry Creditors Others", "Sundry Creditors")
        Id = Id + 1
        dt.Rows.Add(Id, "Unsecured Loans", "Loan Funds")
        Id = Id + 1
        dt.Rows.Add(Id, "Unsecured Loans From Banks", "Unsecured Loans")
        Id = Id + 1
        dt.Rows.Add(Id, "Unsecured Loans From Others", "Unsecured Loans")
        Id = Id + 1
        dt.Rows.Add(Id, "Unsecured loans in Foreign currency", "Unsecured Loans")
        Id = Id + 1
        ' This row is Id 39 and the last one; the table is returned with 40 rows.
        dt.Rows.Add(Id, "Unsecured Rupee loan from persons specified in section 40(A)(2)(b)", "Unsecured Loans")
        Return dt
    End Function
    ''' <summary>
    ''' Builds the expense-side profit-and-loss list: 122 rows with Ids 0 to 121. Most groups here
    ''' are flat categories rather than chains. Some groups also exist as an Item that repeats
    ''' itself as GroupName, such as Indirect Expenses and Insurance, so a lookup by group text
    ''' finds a heading row among the detail rows.
    ''' </summary>
    Public Function FillPLDebitItem() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Id", GetType(Integer))
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("GroupName", GetType(String))
        dt.Columns.Add("SubGroupName", GetType(String))
        ' The counter is local to this method, so Ids restart at 0 and are unrelated to the
        ' balance-sheet Ids.
        Dim Id As Int16
        dt.Rows.Add(Id, "Advertisement", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Any Other Benefit to Employees", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Any Other Duty, Tax and Cess", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        ' Taxes on purchases are kept apart by wording. A name with the suffix for Purchased goes
        ' under the Duties and taxes group for goods and services purchased, while the same tax
        ' without the suffix goes under Rates and Taxes. The group text is what separates the two.
        dt.Rows.Add(Id, "Any Other Duty, Tax and Cess for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Audit Fee", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Bad Debts", "Bad Debts")
        Id = Id + 1
        dt.Rows.Add(Id, "Bad debts (PAN is available)", "Bad Debts")
        Id = Id + 1
        ' The same Item text also appears in the credit list under a self-named group, so callers
        ' combining both lists will meet the same Item twice.
        dt.Rows.Add(Id, "Balance brought forward from previous year", "Balance brought forward from previous year")
        Id = Id + 1
        dt.Rows.Add(Id, "Bonus", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Cess", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "Conference Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Club Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Commission to non resident other than a company or a foreign company", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Commission to Others", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Contribution to Pension Fund", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Contribution to Any Other Fund", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Contribution to Approved Superannuation Fund", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Contribution to Recognised Gratuity Fund", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Contribution to Recognised Provident Fund", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Conveyance Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Custom Duty for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Counter Vailing Duty for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Consultancy fees to non resident other than a company or a foreign company", "Consultancy Fees")
        Id = Id + 1
        dt.Rows.Add(Id, "Consultancy fees to Others", "Consultancy Fees")
        Id = Id + 1
        dt.Rows.Add(Id, "Depreciation", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Donation", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Donation Eligible 100%", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Donation Eligible 50 (without rest.)", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Donation Eligible 50%", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Duties and Taxes for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Entertainment", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Festival Celebration Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Foreign Travelling Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Freight", "Indirect Expenses")
        Id = Id + 1
        ' Finished Goods (Id 34) groups under Opening Stock. Raw Materials (Id 63) and
        ' Work-in-Progress (Id 121) form the rest of that group. On the credit side, matching rows
        ' sit under Closing Stock, and the group name is what separates the two stock positions.
        dt.Rows.Add(Id, "Finished Goods", "Opening Stock")
        Id = Id + 1
        dt.Rows.Add(Id, "Gift", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Guest House Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Hospitality", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Hotel Boarding and Lodging", "Indirect Expenses")
        Id = Id + 1
        ' Indirect Expenses is both a heading row and the GroupName shared by most detail rows in
        ' this list, so grouping by that text includes this row as well.
        dt.Rows.Add(Id, "Indirect Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Insurance", "Insurance")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on Self Occupied Property", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest paid to non resident other than a company or a foreign company", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest paid to non resident partner other than a company or a foreign company", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest Paid to others", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest to partners", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Keymans Insurance", "Insurance")
        Id = Id + 1
        dt.Rows.Add(Id, "Life Insurance", "Insurance")
        Id = Id + 1
        dt.Rows.Add(Id, "Leave Encashment", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Leave Travel Benefits", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Medical Insurance", "Insurance")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Insurance", "Insurance")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Provision", "Other Provision")
        Id = Id + 1
        ' The two Bad Debts variants differ only in their Item text. The amounts and conditions
        ' inside these strings are plain text, and nothing here evaluates them.
        dt.Rows.Add(Id, "Others (less than Rs. 1 lakh : PAN not available)", "Bad Debts")
        Id = Id + 1
        dt.Rows.Add(Id, "Others (more than Rs. 1 lakh : PAN not available)", "Bad Debts")
        Id = Id + 1
        dt.Rows.Add(Id, "Power and Fuel", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Professional fees to non resident other than a company or a foreign company", "Professional Fees")
        Id = Id + 1
        dt.Rows.Add(Id, "Professional fees to Others", "Professional Fees")
        Id = Id + 1
        ' Purchases groups under itself. Purchases for Manufacturing and Purchases for Trading
        ' further down are separate self-named groups, with no text link between the three.
        dt.Rows.Add(Id, "Purchases", "Purchases")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Bad Debts", "Provision for Bad and Doubtful debts")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Current Tax", "Provision for Current Tax")
        Id = Id + 1
        dt.Rows.Add(Id, "Provision for Deferred Tax and Deferred Liability", "Provision for Deferred Tax")
        Id = Id + 1
        dt.Rows.Add(Id, "Raw Materials", "Opening Stock")
        Id = Id + 1
        dt.Rows.Add(Id, "Reimbursement of Medical Expenses", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Rent Paid", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Repairs to Building", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Repairs to Machinery", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Repay of Education Loan", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Royalty paid to non-resident other than a company or a foreign company", "Royalty Paid")
        Id = Id + 1
        dt.Rows.Add(Id, "Royalty paid to Others", "Royalty Paid")
        Id = Id + 1
        dt.Rows.Add(Id, "Salaries and wages", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Salary to Partners", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Sales Promotion", "Sales Promotion including publicity")
        Id = Id + 1
        dt.Rows.Add(Id, "Scholarship", "Indirect Expenses")
        Id = Id + 1
        ' Service Tax here groups under Rates and Taxes, while Service Tax for Purchased, two rows
        ' on, goes under the purchase duties group. The credit list adds a third Service Tax row
        ' under Duties and Taxes. In each case the group, not the Item, tells them apart.
        dt.Rows.Add(Id, "Service Tax", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "Service Tax for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Special Additional Duty for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Stores and Spare Parts Consumed", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Telephone Expenses", "Indirect Expenses")
        Id = Id + 1
        dt.Rows.Add(Id, "Travelling expenses", "Indirect Expenses")
        Id = Id + 1
        ' Item text is not unique within this list: Transferred to Reserves and Surplus with group
        ' Appropriations is added here as Id 81 and again later as Id 109. A lookup on Item and
        ' GroupName returns two rows, and only Id separates them.
        dt.Rows.Add(Id, "Transferred to Reserves and Surplus", "Appropriations")
        Id = Id + 1
        dt.Rows.Add(Id, "Appropriation towards Corporate Social Responsibility (CSR) activities", "Appropriations")
        Id = Id + 1
        ' The four rows with the suffix for Purchased that start here go to the purchase duties
        ' group. The same four taxes appear again below with paid or payable wording under Rates
        ' and Taxes.
        dt.Rows.Add(Id, "Central Goods & Service Tax (CGST) for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "State Goods & Services Tax (SGST) for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Integrated Goods & Services Tax (IGST) for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Union Territory Goods & Services Tax (UTGST) for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Any compensation paid to non-residents", "Compensation to Employees")
        Id = Id + 1
        dt.Rows.Add(Id, "Central Goods & Service Tax (CGST) paid or payable to Government or any local body", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "State Goods & Services Tax (SGST) paid or payable to Government or any local body", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "Integrated Goods & Services Tax (IGST) paid or payable to Government or any local body", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "Union Territory Goods & Services Tax (UTGST) paid or payable to Government or any local body", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        ' The manufacturing and trading rows from here on are split into separate groups by
        ' suffix. Purchases and direct expenses for Manufacturing therefore never combine with
        ' their Trading counterparts through GroupName.
        dt.Rows.Add(Id, "Purchases for Manufacturing", "Purchases for Manufacturing")
        Id = Id + 1
        dt.Rows.Add(Id, "Purchases for Trading", "Purchases for Trading")
        Id = Id + 1
        dt.Rows.Add(Id, "Direct wages", "Direct wages")
        Id = Id + 1
        dt.Rows.Add(Id, "Direct expenses for Manufacturing", "Direct Expenses for Manufacturing")
        Id = Id + 1
        dt.Rows.Add(Id, "Carriage inward for Manufacturing", "Direct Expenses for Manufacturing")
        Id = Id + 1
        dt.Rows.Add(Id, "Power and fuel for Manufacturing", "Direct Expenses for Manufacturing")
        Id = Id + 1
        dt.Rows.Add(Id, "Other direct expenses for Manufacturing", "Direct Expenses for Manufacturing")
        Id = Id + 1
        dt.Rows.Add(Id, "Direct expenses for Trading", "Direct Expenses for Trading")
        Id = Id + 1
        dt.Rows.Add(Id, "Carriage inward for Trading", "Direct Expenses for Trading")
        Id = Id + 1
        dt.Rows.Add(Id, "Power and fuel for Trading", "Direct Expenses for Trading")
        Id = Id + 1
        dt.Rows.Add(Id, "Other direct expenses for Trading", "Direct Expenses for Trading")
        Id = Id + 1
        ' Factory Overheads is used only as a GroupName; no row carries it as Item, so a climb
        ' from these six rows ends at the text itself.
        dt.Rows.Add(Id, "Indirect Wages", "Factory Overheads")
        Id = Id + 1
        dt.Rows.Add(Id, "Factory Rent and Rates", "Factory Overheads")
        Id = Id + 1
        dt.Rows.Add(Id, "Factory Insurance", "Factory Overheads")
        Id = Id + 1
        dt.Rows.Add(Id, "Factory Fuel and Power", "Factory Overheads")
        Id = Id + 1
        dt.Rows.Add(Id, "Factory General Expenses", "Factory Overheads")
        Id = Id + 1
        dt.Rows.Add(Id, "Depreciation of Factory Machinery", "Factory Overheads")
        Id = Id + 1
        ' This is the second Transferred to Reserves and Surplus row (Id 109), with the same group
        ' as Id 81.
        dt.Rows.Add(Id, "Transferred to Reserves and Surplus", "Appropriations")
        Id = Id + 1
        dt.Rows.Add(Id, "Proposed Dividend", "Appropriations")
        Id = Id + 1
        dt.Rows.Add(Id, "Tax on Dividend", "Appropriations")
        Id = Id + 1
        dt.Rows.Add(Id, "Tax on Dividend for earlier years", "Appropriations")
        Id = Id + 1
        dt.Rows.Add(Id, "Any Other Appropriation", "Appropriations")
        Id = Id + 1
        dt.Rows.Add(Id, "Technical fees to non resident other than a company or a foreign company", "Technical Fees")
        Id = Id + 1
        dt.Rows.Add(Id, "Technical fees to Others", "Technical Fees")
        Id = Id + 1
        dt.Rows.Add(Id, "Union Excise Duties for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Union Excise Duties", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "VAT/Sales Tax", "Rates and Taxes, paid or payable to Government or any Local Body")
        Id = Id + 1
        dt.Rows.Add(Id, "VAT/ Sales Tax for Purchased", "Duties and taxes, paid or payable, in Respect of Goods and Services Purchased")
        Id = Id + 1
        dt.Rows.Add(Id, "Workmen and Staff Welfare Expenses", "Indirect Expenses")
        Id = Id + 1
        ' Work-in-Progress is the final row at Id 121 and completes the Opening Stock set.
        dt.Rows.Add(Id, "Work-in-Progress", "Opening Stock")
        Return dt
    End Function
    ''' <summary>
    ''' Builds the income-side profit-and-loss list: 43 rows with Ids 0 to 42. Interest Received is
    ''' both the group for the individual interest rows and an Item grouped under Other Income,
    ''' which gives a two-step chain.
    ''' </summary>
    Public Function FillPLCreditItem() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Id", GetType(Integer))
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("GroupName", GetType(String))
        dt.Columns.Add("SubGroupName", GetType(String))
        ' The counter is again local and starts at zero, so Agriculture Income is Id 0.
        Dim Id As Int16
        dt.Rows.Add(Id, "Agriculture Income", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Any other duty, tax and cess", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "Any Other Income", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Balance brought forward from previous year", "Balance brought forward from previous year")
        Id = Id + 1
        dt.Rows.Add(Id, "Commission Received", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Dividend", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Duties and Taxes", "Duties and Taxes")
        Id = Id + 1
        ' Finished Goods (Id 7) groups under Closing Stock here, the counterpart of the Opening
        ' Stock row in the debit list; Raw Material and Work-in-Progress complete the set.
        dt.Rows.Add(Id, "Finished Goods", "Closing Stock")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest from Mutual Fund", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest from partners", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest from UTI", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on Debenture", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on F.D.R.", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on Infra. Bonds", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on N.S.C.", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on P.P.F.", "Interest Received")
        Id = Id + 1
        dt.Rows.Add(Id, "Interest on Saving Bank A/c", "Interest Received")
        Id = Id + 1
        ' Financial Services appears only as a GroupName here, so these two rows have no heading
        ' row above them.
        dt.Rows.Add(Id, "Interest (in case of Finance Company)", "Financial Services")
        Id = Id + 1
        ' Worked chain: Interest on N.S.C. (Id 14) names Interest Received, the Item at Id 18.
        ' That row names Other Income, the Item at Id 19, which names itself, so the climb stops
        ' after three rows.
        dt.Rows.Add(Id, "Interest Received", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Income", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Financial Services (in case of Finance Company)", "Financial Services")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Operating Revenues", "Other Operating Revenues")
        Id = Id + 1
        dt.Rows.Add(Id, "Profit on account of Currency Fluctuation", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Profit on sale of Fixed Assets", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Profit on sale of Investment", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Profit on sale of Other Investment", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Profit on sale of investment being securities chargeable to Securities Transaction Tax (STT)", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Raw Material", "Closing Stock")
        Id = Id + 1
        dt.Rows.Add(Id, "Rent Received", "Other Income")
        Id = Id + 1
        dt.Rows.Add(Id, "Receipts from Profession", "Receipts from Profession")
        Id = Id + 1
        dt.Rows.Add(Id, "Sale of Goods", "Sale of Goods")
        Id = Id + 1
        dt.Rows.Add(Id, "Sales of Services", "Sales of Services")
        Id = Id + 1
        dt.Rows.Add(Id, "Salary Received", "Other Income")
        Id = Id + 1
        ' This row and Interest on Saving Bank A/c are separate Items with separate Ids under the
        ' same group; nothing here merges them.
        dt.Rows.Add(Id, "SB A/c Interest", "Interest Received")
        Id = Id + 1
        ' Tax rows in this list all use the single group Duties and Taxes. The debit list divides
        ' them between purchase duties and Rates and Taxes instead.
        dt.Rows.Add(Id, "Service Tax", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "Union Excise Duties", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "VAT/Sales Tax", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "Work-in-Progress", "Closing Stock")
        Id = Id + 1
        ' The four GST rows added from here also group under Duties and Taxes, with no for
        ' Purchased split like the one in the debit list.
        dt.Rows.Add(Id, "Central Goods & Service Tax (CGST)", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "State Goods & Services Tax (SGST)", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "Integrated Goods & Services Tax (IGST)", "Duties and Taxes")
        Id = Id + 1
        dt.Rows.Add(Id, "Union Territory Goods & Services Tax (UTGST)", "Duties and Taxes")
        Id = Id + 1
        ' This is the last row added, at Id 42.
        dt.Rows.Add(Id, "Profit on conversion of inventory into capital asset", "Other Income")
        Id = Id + 1
        Return dt
    End Function
    ''' <summary>
    ''' Builds a liability list laid out as headings, each followed by its detail lines. A heading
    ''' row has no leading spaces and normally repeats its Item as GroupName. Each detail row's Item
    ''' starts with five spaces and carries its heading's text as GroupName. Row order matches
    ''' display order, and the 67 rows have Ids 0 to 66.
    ''' </summary>
    Public Function FillBSLiabilityCom()
        Dim dt As New DataTable
        dt.Columns.Add("Id", GetType(Integer))
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("GroupName", GetType(String))
        dt.Columns.Add("SubGroupName", GetType(String))
        ' The counter starts at zero again, so Share Capital is Id 0.
        Dim Id As Int16
        ' Share Capital is Id 0 and its three detail lines are Ids 1 to 3. The leading spaces on
        ' those lines are stored as part of Item, so an exact text match must include them.
        dt.Rows.Add(Id, "Share Capital", "Share Capital")
        Id = Id + 1
        dt.Rows.Add(Id, "     Authorised", "Share Capital")
        Id = Id + 1
        dt.Rows.Add(Id, "     Issued, Subscribed and fully Paid up", "Share Capital")
        Id = Id + 1
        dt.Rows.Add(Id, "     Subscribed but not fully paid", "Share Capital")
        Id = Id + 1
        ' Reserve and Surplus heading (Id 4) is followed by eight indented detail lines, Ids 5 to
        ' 12, all sharing its GroupName.
        dt.Rows.Add(Id, "Reserve and Surplus", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Capital Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Capital Redemption Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Securities Premium Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Debenture Redemption Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Share Options Outstanding Amount", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Revaluation Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Reserve", "Reserve and Surplus")
        Id = Id + 1
        dt.Rows.Add(Id, "     Surplus i.e. Balance in Profit and Loss Account", "Reserve and Surplus")
        Id = Id + 1
        ' This heading has no detail rows after it, so grouping this table by GroupName gives it a
        ' group of exactly one row.
        dt.Rows.Add(Id, "Money Received Against Share Warrants", "Money Received Against Share Warrants")
        Id = Id + 1
        dt.Rows.Add(Id, "Share application Money Pending Allotment", "Share application money pending allotment")
        Id = Id + 1
        dt.Rows.Add(Id, "     Share Application Money pending for less than one year", "Share application money pending allotment")
        Id = Id + 1
        dt.Rows.Add(Id, "     Share application money pending more than one year", "Share application money pending allotment")
        Id = Id + 1
        ' Non Current Liabilities is Id 18; the seven indented bond, debenture and loan lines that
        ' follow use it as their group.
        dt.Rows.Add(Id, "Non Current Liabilities", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Bond from Foreign Currency", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Bond from Bank", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Debentures from Foreign Currency", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Debentures from Bank", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Loans from Bank", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Loans From Foreign Currency", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Long Term Loans From Others", "Non Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Deferred Payment Liabilities", "Deferred Payment Liabilities")
        Id = Id + 1
        ' Deposits from Related Parties is a heading here (Id 26) and appears again further down
        ' as an indented detail under Current Liabilities (Id 43). Only the leading spaces and
        ' GroupName separate the two, so trimming Item before comparing would merge them. Other
        ' Deposits, Loans and Advances from Related Parties and Other Loan and Advances repeat the
        ' same pattern.
        dt.Rows.Add(Id, "Deposits from Related Parties", "Deposits from Related Parties")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Deposits", "Other Deposits")
        Id = Id + 1
        dt.Rows.Add(Id, "Loans and Advances from Related Parties", "Loans and Advances from Related Parties")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Loan and Advances", "Other Loan and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Long Term Maturities of Finance Lease Obligations", "Long Term Maturities of Finance Lease Obligations")
        Id = Id + 1
        dt.Rows.Add(Id, "Deferred Tax Liabilities", "Deferred Tax Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Other Long-Term Liabilities", "Other Long-Term Liabilities")
        Id = Id + 1
        ' Trade Payables here belong to Other Long-Term Liabilities; the current trade payables
        ' are separate detail rows under Current Liabilities.
        dt.Rows.Add(Id, "     Trade Payables", "Other Long-Term Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Others", "Other Long-Term Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "Long Term Provision", "Long Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Provision for Employee Benifits", "Long Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Provisions for Others", "Long Term Provision")
        Id = Id + 1
        ' Current Liabilities is the heading at Id 38; its ten detail lines take Ids 39 to 48.
        dt.Rows.Add(Id, "Current Liabilities", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loan Repayable on Demand from Bank", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loan Repayable on Demand From non Banking Finance Companies", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loan Repayable on Demand Other Financial Institutions", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loan Repayable on Demand From Others", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Deposits from Related Parties", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Deposits", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loans and Advances from Related Parties", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Loan and Advances", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Trade Payables Outstanding for more than 1 year", "Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Trade Payables Others", "Current Liabilities")
        Id = Id + 1
        ' Other Current Liabilities (Id 49) heads eleven detail lines, Ids 50 to 60.
        dt.Rows.Add(Id, "Other Current Liabilities", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Current Maturities of Long Term Debt", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Current Maturities of Finance Lease Obligations", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Interest Accrued but not due on Borrowings", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Interest Accrued and due on Borrowing", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Income Received in Advance", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Unpaid Dividends", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Application Money Received for Aallotment of Securities", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Unpaid Matured Deposits and Interest Accrued thereon", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Unpaid Matured Debenture and Interest Accrued thereon", "Other Current Liabilities")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Payables", "Other Current Liabilities")
        Id = Id + 1
        ' Short Term Provision is the last heading, Id 61. Its six detail lines take Ids 62 to 66,
        ' and the table ends there.
        dt.Rows.Add(Id, "Short Term Provision", "Short Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Provision for Employee Benifit", "Short Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Provision for Income Tax", "Short Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Provision for Wealth Tax", "Short Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Proposed Dividend", "Short Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Tax on Dividend", "Short Term Provision")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Provision", "Short Term Provision")
        Return dt
    End Function
    ''' <summary>
    ''' Builds the asset list in the same heading-and-indented-detail layout as FillBSLiabilityCom.
    ''' Headings such as Tangible Assets, Non Current Investments, Inventories and Cash and Cash
    ''' Equivalents are each followed by detail rows that carry five leading spaces and share the
    ''' heading's text as GroupName.
    ''' </summary>
    Public Function FillBSAssetCom() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Id", GetType(Integer))
        dt.Columns.Add("Item", GetType(String))
        dt.Columns.Add("GroupName", GetType(String))
        dt.Columns.Add("SubGroupName", GetType(String))
        ' This method has its own counter starting at zero, so Tangible Assets is Id 0.
        Dim Id As Int16
        ' The detail rows under Tangible Assets mix asset kinds (Furniture and Fitting, Computer,
        ' Car) with adjustment lines (Gross Block, Depreciation, Impairment Losses) under one
        ' GroupName. Nothing in the data separates the two kinds.
        dt.Rows.Add(Id, "Tangible Assets", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Furniture and Fitting", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Gross Block", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Depreciation", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Computer", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Impairment Losses", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Car", "Tangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "InTangible Assets", "InTangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Copy Right", "Intangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Franchies", "Intangible Assets")
        Id = Id + 1
        ' Gross Block and Impairment Losses appear under both the tangible and the intangible
        ' headings with identical Item text, so only GroupName and Id distinguish them.
        dt.Rows.Add(Id, "     Gross Block", "InTangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Amortization ", "InTangible Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Impairment Losses", "InTangible Assets")
        Id = Id + 1
        ' Fixed Assets is the heading at Id 13; Capital Work in progress follows as Id 14.
        dt.Rows.Add(Id, "Fixed Assets", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Capital Work in progress", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "     Intagible Assets under Development", "Fixed Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Non Current Investments", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Property", "Non Current Investments")
        Id = Id + 1
        ' This Item text, leading spaces included, appears here under Non Current Investments (Id
        ' 18) and again under Current Investments. GroupName and Id are the only differences
        ' between the two rows.
        dt.Rows.Add(Id, "     Listed Equities Instruments", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Unlisted Equities Instruments", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Preference Shares", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Government or Trust Securities", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Debenture or Bonds", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Mutual Funds", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Partnership Funds", "Non Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Others Investments", "Non Current Investments")
        Id = Id + 1
        ' This heading has no detail rows, so it forms a group of one, like several liability
        ' headings.
        dt.Rows.Add(Id, "Deffered Tax Assets", "Deffered Tax Assets")
        Id = Id + 1
        dt.Rows.Add(Id, "Long Term Loans and Advances", "Long Term Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "     Capital Advances", "Long Term Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "     Security Deposits", "Long Term Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loans and Advances to Related Parties", "Long Term Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Loans and Advances", "Long Term Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "Non Current Long Term Trade Receivables", "Non Current Long Term Trade Receivables")
        Id = Id + 1
        dt.Rows.Add(Id, "     Secured,Considered Goods", "Non Current Long Term Trade Receivables")
        Id = Id + 1
        dt.Rows.Add(Id, "     Unsecured,Considered Goods", "Non Current Long Term Trade Receivables")
        Id = Id + 1
        dt.Rows.Add(Id, "Current Investments", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Listed Equities Instruments", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Unlisted Equities Instruments", "Current Investments")
        Id = Id + 1
        Id = Id + 1
        dt.Rows.Add(Id, "     Preference Shares", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Government or Trust Securities", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Debentures or Bonds", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Mutual Funds", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Partnership Firms", "Current Investments")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Investment", "Current Investments")
        Id = Id + 1
        ' The Inventories heading leads ten detail rows that include Closing Stock. FillBSAsset
        ' also places Closing Stock under Inventories, so both asset lists agree on that parent.
        dt.Rows.Add(Id, "Inventories", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Work in Progress", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Finished Goods", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Loose Tools", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Other Inventories", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Raw Materials", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Stock-in-Progress", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Stores/Consumables including Packing Material", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Traded Goods", "Inventories")
        Id = Id + 1
        dt.Rows.Add(Id, "     Closing Stock", "Inventories")
        Id = Id + 1
        ' Trade Receivables has two detail lines. Its Others row shares the exact Item text with
        ' detail rows under Cash and Cash Equivalents and under Short Term Loans and Advances.
        dt.Rows.Add(Id, "Trade Receivables", "Trade Receivables")
        Id = Id + 1
        dt.Rows.Add(Id, "     Outstanding for more than 6 months", "Trade Receivables")
        Id = Id + 1
        dt.Rows.Add(Id, "     Others", "Trade Receivables")
        Id = Id + 1
        ' Cash and Cash Equivalents leads five detail rows covering cheques, drafts, cash, bank
        ' balance and others.
        dt.Rows.Add(Id, "Cash and Cash Equivalents", "Cash and Cash Equivalents")
        Id = Id + 1
        dt.Rows.Add(Id, "     Cheques in Hand", "Cash and Cash Equivalents")
        Id = Id + 1
        dt.Rows.Add(Id, "     Drafts in Hand", "Cash and Cash Equivalents")
        Id = Id + 1
        dt.Rows.Add(Id, "     Cash in Hand", "Cash and Cash Equivalents")
        Id = Id + 1
        dt.Rows.Add(Id, "     Balance in Bank", "Cash and Cash Equivalents")
        Id = Id + 1
        dt.Rows.Add(Id, "     Others", "Cash and Cash Equivalents")
        Id = Id + 1
        dt.Rows.Add(Id, "Short Term Loans and Advances", "Short Term Loans and Advances")
        Id = Id + 1
        dt.Rows.Add(Id, "     Related Parties", "Short Term Loans and Advances")
        Id = Id + 1
        ' This is the third row whose Item is the indented word Others. A lookup by Item alone
        ' cannot choose among them, so callers need GroupName or Id as well.
        dt.Rows.Add(Id, "     Others", "Short Term Loans and Advances")
        Return dt
    End Function
End Class
