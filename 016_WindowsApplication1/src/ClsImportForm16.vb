' Reads a Form 16 Part-B PDF chosen by the user and loads its figures into the salary sheet and
' the database for the current assessee and assessment year. Import16 first deletes that
' assessee's rows in SalAllow10 and Sal_17desc for the year. It then pulls the text of pages 1 to
' 3 with iTextSharp and cuts each figure out between two fixed label strings using GetpdfText.
' Each figure is converted with Val and written to a sheet cell or passed to one of the three Save
' helpers. Those helpers build INSERT statements from the shared StrSql, intAssesseeNo and strAY
' values and run them through RunSql.
Imports iTextSharp.text.pdf
Public Class ClsImportForm16
    Public Sub Import16()
        ' Any runtime error, such as a page that does not exist or a label not found, skips to the
        ' next statement, so the import continues with whatever values were already parsed.
        On Error Resume Next
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Filter = "Form 16 PDF File-pdf|*.pdf|All Files|*.*"
        openFileDialog1.Title = "Form 16 Part-B PDF"

        If openFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The two salary tables are emptied for this assessee and year before inserting, so
            ' importing the same file twice does not duplicate their rows.
            StrSql = "Delete from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            StrSql = "Delete from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            Dim readform16 As PdfReader = New PdfReader(openFileDialog1.FileName)
            Dim sPdf As String = ""
            Dim its As Parser.SimpleTextExtractionStrategy = New Parser.SimpleTextExtractionStrategy
            Dim abcd As String
            Dim InputVal As String
            ' The label positions below are matched against this page-1 text exactly, so any
            ' change in the PDF's wording makes that field come back empty, and Val turns that
            ' into 0.
            sPdf = sPdf & Parser.PdfTextExtractor.GetTextFromPage(readform16, 1, its)
            Dim sAscii As String = sPdf.ToString
            '------------------------------------------------------------------------------------------------------------------------
            Dim strStart As String = "Name and address of the Employer"
            Dim strEnd As String = "Name and address of the Employee"
            abcd = GetpdfText(strStart, strEnd, sAscii)
            frmSalary.sprSalaryForm16_Sheet1.Cells(0, 0).Text = abcd
            '------------------------------------------------------------------------------------------------------------------------
            strStart = "Salary as per provisions contained in section 17(1) (a)"
            strEnd = "(b)"
            InputVal = GetpdfText(strStart, strEnd, sAscii)
            ' Val reads only the leading numeric part and ignores spaces, so " 450000.00 (b)"
            ' gives 450000 and an empty string gives 0.
            frmSalary.sprSalaryForm16_Sheet1.Cells(0, 1).Text = Val(InputVal)
            SaveSalaryAllow10("17(1)", "Basic Salary", Val(InputVal))
            '-------------------------------------------------------------------------------------------------------------------------
            strStart = "wherever applicable)"
            strEnd = "(c)"
            ' The start label is the tail of the 17(2) caption; the text up to "(c)" is that
            ' line's amount.
            abcd = GetpdfText(strStart, strEnd, sAscii)
            SaveSalaryAllow10("17(2)", "Others", Val(abcd))
            strStart = "12BA, wherever applicable)"
            strEnd = "(d)"
            InputVal = GetpdfText(strStart, strEnd, sAscii)
            SaveSalaryAllow10("17(3)", "Others", Val(InputVal))
            '------------------------------------------------------------------------------------------------------------------------
            Dim str16 As String = ""
            ' Page 2 holds the section 16 deductions and the section 10 exemptions; page 3 holds
            ' Chapter VI-A.
            str16 = str16 & Parser.PdfTextExtractor.GetTextFromPage(readform16, 2, its)
            strStart = "Entertainment allowance under section 16(ii"
            strEnd = "Tax on employment under section 16(iii)"
            InputVal = GetpdfText(strStart, strEnd, str16)
            frmSalary.sprSalaryForm16_Sheet1.Cells(0, 10).Text = Val(InputVal)
            '------------------------------------------------------------------------------------------------------------------------
            strStart = "Tax on employment under section 16(iii)"
            strEnd = "Standard deduction under section 16(ia)"
            InputVal = GetpdfText(strStart, strEnd, str16)
            frmSalary.sprSalaryForm16_Sheet1.Cells(0, 11).Text = Val(InputVal)
            '-------------------------------------------------------------------------------------------------------------------------
            strStart = "Less: Allowances to the extent exempt under section 10"
            strEnd = "Travel concession or assistance under section 10(5)"
            InputVal = GetpdfText(strStart, strEnd, str16)
            SaveSalaryAllow10("Allow10", "Sec 10(5)-Leave Travel allowance", Val(InputVal))

            '-------------------------------------------------------------------------------------------------------------------------
            strStart = "Travel concession or assistance under section 10(5)"
            strEnd = "Death-cum-retirement gratuity under section 10(10)"
            InputVal = GetpdfText(strStart, strEnd, str16)
            SaveSalaryAllow10("Allow10", "Sec 10(10)-Death-cum-retirement gratuity received", Val(InputVal))
            '-------------------------------------------------------------------------------------------------------------------------
            strStart = "Commuted value of pension under section 10(10A)"
            ' The end delimiter includes the literal "0.00" that follows "(e)", so this capture
            ' depends on that exact text.
            strEnd = "(e) 0.00"
            InputVal = GetpdfText(strStart, strEnd, str16)
            SaveSalaryAllow10("Allow10", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent 10(10AA)-Earned leave encashment", Val(InputVal))
            Dim strIncomePage3 As String = ""

            strIncomePage3 = strIncomePage3 & Parser.PdfTextExtractor.GetTextFromPage(readform16, 3, its)
            ' The text between these page markers is reused by the later 80CCD(2), 80E, 80D, 80G
            ' and 80TTA lookups.
            Dim str16Page3 As String = GetpdfText("Page 2 of 4", "Page 3 of 4", strIncomePage3)
            Dim strInvestment As String = GetpdfText("Deductions under Chapter VI-A", "Total Deduction in respect of donations to certain funds,", strIncomePage3)

            strStart = "Total deduction under section 80C, 80CCC and 80CCD(1)"
            strEnd = "Deduction in respect of life insurance premia, contributions to"
            InputVal = GetpdfText(strStart, strEnd, strInvestment)
            ' The "(c)" label is stripped because Val stops at "(", so "(c) 1500" would otherwise
            ' read as 0.
            InputVal = InputVal.Replace("(c)", "")
            SaveInvestment80CCE("Life Insurance Premia", Val(InputVal))

            strStart = "provident fund etc. under section 80C"
            strEnd = "(d)"
            InputVal = GetpdfText(strStart, strEnd, strInvestment)
            SaveInvestment80CCE("Contribution to Pension Funds u/s 80CCC", Val(InputVal))


            strStart = "under section 80CCC"
            strEnd = "Deductions in respect of amount paid/deposited to notified"
            InputVal = GetpdfText(strStart, strEnd, strInvestment)
            SaveInvestment80CCE("Employees Contribution to New Pension Scheme u/s 80CCD(1)", Val(InputVal))

            ' Generic markers such as "(d)" and "(e)" match their first occurrence in
            ' strInvestment, which is why the search is limited to that sub-block rather than the
            ' whole page.
            strStart = "(d)"
            strEnd = "Deduction in respect of contribution by taxpayer to pension"
            InputVal = GetpdfText(strStart, strEnd, strInvestment)
            SaveDeductionVIA("80CCE - Investments and Deposits", "Investments and Deposits", Val(InputVal))

            strStart = "(e)"
            strEnd = "Page 2 of 4"
            InputVal = GetpdfText(strStart, strEnd, strInvestment)
            SaveDeductionVIA("80CCD1B - Contribution to NPS by Individual", "Contribution to NPS by Individual", Val(InputVal))

            strStart = "(f)"
            strEnd = "80D"
            Dim strInvestment80E As String = GetpdfText(strStart, strEnd, str16Page3)

            ' The search is two-stage: the "(f)" to "80D" block is cut first, and then the text
            ' after its first ".00" is taken as the 80CCD(2) amount.
            strStart = ".00"
            strEnd = "Deduction in respect of health insurance premia under section"
            Dim strInvestment80 As String = GetpdfText(strStart, strEnd, strInvestment80E)
            ' The 80CCD(2) amount text is kept so it can serve as the end delimiter for the 80E
            ' lookup below.
            Dim TempInvAmt As String = strInvestment80
            SaveDeductionVIA("80CCD(2) - Employer Contribution to New Pension Scheme", "Employer Contribution to New Pension Scheme", Val(strInvestment80))

            strStart = "(i)"
            strEnd = "Deduction in respect of interest on deposits in savings account"
            InputVal = GetpdfText(strStart, strEnd, str16Page3)
            SaveDeductionVIA("80D - Mediclaim Insurance Premium", "Mediclaim Insurance Premium", Val(InputVal))

            strStart = "(h)"
            strEnd = "80D"
            strInvestment = GetpdfText(strStart, strEnd, str16Page3)
            strStart = "(f)"
            ' Everything in the "(h)" to "80D" block between "(f)" and the 80CCD(2) amount text is
            ' taken as the 80E figure.
            strEnd = TempInvAmt
            strInvestment = GetpdfText(strStart, strEnd, strInvestment)
            ' If nothing is found that way, the 80CCD(2) amount text is used for 80E as well.
            If strInvestment = "" Then
                SaveDeductionVIA("80E - Interest on Loan taken for Higher Education", "Interest on Loan taken for Higher Education", Val(TempInvAmt))
            Else
                SaveDeductionVIA("80E - Interest on Loan taken for Higher Education", "Interest on Loan taken for Higher Education", Val(strInvestment))
            End If

            strStart = "80D"
            strEnd = "(i)"
            strInvestment = GetpdfText(strStart, strEnd, str16Page3)
            SaveDeductionVIA("80G - Donations to Certain Funds, Charitable Institutions", "Donations to Certain Funds, Charitable Institutions", Val(strInvestment))

            strStart = "charitable institutions, etc. under section 80G"
            strEnd = "(j)"
            strInvestment = GetpdfText(strStart, strEnd, str16Page3)
            SaveDeductionVIA("80TTA - Interest on deposites in Saving account.", "Interest on deposites in Saving account.", Val(strInvestment))


        End If
    End Sub

    ''' <summary>
    ''' Rows with a zero or negative amount are skipped, so unparsed figures add nothing. The
    ''' Investment column is always '1' and the other-info column is a single space.
    ''' </summary>
    Private Sub SaveInvestment80CCE(ByVal InvestmentDesc As String, ByVal dblAmt As Double)
        Dim StrInvestmentOth As String = " "
        If dblAmt > 0 Then
            StrSql = "Insert into Investment80CCE(AssesseeNo,AY,Investment,InvestmentDesc,InvestmentAmt,InvestmentOthInfo) values (" & intAssesseeNo.ToString & ",'" & strAY & "','1','" & InvestmentDesc & "'," & dblAmt.ToString & ",'" & StrInvestmentOth & "')"
            RunSql(StrSql)
        End If
    End Sub


    ''' <summary>
    ''' The same amount is stored as both gross and deductible. Zero and negative amounts are not
    ''' inserted.
    ''' </summary>
    Private Sub SaveDeductionVIA(ByVal Deduction As String, ByVal strDeduction As String, ByVal dblAmt As Double)
        If dblAmt > 0 Then
            StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values (" & intAssesseeNo.ToString & ",'" & strAY & "','" & Deduction & "','" & strDeduction & "'," & dblAmt.ToString & "," & dblAmt.ToString & ")"
            RunSql(StrSql)
        End If
    End Sub
    ''' <summary>
    ''' The first occurrence of each delimiter is searched independently over the whole source, and
    ''' an empty string is returned when either one is missing. Mid is 1-based, hence the +1. For
    ''' example, with source "abcXYZ12(b)", start "XYZ" at index 3 and end "(b)" at index 8, the
    ''' call is Mid(s, 7, 8-3-3) = "12". The end delimiter must therefore come after the start for
    ''' the slice length to be positive.
    ''' </summary>
    Private Function GetpdfText(ByVal sDelimStart As String, ByVal sDelimEnd As String, ByVal sSource As String)
        On Error Resume Next
        Dim iStart As Integer = sSource.IndexOf(sDelimStart)
        Dim iEnd As Integer = sSource.IndexOf(sDelimEnd)

        If iStart > -1 AndAlso iEnd > -1 Then
            Dim sStart As String = Mid(sSource, iStart + sDelimStart.Length + 1, iEnd - iStart - sDelimStart.Length)
            Return sStart
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' The type "Allow10" goes to SalAllow10 and any other type (17(1), 17(2), 17(3)) goes to
    ''' Sal_17desc with the type stored as SalType. Unlike the other Save helpers, zero amounts are
    ''' still inserted.
    ''' </summary>
    Private Sub SaveSalaryAllow10(ByVal strSal_17Type As String, ByVal strdesc As String, ByVal dblAmt As Double)

        Select Case strSal_17Type
            Case "Allow10"
                ' EmployerId is always written as 1.
                StrSql = "Insert into SalAllow10(AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values (" & intAssesseeNo.ToString & ",'" & strAY & "',1,'" & strdesc & "'," & dblAmt.ToString & ")"
                RunSql(StrSql)

            Case Else
                StrSql = "Insert into Sal_17desc(AssesseeNo,AY,SalType,EmployerId,AllowDesc,AllowAmount) values (" & intAssesseeNo.ToString & ",'" & strAY & "','" & strSal_17Type & "',1,'" & strdesc & "'," & dblAmt.ToString & ")"
                RunSql(StrSql)

        End Select
    End Sub

End Class
