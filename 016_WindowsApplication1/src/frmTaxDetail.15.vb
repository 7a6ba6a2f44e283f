' Works out two tax-return figures for the assessee and assessment year held in the form-level
' fields intAssesseeNo and strAY. CalExemptIncome totals exempt income into the shared field
' dblExemptIncome. It draws on the assessee's other-income rows, the agricultural income box and
' two capital-gain sums, and reads the rows through a SQL Server or a MySQL reader depending on
' blnIsMySql. ITR1Applicability runs an ordered chain of eligibility rules over form text boxes,
' the dtIncomeHead and dtAssessee tables and further queries. It stops at the first rule that
' fails and records it in blnITR1NotApplicable and strITRtoolTip. The click handlers at the end
' each open one statement preview.
Imports BriteRex.ClsMain
Imports System
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports Syncfusion
Imports Microsoft.VisualBasic.DateAndTime
Imports FarPoint.Win.Spread.Model

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the total in the shared field dblExemptIncome, resetting it first so repeated calls
    ''' do not accumulate. The SQL Server and MySQL branches hold the same case list, so any change
    ''' to one must be mirrored in the other.
    ''' </summary>
    Private Function CalExemptIncome() As Double
        dblExemptIncome = 0
        Dim Str1 As String = ""
        Dim dblIncome As Double = 0
        Connect.OpenConnection()

        ' MinorNo='0' limits the rows to the assessee's own other income, leaving out rows stored
        ' under a minor.
        StrSql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo=@AssesseeNo  and AY=@AY and MinorNo='0'"

        If blnIsMySql = False Then

            Dim CmdO1 As New SqlClient.SqlCommand(StrSql, cnTPIT)
            CmdO1.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            CmdO1.Parameters.AddWithValue("@AY", strAY.ToString)
            ' The reader is kept in the shared field sqlReaderTPIT and is closed after the loop.
            sqlReaderTPIT = CmdO1.ExecuteReader()

            Do While sqlReaderTPIT.Read
                Str1 = sqlReaderTPIT("strOthIncomeSource").ToString()
                Select Case Str1
                    Case "Dividend"
                        ' Dividends are counted in full up to the threshold and only the excess
                        ' above 1000000 beyond it. For example, 1500000 adds 500000, while 800000
                        ' adds 800000.
                        If Val(sqlReaderTPIT("OthIncome").ToString()) > 1000001 Then
                            dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString()) - 1000000
                        Else
                            dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                        End If
                    Case "PPF Interest"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Income from units of UTI / Mutual Fund / Specified Co."
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Allowances (other than daily) received by MLA"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Income of new Pension System Trust"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Sum received under a Life Insurance Policy"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Income of Prasar Bharati 10(23BBH)"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Income Received by foreign company in indian currency for Import of crude oil"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Allowances (Salary) received by Member of Parliament Exempt"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Income from transfer of units of the Unit Scheme, 1964"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    Case "Daily allowances received by MLA"
                        dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                    ' Any source not named above still counts when its free-text info contains
                    ' "EXEMPT" in any letter case. InStr returns a nonzero position on a match,
                    ' which the If treats as True.
                    Case Else
                        Str1 = sqlReaderTPIT("OthIncOthInfo").ToString()
                        If InStr(UCase(Str1), "EXEMPT", CompareMethod.Text) Then
                            dblExemptIncome += Val(sqlReaderTPIT("OthIncome").ToString())
                        End If
                End Select
            Loop
            sqlReaderTPIT.Close()
        Else
            Dim CmdO1 As MySql.Data.MySqlClient.MySqlCommand
            CmdO1 = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            CmdO1.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            CmdO1.Parameters.AddWithValue("@AY", strAY.ToString)
            Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
            myReader = CmdO1.ExecuteReader()

            Do While myReader.Read
                Str1 = myReader("strOthIncomeSource").ToString()
                Select Case Str1
                    Case "Dividend"
                        If Val(myReader("OthIncome").ToString()) > 1000001 Then
                            dblExemptIncome += Val(myReader("OthIncome").ToString()) - 1000000
                        Else
                            dblExemptIncome += Val(myReader("OthIncome").ToString())
                        End If
                    Case "PPF Interest"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Income from units of UTI / Mutual Fund / Specified Co."
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Allowances (other than daily) received by MLA"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Income of new Pension System Trust"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Sum received under a Life Insurance Policy"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Income of Prasar Bharati 10(23BBH)"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Income Received by foreign company in indian currency for Import of crude oil"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Allowances (Salary) received by Member of Parliament Exempt"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Income from transfer of units of the Unit Scheme, 1964"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case "Daily allowances received by MLA"
                        dblExemptIncome += Val(myReader("OthIncome").ToString())
                    Case Else
                        Str1 = myReader("OthIncOthInfo").ToString()
                        If InStr(UCase(Str1), "EXEMPT", CompareMethod.Text) Then
                            dblExemptIncome += Val(myReader("OthIncome").ToString())
                        End If
                End Select
            Loop
            myReader.Close()
        End If
        ' Val turns an empty or non-numeric text box into 0, so a blank agricultural income adds
        ' nothing.
        dblExemptIncome += Val(txtAgriIncome.Text)
        ' Adds the summed LTCG10 and ExemptAgriculture columns from CGOther for this assessee and
        ' year. Val yields 0 when the result is empty.
        StrSql = "Select sum(LTCG10+ExemptAgriculture) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dblExemptIncome += Val(GetSqlvalue(StrSql, Nothing).ToString())
        ' Only long-term gains on rows whose asset type is exactly 'Listed Securities/Units' are
        ' added here.
        StrSql = "Select sum(TotalLTCG) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetType='Listed Securities/Units'"
        dblExemptIncome += Val(GetSqlvalue(StrSql, Nothing).ToString())

    End Function

    ''' <summary>
    ''' Each rule that fails sets blnITR1NotApplicable to True, writes its reason into strITRtoolTip
    ''' and jumps to the exit, so only the first failing rule is reported. The method never sets the
    ''' flag back to False or clears the tooltip, so both must be reset before it is called.
    ''' </summary>
    Private Sub ITR1Applicability(Optional blnBus As Boolean = False)
        ' Any runtime error, including a missing row in dtAssessee, goes to the handler at the
        ' end. The handler logs and reports the error, then leaves the flag as it stood.
        On Error GoTo Err_Handler
        Dim lngConst As Double
        Dim intCount As Integer
        Dim dr As SqlDataReader
        Dim drmysql As MySql.Data.MySqlClient.MySqlDataReader
        Dim intHPCount2, intHPCount3 As Integer
        ' With no income-head row there is nothing to test, so the method exits without marking
        ' anything.
        If dtIncomeHead.Rows.Count = 0 Then GoTo Exit_Err_Handler
        If dtIncomeHead.Rows(0)("CG").ToString = "1" Then
            blnITR1NotApplicable = True
            strITRtoolTip = ". Capital Gain" & vbCrLf
            GoTo Exit_Err_Handler
        End If

        ''2. Exempt income exceeding Rs. 5,000: CTC: Exempt income includes interest earned from your savings bank 
        ''accounts, tax free bonds, dividend income, agriculture income, etc
        If Val(txtAgriIncome.Text) > 5000 Then
            blnITR1NotApplicable = True
            strITRtoolTip += ". Exempt Income >5000" & vbCrLf
            GoTo Exit_Err_Handler
        End If
        '4. Other Sources Loss
        If Val(txtOthIncome.Text) < 0 Then
            blnITR1NotApplicable = True
            strITRtoolTip += ". Other Sources Loss" & vbCrLf
            GoTo Exit_Err_Handler
        End If
        'Existing Rule {Individual resident & total income is upto 50 lacs}
        If strAY >= "2018-19" And (dtAssessee.Rows(0)("ResidentialStatus").ToString <> "Resident" Or dtAssessee.Rows(0)("status").ToString <> "Individual") And blnBus = False Then
            blnITR1NotApplicable = True
            strITRtoolTip += ". Total Income >= 50 lakh, Non-Resident or Other than Individual." & vbCrLf
            GoTo Exit_Err_Handler
        End If
        ' The limit is strict: 5000001 fails and 5000000 passes.
        If Val(txtIncome.Text) > 5000000 And strAY >= "2017-18" Then
            blnITR1NotApplicable = True
            strITRtoolTip += ". Total Income >= 50 lakh" & vbCrLf
            GoTo Exit_Err_Handler
        End If

        If dtAssessee.Rows(0)("AssDirector").ToString = "Yes" And strAY >= "2019-20" Then
            blnITR1NotApplicable = True
            strITRtoolTip = ". Director in a company or has invested in unlisted equity shares."
            GoTo Exit_Err_Handler
        End If
        ' The minor-child and spouse-income checks run only when the other-sources flag is "1".
        ' Any nonzero count or amount then disqualifies.
        If dtIncomeHead.Rows(0)("OS").ToString = "1" Then
            StrSql = "select Count(AY) from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            lngConst = Val(GetSqlvalue(StrSql, Nothing).ToString())
            If lngConst <> 0 Then
                blnITR1NotApplicable = True
                strITRtoolTip += ". Minor Child" & vbCrLf
                GoTo Exit_Err_Handler
            End If

            StrSql = "select SpouceIncome from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            lngConst = Val(GetSqlvalue(StrSql, Nothing).ToString())
            If lngConst <> 0 Then
                blnITR1NotApplicable = True
                strITRtoolTip += ". Splouse Income" & vbCrLf
                GoTo Exit_Err_Handler
            End If
        End If

        If dtIncomeHead.Rows(0)("HP").ToString = "1" Then

            ' From this assessment year onward, co-ownership matters as well as the number of
            ' properties. For example, a single co-owned property gives counts of 1 and 1 and
            ' fails. Two sole-owned properties give 2 and 0 and also fail.
            If strAY >= "2018-19" Then
                StrSql = "Select AY,IsPropertyCoOwned From HPStandard Where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                ' Both counters are reset here so that either reader branch starts counting from
                ' zero.
                intHPCount2 = 0 : intHPCount3 = 0
                If blnIsMySql = False Then
                    dr = GetReader(StrSql)
                    If dr.HasRows Then
                        Do While dr.Read
                            intHPCount2 += 1
                            ' The column value is matched against its text form "True".
                            If dr("IsPropertyCoOwned").ToString = "True" Then intHPCount3 += 1
                        Loop
                    End If
                    dr.Close()
                Else
                    drmysql = GetReaderMysql(StrSql)
                    If drmysql.HasRows Then
                        Do While drmysql.Read
                            intHPCount2 += 1
                            If drmysql("IsPropertyCoOwned").ToString = "True" Then intHPCount3 += 1
                        Loop
                    End If
                    drmysql.Close()
                End If
                If intHPCount2 >= 2 Or intHPCount3 >= 1 Then
                    blnITR1NotApplicable = True
                    strITRtoolTip += ". More than 1 HP Income" & vbCrLf
                    GoTo Exit_Err_Handler
                End If
            Else
                ' Earlier years count the house-property rows only, and two or more disqualify.
                StrSql = "Select Count(AY) From HPStandard Where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                lngConst = Val(GetSqlvalue(StrSql, Nothing).ToString())
                If lngConst >= 2 Then
                    blnITR1NotApplicable = True
                    strITRtoolTip += ". More than 1 HP Income" & vbCrLf
                    GoTo Exit_Err_Handler
                End If
            End If
        End If

        ' dblOthIncExpenses is a form field filled elsewhere. It is only checked when other income
        ' is positive.
        If Val(txtOthIncome.Text) > 0 And strAY >= "2017-18" Then
            If dblOthIncExpenses > 0 Then
                blnITR1NotApplicable = True
                strITRtoolTip += ". expenses in Other Sources" & vbCrLf
                GoTo Exit_Err_Handler
            End If
        End If
        ' CInt of a Boolean gives -1 or 0, and Or then combines the values bitwise, so a nonzero
        ' value in any of the three boxes makes the condition True. The race-horse value is
        ' rounded by CLng, so 0.4 there counts as 0.
        If CInt(Val(txtCasualIncome.Text) <> 0) Or CLng(Val(txtRaceHorsesProfit.Text)) Or CInt(Val(txtClubbingIncome.Text) <> 0) Then
            blnITR1NotApplicable = True
            strITRtoolTip += ". Casual Income, Race Horses and Winning Lottried" & vbCrLf
            GoTo Exit_Err_Handler
        End If

        ' Unlike the earlier check, a nonzero total of common expenses disqualifies in every
        ' assessment year, whatever the other income is.
        StrSql = "select sum(Amount) from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        lngConst = Val(GetSqlvalue(StrSql, Nothing).ToString())
        If lngConst <> 0 Then
            blnITR1NotApplicable = True
            strITRtoolTip += ". expenses in Other Sources" & vbCrLf
            GoTo Exit_Err_Handler
        End If

