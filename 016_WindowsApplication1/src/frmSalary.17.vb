' Supplies the salary form's deduction labels and its dropdown lists, and routes a few buttons to
' other handlers. GetDeduction turns a short deduction code into a display label. Allowance10Item
' and Sal_17_ItemList build a FarPoint combo-box cell type whose items depend on the assessment
' year in strAY, then install it on column 0 of sprAllow10_Sheet1. The toolbar and arrears
' handlers reuse btnTaxDetails_Click, btnCompute_Click and HideGroupBox rather than repeating that
' work, and pass Nothing for sender and event arguments, so those handlers must not read either.
' The year checks compare strings, so they order as years only when strAY has the same zero-padded
' "YYYY-YY" shape as the literals.
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

#Region " Functions"
    ''' <summary>
    ''' Returns a label only on an exact match with one of the listed codes. There is no Case Else,
    ''' so an unlisted code, or Nothing, leaves the implicit return value unset and the caller
    ''' receives Nothing. Each new code needs its own Case here.
    ''' </summary>
    Private Function GetDeduction(ByVal strDeductioncode As String) As String
        Select Case strDeductioncode
            Case "80C"
                ' The label for key "80C" starts with "80CCE", so callers cannot assume a label's
                ' prefix repeats its key.
                GetDeduction = "80CCE - Investments and Deposits"
            Case "80D"
                GetDeduction = "80D - Mediclaim Insurance Premium"
            Case "80DD"
                GetDeduction = "80DD - Maintenance & Treatment of Handicapped Dependent"
            Case "80DDB"
                GetDeduction = "80DDB - Medical Treatment of Specified Disease"
            Case "80E"
                GetDeduction = "80E - Interest on Loan taken for Higher Education"
            Case "80G"
                GetDeduction = "80G - Donations to Certain Funds, Charitable Institutions"
            Case "80GG"
                GetDeduction = "80GG - Rent Paid for Residential Accomodtion"
            Case "80GGA"
                GetDeduction = "80GGA - Donations for Scientific Research or Rural Development"
            Case "80L"
                GetDeduction = "80L - Interest on Investments & Deposites"
            Case "80U"
                GetDeduction = "80U - Permanent Physical Disability"
            Case "80IA"
                GetDeduction = "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"
            Case "80IB"
                GetDeduction = "80IB - Profits from industrial undertakings other than Infrastructure development"
            Case "80QQB"
                GetDeduction = "80QQB - Royalty income of aurthors of books other than text books"
            Case "80RRB"
                GetDeduction = "80RRB - Royalty on patents"
            Case "80P"
                GetDeduction = "80P - Deduction in Respect of Income of Co-Operative Society"
            Case "80IC"
                GetDeduction = "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States"
            Case "80GGB"
                GetDeduction = "80GGB - Deduction in respect of contributions given to political parties by companies."
            Case "80GGC"
                GetDeduction = "80GGC - Deduction in respect of contributions given to political parties by any Person."
            Case "80CCG"
                GetDeduction = "80CCG - Investment made under any equity saving scheme"

            Case "80TTA"
                GetDeduction = "80TTA - Interest on deposites in Saving account."

            Case "80JJA"
                GetDeduction = "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste"
            Case "80EE"
                GetDeduction = "80EE - Deduction in respect of interest on loan taken for residential properties"
            Case "80JJAA"
                GetDeduction = "80JJAA - Deduction for additional wages"
        End Select
    End Function
#End Region

    ''' <summary>
    ''' The return button and the computation button both start with the same tax-details step,
    ''' invoked directly rather than through a real click.
    ''' </summary>
    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    Private Sub TsbComputation_Click(sender As Object, e As EventArgs) Handles TsbComputation.Click
        btnTaxDetails_Click(Nothing, Nothing)
        ' The order is fixed: the tax-details handler runs first, then the statement-of-income
        ' button handler on frmTaxDetail is called as if it had been clicked.
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
    End Sub

    Private Sub btnArrears_Click(sender As System.Object, e As System.EventArgs) Handles btnArrears.Click
        ' HideGroupBox runs before grbArrears is added to pnlMain and brought forward, so whatever
        ' that helper hides cannot cover the arrears box afterwards.
        HideGroupBox()
        pnlMain.Controls.Add(grbArrears)
        ' The box is placed at a fixed position and size inside pnlMain on every click, whatever
        ' its earlier layout was.
        grbArrears.Location = New Point(10, 260)
        grbArrears.Size = New Point(1000, 420)
        grbArrears.BringToFront()
        grbArrears.Visible = True

        ' The Int16 counter limits the scan to 32767 rows. When NonEmptyRowCount is 0 the range is
        ' 0 to -1, the body never runs, and txtAllArrears keeps whatever text it already had.
        Dim i As Int16
        For i = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
            ' Takes the first row whose column 0 text is exactly "Arrears". Exit For stops the
            ' scan there, so a later row with the same label is ignored.
            If sprAllowance_Sheet1.Cells(i, 0).Text = "Arrears" Then
                ' Val reads the leading number in column 5. "1500" gives 1500, while a blank or
                ' non-numeric cell gives 0. The resulting Double is turned into text when it is
                ' assigned.
                txtAllArrears.Text = Val(sprAllowance_Sheet1.Cells(i, 5).Value)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler or called directly.
    ''' Each time it runs, the whole computation is repeated through btnCompute_Click.
    ''' </summary>
    Private Sub chkStandardDed_CheckedChanged(sender As System.Object, e As System.EventArgs)
        btnCompute_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the Section 10 allowance list for the current year and puts it on column 0 of
    ''' sprAllow10_Sheet1. Sal_17_ItemList's "Allow10" key does the same job with finer year splits.
    ''' </summary>
    Private Sub Allowance10Item()
        Dim strItem() As String
        Dim objTypeAllow10 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Select Case strAY
            ' This is a string comparison. For example, "2018-19" against "2019-20" first differs
            ' at the fourth character ('8' before '9'), so it is lower and takes Case Else.
            ' "2020-21" differs at the third character ('2' after '1'), so it takes this branch.
            Case Is >= "2019-20"
                ' The newer list splits 10(10B) and 10(14) into (i) and (ii) entries and adds
                ' 10(10CC). It drops the 10(10D) to 10(19) and DMDP entries kept in the older
                ' list.
                strItem = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)(i)-Retirement Compensation received in respect of schemes not approved", "Sec 10(10B)(ii)-Retirement Compensation received in respect of approved scheme", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite", "Sec 10(13A)-House Rent Allowance", "Sec 10(14)(i)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment", "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Any Other"}
            Case Else
                strItem = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)-Retirement Compensation received", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannuation fund received", "Sec 10(13A)-House Rent Allowance", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Sec 10(15)-Income by way of interest, premium on redemption or other payment on such securities, bonds, annuity certificates, savings certificates, other certificates", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  'Param Vir Chakra' or 'Maha Vir Chakra' or 'Vir Chakra' or such other gallantry award", "Sec 10(19)-Family pension received", "Sec DMDP-Defense Medical Disability Pension", "Other Allowances", ""}

        End Select

        ' Editable lets the user type a value that is not in the list. MaxDrop sets how many
        ' entries the dropdown shows before it scrolls.
        With objTypeAllow10
            .Items = strItem
            .AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
            .Editable = True
            .MaxDrop = 20
            .ListWidth = 0
        End With
        ' Replaces the cell type of the whole column. Whichever of this method or Sal_17_ItemList
        ' runs last decides which list that column offers.
        sprAllow10_Sheet1.Columns(0).CellType = objTypeAllow10
    End Sub


    ''' <summary>
    ''' Picks the list by the strSalItem key ("Allow10", "17(1)", "17(2)", "17(3)" or "89A") and,
    ''' for the keys with year splits, by strAY. A key outside these leaves strItem unassigned
    ''' before it is handed to the combo.
    ''' </summary>
    Private Sub Sal_17_ItemList(ByVal strSalItem As String)
        Dim strItem() As String
        Dim objTypeAddit15 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Select Case strSalItem
            Case "Allow10"
                ' The order of the cases matters. "2022-23" and later are caught first, "2021-22"
                ' is matched exactly next, and the >= "2019-20" test takes what remains. So
                ' "2023-24" gets the first list, "2020-21" the third, and "2018-19" falls to Case
                ' Else.
                Select Case strAY
                    Case Is >= "2022-23"
                        ' Only this list adds the judges' exempt-income entry and the section 89A
                        ' relief entry on top of the 2021-22 items.
                        strItem = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)(i)-First proviso - Compensation limit notified by CG in the Official Gazette", "Sec 10(10B)(ii)-Second proviso - Compensation under scheme approved by the Central Government", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent", "Sec 10(14)(i)-Prescribed Allowances or benefits (not in a nature of perquisite) specifically granted to meet expenses wholly, necessarily and exclusively and to the extent actually incurred, in performance of duties of office or employment", "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Sec 10(14)(i)(115BAC) -Allowances referred in sub-clauses (a) to (c) of sub-rule (1) in Rule 2BB", "Sec 10(14)(ii)(115BAC)-Transport allowance granted to certain physically handicapped assessee", "Exempt income received by a judge covered under the payment of salaries to Supreme Court/High Court judges Act /Rules", "Income claimed for relief from taxation u/s 89A", "Any Other"}

                    Case "2021-22"
                        ' Compared with the next list, this one adds the two 115BAC variants of
                        ' 10(14).
                        strItem = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)(i)-First proviso - Compensation limit notified by CG in the Official Gazette", "Sec 10(10B)(ii)-Second proviso - Compensation under scheme approved by the Central Government", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent", "Sec 10(14)(i)-Prescribed Allowances or benefits (not in a nature of perquisite) specifically granted to meet expenses wholly, necessarily and exclusively and to the extent actually incurred, in performance of duties of office or employment", "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Sec 10(14)(i)(115BAC) -Allowances referred in sub-clauses (a) to (c) of sub-rule (1) in Rule 2BB", "Sec 10(14)(ii)(115BAC)-Transport allowance granted to certain physically handicapped assessee", "Any Other"}

                    Case Is >= "2019-20"
                        ' This list has the same entries as the 2019-20 list in Allowance10Item,
                        ' though several descriptions are worded differently, for example the
                        ' 10(10B) provisos and 10(13A).
                        strItem = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)(i)-First proviso - Compensation limit notified by CG in the Official Gazette", "Sec 10(10B)(ii)-Second proviso - Compensation under scheme approved by the Central Government", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent", "Sec 10(14)(i)-Prescribed Allowances or benefits (not in a nature of perquisite) specifically granted to meet expenses wholly, necessarily and exclusively and to the extent actually incurred, in performance of duties of office or employment", "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Any Other"}

                    Case Else
                        strItem = New String() {"Sec 10(5)-Leave Travel allowance", "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc", "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India", "Sec 10(10)-Death-cum-retirement gratuity received", "Sec 10(10A)-Commuted value of pension received", "Sec 10(10AA)-Earned leave encashment", "Sec 10(10B)-Retirement Compensation received", "Sec 10(10C)-Amount received on voluntary retirement or termination of service", "Sec 10(10D)-Sum received under a life insurance policy including bonus", "Sec 10(11)-Statuory Provident Fund received", "Sec 10(12)-Recognised Provident Fund received", "Sec 10(13)-Approved superannuation fund received", "Sec 10(13A)-House Rent Allowance", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment", "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment", "Sec 10(15)-Income by way of interest, premium on redemption or other payment on such securities, bonds, annuity certificates, savings certificates, other certificates", "Sec 10(16)-Scholarships granted to meet the cost of education", "Sec 10(17)-Allownace MP/MLA/MLC", "Sec 10(17A)-Award instituted by Government", "Sec 10(18)-Pension received by winner of  'Param Vir Chakra' or 'Maha Vir Chakra' or 'Vir Chakra' or such other gallantry award", "Sec 10(19)-Family pension received", "Sec DMDP-Defense Medical Disability Pension", "Other Allowances", ""}

                End Select

            Case "17(1)"
                ' This key uses one list for every year, so strAY is not consulted.
                strItem = New String() {"Basic Salary", "Dearness Allowance", "Conveyance Allowance", "House Rent Allowance", "Leave Travel Allowance", "Children Education Allowance", "Other Allowance", "The contribution made  by the Employer  towards  pension scheme as referred u/s 80CCD", "Amount deemed to be income under rule 11 of Fourth Schedule", "Amount deemed to be income under rule 6 of Fourth Schedule", "Annuity or pension", "Commuted Pension", "Gratuity", "Fees/ commission", "Advance of salary", "Leave Encashment", "Others"}

            Case "17(2)"
                Select Case strAY
                    ' The split falls at "2021-22". That year and later get the start-up
                    ' stock-option entry and the section 17(2)(vii)/(viia) entries. Earlier years
                    ' list employer-paid tax on non-monetary perquisites and a trailing "Others"
                    ' instead.
                    Case Is >= "2021-22"
                        strItem = New String() {"Accommodation", "Cars / Other Automotive", "Sweeper, gardener, watchman or personal attendant", "Gas, electricity, water", "Interest free or concessional loans", "Holiday expenses", "Free or concessional travel", "Free meals", "Free education", "Gifts, vouchers, etc.", "Credit card expenses", "Club expenses", "Use of movable assets by employees", "Transfer of assets to employee", "Value of any other benefit/amenity/service/privilege", "Stock options allotted or transferred by employer being an eligible start-up referred to in section 80-IAC", "Stock options (non-qualified options) other than ESOP in col 16 above", "Contribution by employer to fund and scheme taxable under section 17(2)(vii)", "Annual accretion by way of interest, dividend etc. to the balance at the credit of fund and scheme referred to in section 17(2)(vii) and taxable under section 17(2)(viia)", "Other benefits or amenities"}

                    Case Else
                        strItem = New String() {"Accommodation", "Cars / Other Automotive", "Sweeper, gardener, watchman or personal attendant", "Gas, electricity, water", "Interest free or concessional loans", "Holiday expenses", "Free or concessional travel", "Free meals", "Free education", "Gifts, vouchers, etc.", "Credit card expenses", "Club expenses", "Use of movable assets by employees", "Transfer of assets to employee", "Value of any other benefit/amenity/service/privilege", "Stock options (non-qualified options)", "Tax paid by employer on non-monetary perquisite", "Other benefits or amenities", "Others"}
                End Select

            Case "17(3)"
                ' This key also uses a single list regardless of year, ending with an "Others"
                ' catch-all.
                strItem = New String() {"Compensation due/received by an assessee from his employer or former employer in connection with the  termination of his employment or modification thereto", "Any payment due/received by an assessee from his employer or a former employer or from a provident or other fund, sum received under Keyman Insurance Policy including Bonus thereto", "Any amount due/received by assessee from any person before joining or after cessation of employment with that person", "Others"}

            Case "89A"
                ' For "89A" the items are country names rather than section descriptions.
                strItem = New String() {"United States", "United Kingdom", "Canada"}
        End Select

        ' These are the same combo settings as in Allowance10Item, so the dropdown behaves alike
        ' whichever method built it.
        With objTypeAddit15
            .Items = strItem
            .AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
            .Editable = True
            .MaxDrop = 20
            .ListWidth = 0
        End With
        ' Every key, including "17(1)", "17(3)" and "89A", installs its list on column 0 of
        ' sprAllow10_Sheet1, the same column that Allowance10Item sets.
        sprAllow10_Sheet1.Columns(0).CellType = objTypeAddit15
    End Sub
End Class
