' Rewrites one assessee's deduction records for the current assessment year from one of four
' return-entry forms, picked by the ITRName code. It first deletes that assessee's Deduction and
' Investment80CCE rows, so each save replaces the earlier rows instead of adding to them. Each
' form code is handled twice: once with SqlCommand on cnTPIT and once with MySqlCommand on
' cnTPITMysql, chosen by blnIsMySql, and both copies write the same tables and columns. Forms 1, 3
' and 4 are read row by row from a spreadsheet grid, while form 2 is read from one pair of text
' boxes per section. Forms 2 and 3 also clear and refill Deduction80D with two senior-citizen
' flags and the health-premium groups. Where rows are collected in a DataTable, the shared strsql
' must still hold the Select that loaded the table when UpdateDataSet is called.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' Takes the form code as a string ("1" to "4") and the assessee number. Any other code matches
    ''' no Case, so only the two opening deletes run and the assessee is left with no Deduction or
    ''' Investment80CCE rows for strAY. The assessment year is not a parameter: every statement
    ''' reads the shared strAY, so it must be set before this method is called. A failure in any
    ''' statement stops the method there, and whatever was already deleted or inserted stays as it
    ''' is.
    ''' </summary>
    Private Sub SaveDeductionVIA2020(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' Reused for every description written in this method: either the grid or section code
        ' mapped through DeductionText, or a fixed Investment80CCE text. It is assigned again
        ' before every use, so no value carries over from one row or section to the next.
        Dim strDedDesc As String
        Dim cmdDB As SqlCommand
        ' Used only on the MySQL side; cmdDB is its SQL Server counterpart. Both get a new command
        ' object for every insert instead of being reused with cleared parameters, so no parameter
        ' from an earlier insert can leak into the next one.
        Dim cmdMySql As MySql.Data.MySqlClient.MySqlCommand
        ' Holds the Deduction80D rows for forms 2 and 3, and drIntRow is the row being filled
        ' before it is added. Forms 1 and 4 never use either variable and never touch the
        ' Deduction80D table.
        Dim dtIntset As DataTable
        Dim drIntRow As DataRow
        ' Running sum of the grid amounts for the 80CCC, 80CCDEmployeeOrSE and 80C rows. It starts
        ' at zero on each call because VB initialises a local Double to 0. It is read only when
        ' the 80C row writes its Deduction row, so at that moment it holds only the amounts from
        ' grouped rows at or above the 80C row in the grid.
        Dim TotalDedutionAmt As Double
        'Issue 2017
        strsql = "Delete from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        ' Investment80CCE is cleared together with Deduction because every form branch below can
        ' add rows to both tables. Deduction80D is cleared later, and only inside the form 2 and
        ' form 3 branches, after their Deduction rows are done.
        strsql = "Delete from Investment80CCE where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        ' Chooses the provider for the direct insert commands. False sends them through cnTPIT
        ' with SqlCommand, and True through cnTPITMysql with MySqlCommand. The case bodies on both
        ' sides read the same controls and build the same rows, so a change to one side needs the
        ' matching change on the other to keep both databases alike.
        If blnIsMySql = False Then
            ' The form code decides which form's controls are read. The cases are listed in the
            ' order 1, 4, 3, 2, but at most one of them runs on a call, so TotalDedutionAmt only
            ' ever sums amounts from a single form.
            Select Case ITRName
                Case "1"
                    ' Form 1 keeps its deductions in a spreadsheet sheet. Column 0 holds the
                    ' section code, column 1 the amount that feeds DedGrossAmt or InvestmentAmt,
                    ' column 2 the deductible amount and column 3 free text for DedOtherInfo.
                    With frmITR1_20
                        Dim intRowCnt As Int16
                        ' Rows are scanned from row 0 down to NonEmptyRowCount - 1, top to bottom,
                        ' and that order matters for the 80C running total. The counter is an
                        ' Int16, so the row count must stay within 32767; a larger limit would
                        ' fail when it is converted to the counter's type.
                        For intRowCnt = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1
                            ' A row whose column 1 amount evaluates to zero is skipped entirely,
                            ' including blank or non-numeric text, because Val returns 0 for
                            ' those; negative amounts pass. When the cell holds text, Val stops at
                            ' the first character it cannot read, so "1,50,000" becomes 1 and only
                            ' that 1 is saved.
                            If Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value) <> 0 Then
                                strsql = ""
                                ' Branches on the exact section code text in column 0. Only the
                                ' three listed codes get the investment-and-cap handling, and
                                ' every other code falls into Case Else and becomes one ordinary
                                ' Deduction row.
                                Select Case .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text
                                    ' These three codes form the combined group capped at 150000.
                                    ' Each one writes an Investment80CCE row and adds its amount
                                    ' to TotalDedutionAmt, but only the 80C row writes a Deduction
                                    ' row. Example in grid order: 80CCC 40000, then 80C 130000,
                                    ' gives a total of 170000, so the 80C Deduction row stores
                                    ' gross 170000 and deductible 150000.
                                    Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                        'Issue 2017
                                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                        ' The empty Then branch means Open is called whenever the
                                        ' state is anything other than Open. The connection is
                                        ' left open after the insert, so the later checks find it
                                        ' open and the following commands reuse it.
                                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                        cmdDB = New SqlCommand(strsql, cnTPIT)
                                        cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdDB.Parameters.AddWithValue("AY", strAY)
                                        ' For 80C the Investment80CCE description is a fixed text
                                        ' instead of the DeductionText mapping. The mapping is
                                        ' still used for the 80C Deduction row written just after,
                                        ' so the two tables describe the same 80C amount with
                                        ' different texts.
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strDedDesc = "Life Insurance Premia"
                                        Else
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        End If
                                        cmdDB.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                        ' The amount is passed as the Double from Val, so
                                        ' AddWithValue infers a floating-point parameter.
                                        ' AssesseeNo is passed as text because lnAssNo goes
                                        ' through ToString.
                                        cmdDB.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        ' Each ExecuteNonQuery runs at once and on its own, and
                                        ' nothing in this method groups the inserts in a
                                        ' transaction. If one fails part way through the grid, the
                                        ' rows already inserted after the opening deletes stay in
                                        ' the tables.
                                        cmdDB.ExecuteNonQuery()
                                        ' The amount is added after its Investment80CCE insert,
                                        ' and for each of the three codes. So 80CCC and
                                        ' 80CCDEmployeeOrSE amounts reach the capped Deduction row
                                        ' only if their grid rows come before the 80C row.
                                        TotalDedutionAmt = TotalDedutionAmt + Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value)
                                        ' Only the 80C row writes the group's Deduction row, using
                                        ' the total gathered so far. If the 80C amount is zero,
                                        ' the row was already skipped by the zero test, so no
                                        ' Deduction row is written for the group even when 80CCC
                                        ' or 80CCDEmployeeOrSE amounts exist.
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                            If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                            cmdDB = New SqlCommand(strsql, cnTPIT)
                                            cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                            cmdDB.Parameters.AddWithValue("AY", strAY)
                                            ' The Deduction column gets the full DeductionText
                                            ' result, while strDeduction below may get only one
                                            ' piece of it, so the two columns can differ for the
                                            ' same row.
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                            cmdDB.Parameters.AddWithValue("Deduction", strDedDesc)
                                            'Start Issue 2168
                                            If (strDedDesc.Contains("-")) Then
                                                ' Contains has already confirmed a hyphen, so the
                                                ' split gives at least two elements and index 1
                                                ' always exists here.
                                                Dim strLimitClauseSpit() As String

                                                ' Splits at every hyphen, and only the piece between
                                                ' the first and second hyphen is kept. For a text
                                                ' A-B-C the stored strDeduction is B and C is
                                                ' dropped. A text that ends in its only hyphen
                                                ' stores an empty string.
                                                strLimitClauseSpit = strDedDesc.Split("-")

                                                cmdDB.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                            Else
                                                cmdDB.Parameters.AddWithValue("strDeduction", strDedDesc)
                                            End If
                                            'End 2168
                                            cmdDB.Parameters.AddWithValue("DedGrossAmt", TotalDedutionAmt)

                                            'Issue 2017
                                            'IIF Statement is used if in case the total deduction amount less or equals to 150k it will work as normal but
                                            'if it goes above 150k then it will save 150k else if the total deduction amount under DB is less than 150k than it will save as usual.
                                            cmdDB.Parameters.AddWithValue("DeductibleAmt", IIf(TotalDedutionAmt > 150000, 150000, TotalDedutionAmt))
                                            ' Writes the group row with the capped value set
                                            ' above. IIf returns a boxed Integer 150000 when the
                                            ' cap applies and the Double total otherwise, so the
                                            ' inferred parameter type differs between the two
                                            ' cases. Example: a total of 170000 stores 150000, and
                                            ' a total of 90000 stores 90000.
                                            cmdDB.ExecuteNonQuery()
                                        End If

                                        'Issue 2017
                                    Case Else
                                        ' Every other section code becomes one Deduction row
                                        ' carrying the grid's own gross amount, deductible amount
                                        ' and DedOtherInfo text. No cap is applied here, so
                                        ' whatever column 2 holds is stored as the deductible
                                        ' amount.
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                        cmdDB = New SqlCommand(strsql, cnTPIT)
                                        cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdDB.Parameters.AddWithValue("AY", strAY)
                                        ' DeductionText maps the grid code to the stored
                                        ' description. Its result is then tested for a hyphen to
                                        ' decide what goes into strDeduction.
                                        strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        cmdDB.Parameters.AddWithValue("Deduction", strDedDesc)
                                        'Start Issue 2168
                                        If (strDedDesc.Contains("-")) Then
                                            Dim strLimitClauseSpit() As String

                                            strLimitClauseSpit = strDedDesc.Split("-")

                                            cmdDB.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                        Else
                                            cmdDB.Parameters.AddWithValue("strDeduction", strDedDesc)
                                        End If
                                        'End 2168
                                        cmdDB.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        ' Column 2 is read only for these ordinary rows; for the
                                        ' capped group the deductible amount is computed instead.
                                        ' A blank column 2 stores 0 while the row is still
                                        ' written, because only column 1 was tested.
                                        cmdDB.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 2).Value))
                                        ' Column 3 is taken as the cell's displayed Text and not
                                        ' passed through Val, so whatever is typed there is stored
                                        ' unchanged, including an empty string.
                                        cmdDB.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(intRowCnt, 3).Text)
                                        cmdDB.ExecuteNonQuery()
                                End Select
                            End If
                        Next
                    End With
                ' Form 4 is saved exactly like form 1, reading the same sheet layout from
                ' frmITR4_20. The two blocks differ only in the form they read, and neither one
                ' touches Deduction80D.
                Case "4"
                    With frmITR4_20
                        Dim intRowCnt As Int16
                        ' The loop variable is declared inside each Case's own block, so the same
                        ' name used in the other cases does not clash. The same Int16 limit of
                        ' 32767 rows applies.
                        For intRowCnt = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1
                            ' Same zero test as form 1: a row counts only when column 1 is
                            ' non-zero. A row with an amount only in column 2 is never saved.
                            If Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value) <> 0 Then
                                strsql = ""
                                Select Case .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text
                                    ' As on form 1, the three codes share one running total. It is
                                    ' never reset inside the loop, so every grouped row above the
                                    ' 80C row adds to the capped figure.
                                    Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                        'Issue 2017
                                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                        ' Repeating the check before each command costs little:
                                        ' once the first command has opened cnTPIT, the later
                                        ' checks find it Open and skip the call.
                                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                        cmdDB = New SqlCommand(strsql, cnTPIT)
                                        cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdDB.Parameters.AddWithValue("AY", strAY)
                                        ' Here too 80C gets the fixed Investment80CCE text, while
                                        ' 80CCC and 80CCDEmployeeOrSE use their DeductionText
                                        ' descriptions.
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strDedDesc = "Life Insurance Premia"
                                        Else
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        End If
                                        cmdDB.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                        cmdDB.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdDB.ExecuteNonQuery()
                                        ' Example with grid order 80C 100000, then
                                        ' 80CCDEmployeeOrSE 60000. The 80C Deduction row is
                                        ' written while the total is 100000, so both its amounts
                                        ' are 100000. The later 60000 reaches only
                                        ' Investment80CCE.
                                        TotalDedutionAmt = TotalDedutionAmt + Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value)

                                        ' DedGrossAmt for this row is the running total, not the
                                        ' 80C amount alone, so it can be larger than column 1 of
                                        ' the 80C row.
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                            If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                            cmdDB = New SqlCommand(strsql, cnTPIT)
                                            cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                            cmdDB.Parameters.AddWithValue("AY", strAY)
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                            cmdDB.Parameters.AddWithValue("Deduction", strDedDesc)
                                            'Start Issue 2168
                                            If (strDedDesc.Contains("-")) Then
                                                Dim strLimitClauseSpit() As String

                                                strLimitClauseSpit = strDedDesc.Split("-")

                                                cmdDB.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                            Else
                                                cmdDB.Parameters.AddWithValue("strDeduction", strDedDesc)
                                            End If
                                            'End 2168
                                            cmdDB.Parameters.AddWithValue("DedGrossAmt", TotalDedutionAmt)

                                            'Issue 2017
                                            'IIF Statement is used if in case the total deduction amount less or equals to 150k it will work as normal but
                                            'if it goes above 150k then it will save 150k else if the total deduction amount under DB is less than 150k than it will save as usual.
                                            cmdDB.Parameters.AddWithValue("DeductibleAmt", IIf(TotalDedutionAmt > 150000, 150000, TotalDedutionAmt))
                                            ' A total of exactly 150000 makes the comparison
                                            ' false, so the Double total is stored. That is the
                                            ' same amount the cap would have given.
                                            cmdDB.ExecuteNonQuery()
                                        End If
                                        'Issue 2017
                                    Case Else
                                        ' Codes outside the group go straight to Deduction and
                                        ' never change the running total, so they cannot push the
                                        ' 80C row over or under the cap.
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                        cmdDB = New SqlCommand(strsql, cnTPIT)
                                        cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdDB.Parameters.AddWithValue("AY", strAY)
                                        ' The full mapped text goes to Deduction. strDeduction
                                        ' gets the piece after the first hyphen when one is
                                        ' present, or the whole text otherwise.
                                        strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        cmdDB.Parameters.AddWithValue("Deduction", strDedDesc)
                                        'Start Issue 2168
                                        If (strDedDesc.Contains("-")) Then
                                            Dim strLimitClauseSpit() As String

                                            strLimitClauseSpit = strDedDesc.Split("-")

                                            cmdDB.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                        Else
                                            cmdDB.Parameters.AddWithValue("strDeduction", strDedDesc)
                                        End If
                                        'End 2168

                                        cmdDB.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        ' The gross amount comes from column 1 and the deductible
                                        ' amount from column 2 of the same row, each converted
                                        ' with Val on its own.
                                        cmdDB.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 2).Value))
                                        cmdDB.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(intRowCnt, 3).Text)
                                        cmdDB.ExecuteNonQuery()
                                End Select
                            End If
                        Next
                    End With
                ' Form 3 saves its grid the same way as forms 1 and 4. Unlike them, it then
                ' rewrites the Deduction80D rows from the health-premium controls on the same
                ' form.
                Case "3"
                    With frmITR3_20
                        Dim intRowCnt As Int16
                        ' Grid rows are read top to bottom as on the other forms, and the
                        ' Deduction80D work below starts only after the last row is handled.
                        For intRowCnt = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1
                            ' Rows with a zero or unreadable column 1 are skipped here as well,
                            ' before the section code is even looked at.
                            If Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value) <> 0 Then
                                strsql = ""
                                Select Case .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text
                                    Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                        'Issue 2017
                                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                        cmdDB = New SqlCommand(strsql, cnTPIT)
                                        cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdDB.Parameters.AddWithValue("AY", strAY)
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strDedDesc = "Life Insurance Premia"
                                        Else
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        End If
                                        cmdDB.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                        cmdDB.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdDB.ExecuteNonQuery()
                                        ' The running total is built exactly as on the other
                                        ' forms. It never reaches Deduction80D, which is filled
                                        ' from separate text boxes below.
                                        TotalDedutionAmt = TotalDedutionAmt + Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value)

                                        ' Only the 80C row turns the total into a Deduction row.
                                        ' The other two grouped codes stop after their investment
                                        ' insert.
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                            If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                            cmdDB = New SqlCommand(strsql, cnTPIT)
                                            cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                            cmdDB.Parameters.AddWithValue("AY", strAY)
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                            cmdDB.Parameters.AddWithValue("Deduction", strDedDesc)
                                            'Start Issue 2168
                                            If (strDedDesc.Contains("-")) Then
                                                Dim strLimitClauseSpit() As String

                                                strLimitClauseSpit = strDedDesc.Split("-")

                                                cmdDB.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                            Else
                                                cmdDB.Parameters.AddWithValue("strDeduction", strDedDesc)
                                            End If
                                            'End 2168
                                            cmdDB.Parameters.AddWithValue("DedGrossAmt", TotalDedutionAmt)

                                            'Issue 2017
                                            'IIF Statement is used if in case the total deduction amount less or equals to 150k it will work as normal but
                                            'if it goes above 150k then it will save 150k else if the total deduction amount under DB is less than 150k than it will save as usual.
                                            cmdDB.Parameters.AddWithValue("DeductibleAmt", IIf(TotalDedutionAmt > 150000, 150000, TotalDedutionAmt))
                                            ' Example: a total of 150001 stores the Integer 150000
                                            ' as DeductibleAmt, while DedGrossAmt keeps 150001.
                                            cmdDB.ExecuteNonQuery()
                                        End If
                                        'Issue 2017
                                    Case Else
                                        ' On form 3, Case Else covers every other code the grid
                                        ' holds. The premium figures typed into the text boxes
                                        ' below are a separate record and do not depend on these
                                        ' rows.
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                        cmdDB = New SqlCommand(strsql, cnTPIT)
                                        cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdDB.Parameters.AddWithValue("AY", strAY)
                                        strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        cmdDB.Parameters.AddWithValue("Deduction", strDedDesc)
                                        'Start Issue 2168
                                        If (strDedDesc.Contains("-")) Then
                                            Dim strLimitClauseSpit() As String

                                            strLimitClauseSpit = strDedDesc.Split("-")

                                            ' When the mapped text has no hyphen, the whole text
                                            ' is copied, so strDeduction and Deduction hold the
                                            ' same value.
                                            cmdDB.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                        Else
                                            cmdDB.Parameters.AddWithValue("strDeduction", strDedDesc)
                                        End If
                                        'End 2168

                                        cmdDB.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdDB.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 2).Value))
                                        cmdDB.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(intRowCnt, 3).Text)
                                        ' Each grid row is inserted as soon as it is read, so
                                        ' these inserts land in grid order before any Deduction80D
                                        ' work starts.
                                        cmdDB.ExecuteNonQuery()
                                End Select
                            End If
                        Next
                        ' Deduction80D is cleared only after the grid loop, and only for forms 2
                        ' and 3. Its rows are replaced on every save of these forms, even when no
                        ' premium is entered.
                        strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        RunSql(strsql)
                        ' Reads the table that was just emptied, so the returned DataTable has the
                        ' Deduction80D columns and no existing rows, and every row added to it is
                        ' a new insert.
                        strsql = "Select * from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        ' strsql now holds this Select and must not be reassigned before the
                        ' UpdateDataSet call at the end of this block, which receives the same
                        ' text along with dtIntset.
                        dtIntset = GetTable(strsql)
                        ' NewRow gives a detached row with the table's columns. Columns not set
                        ' here, such as PremiumAmt on the flag rows, keep the column default when
                        ' the row is added, which is DBNull unless the table defines another.
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        ' The two flag rows are written on every save. They store the combo box
                        ' text in PremiumDesc instead of an amount, and Desc80D tells them apart.
                        drIntRow.Item("Desc80D") = "SeniorCitizenFlag"
                        ' The combo box's Text is stored as shown, so an empty selection stores an
                        ' empty string instead of skipping the row.
                        drIntRow.Item("PremiumDesc") = .cboSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "ParentsSeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboParentsSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)

                        ' The double negative means "the amount is not zero", so negative values
                        ' also pass. The group depends on txtSelfAndFamily alone: when it is zero
                        ' or blank, the SelfFamilyHI and SelfFamilyPHC boxes are not saved even if
                        ' they hold amounts.
                        If (Val(.txtSelfAndFamily.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfAndFamily"
                            ' The rows of a group share AssesseeNo and AY and differ only in their
                            ' Desc80D key. PremiumDesc stays unset on these amount rows.
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamily.Text)
                            dtIntset.Rows.Add(drIntRow)

                            ' Once a group passes its test, its companion rows are always added,
                            ' even with zero amounts; Val of an empty box stores 0.
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHealthInsPremSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)


                        End If
                        ' The senior self-and-family group has four rows, including
                        ' SelfFamilySenME. Example: txtSelfAndFamilySeniorCitizen 30000 with the
                        ' other three boxes blank writes four rows holding 30000, 0, 0 and 0.
                        If (Val(.txtSelfAndFamilySeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySen"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamilySeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            ' The ME rows exist only in the two senior groups. The non-senior
                            ' groups write three rows each.
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)


                        End If

                        ' The parent groups use Desc80D keys spelled Perent, PerentHI and so on.
                        ' Anything looking these rows up has to use these exact strings.
                        If (Val(.txtParents.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "Perent"
                            drIntRow.Item("PremiumAmt") = Val(.txtParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParents.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' With every group filled, the table ends up with 16 rows: 2 flags, 3 self
                        ' and family, 4 senior self and family, 3 parents and 4 senior parents.
                        If (Val(.txtParentsSeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSen"
                            drIntRow.Item("PremiumAmt") = Val(.txtParentsSeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' Writes every row added to dtIntset to Deduction80D through
                        ' UpdateDataSet, which gets the Select still held in strsql from above.
                        UpdateDataSet(strsql, dtIntset)
                    End With
                ' Form 2 has no grid: each section has its own gross and allowable text boxes. Its
                ' Deduction rows are collected in a DataTable and written with one UpdateDataSet
                ' call, instead of one insert per row.
                Case "2"
                    Dim dtDeduction As DataTable
                    Dim drDeduction As DataRow
                    ' Deduction rows for this assessee and year were deleted at the start, so this
                    ' Select returns an empty table used only for its columns.
                    strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    ' strsql keeps this Select until UpdateDataSet below. The section blocks in
                    ' between only fill rows and must not assign strsql.
                    dtDeduction = GetTable(strsql)

                    With frmITR2_20
                        ' Each section is saved only when its gross box is above zero, so negative
                        ' and blank entries are skipped. The grid forms use a non-zero test
                        ' instead.
                        If (Val(.txt80CAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            ' The code passed to DeductionText is fixed for each block here,
                            ' instead of being read from a grid cell.
                            strDedDesc = DeductionText("80C")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80CAmt.Text) + Val(.txt80CCCAmt.Text) + Val(.txt80CCD1EmployeeAllowable.Text)
                            ' The single 80C row stores the sum of the 80C, 80CCC and
                            ' txt80CCD1EmployeeAllowable allowable boxes as its deductible amount,
                            ' and no 150000 cap is applied in this method. The gross line above
                            ' also combines three boxes. 80CCC and 80CCD1 never get Deduction rows
                            ' of their own.
                            drDeduction.Item("DeductibleAmt") = Val(.txt80CAllowable.Text) + Val(.txt80CCCAllowable.Text) + Val(.txt80CCD1EmployeeAllowable.Text)
                            ' The row is added only when txt80CAmt is above zero. When 80C is
                            ' zero, the 80CCC and 80CCD1 allowable amounts are not saved to
                            ' Deduction either, though their own Investment80CCE rows below still
                            ' can be.
                            dtDeduction.Rows.Add(drDeduction)
                        End If


                        ' 80CCD1B is kept apart from the combined 80C row and gets its own
                        ' Deduction row from its own pair of boxes.
                        If (Val(.txt80CCD1BAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80CCD1B")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80CCD1BAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80CCD1BAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' From here on, each block follows one pattern: test the Amt box, map a
                        ' fixed code through DeductionText, split off strDeduction, then copy the
                        ' Amt and Allowable boxes into DedGrossAmt and DeductibleAmt.
                        If (Val(.txt80DAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            ' The 80D row holds only the totals from txt80DAmt and
                            ' txt80DAllowable. The detailed premium figures go to Deduction80D
                            ' further down.
                            strDedDesc = DeductionText("80D")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80DAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80DAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' The employer contribution is mapped with the code 80CCDEmployer. That
                        ' code is different from the 80CCDEmployeeOrSE code that the grids group
                        ' under the cap.
                        If (Val(.txt80CCD2EmployerAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80CCDEmployer")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80CCD2EmployerAmt.Text)
                            ' DeductibleAmt is copied from the allowable box as entered, and no
                            ' limit is computed here for this section or any of the later ones.
                            drDeduction.Item("DeductibleAmt") = Val(.txt80CCD2EmployerAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' Each block adds at most one row, so a form 2 save writes between 0 and
                        ' 16 rows to Deduction, one per section block.
                        If (Val(.txt80DDAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80DD")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80DDAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80DDAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' The order of the blocks only sets the order in which rows are added to
                        ' dtDeduction. Each block reads only its own boxes, so reordering the
                        ' blocks changes no stored value.
                        If (Val(.txt80DDBAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80DDB")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80DDBAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80DDBAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' A box holding "12,500" is read by Val as 12, because Val stops at the
                        ' comma. Each box has to hold plain digits for its full amount to be
                        ' saved.
                        If (Val(.txt80EAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80E")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80EAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80EAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80EE follows the same pattern. A blank allowable box with a positive Amt
                        ' still writes the row, with DeductibleAmt 0.
                        If (Val(.txt80EEAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80EE")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80EEAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80EEAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80G is stored as one row like the others, from txt80GAmt and
                        ' txt80GAllowable.
                        If (Val(.txt80GAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80G")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80GG, 80GGA and 80GGC are separate codes with separate boxes, and each
                        ' one gives at most one row.
                        If (Val(.txt80GGAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80GG")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GGAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GGAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80GGAAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80GGA")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GGAAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GGAAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80GGCAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80GGC")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GGCAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GGCAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80QQB and 80RRB use the same gate on their own Amt boxes.
                        If (Val(.txt80QQBAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80QQB")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80QQBAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80QQBAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80RRBAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80RRB")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80RRBAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80RRBAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80TTA is stored from the form's boxes as typed, with no limit computed
                        ' in this method.
                        If (Val(.txt80TTAAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80TTA")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80TTAAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80TTAAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80U is the last section; once it is done, dtDeduction holds every row to
                        ' be inserted.
                        If (Val(.txt80UAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80U")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80UAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80UAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' Sends all the rows gathered above to Deduction in one call, using the
                        ' Deduction Select still in strsql. The Investment80CCE inserts that
                        ' follow reassign strsql, so this call must come before them.
                        UpdateDataSet(strsql, dtDeduction)
                        If blnIsMySql = False Then
                            ' On SQL Server the three Investment80CCE rows are inserted directly
                            ' with SqlCommand, each only when its own Amt box is above zero.
                            If (Val(.txt80CAmt.Text)) > 0 Then
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                cmdDB = New SqlCommand(strsql, cnTPIT)
                                cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdDB.Parameters.AddWithValue("AY", strAY)
                                ' The 80C investment row uses the same fixed description as the
                                ' grid forms, so every form stores 80C under one InvestmentDesc
                                ' text.
                                strDedDesc = "Life Insurance Premia"
                                cmdDB.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                cmdDB.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CAmt.Text))
                                cmdDB.ExecuteNonQuery()
                            End If
                            ' The 80CCC row can be written even when txt80CAmt is zero, because
                            ' this test does not depend on the combined Deduction row.
                            If (Val(.txt80CCCAmt.Text)) > 0 Then
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                cmdDB = New SqlCommand(strsql, cnTPIT)
                                cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdDB.Parameters.AddWithValue("AY", strAY)
                                ' The 80CCC and 80CCD1 descriptions are fixed texts here, while
                                ' the grid forms take them from DeductionText.
                                strDedDesc = "Contribution to Pension Funds u/s 80CCC"
                                cmdDB.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                cmdDB.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCCAmt.Text))
                                cmdDB.ExecuteNonQuery()
                            End If
                            If (Val(.txt80CCD1EmployeeAmt.Text)) > 0 Then
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                                cmdDB = New SqlCommand(strsql, cnTPIT)
                                cmdDB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdDB.Parameters.AddWithValue("AY", strAY)
                                ' InvestmentAmt holds the Amt box, the gross figure, as in the
                                ' other two investment rows.
                                strDedDesc = "Employees Contribution to New Pension Scheme u/s 80CCD(1)"
                                cmdDB.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                cmdDB.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCD1EmployeeAmt.Text))
                                cmdDB.ExecuteNonQuery()
                            End If
                        Else
                            If (Val(.txt80CAmt.Text)) > 0 Then
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdMySql.Parameters.AddWithValue("AY", strAY)
                                strDedDesc = "Life Insurance Premia"
                                cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CAmt.Text))
                                cmdMySql.ExecuteNonQuery()
                            End If
                            If (Val(.txt80CCCAmt.Text)) > 0 Then
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdMySql.Parameters.AddWithValue("AY", strAY)
                                strDedDesc = "Contribution to Pension Funds u/s 80CCC"
                                cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCCAmt.Text))
                                cmdMySql.ExecuteNonQuery()
                            End If
                            If (Val(.txt80CCD1EmployeeAmt.Text)) > 0 Then
                                strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                cmdMySql.Parameters.AddWithValue("AY", strAY)
                                strDedDesc = "Employees Contribution to New Pension Scheme u/s 80CCD(1)"
                                cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCD1EmployeeAmt.Text))
                                cmdMySql.ExecuteNonQuery()
                            End If
                        End If


                        ' Form 2 rewrites Deduction80D the same way as form 3: clear it, reload
                        ' the empty table for its columns, add rows, then write them back.
                        strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        RunSql(strsql)
                        ' strsql takes the Deduction80D Select only now, after the Investment80CCE
                        ' inserts have finished with it.
                        strsql = "Select * from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        dtIntset = GetTable(strsql)
                        ' Both flag rows are added first, whatever the premium boxes hold.
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "SeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "ParentsSeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboParentsSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)

                        ' Same non-zero gate as form 3: the first box of each group decides
                        ' whether its companion boxes are saved.
                        If (Val(.txtSelfAndFamily.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfAndFamily"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamily.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHealthInsPremSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If

                        ' Example: txtSelfAndFamilySeniorCitizen holding -500 is non-zero, so the
                        ' four senior rows are written with -500 as the first amount.
                        If (Val(.txtSelfAndFamilySeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySen"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamilySeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If

                        ' The parent rows here use the same Perent keys as form 3, so both forms
                        ' produce the same Desc80D set for the same inputs.
                        If (Val(.txtParents.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "Perent"
                            drIntRow.Item("PremiumAmt") = Val(.txtParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParents.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If

                        ' This group adds only its first three rows. PerentSenME comes in a
                        ' separate block below under the same test, so the four rows are still
                        ' written together.
                        If (Val(.txtParentsSeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSen"
                            drIntRow.Item("PremiumAmt") = Val(.txtParentsSeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' The condition repeats the one above exactly, so PerentSenME is added
                        ' exactly when PerentSen is, and the row order matches form 3.
                        If (Val(.txtParentsSeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' Writes the Deduction80D rows using the Select assigned just before the
                        ' table was loaded.
                        UpdateDataSet(strsql, dtIntset)
                    End With
            End Select
        Else
            ' The MySQL side repeats the four cases, using MySqlCommand on cnTPITMysql for the
            ' direct inserts. RunSql, GetTable and UpdateDataSet are called with the same
            ' arguments as on the SQL Server side.
            Select Case ITRName
                Case "1"
                    ' Form 1 on MySQL uses the same grid layout, zero test and three-code group as
                    ' form 1 on SQL Server.
                    With frmITR1_20
                        Dim intRowCnt As Int16
                        For intRowCnt = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1
                            ' The row filter on column 1 matches the SQL Server side, so both
                            ' databases receive the same rows for the same grid.
                            If Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value) <> 0 Then
                                strsql = ""
                                Select Case .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text
                                    ' The three codes share the running total here too, and it is
                                    ' read when the 80C row writes its Deduction row.
                                    Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                        'Issue 2017
                                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                        ' cnTPITMysql is opened on first use the same way as
                                        ' cnTPIT, by calling Open whenever its state is not Open,
                                        ' and it stays open for the later commands.
                                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                        cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                        cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdMySql.Parameters.AddWithValue("AY", strAY)
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strDedDesc = "Life Insurance Premia"
                                        Else
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        End If
                                        cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                        cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        ' The MySqlCommand parameters are added without the @
                                        ' prefix, as on the SQL Server side, while the SQL text
                                        ' uses @ placeholders.
                                        cmdMySql.ExecuteNonQuery()
                                        ' Added for each grouped code after its investment row is
                                        ' written, and before the 80C check that follows.
                                        TotalDedutionAmt = TotalDedutionAmt + Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value)
                                        ' Example: a grid holding only 80CCC 70000 and no 80C row
                                        ' writes one Investment80CCE row and no Deduction row for
                                        ' the group.
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                            cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                            cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                            cmdMySql.Parameters.AddWithValue("AY", strAY)
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                            cmdMySql.Parameters.AddWithValue("Deduction", strDedDesc)
                                            If (strDedDesc.Contains("-")) Then
                                                Dim strLimitClauseSpit() As String

                                                strLimitClauseSpit = strDedDesc.Split("-")

                                                ' Takes the second hyphen-separated piece, which
                                                ' always exists once Contains has found a hyphen.
                                                cmdMySql.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                            Else
                                                cmdMySql.Parameters.AddWithValue("strDeduction", strDedDesc)
                                            End If

                                            ' DedGrossAmt is the running total at this row, so
                                            ' grouped rows below the 80C row are not included.
                                            cmdMySql.Parameters.AddWithValue("DedGrossAmt", TotalDedutionAmt)

                                            'Issue 2017
                                            'IIF Statement is used if in case the total deduction amount less or equals to 150k it will work as normal but
                                            'if it goes above 150k then it will save 150k else if the total deduction amount under DB is less than 150k than it will save as usual.
                                            cmdMySql.Parameters.AddWithValue("DeductibleAmt", IIf(TotalDedutionAmt > 150000, 150000, TotalDedutionAmt))
                                            ' Example: a total of 150000.5 is above the cap and
                                            ' stores 150000, while DedGrossAmt keeps 150000.5.
                                            cmdMySql.ExecuteNonQuery()
                                        End If

                                        'Issue 2017
                                    Case Else
                                        ' On MySQL, Case Else rows are inserted with the same
                                        ' seven columns as on SQL Server.
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                        cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                        cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdMySql.Parameters.AddWithValue("AY", strAY)
                                        strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        cmdMySql.Parameters.AddWithValue("Deduction", strDedDesc)
                                        'Start Issue 2168
                                        If (strDedDesc.Contains("-")) Then
                                            Dim strLimitClauseSpit() As String

                                            strLimitClauseSpit = strDedDesc.Split("-")

                                            cmdMySql.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                        Else
                                            cmdMySql.Parameters.AddWithValue("strDeduction", strDedDesc)
                                        End If
                                        'End 2168
                                        cmdMySql.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        ' DeductibleAmt comes straight from column 2, with no cap.
                                        cmdMySql.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 2).Value))
                                        ' DedOtherInfo takes the cell's displayed Text rather than
                                        ' its Value, so it is stored as the grid shows it.
                                        cmdMySql.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(intRowCnt, 3).Text)
                                        cmdMySql.ExecuteNonQuery()
                                End Select
                            End If
                        Next
                    End With
                ' Form 4 on MySQL mirrors form 1 on MySQL, reading frmITR4_20 instead.
                Case "4"
                    With frmITR4_20
                        Dim intRowCnt As Int16
                        For intRowCnt = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1
                            If Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value) <> 0 Then
                                strsql = ""
                                Select Case .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text
                                    ' Grouped codes on form 4 behave as on form 1: each writes an
                                    ' investment row, and only 80C writes a Deduction row.
                                    Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                        'Issue 2017
                                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                        cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                        cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdMySql.Parameters.AddWithValue("AY", strAY)
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strDedDesc = "Life Insurance Premia"
                                        Else
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        End If
                                        cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                        cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdMySql.ExecuteNonQuery()
                                        ' Example: grid order 80CCC 20000, 80CCDEmployeeOrSE
                                        ' 30000, 80C 90000 gives 140000 at the 80C row. That is
                                        ' under the cap, so both stored amounts are 140000.
                                        TotalDedutionAmt = TotalDedutionAmt + Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value)
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                            cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                            cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                            cmdMySql.Parameters.AddWithValue("AY", strAY)
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                            cmdMySql.Parameters.AddWithValue("Deduction", strDedDesc)
                                            'Start Issue 2168
                                            If (strDedDesc.Contains("-")) Then
                                                Dim strLimitClauseSpit() As String

                                                strLimitClauseSpit = strDedDesc.Split("-")

                                                cmdMySql.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                            Else
                                                cmdMySql.Parameters.AddWithValue("strDeduction", strDedDesc)
                                            End If
                                            'End 2168
                                            cmdMySql.Parameters.AddWithValue("DedGrossAmt", TotalDedutionAmt)

                                            'Issue 2017
                                            'IIF Statement is used if in case the total deduction amount less or equals to 150k it will work as normal but
                                            'if it goes above 150k then it will save 150k else if the total deduction amount under DB is less than 150k than it will save as usual.
                                            cmdMySql.Parameters.AddWithValue("DeductibleAmt", IIf(TotalDedutionAmt > 150000, 150000, TotalDedutionAmt))
                                            ' This capped value is the only place the 150000 limit
                                            ' applies on form 4. Case Else rows keep their column
                                            ' 2 amounts.
                                            cmdMySql.ExecuteNonQuery()
                                        End If
                                        'Issue 2017
                                    Case Else
                                        ' Every other code produces one insert, in grid order.
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                        cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                        cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdMySql.Parameters.AddWithValue("AY", strAY)
                                        strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        cmdMySql.Parameters.AddWithValue("Deduction", strDedDesc)
                                        'Start Issue 2168
                                        If (strDedDesc.Contains("-")) Then
                                            Dim strLimitClauseSpit() As String

                                            strLimitClauseSpit = strDedDesc.Split("-")

                                            cmdMySql.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                        Else
                                            cmdMySql.Parameters.AddWithValue("strDeduction", strDedDesc)
                                        End If
                                        'End 2168
                                        cmdMySql.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdMySql.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 2).Value))
                                        cmdMySql.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(intRowCnt, 3).Text)
                                        cmdMySql.ExecuteNonQuery()
                                End Select
                            End If
                        Next
                    End With
                ' Form 3 on MySQL saves the grid as forms 1 and 4 do, then rewrites Deduction80D
                ' from the premium text boxes, as form 3 does on SQL Server.
                Case "3"
                    With frmITR3_20
                        Dim intRowCnt As Int16
                        For intRowCnt = 0 To .sprDeduction_Sheet1.NonEmptyRowCount - 1
                            If Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value) <> 0 Then
                                strsql = ""
                                Select Case .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text
                                    Case "80CCC", "80CCDEmployeeOrSE", "80C"
                                        'Issue 2017
                                        strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                        cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                        cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdMySql.Parameters.AddWithValue("AY", strAY)
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strDedDesc = "Life Insurance Premia"
                                        Else
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        End If
                                        cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                                        cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdMySql.ExecuteNonQuery()
                                        ' The running total here never feeds Deduction80D; it only
                                        ' sets the amounts on the 80C Deduction row.
                                        TotalDedutionAmt = TotalDedutionAmt + Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value)
                                        If .sprDeduction_Sheet1.Cells(intRowCnt, 0).Text = "80C" Then
                                            strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)"
                                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                            cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                            cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                            cmdMySql.Parameters.AddWithValue("AY", strAY)
                                            strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                            cmdMySql.Parameters.AddWithValue("Deduction", strDedDesc)
                                            'Start Issue 2168
                                            If (strDedDesc.Contains("-")) Then
                                                Dim strLimitClauseSpit() As String

                                                strLimitClauseSpit = strDedDesc.Split("-")

                                                cmdMySql.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                            Else
                                                cmdMySql.Parameters.AddWithValue("strDeduction", strDedDesc)
                                            End If
                                            'End 2168
                                            cmdMySql.Parameters.AddWithValue("DedGrossAmt", TotalDedutionAmt)

                                            'Issue 2017
                                            'IIF Statement is used if in case the total deduction amount less or equals to 150k it will work as normal but
                                            'if it goes above 150k then it will save 150k else if the total deduction amount under DB is less than 150k than it will save as usual.
                                            cmdMySql.Parameters.AddWithValue("DeductibleAmt", IIf(TotalDedutionAmt > 150000, 150000, TotalDedutionAmt))
                                            ' Like every other insert, this one runs at once. If
                                            ' it fails, the Investment80CCE row for 80C has
                                            ' already been written.
                                            cmdMySql.ExecuteNonQuery()
                                        End If
                                        'Issue 2017
                                    Case Else
                                        strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)"
                                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                        cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                        cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                        cmdMySql.Parameters.AddWithValue("AY", strAY)
                                        strDedDesc = DeductionText(.sprDeduction_Sheet1.Cells(intRowCnt, 0).Text)
                                        cmdMySql.Parameters.AddWithValue("Deduction", strDedDesc)
                                        'Start Issue 2168
                                        If (strDedDesc.Contains("-")) Then
                                            Dim strLimitClauseSpit() As String

                                            strLimitClauseSpit = strDedDesc.Split("-")

                                            cmdMySql.Parameters.AddWithValue("strDeduction", strLimitClauseSpit(1))
                                        Else
                                            cmdMySql.Parameters.AddWithValue("strDeduction", strDedDesc)
                                        End If
                                        'End 2168
                                        cmdMySql.Parameters.AddWithValue("DedGrossAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 1).Value))
                                        cmdMySql.Parameters.AddWithValue("DeductibleAmt", Val(.sprDeduction_Sheet1.Cells(intRowCnt, 2).Value))
                                        cmdMySql.Parameters.AddWithValue("DedOtherInfo", .sprDeduction_Sheet1.Cells(intRowCnt, 3).Text)
                                        ' After the last grid row, control moves on to the
                                        ' Deduction80D rewrite below, which does not depend on the
                                        ' grid.
                                        cmdMySql.ExecuteNonQuery()
                                End Select
                            End If
                        Next
                        ' Deduction80D is cleared here through RunSql, the same helper used for
                        ' the opening deletes.
                        strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        RunSql(strsql)
                        strsql = "Select * from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        ' The Select runs right after the delete, so the table is loaded empty.
                        ' strsql has to keep this text until UpdateDataSet.
                        dtIntset = GetTable(strsql)
                        ' Flag rows come first, then the groups gated on their first box, in the
                        ' same order as form 3 on SQL Server.
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "SeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "ParentsSeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboParentsSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)

                        ' A blank txtSelfAndFamily means no self-and-family rows at all, whatever
                        ' the companion boxes hold.
                        If (Val(.txtSelfAndFamily.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfAndFamily"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamily.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHealthInsPremSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)


                        End If
                        ' The senior self-and-family group writes four rows when its first box is
                        ' non-zero.
                        If (Val(.txtSelfAndFamilySeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySen"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamilySeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                        End If

                        ' The parents group writes three rows, keyed Perent, PerentHI and
                        ' PerentPHC.
                        If (Val(.txtParents.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "Perent"
                            drIntRow.Item("PremiumAmt") = Val(.txtParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParents.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' The senior parents group writes its four rows together under one test
                        ' here.
                        If (Val(.txtParentsSeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSen"
                            drIntRow.Item("PremiumAmt") = Val(.txtParentsSeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)


                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' All Deduction80D rows for this form are inserted in one call, using the
                        ' Deduction80D Select in strsql.
                        UpdateDataSet(strsql, dtIntset)
                    End With
                ' Form 2 on MySQL builds the same Deduction rows as on SQL Server. The only change
                ' is that the 80CCDEmployer block comes before the 80D block, which affects only
                ' the order in which rows are added.
                Case "2"
                    Dim dtDeduction As DataTable
                    Dim drDeduction As DataRow
                    ' Loads an empty Deduction table for its columns; the opening delete has
                    ' already removed this assessee's rows for strAY.
                    strsql = "Select * from Deduction where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtDeduction = GetTable(strsql)
                    With frmITR2_20
                        ' The combined 80C row is gated on txt80CAmt alone, and its gross and
                        ' deductible amounts each add three boxes, as in the SQL Server block.
                        If (Val(.txt80CAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80C")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80CAmt.Text) + Val(.txt80CCCAmt.Text) + Val(.txt80CCD1EmployeeAllowable.Text)
                            ' The deductible amount is the plain sum of three allowable boxes.
                            ' Example: 80C 100000, 80CCC 30000 and txt80CCD1EmployeeAllowable
                            ' 40000 store 170000, with no cap applied in this method.
                            drDeduction.Item("DeductibleAmt") = Val(.txt80CAllowable.Text) + Val(.txt80CCCAllowable.Text) + Val(.txt80CCD1EmployeeAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' 80CCD1B stays outside the combined row and gets its own row from its own
                        ' boxes.
                        If (Val(.txt80CCD1BAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80CCD1B")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80CCD1BAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80CCD1BAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' The employer contribution uses the DeductionText code 80CCDEmployer and
                        ' its own pair of boxes.
                        If (Val(.txt80CCD2EmployerAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80CCDEmployer")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80CCD2EmployerAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80CCD2EmployerAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' The 80D row holds only the totals; the premium detail goes to
                        ' Deduction80D below.
                        If (Val(.txt80DAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80D")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80DAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80DAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80DDAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80DD")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80DDAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80DDAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80DDBAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80DDB")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80DDBAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80DDBAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' Each remaining block tests its Amt box for a value above zero and copies
                        ' its Amt and Allowable boxes.
                        If (Val(.txt80EAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80E")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80EAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80EAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80EEAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80EE")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80EEAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80EEAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80GAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80G")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80GGAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80GG")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GGAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GGAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80GGAAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80GGA")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GGAAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GGAAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80GGCAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80GGC")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80GGCAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80GGCAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80QQBAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80QQB")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80QQBAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80QQBAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80RRBAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80RRB")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80RRBAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80RRBAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        If (Val(.txt80TTAAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80TTA")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80TTAAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80TTAAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' After 80U, dtDeduction holds up to 16 new rows, one per section block.
                        If (Val(.txt80UAmt.Text)) > 0 Then
                            drDeduction = dtDeduction.NewRow
                            drDeduction.Item("AssesseeNo") = lnAssNo.ToString
                            drDeduction.Item("AY") = strAY
                            strDedDesc = DeductionText("80U")
                            drDeduction.Item("Deduction") = strDedDesc
                            'Start Issue 2168
                            If (strDedDesc.Contains("-")) Then
                                Dim strLimitClauseSpit() As String

                                strLimitClauseSpit = strDedDesc.Split("-")

                                drDeduction.Item("strDeduction") = strLimitClauseSpit(1)
                            Else
                                drDeduction.Item("strDeduction") = strDedDesc
                            End If
                            'End 2168
                            drDeduction.Item("DedGrossAmt") = Val(.txt80UAmt.Text)
                            drDeduction.Item("DeductibleAmt") = Val(.txt80UAllowable.Text)
                            dtDeduction.Rows.Add(drDeduction)
                        End If
                        ' Writes the Deduction rows before strsql is reused for the
                        ' Investment80CCE inserts.
                        UpdateDataSet(strsql, dtDeduction)
                        ' On MySQL the three investment rows are inserted directly with
                        ' MySqlCommand, each gated on its own Amt box being above zero.
                        If (Val(.txt80CAmt.Text)) > 0 Then
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                            cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdMySql.Parameters.AddWithValue("AY", strAY)
                            strDedDesc = "Life Insurance Premia"
                            cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                            cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CAmt.Text))
                            cmdMySql.ExecuteNonQuery()
                        End If
                        ' The 80CCC investment row does not depend on the 80C gate.
                        If (Val(.txt80CCCAmt.Text)) > 0 Then
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                            cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdMySql.Parameters.AddWithValue("AY", strAY)
                            strDedDesc = "Contribution to Pension Funds u/s 80CCC"
                            cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                            cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCCAmt.Text))
                            cmdMySql.ExecuteNonQuery()
                        End If
                        ' The 80CCD1 employee row stores txt80CCD1EmployeeAmt, the gross box.
                        If (Val(.txt80CCD1EmployeeAmt.Text)) > 0 Then
                            strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)"
                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                            cmdMySql = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            cmdMySql.Parameters.AddWithValue("AY", strAY)
                            strDedDesc = "Employees Contribution to New Pension Scheme u/s 80CCD(1)"
                            cmdMySql.Parameters.AddWithValue("InvestmentDesc", strDedDesc)
                            cmdMySql.Parameters.AddWithValue("InvestmentAmt", Val(.txt80CCD1EmployeeAmt.Text))
                            cmdMySql.ExecuteNonQuery()
                        End If

                        ' The Deduction80D rewrite for form 2 on MySQL starts only after the
                        ' investment inserts, so strsql is free to take the delete and then the
                        ' Select.
                        strsql = "Delete from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        RunSql(strsql)
                        strsql = "Select * from Deduction80D where AssesseeNo='" & lnAssNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        ' The table comes back empty with the Deduction80D columns, so every row
                        ' added below is an insert.
                        dtIntset = GetTable(strsql)
                        ' Both flag rows are always written, with the combo box text stored in
                        ' PremiumDesc.
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "SeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)
                        drIntRow = dtIntset.NewRow
                        drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                        drIntRow.Item("AY") = strAY.ToString
                        drIntRow.Item("Desc80D") = "ParentsSeniorCitizenFlag"
                        drIntRow.Item("PremiumDesc") = .cboParentsSeniorCitizenFlag.Text
                        dtIntset.Rows.Add(drIntRow)

                        ' Three self-and-family rows are written when txtSelfAndFamily is
                        ' non-zero.
                        If (Val(.txtSelfAndFamily.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfAndFamily"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamily.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHealthInsPremSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilyPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFam.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If

                        ' Four senior self-and-family rows are written, including SelfFamilySenME.
                        If (Val(.txtSelfAndFamilySeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySen"
                            drIntRow.Item("PremiumAmt") = Val(.txtSelfAndFamilySeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "SelfFamilySenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpSlfFamSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)


                        End If

                        ' Three parent rows are written under the Perent keys.
                        If (Val(.txtParents.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "Perent"
                            drIntRow.Item("PremiumAmt") = Val(.txtParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParents.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParents.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' Four senior parent rows are written in one block, matching the form 3
                        ' layout.
                        If (Val(.txtParentsSeniorCitizen.Text) = 0) = False Then
                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSen"
                            drIntRow.Item("PremiumAmt") = Val(.txtParentsSeniorCitizen.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenHI"
                            drIntRow.Item("PremiumAmt") = Val(.txtHlthInsPremParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenPHC"
                            drIntRow.Item("PremiumAmt") = Val(.txtPrevHlthChckUpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)

                            drIntRow = dtIntset.NewRow
                            drIntRow.Item("AssesseeNo") = lnAssNo.ToString
                            drIntRow.Item("AY") = strAY.ToString
                            drIntRow.Item("Desc80D") = "PerentSenME"
                            drIntRow.Item("PremiumAmt") = Val(.txtMedicalExpParentsSrCtzn.Text)
                            dtIntset.Rows.Add(drIntRow)
                        End If
                        ' Final write-back for form 2 on MySQL: UpdateDataSet receives the
                        ' Deduction80D Select assigned above.
                        UpdateDataSet(strsql, dtIntset)
                    End With
            End Select

        End If

    End Sub

End Class