Exit_Err_Handler:
        Exit Sub
' The procedure name is passed to LogError, and Resume then returns to the normal exit.
Err_Handler:
        Dim strProcName As String
        strProcName = "frmTaxDetail" & " - " & "ITR1Applicability()"
        LogError(strProcName)
        ReportErrors()
        Resume Exit_Err_Handler
    End Sub

    ''' <summary>
    ''' Each preview button passes its own PreviewStatement value to the shared
    ''' PreveiwStatementOfIncome routine, which decides what is shown. This one requests the partner
    ''' details statement.
    ''' </summary>
    Private Sub btnPartner1_Click(sender As Object, e As EventArgs) Handles btnPartner1.Click
        PreveiwStatementOfIncome(PreviewStatement.PreviewPartnerDetails)

    End Sub

    Private Sub btnSetoff1_Click(sender As Object, e As EventArgs) Handles btnSetoff1.Click
        ' Requests the current-year loss set-off statement.
        PreveiwStatementOfIncome(PreviewStatement.PreviewCYLA)

    End Sub

    Private Sub btnSetoffB1_Click(sender As Object, e As EventArgs) Handles btnSetoffB1.Click
        ' Requests the brought-forward loss set-off statement.
        PreveiwStatementOfIncome(PreviewStatement.PreviewBFLA)

    End Sub

    Private Sub btnUn1_Click(sender As Object, e As EventArgs) Handles btnUn1.Click
        ' Requests the unabsorbed losses statement.
        PreveiwStatementOfIncome(PreviewStatement.PreviewUnAbsorbedLosses)

    End Sub

    Private Sub btnArrears1_Click(sender As Object, e As EventArgs) Handles btnArrears1.Click
        ' Requests the arrears statement.
        PreveiwStatementOfIncome(PreviewStatement.PreviewArrears)

    End Sub

    Private Sub btnComp1_Click(sender As Object, e As EventArgs) Handles btnComp1.Click
        ' Requests the compensation statement, following the same single-call pattern as the other
        ' preview buttons.
        PreveiwStatementOfIncome(PreviewStatement.PreviewCompensation)

    End Sub
End Class
