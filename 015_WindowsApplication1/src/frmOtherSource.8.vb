' Supplies the drop-down choices for the other-sources income grid of frmOtherSource.
' OSNatureOfIncomeList picks one of five fixed lists of income descriptions by comparing strAY
' against year labels. It installs the chosen list as an editable combo on the whole first column
' of sprOthIncome_Sheet1. LoadExemptSubCategory works one row at a time: given one of the nine
' grouped 'Exempt-' descriptions that only the first ('2026-27') list contains, it puts a combo of
' section-wise sub-entries in column 6 of that row and tints the cell pink. The two methods are
' tied together only by exact text, so the Case labels must stay identical to those list entries.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the nature-of-income choices for column 0. Each branch compares strAY as text against
    ''' a year label, checking the newest label first, so the first threshold that strAY reaches
    ''' decides the list. The chosen array is then wrapped in one ComboBoxCellType shared by the
    ''' whole column. strAY is read at call time, so this has to run after strAY holds the wanted
    ''' year label. Running it again after strAY changes replaces the list for every row at once.
    ''' </summary>
    Private Sub OSNatureOfIncomeList()
        ' Every branch of the If block below assigns this array, including both arms of the inner
        ' If. It therefore always holds one of the five lists by the time it is handed to the
        ' combo.
        Dim strNatOfInc() As String
        ' This is a string comparison, not a numeric one. It orders the labels correctly only
        ' because they share the fixed 'yyyy-yy' shape and compare digit by digit from the left.
        ' Worked example: '2025-26' shares '202' with '2026-27', then '5' is below '6', so it
        ' fails here. Against '2024-25' its fourth character '5' beats '4', so '2025-26' gets the
        ' second list. Any later label such as '2027-28' passes this test and lands in the first
        ' branch.
        If strAY >= "2026-27" Then
            ' List used from '2026-27' onward, 73 entries in all. It opens with nine grouped
            ' entries starting with 'Exempt-'. Those exact strings are the Case labels in
            ' LoadExemptSubCategory, so rewording any of them here stops its sub-category list
            ' from loading unless the Case label is changed the same way. Compared with the
            ' '2024-25' list, separate items such as 'PPF Interest', 'Other Dividend', the Sukanya
            ' Samridhi interest line and the provident fund and superannuation receipt lines are
            ' not offered.
            strNatOfInc = {"Exempt-Agricultural & related incomes",
                        "Exempt-Compensation/other sums received by government or other approved entities",
                        "Exempt-Income from specified investments",
                        "Exempt-Specified sums received by armed forces personnel",
                        "Exempt-Sums received by Senior Citizens/Minors",
                        "Exempt-Sums received by specified category of taxpayers",
                        "Exempt-Sums received from policies/contributions such as LIC/NPS/PF/Sukanya Samriddhi Yojana",
                        "Exempt-Other incomes",
                        "Exempt-Other exempt income for Non-Residents",
                        "Accrued Interest on NSC",
                        "Accrued Interest",
                        "Accrued Interest on CTD",
                        "Bank Saving A/c Interest",
                        "Bank FDR Interest",
                        "Deduction Not allowable u/s 58",
                        "Deemed Income u/s 115BBE",
                        "Deemed income chargeable to Tax u/s 59",
                        "Dividend",
                        "Dividend income u/s 2(22)(e)",
                        "Dividend income u/s 2(22)(f)",
                        "Dividends in case of non-residents u/s 115A(1)(a)(i)",
                        "Director Fees",
                        "Family Pension",
                        "Ground Rent",
                        "Interest on Government Securities",
                        "Interest on Other Securities",
                        "Interest on Debentures",
                        "Interest on IT Refund",
                        "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)",
                        "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)",
                        "Interest on Employee Contribution to Provident Fund",
                        "Interest on Kisan Vikas Patras",
                        "Interest on Fixed(Term) Deposites",
                        "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)",
                        "Interest Received from",
                        "Interest from Cooperative Society",
                        "Income from Patent u/s 115BBF",
                        "Income from Transfer of Carbon Credits u/s 115BBG",
                        "Income from units of UTI / Mutual Fund / Specified Co.",
                        "Income from Royalties",
                        "Income from Undisclosed Sources",
                        "Income from owning Race Horses",
                        "Income form Subletting",
                        "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)",
                        "Income from Securitization Trust [u/s 10(35A)]",
                        "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]",
                        "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                        "Income due to disallowance of exemption under clause of section 10",
                        "Investment Income u/s 115E(a)",
                        "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)",
                        "Post Office Interest",
                        "Pass Through Income in the Nature of Other Sources",
                        "Rent from Plant, Machinery Or Furniture",
                        "Rent from Building with Plant, Machinery Or Furniture",
                        "Sum Received under Keyman Insurance Policy",
                        "Any specified sum received by a unit holder from a business trust during the previous year referred to in section 56(2)(xii)",
                        "Any sum received,including the amount allocated by way of bonus,at any time during a previous year,under a life insurance policy referred to in section 56(2)(xiii)",
                        "Voluntary Contributions/Donation for the Corpus",
                        "Winnings from Lotteries, Card Games, Gambling, etc.",
                        "Winnings from Races including Horse Races",
                        "Winnings from Online games taxable u/s 115BBJ",
                        "Tax on Dividend of an Indian Company from specified foreign Company-115BBD",
                        "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(11)",
                        "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(11)",
                        "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(12)",
                        "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(12)",
                        "Retirement benefit in a notified country u/s 89A",
                        "Retirement benefit in a other than notified country u/s 89A",
                        "Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year",
                        "Income Chargeable to special rates in India as per DTAA",
                        "Income claimed as not chargeable to tax as per DTAA",
                        "Income Claimed Exempt u/s 10",
                        "Other (Specify)"}
        ElseIf strAY >= "2024-25" Then
            ' List for labels from '2024-25' up to but not including '2026-27', for example
            ' '2025-26'; it has 89 entries. Against the '2022-23' list it adds 'Dividend income
            ' u/s 2(22)(f)', the online games winnings line and the 56(2)(xii) and 56(2)(xiii)
            ' receipts. It also adds the 89A earlier-relief line, the DTAA not-chargeable line and
            ' the Agniveer Corpus Fund receipt. None of its entries starts with 'Exempt-', so none
            ' of them matches a Case in LoadExemptSubCategory.
            strNatOfInc = {"Accrued Interest on NSC",
                            "Accrued Interest",
                            "Accrued Interest on CTD",
                            "Accrued Interest on Sukanya Samridhi Account",
                            "Allowances (Salary) received by Member of Parliament",
                            "Allowances (other than daily) received by MLA",
                            "Bank Saving A/c Interest",
                            "Bank FDR Interest",
                            "Deduction Not allowable u/s 58",
                            "Deemed Income u/s 115BBE",
                            "Deemed income chargeable to Tax u/s 59",
                            "Dividend",
                            "Dividend income u/s 2(22)(e)",
                            "Dividend income u/s 2(22)(f)",
                            "Dividends in case of non-residents u/s 115A(1)(a)(i)",
                            "Director Fees",
                            "Daily allowances received by MLA",
                            "Defense Medical Disability Pension",
                            "Family Pension",
                            "Ground Rent",
                            "Interest on Government Securities",
                            "Interest on Other Securities",
                            "Interest on Debentures",
                            "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]",
                            "Interest on IT Refund",
                            "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)",
                            "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)",
                            "Interest on Employee Contribution to Provident Fund",
                            "Interest on Kisan Vikas Patras",
                            "Interest on Fixed(Term) Deposites",
                            "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)",
                            "Interest Received from",
                            "Interest from Cooperative Society",
                            "Income from Patent u/s 115BBF",
                            "Income from Transfer of Carbon Credits u/s 115BBG",
                            "Income from units of UTI / Mutual Fund / Specified Co.",
                            "Income from Royalties",
                            "Income from Undisclosed Sources",
                            "Income from owning Race Horses",
                            "Income form Subletting",
                            "Income from transfer of units of the Unit Scheme, 1964",
                            "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)",
                            "Income from Securitization Trust [u/s 10(35A)]",
                            "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]",
                            "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                            "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]",
                            "Income of New Pension System Trust",
                            "Income of Prasar Bharati 10(23BBH)",
                            "Income Received by Foreign Company in Indian Currency for Import of Crude Oil",
                            "Income due to disallowance of exemption under clause of section 10",
                            "Investment Income u/s 115E(a)",
                            "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)",
                            "Other Dividend",
                            "Post Office Interest",
                            "PPF Interest",
                            "Pass Through Income in the Nature of Other Sources",
                            "Rent from Plant, Machinery Or Furniture",
                            "Rent from Building with Plant, Machinery Or Furniture",
                            "Sum Received under Keyman Insurance Policy",
                            "Sum received under a Life Insurance Policy",
                            "Any specified sum received by a unit holder from a business trust during the previous year referred to in section 56(2)(xii)",
                            "Any sum received,including the amount allocated by way of bonus,at any time during a previous year,under a life insurance policy referred to in section 56(2)(xiii)",
                            "Scholarships granted to meet the cost of education u/s 10(16)",
                            "Voluntary Contributions/Donation for the Corpus",
                            "Winnings from Lotteries, Card Games, Gambling, etc.",
                            "Winnings from Races including Horse Races",
                            "Winnings from Online games taxable u/s 115BBJ",
                            "Tax on Dividend of an Indian Company from specified foreign Company-115BBD",
                            "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(11)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(11)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(12)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(12)",
                            "Retirement benefit in a notified country u/s 89A",
                            "Retirement benefit in a other than notified country u/s 89A",
                            "Income taxable during the previous year on which relief u/s 89A was claimed in any earlier previous year",
                            "Statuory Provident Fund received u/s 10(11)",
                            "Recognised Provident Fund received u/s 10(12)",
                            "Approved superannuation fund received u/s 10(13)",
                            "Award instituted by Government u/s 10(17A)",
                            "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)",
                            "Armed Forces Family pension in case of death during operational duty u/s 10(19)",
                            "Any income as referred to in section u/s 10(26)",
                            "Any income as referred to in section u/s 10(26AAA)",
                            "Income Chargeable to special rates in India as per DTAA",
                            "Income claimed as not chargeable to tax as per DTAA",
                            "Income Claimed Exempt u/s 10",
                            "Receipts from the Agniveer Corpus Fund Exempt u/s 10(12C)",
                            "Other (Specify)"}
        ElseIf strAY >= "2022-23" Then
            ' List for '2022-23' and any label that sorts between it and '2024-25', such as
            ' '2023-24'; it has 82 entries. Against the '2021-22' list it swaps the 'Dividends
            ' (other than refered to in Sec. 115-O)...' entry for 'Dividends in case of
            ' non-residents u/s 115A(1)(a)(i)'. It also adds the four provident fund interest
            ' proviso lines, the two 89A retirement benefit lines and 'Income Claimed Exempt u/s
            ' 10'.
            strNatOfInc = {"Accrued Interest on NSC",
                            "Accrued Interest",
                            "Accrued Interest on CTD",
                            "Accrued Interest on Sukanya Samridhi Account",
                            "Allowances (Salary) received by Member of Parliament",
                            "Allowances (other than daily) received by MLA",
                            "Bank Saving A/c Interest",
                            "Bank FDR Interest",
                            "Deduction Not allowable u/s 58",
                            "Deemed Income u/s 115BBE",
                            "Deemed income chargeable to Tax u/s 59",
                            "Dividend",
                            "Dividend income u/s 2(22)(e)",
                            "Dividends in case of non-residents u/s 115A(1)(a)(i)",
                            "Director Fees",
                            "Daily allowances received by MLA",
                            "Defense Medical Disability Pension",
                            "Family Pension",
                            "Ground Rent",
                            "Interest on Government Securities",
                            "Interest on Other Securities",
                            "Interest on Debentures",
                            "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]",
                            "Interest on IT Refund",
                            "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)",
                            "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)",
                            "Interest on Employee Contribution to Provident Fund",
                            "Interest on Kisan Vikas Patras",
                            "Interest on Fixed(Term) Deposites",
                            "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)",
                            "Interest Received from",
                            "Interest from Cooperative Society",
                            "Income from Patent u/s 115BBF",
                            "Income from Transfer of Carbon Credits u/s 115BBG",
                            "Income from units of UTI / Mutual Fund / Specified Co.",
                            "Income from Royalties",
                            "Income from Undisclosed Sources",
                            "Income from owning Race Horses",
                            "Income form Subletting",
                            "Income from transfer of units of the Unit Scheme, 1964",
                            "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)",
                            "Income from Securitization Trust [u/s 10(35A)]",
                            "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]",
                            "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                            "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]",
                            "Income of New Pension System Trust",
                            "Income of Prasar Bharati 10(23BBH)",
                            "Income Received by Foreign Company in Indian Currency for Import of Crude Oil",
                            "Income due to disallowance of exemption under clause of section 10",
                            "Investment Income u/s 115E(a)",
                            "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)",
                            "Other Dividend",
                            "Post Office Interest",
                            "PPF Interest",
                            "Pass Through Income in the Nature of Other Sources",
                            "Rent from Plant, Machinery Or Furniture",
                            "Rent from Building with Plant, Machinery Or Furniture",
                            "Sum Received under Keyman Insurance Policy",
                            "Sum received under a Life Insurance Policy",
                            "Scholarships granted to meet the cost of education u/s 10(16)",
                            "Voluntary Contributions/Donation for the Corpus",
                            "Winnings from Lotteries, Card Games, Gambling, etc.",
                            "Winnings from Races including Horse Races",
                            "Tax on Dividend of an Indian Company from specified foreign Company-115BBD",
                            "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(11)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(11)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(12)",
                            "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(12)",
                            "Retirement benefit in a notified country u/s 89A",
                            "Retirement benefit in a other than notified country u/s 89A",
                            "Statuory Provident Fund received u/s 10(11)",
                            "Recognised Provident Fund received u/s 10(12)",
                            "Approved superannuation fund received u/s 10(13)",
                            "Award instituted by Government u/s 10(17A)",
                            "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)",
                            "Armed Forces Family pension in case of death during operational duty u/s 10(19)",
                            "Any income as referred to in section u/s 10(26)",
                            "Any income as referred to in section u/s 10(26AAA)",
                            "Income Chargeable to special rates in India as per DTAA",
                            "Income Claimed Exempt u/s 10",
                            "Other (Specify)"}
        Else
            ' Below '2022-23' the choice is made by exact equality, not by range. Only the string
            ' '2021-22' gets the next list. Every other value that sorted below '2022-23', such as
            ' '2020-21' or '2019-20', falls through to the final list.
            If strAY = "2021-22" Then
                ' List for '2021-22' only, 75 entries. It differs from the fallback list by
                ' carrying 'Dividend income u/s 2(22)(e)' instead of 'Dividend Income from
                ' Domestic Company u/s115BBDA'. It also adds 'Income due to disallowance of
                ' exemption under clause of section 10' and 'Income Chargeable to special rates in
                ' India as per DTAA'.
                strNatOfInc = {"Accrued Interest on NSC",
                                "Accrued Interest",
                                "Accrued Interest on CTD",
                                "Accrued Interest on Sukanya Samridhi Account",
                                "Allowances (Salary) received by Member of Parliament",
                                "Allowances (other than daily) received by MLA",
                                "Bank Saving A/c Interest",
                                "Bank FDR Interest",
                                "Deduction Not allowable u/s 58",
                                "Deemed Income u/s 115BBE",
                                "Deemed income chargeable to Tax u/s 59",
                                "Dividend",
                                "Dividend income u/s 2(22)(e)",
                                "Director Fees",
                                "Daily allowances received by MLA",
                                "Dividends (other than refered to in Sec. 115-O) received by Foreign Company & NRI (u/s 115A)",
                                "Defense Medical Disability Pension",
                                "Family Pension",
                                "Ground Rent",
                                "Interest on Government Securities",
                                "Interest on Other Securities",
                                "Interest on Debentures",
                                "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]",
                                "Interest on IT Refund",
                                "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)",
                                "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)",
                                "Interest on Employee Contribution to Provident Fund",
                                "Interest on Kisan Vikas Patras",
                                "Interest on Fixed(Term) Deposites",
                                "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)",
                                "Interest Received from",
                                "Interest from Cooperative Society",
                                "Income from Patent u/s 115BBF",
                                "Income from Transfer of Carbon Credits u/s 115BBG",
                                "Income from units of UTI / Mutual Fund / Specified Co.",
                                "Income from Royalties",
                                "Income from Undisclosed Sources",
                                "Income from owning Race Horses",
                                "Income form Subletting",
                                "Income from transfer of units of the Unit Scheme, 1964",
                                "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)",
                                "Income from Securitization Trust [u/s 10(35A)]",
                                "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]",
                                "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                                "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]",
                                "Income of New Pension System Trust",
                                "Income of Prasar Bharati 10(23BBH)",
                                "Income Received by Foreign Company in Indian Currency for Import of Crude Oil",
                                "Income due to disallowance of exemption under clause of section 10",
                                "Investment Income u/s 115E(a)",
                                "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)",
                                "Other Dividend",
                                "Post Office Interest",
                                "PPF Interest",
                                "Pass Through Income in the Nature of Other Sources",
                                "Rent from Plant, Machinery Or Furniture",
                                "Rent from Building with Plant, Machinery Or Furniture",
                                "Sum Received under Keyman Insurance Policy",
                                "Sum received under a Life Insurance Policy",
                                "Scholarships granted to meet the cost of education u/s 10(16)",
                                "Voluntary Contributions/Donation for the Corpus",
                                "Winnings from Lotteries, Card Games, Gambling, etc.",
                                "Winnings from Races including Horse Races",
                                "Tax on Dividend of an Indian Company from specified foreign Company-115BBD",
                                "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)",
                                "Statuory Provident Fund received u/s 10(11)",
                                "Recognised Provident Fund received u/s 10(12)",
                                "Approved superannuation fund received u/s 10(13)",
                                "Award instituted by Government u/s 10(17A)",
                                "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)",
                                "Armed Forces Family pension in case of death during operational duty u/s 10(19)",
                                "Any income as referred to in section u/s 10(26)",
                                "Any income as referred to in section u/s 10(26AAA)",
                                "Income Chargeable to special rates in India as per DTAA",
                                "Other (Specify)"}
            Else
                ' Fallback list, 73 entries, used for any label below '2022-23' that is not
                ' exactly '2021-22'. Like each of the five lists, it ends with 'Other (Specify)'.
                strNatOfInc = {"Accrued Interest on NSC",
                                "Accrued Interest",
                                "Accrued Interest on CTD",
                                "Accrued Interest on Sukanya Samridhi Account",
                                "Allowances (Salary) received by Member of Parliament",
                                "Allowances (other than daily) received by MLA",
                                "Bank Saving A/c Interest",
                                "Bank FDR Interest",
                                "Deduction Not allowable u/s 58",
                                "Deemed Income u/s 115BBE",
                                "Deemed income chargeable to Tax u/s 59",
                                "Dividend",
                                "Dividend Income from Domestic Company u/s115BBDA",
                                "Director Fees",
                                "Daily allowances received by MLA",
                                "Dividends (other than refered to in Sec. 115-O) received by Foreign Company & NRI (u/s 115A)",
                                "Defense Medical Disability Pension",
                                "Family Pension",
                                "Ground Rent",
                                "Interest on Government Securities",
                                "Interest on Other Securities",
                                "Interest on Debentures",
                                "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]",
                                "Interest on IT Refund",
                                "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)",
                                "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)",
                                "Interest on Employee Contribution to Provident Fund",
                                "Interest on Kisan Vikas Patras",
                                "Interest on Fixed(Term) Deposites",
                                "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)",
                                "Interest Received from",
                                "Interest from Cooperative Society",
                                "Income from Patent u/s 115BBF",
                                "Income from Transfer of Carbon Credits u/s 115BBG",
                                "Income from units of UTI / Mutual Fund / Specified Co.",
                                "Income from Royalties",
                                "Income from Undisclosed Sources",
                                "Income from owning Race Horses",
                                "Income form Subletting",
                                "Income from transfer of units of the Unit Scheme, 1964",
                                "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)",
                                "Income from Securitization Trust [u/s 10(35A)]",
                                "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]",
                                "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]",
                                "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]",
                                "Income of New Pension System Trust",
                                "Income of Prasar Bharati 10(23BBH)",
                                "Income Received by Foreign Company in Indian Currency for Import of Crude Oil",
                                "Investment Income u/s 115E(a)",
                                "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)",
                                "Other Dividend",
                                "Post Office Interest",
                                "PPF Interest",
                                "Pass Through Income in the Nature of Other Sources",
                                "Rent from Plant, Machinery Or Furniture",
                                "Rent from Building with Plant, Machinery Or Furniture",
                                "Sum Received under Keyman Insurance Policy",
                                "Sum received under a Life Insurance Policy",
                                "Scholarships granted to meet the cost of education u/s 10(16)",
                                "Voluntary Contributions/Donation for the Corpus",
                                "Winnings from Lotteries, Card Games, Gambling, etc.",
                                "Winnings from Races including Horse Races",
                                "Tax on Dividend of an Indian Company from specified foreign Company-115BBD",
                                "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)",
                                "Statuory Provident Fund received u/s 10(11)",
                                "Recognised Provident Fund received u/s 10(12)",
                                "Approved superannuation fund received u/s 10(13)",
                                "Award instituted by Government u/s 10(17A)",
                                "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)",
                                "Armed Forces Family pension in case of death during operational duty u/s 10(19)",
                                "Any income as referred to in section u/s 10(26)",
                                "Any income as referred to in section u/s 10(26AAA)",
                                "Other (Specify)"}
            End If
        End If

        ' A single cell type object is built and assigned to the whole column, so every row of
        ' column 0 offers the same items. A fresh object is created on each call, so the previous
        ' list is not edited in place but replaced.
        Dim natIncList As New ComboBoxCellType
        ' The items keep the declared order of the chosen array, and that is the order the user
        ' sees when the drop-down opens.
        natIncList.Items = strNatOfInc
        ' Editable lets the user type text that is not one of the items, for example after
        ' choosing 'Other (Specify)'. So the text in column 0 cannot be assumed to equal a list
        ' entry, which matters to exact-text matches such as the Case labels in
        ' LoadExemptSubCategory.
        natIncList.Editable = True
        ' Caps the open drop-down at 20 visible rows. The longer lists, such as the 89-entry
        ' '2024-25' one, scroll inside that window.
        natIncList.MaxDrop = 20
        natIncList.ListWidth = 0
        ' Only the column's editor changes here. This method writes no cell values, so text
        ' already in column 0 is left as it was even if it is absent from the new list.
        sprOthIncome_Sheet1.Columns(0).CellType = natIncList
    End Sub
    ''' <summary>
    ''' Sets up the sub-category drop-down for one row. strCategory selects a fixed list of
    ''' section-wise entries, which is placed as a combo in column 6 of row intR on the given sheet,
    ''' and that cell is tinted LightPink. sprOSheet is passed ByRef but never reassigned here. The
    ''' caller's variable therefore stays the same, while the sheet object itself is changed either
    ''' way.
    ''' </summary>
    Private Sub LoadExemptSubCategory(ByRef sprOSheet As FarPoint.Win.Spread.SheetView, intR As Short, strCategory As String)
        ' Assigned only inside a matching Case. If strCategory matches none of the nine labels, it
        ' keeps its default Nothing, yet the code after End Select still gives that Nothing to the
        ' combo, sets the combo on column 6 and colours the cell.
        Dim subCategories() As String
        ' A new cell type is created on every call and applied to one cell only, unlike the shared
        ' column-wide combo in OSNatureOfIncomeList. This is what lets different rows hold
        ' different sub-category lists at the same time.
        Dim cmbSubCat As New ComboBoxCellType
        cmbSubCat.ListWidth = 0
        
        ' The category must equal one of the nine group entries word for word, including the
        ' hyphen after 'Exempt' and the exact punctuation. A shortened or retyped variant, which
        ' the editable column 0 allows, selects no list.
        Select Case strCategory
            ' Three entries, each labelled 'Exempt-Sec <section>-<description>'. Sub-entries keep
            ' the 'Exempt-' prefix of their group, so they can be told apart from plain
            ' nature-of-income text by that prefix.
            Case "Exempt-Agricultural & related incomes"
                subCategories = {
                    "Exempt-Sec 10(30)-Subsidy received from or through the Tea Board",
                    "Exempt-Sec 10(31)-Subsidy received for Rubber/Coffee/Tea replantation, replacement, rejuvenation etc.",
                    "Exempt-Sec 10(37)-Capital gains on compulsory acquisition of urban agricultural land"
                }
        
            ' Three entries, for sections 10(10BB), 10(10BC) and 10(17A). In the lists for earlier
            ' years, 10(10BC) and 10(17A) appear as separate nature-of-income items, while here
            ' they sit under this group.
            Case "Exempt-Compensation/other sums received by government or other approved entities"
                subCategories = {
                    "Exempt-Sec 10(10BB)-Payments made under the Bhopal Gas Leak Disaster",
                    "Exempt-Sec 10(10BC)-Amount received from Central/State Govt./local authority by way of compensation on account of any disaster",
                    "Exempt-Sec 10(17A)-Award instituted by Government"
                }
        
            ' The largest group, with thirteen entries. The 10(12AB) entry quotes a notification
            ' reference as plain text, so it is an ordinary item string and nothing here parses or
            ' checks it.
            Case "Exempt-Income from specified investments"
                subCategories = {
                    "Exempt-Sec 10(12AB)-Lump sum amount received as per clause (vi) of paragraph 2 of notification number FX-1/3/2024-PR",
                    "Exempt-Sec 10(15)-Interest on specified securities/investments",
                    "Exempt-Sec 10(23FBB)-Income referred to in section 115UB received by a unit holder of an investment fund",
                    "Exempt-Sec 10(23FD)-Unit holder income from Business Trust",
                    "Exempt-Sec 10(35)-Income from specified Mutual Funds",
                    "Exempt-Sec 10(35A)-Distributed income received from securitisation trust under section 115TA",
                    "Exempt-Sec 10(23FBC)-Income from specified fund or transfer of units in specified fund",
                    "Exempt-Sec 10(33)-Income from transfer of units of Unit Scheme, 1964",
                    "Exempt-Sec 10(4B)-Interest on specified savings certificates",
                    "Exempt-Sec 10(4C)-Interest on Rupee denominated bonds",
                    "Exempt-Sec 10(4E)-Income from non-deliverable forwards/ODI/OTC with IFSC OBU",
                    "Exempt-Sec 10(36)-LTCG on certain listed shares",
                    "Exempt-Sec 10(37A)-Capital gains on transfer of specified capital asset"
                }
        
            ' Five entries. The last one uses the label 'Exempt-DMD-' in place of the 'Exempt-Sec
            ' <section>-' pattern, so any code that splits these labels on hyphens to find a
            ' section number would get a different middle part for it.
            Case "Exempt-Specified sums received by armed forces personnel"
                subCategories = {
                    "Exempt-Sec 10(12C)-Agniveer Corpus Fund income",
                    "Exempt-Sec 10(18)-Pension received by gallantry award winners",
                    "Exempt-Sec 10(19)-Armed Forces family pension on death during operational duty",
                    "Exempt-Sec 10(23AA)-Sum received on behalf of armed forces fund",
                    "Exempt-DMD-Defence Medical Disability Pension"
                }
        
            ' Two entries, for sections 10(32) and 10(43).
            Case "Exempt-Sums received by Senior Citizens/Minors"
                subCategories = {
                    "Exempt-Sec 10(32)-Minor child income exemption",
                    "Exempt-Sec 10(43)-Reverse mortgage payments to senior citizens"
                }
        
            ' Three entries. The 10(26) and 10(26AAA) items correspond to the 'Any income as
            ' referred to in section...' lines that the earlier year lists offer directly in
            ' column 0.
            Case "Exempt-Sums received by specified category of taxpayers"
                subCategories = {
                    "Exempt-Sec 10(19A)-Annual value of one palace occupied by ex-ruler",
                    "Exempt-Sec 10(26)-Income referred to in section 10(26)",
                    "Exempt-Sec 10(26AAA)-Income referred to in section 10(26AAA)"
                }
        
            ' Eleven entries covering insurance, provident fund, Sukanya Samriddhi and National
            ' Pension System receipts. Three of them, 10(12A), 10(12AA) and 10(12B), share almost
            ' the same description, so the section part is what tells them apart.
            Case "Exempt-Sums received from policies/contributions such as LIC/NPS/PF/Sukanya Samriddhi Yojana"
                subCategories = {
                    "Exempt-Sec 10(10D)-Amount received under life insurance policy including bonus",
                    "Exempt-Sec 10(11)-Statutory Provident Fund received",
                    "Exempt-Sec 10(11A)-Amount received under Sukanya Samriddhi Yojana",
                    "Exempt-Sec 10(12)-Recognized Provident Fund received",
                    "Exempt-Sec 10(12A)-Payment received from National Pension System Trust",
                    "Exempt-Sec 10(12AA)-Payment received from National Pension System Trust",
                    "Exempt-Sec 10(12B)-Payment received from National Pension System Trust by Central Govt. employee",
                    "Exempt-Sec 10(12BA)-Partial withdrawal from National Pension System",
                    "Exempt-Sec 10(13)-Approved superannuation fund received",
                    "Exempt-Sec 10(25)-Sum received by trustees on behalf of approved superannuation/gratuity/pension funds",
                    "Exempt-Sec 10(44)-Income received for or on behalf of New Pension System Trust"
                }
        
            ' Eleven entries. The last three carry no section number ('Exempt-Income exempt as per
            ' CBDT Circular', '...Notification' and 'Exempt-Receipts not in the nature of
            ' Income'). The 10(2A) entry contains a typographic apostrophe rather than a plain
            ' one, which matters if the text is compared against typed input.
            Case "Exempt-Other incomes"
                subCategories = {
                    "Exempt-Sec 10(2)-Member share received from HUF",
                    "Exempt-Sec 10(16)-Scholarship for education",
                    "Exempt-Sec 10(4)(ii)-Interest on NRE account",
                    "Exempt-Sec 10(2A)-Partner’s share in firm/LLP",
                    "Exempt-Sec 10(8)-Income of individuals on cooperative technical assistance programmes",
                    "Exempt-Sec 10(8A)-Remuneration or any other income of Consultant",
                    "Exempt-Sec 10(8B)-Income from tech assistance programme in accordance with an agreement entered into by the Central Government And the agency",
                    "Exempt-Sec 10(9)-Income of any family member of any individual accompanying him to India, which accrues or arises outside India",
                    "Exempt-Income exempt as per CBDT Circular",
                    "Exempt-Income exempt as per CBDT Notification",
                    "Exempt-Receipts not in the nature of Income"
                }
        
            ' Eight entries for non-residents. This is the ninth and last Case, so every 'Exempt-'
            ' group in the '2026-27' list has a matching Case.
            Case "Exempt-Other exempt income for Non-Residents"
                subCategories = {
                    "Exempt-Sec 10(4)(i)-Interest on specified bonds",
                    "Exempt-Sec 10(4F)-Royalty/interest on lease of aircraft/ship by IFSC unit",
                    "Exempt-Sec 10(4G)-Portfolio income managed in IFSC OBU accruing outside India",
                    "Exempt-Sec 10(6B)-Tax paid under Govt./international agreements",
                    "Exempt-Sec 10(6D)-Royalty/FTS to non-resident for services to NTRO",
                    "Exempt-Sec 10(4H)-Income from business of leasing of an aircraft",
                    "Exempt-Sec 10(6BB)-Tax paid on consideration for aircraft/engine leases (approved by CG)",
                    "Exempt-Sec 10(23FF)-Capital Gains on transfer of shares from wholly owned special purpose vehicle to the resultant fund in relocation"
                }
        
        End Select
        
        ' Receives whichever array the matching Case assigned, in its declared order. Each call
        ' builds its list from scratch, so rows never share or accumulate entries.
        cmbSubCat.Items = subCategories
        ' The sub-category always goes to column 6 of row intR, whatever sheet is passed in. intR
        ' is a Short, so only rows up to 32767 can be addressed through this parameter.
        sprOSheet.Cells(intR, 6).CellType = cmbSubCat
        ' The pink tint is applied on every call together with the combo, which visibly marks rows
        ' that have received a sub-category list. Nothing in this method resets the colour or the
        ' cell type when a row's category later changes.
        sprOSheet.Cells(intR, 6).BackColor = Color.LightPink
    End Sub


End Class
