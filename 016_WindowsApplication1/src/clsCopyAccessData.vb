' Translates numeric codes into fixed description text for salary heads, business types,
' other-source income and deductions. It also writes employer rows into the SalMain table and
' turns RTF into plain text. CopyData is the only public entry point besides ConvertRtfToText, and
' it runs its copy steps in a fixed order. The lookup functions keep no state and can be called in
' any order. CopySalaryMain depends on intAssesseeNo and strAY, which are defined outside this
' class and must hold the current assessee and assessment year before it runs.
Imports FarPoint.Win.Spread.Model
Imports System.Windows.Forms

Public Class clsCopyAccessData
    ''' <summary>
    ''' Runs each step once, in sequence: salary first, then the HP, BS and OS steps, then
    ''' deductions, and finally 80CCE. If a later step ever reads rows written by an earlier one,
    ''' reordering these calls would change the result.
    ''' </summary>
    Public Sub CopyData()
        CopySalary()
        CopyHPData()
        CopyBSData()
        CopyOSData()
        CopyDeductionData()
        Copy80CCE()
    End Sub
    Private Sub CopySalary()

    End Sub

    Private Sub CopyHPData()
    End Sub
    Private Sub CopyBSData()


    End Sub
    Private Sub CopyOSData()

    End Sub
    Private Sub CopyDeductionData()


    End Sub
    Private Sub Copy80CCE()

    End Sub

    ''' <summary>
    ''' Because a String is compared against Integer case labels, each label test converts the code
    ''' to a number. A code written as "03" therefore matches Case 3 and gives "Bonus". The result
    ''' is assigned through the function name, so a code outside 0 to 25 leaves the function
    ''' returning Nothing rather than an empty string.
    ''' </summary>
    Private Function Getsalary(ByVal strSalaryCode As String) As String
        Dim strDesc As String

        Select Case strSalaryCode
            Case 0
                Getsalary = "Basic*"
            Case 1
                Getsalary = "Dearness Allowance"
            Case 2
                Getsalary = "Conveyance Allowance"
            Case 3
                Getsalary = "Bonus"
            Case 4
                Getsalary = "Commission"
            Case 5
                Getsalary = "City Compensatory Allowance"
            Case 6
                Getsalary = "Children Education Allowance"
            Case 7
                Getsalary = "Children Hostel Expenditure Allowance"
            Case 8
                Getsalary = "Counter-insurgency Allowance"
            Case 9
                Getsalary = "Employer's Contribution to Recognised PF"
            Case 10
                Getsalary = "Employer's Contribution to Pension Scheme"
            Case 11
                Getsalary = "Employer's Contribution to Statutory PF"
            Case 12
                Getsalary = "Entertainment Allowance"
            Case 13
                Getsalary = "Fixed Medical Allowance"
            Case 14
                Getsalary = "Highly Active Field Area Allowance"
            Case 15
                Getsalary = "Island Duty Allowance"
            Case 16
                Getsalary = "Leave Encashment"
            Case 17
                Getsalary = "Lunch/Tiffin Allowance"
            Case 18
                Getsalary = "Transport Duty (monthly) Allowance"
            Case 19
                Getsalary = "Overtime Allowance"
            Case 20
                Getsalary = "Washing Allowance"
            Case 21
                Getsalary = "Professional Update Allowance"
            Case 22
                Getsalary = "DA Arrears"
            Case 23
                Getsalary = "Honorarium"
            Case 24
                Getsalary = "Tution Fee"
            Case 25
                Getsalary = "Allowance to Chairmain or members of UPSC"
        End Select

    End Function

    Private Sub UpdateEmployerDetails(ByVal strTemp As String)

    End Sub

    ''' <summary>
    ''' Builds one INSERT statement as text and hands it to RunSql. The assessee number and the
    ''' employer id go in unquoted as numbers, while the assessment year and the employer name are
    ''' wrapped in single quotes. The column list, including EmoloyerNo, must match the SalMain
    ''' table exactly as spelled here.
    ''' </summary>
    Private Sub CopySalaryMain(ByVal intId As Int16, ByVal strName As String)
        Dim STR As String

        ' Replace doubles every single quote in the employer name. For example, O'Neil becomes
        ' O''Neil, so the apostrophe stays part of the string literal instead of ending it early.
        ' strAY and intAssesseeNo are read at call time, so they must already be set for the
        ' current assessee.
        STR = "Insert into SalMain(AssesseeNo,AY,EmoloyerNo,EmployerName) values (" & intAssesseeNo.ToString() & ",'" & strAY.ToString() & "'," & intId.ToString() & ",'" & Replace(strName, "'", "''") & "')"
        RunSql(STR)
    End Sub
    ''' <summary>
    ''' With no As clause, the function returns Object, but every path returns a String. Unlike
    ''' Getsalary, the case labels are strings, so the match is an exact text comparison. "3" gives
    ''' "Manufacturing", while "03" or " 3" matches nothing and returns the empty string that
    ''' strBSDesc starts with.
    ''' </summary>
    Private Function GetBSText(ByVal strCode As String)
        Dim strBSDesc As String = ""
        Select Case strCode
            Case "0"
                strBSDesc = "Retail Trading"
            Case "1"
                strBSDesc = "Wholesale Trading"
            Case "2"
                strBSDesc = "Retail & Wholesale Trading"
            Case "3"
                strBSDesc = "Manufacturing"
            Case "4"
                strBSDesc = "Manufacturing cum Trading"
            Case "5"
                strBSDesc = "Broker"
            Case "6"
                strBSDesc = "Civil Construction (Contractor)"
            Case "7"
                strBSDesc = "Plying & Hiring of Goods Carriage"
            Case "8"
                strBSDesc = "LIC Agent"
            Case "9"
                strBSDesc = "Agents of Govt. Bonds & Securities"
            Case "10"
                strBSDesc = "Money Lending"
            Case "11"
                strBSDesc = "Educational Institute"
            Case "12"
                strBSDesc = "IT Services"
            Case "13"
                strBSDesc = "Income from Firm"
            Case "14"
                strBSDesc = "Speculation Business"
            Case "15"
                strBSDesc = "Income from AOP/BOI"
            Case "16"
                strBSDesc = "Chartered Accountant"
            Case "17"
                strBSDesc = "Lawyer"
            Case "18"
                strBSDesc = "Tax Practitioner"
            Case "19"
                strBSDesc = "Doctor"
            Case "20"
                strBSDesc = "Pathologists"
            Case "21"
                strBSDesc = "Engineer"
            Case "22"
                strBSDesc = "Architect"
            Case "23"
                strBSDesc = "Accountant"
            Case "24"
                strBSDesc = "Actor"
            Case "25"
                strBSDesc = "Artist"
            Case "26"
                strBSDesc = "Athlete"
            Case "27"
                strBSDesc = "Author"
            Case "28"
                strBSDesc = "Musician"
            Case "29"
                strBSDesc = "Playwright"
            Case "30"
                strBSDesc = "Sportman"
            Case "31"
                strBSDesc = "Singer"
            Case "32"
                strBSDesc = "Sculptor"
        End Select
        Return strBSDesc
    End Function

    Private Sub GetPYAddLessDescription(ByVal OldAssesseeNo As String, ByVal BussSrNo As String)

    End Sub

    ''' <summary>
    ''' Maps other-source income codes "0" to "40" to their descriptions, using exact string
    ''' matching as in GetBSText. Any code that matches no label returns the initial empty string.
    ''' The result is typed as Object because no return type is declared.
    ''' </summary>
    Private Function GetOSText(ByVal strCode As String)
        Dim strOSDesc As String = ""
        Select Case strCode
            Case "0"
                strOSDesc = "Dividend"
            Case "1"
                strOSDesc = "Interest on Government Securities"
            Case "2"
                strOSDesc = "Interest on Other Securities"
            Case "3"
                strOSDesc = "Interest on Debentures"
            Case "4"
                ' The text stops at "from" with no name after it, so callers that display this
                ' entry may add the payer themselves.
                strOSDesc = "Interest Received from"
            Case "5"
                strOSDesc = "Bank Saving A/c Interest"
            Case "6"
                strOSDesc = "Bank FDR Interest"
            Case "7"
                strOSDesc = "Post Office Interest"
            Case "8"
                strOSDesc = "PPF Interest"
            Case "9"
                strOSDesc = "Accured Interest on NSC"
            Case "10"
                strOSDesc = "Accured Interest on CTD"
            Case "11"
                strOSDesc = "Income from units of UTI / Mutual Fund / Specified Co."
            Case "12"
                strOSDesc = "Rent from Plant, Machinery or Furniture"
            Case "13"
                strOSDesc = "Rent from Building with Plant, Machinery or Furniture"
            Case "14"
                strOSDesc = "Ground Rent"
            Case "15"
                strOSDesc = "Winnings from Lotteries, Card Games, Gambling, etc."
            Case "16"
                strOSDesc = "Winnings from Races including Horse Races"
            Case "17"
                strOSDesc = "Income from Royalties"
            Case "18"
                strOSDesc = "Sum Received under Keyman Insurance Policy"
            Case "19"
                strOSDesc = "Income from Undisclosed Sources"
            Case "20"
                strOSDesc = "Income from owning Race Horses"
            Case "21"
                strOSDesc = "Interest on IT RefundTaxable"
            Case "22"
                strOSDesc = "Income form sublettingTaxable"
            Case "23"
                strOSDesc = "Director Fees Taxable"
            Case "24"
                strOSDesc = "Income from transfer of units of the Unit Scheme, 1964"
            Case "25"
                strOSDesc = "Allowances (Salary) received by Member of Parliament Exempt"
            Case "26"
                strOSDesc = "Daily allowances received by MLA"
            Case "27"
                strOSDesc = "Allowances (other than daily) received by MLA"
            Case "28"
                strOSDesc = "Family Pension"
            Case "29"
                strOSDesc = "Any Other Interest Deductible u/s 80L (Specify)"
            Case "30"
                strOSDesc = "Dividends (other than refered to in Sec. 115-O) received by Foreign Company & NRI (u/s 115A)"
            Case "31"
                strOSDesc = "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)"
            Case "32"
                strOSDesc = "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)"
            Case "33"
                strOSDesc = "Income from units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)"
            Case "34"
                strOSDesc = "Income of new Pension System Trust"
            Case "35"
                strOSDesc = "Other Dividend"
            Case "36"
                strOSDesc = "Sum received under a Life Insurance Policy"
            Case "37"
                strOSDesc = "Income of Prasar Bharati"
            Case "38"
                strOSDesc = "Income Received by foreign company in indian currency for Import of crude oil"
            Case "39"
                strOSDesc = "Immovable property received for inadequate consideration"
            Case "40"
                strOSDesc = "Other (Specify)"

        End Select
        Return strOSDesc
    End Function


    Private Sub CopyOSMinor()


    End Sub
    Private Sub GetPYPartnerDetails(ByVal OldAssesseeNo As String, ByVal BussSrNo As String)

    End Sub
    ''' <summary>
    ''' The numeric case labels make the code convert to a number before matching, as in Getsalary.
    ''' So "027" still maps to the 80P entry. The covered codes are not contiguous: 1 to 3, 17 to 26
    ''' and 31 have no label. Those codes, like any code above 36, return Nothing.
    ''' </summary>
    Private Function GetDeduction(ByVal strDeductioncode As String) As String
        Dim strTemp As String = ""
        Select Case strDeductioncode
            Case 0
                ' Code 0 is the only label that produces the 80CCE text, which is the heading
                ' handled separately by the Copy80CCE step.
                GetDeduction = "80CCE - Investments and Deposits"
            Case 4
                GetDeduction = "80D - Mediclaim Insurance Premium"
            Case 5
                GetDeduction = "80DD - Maintenance & Treatment of Handicapped Dependent"
            Case 6
                GetDeduction = "80DDB - Medical Treatment of Specified Disease"
            Case 7
                GetDeduction = "80E - Interest on Loan taken for Higher Education"
            Case 8
                GetDeduction = "80G - Donations to Certain Funds, Charitable Institutions"
            Case 9
                GetDeduction = "80GG - Rent Paid for Residential Accomodtion"
            Case 10
                GetDeduction = "80GGA - Donations for Scientific Research or Rural Development"
            Case 11
                GetDeduction = "80L - Interest on Investments & Deposites"
            Case 12
                GetDeduction = "80U - Permanent Physical Disability"
            Case 13
                GetDeduction = "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"
            Case 14
                GetDeduction = "80IB - Profits from industrial undertakings other than Infrastructure development"
            Case 15
                GetDeduction = "80QQB - Royalty income of aurthors of books other than text books"
            Case 16
                GetDeduction = "80RRB - Royalty on patents"
            Case 27
                GetDeduction = "80P - Deduction in Respect of Income of Co-Operative Society"
            Case 28
                GetDeduction = "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States"
            Case 29
                GetDeduction = "80GGB - Deduction in respect of contributions given to political parties by companies."
            Case 30
                GetDeduction = "80GGC - Deduction in respect of contributions given to political parties by any Person."
            Case 32
                GetDeduction = "80CCG - Investment made under any equity saving scheme"
            Case 33
                GetDeduction = "80TTA - Interest on deposites in Saving account."
            Case 34
                GetDeduction = "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste"
            Case 35
                GetDeduction = "80EE - Deduction in respect of interest on loan taken for residential properties"
            Case 36
                GetDeduction = "80JJAA - Deduction for additional wages"

        End Select
        ' GetDeduction here reads the function's own implicit return variable. It is not a
        ' recursive call, so this returns whatever a matching Case assigned, or Nothing when no
        ' Case matched.
        Return (GetDeduction)
    End Function
    ''' <summary>
    ''' Uses a RichTextBox purely as an RTF parser. Setting Rtf loads the formatted content, and
    ''' reading Text gives the same content with all formatting removed. For example, bold and plain
    ''' runs come back as one unformatted string. The control is never shown or added to a form.
    ''' </summary>
    Function ConvertRtfToText(ByVal input As String) As String
        Dim bRet As String = String.Empty

        ' The Using block disposes the RichTextBox, and the window handle it creates, as soon as
        ' the text has been read. Without it, each call would leave a control waiting for garbage
        ' collection.
        Using rtb As New System.Windows.Forms.RichTextBox()
            rtb.Rtf = input
            bRet = rtb.Text
        End Using
        Return bRet
    End Function

End Class
