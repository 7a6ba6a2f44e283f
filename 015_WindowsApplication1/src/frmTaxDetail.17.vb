' Partial form code that works out an assessee's exempt income for the current assessment year,
' decides whether ITR-1 can be used, and opens statement previews from six buttons.
' CalExemptIncome reads other-income rows, agricultural income and two capital-gain totals, and
' leaves its running total in the shared field dblExemptIncome. ITR1Applicability relies on
' dtIncomeHead, dtAssessee, the income text boxes and dblOthIncExpenses being filled beforehand.
' It only ever sets blnITR1NotApplicable to True and adds reasons to strITRtoolTip. Both routines
' use blnIsMySql to choose between the SQL Server and MySQL readers, and share intAssesseeNo and
' strAY as the record key.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The total starts at zero on every call. Each source then adds to dblExemptIncome directly,
    ''' so the field holds the whole result when the method ends.
    ''' </summary>
    Private Function CalExemptIncome() As Double

        dblExemptIncome = 0
        Dim strOthIncomeSource As String = ""
        Dim dTotalAgriIncome As Double = 0

        Call OpenConnection()

        ' MinorNo='0' keeps only rows with a zero minor number. The named parameters are bound the
        ' same way in both provider branches below.
        StrSql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo=@AssesseeNo  and AY=@AY and MinorNo='0'"
        ' The two branches apply the same rules to different readers, so any change to one source
        ' rule must be made in both.
        If blnIsMySql = False Then
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
            sqlReaderTPIT = cmd.ExecuteReader

            Do While sqlReaderTPIT.Read
                strOthIncomeSource = sqlReaderTPIT("strOthIncomeSource").ToString
                Select Case strOthIncomeSource
                    ' A dividend above 1000001 adds only the part over 1,000,000, so 1,500,000
                    ' adds 500,000. Smaller amounts add in full, so 800,000 adds 800,000 and
                    ' exactly 1,000,001 adds 1,000,001.
                    Case "Dividend" : If Val(sqlReaderTPIT("OthIncome").ToString) > 1000001 Then dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString) - 1000000 Else dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    ' Each listed source name is matched as an exact string and adds its whole
                    ' amount. Val gives 0 for blank or non-numeric text, so such rows add nothing.
                    Case "PPF Interest" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Income from units of UTI / Mutual Fund / Specified Co." : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Allowances (other than daily) received by MLA" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Income of new Pension System Trust" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Sum received under a Life Insurance Policy" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Income of Prasar Bharati 10(23BBH)" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Income Received by foreign company in indian currency for Import of crude oil" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Allowances (Salary) received by Member of Parliament Exempt" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Income from transfer of units of the Unit Scheme, 1964" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    Case "Daily allowances received by MLA" : dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                    ' Any other source counts only when its OthIncOthInfo text contains EXEMPT.
                    ' InStr returns the match position, and a nonzero position converts to True;
                    ' "Exempt u/s 10" gives 1 and is added, while text without the word gives 0.
                    Case Else : Dim strOthIncome As String = sqlReaderTPIT("OthIncOthInfo").ToString
                        If InStr(UCase(strOthIncome), "EXEMPT", CompareMethod.Text) Then dblExemptIncome = dblExemptIncome + Val(sqlReaderTPIT("OthIncome").ToString)
                End Select
            Loop

            ' The shared reader is closed before the later GetSqlvalue queries, because SqlClient
            ' does not allow another command on a connection while a reader is still open on it.
            sqlReaderTPIT.Close()
        Else ' For MySQL Database
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
            Dim mysqlReaderMyTPIT As MySql.Data.MySqlClient.MySqlDataReader
            mysqlReaderMyTPIT = cmd.ExecuteReader

            Do While mysqlReaderMyTPIT.Read
                strOthIncomeSource = mysqlReaderMyTPIT("strOthIncomeSource").ToString

                Select Case strOthIncomeSource
                    ' Same dividend rule as the SQL Server branch: only the part above 1,000,000
                    ' is added when the amount exceeds 1000001.
                    Case "Dividend" : If Val(mysqlReaderMyTPIT("OthIncome").ToString) > 1000001 Then dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString) - 1000000 Else dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "PPF Interest" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Income from units of UTI / Mutual Fund / Specified Co." : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Allowances (other than daily) received by MLA" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Income of new Pension System Trust" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Sum received under a Life Insurance Policy" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Income of Prasar Bharati 10(23BBH)" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Income Received by foreign company in indian currency for Import of crude oil" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Allowances (Salary) received by Member of Parliament Exempt" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Income from transfer of units of the Unit Scheme, 1964" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    Case "Daily allowances received by MLA" : dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                    ' Unlisted sources count only when their extra-info text mentions EXEMPT, as
                    ' in the SQL Server branch.
                    Case Else : Dim strOthIncome As String = mysqlReaderMyTPIT("OthIncOthInfo").ToString
                        If InStr(UCase(strOthIncome), "EXEMPT", CompareMethod.Text) Then dblExemptIncome = dblExemptIncome + Val(mysqlReaderMyTPIT("OthIncome").ToString)
                End Select
            Loop

            mysqlReaderMyTPIT.Close()
        End If

        ' Agricultural income comes from the form's text box and is added whether or not any
        ' other-income rows were found.
        dblExemptIncome = dblExemptIncome + Val(txtAgriIncome.Text)

        ' Adds the summed LTCG10 and ExemptAgriculture columns from CGOther. Val turns empty or
        ' non-numeric results into 0.
        StrSql = "Select sum(LTCG10+ExemptAgriculture) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dblExemptIncome = dblExemptIncome + Val(GetSqlvalue(StrSql, Nothing).ToString)

        ' Adds the total long-term gain recorded for listed securities and units.
        StrSql = "Select sum(TotalLTCG) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetType='Listed Securities/Units'"
        dblExemptIncome = dblExemptIncome + Val(GetSqlvalue(StrSql, Nothing).ToString)

    End Function

    ''' <summary>
    ''' Decides whether ITR-1 is ruled out. blnBus set to True skips the residency and status test.
    ''' Because the first checks form an ElseIf chain, only the first match in that chain is
    ''' recorded.
    ''' </summary>
    Private Sub ITR1Applicability(Optional ByVal blnBus As Boolean = False)

        ' With no income-head row nothing is decided, and the flag and tooltip keep their earlier
        ' values.
        If dtIncomeHead.Rows.Count = 0 Then Exit Sub

        ' Income-head flags are read from the first row, where "1" marks that a head is present.
        ' This line and the director line assign strITRtoolTip rather than append to it, so any
        ' earlier text is replaced.
        If Val(dtIncomeHead.Rows(0)("CG").ToString) = 1 Then
            blnITR1NotApplicable = True
            strITRtoolTip = ". Capital Gain" & vbCrLf
        ElseIf Val(txtAgriIncome.Text) > 5000 Then
            blnITR1NotApplicable = True
            strITRtoolTip &= ". Exempt Income >5000" & vbCrLf
        ElseIf Val(txtOthIncome.Text) < 0 Then
            blnITR1NotApplicable = True
            strITRtoolTip &= ". Other Sources Loss" & vbCrLf
        ElseIf strAY >= "2018-19" And (dtAssessee.Rows(0).Item("ResidentialStatus").ToString <> "Resident" Or dtAssessee.Rows(0).Item("status").ToString <> "Individual") And Not blnBus Then
            blnITR1NotApplicable = True
            strITRtoolTip &= ". Total Income >= 50 lakh, Non-Resident or Other than Individual." & vbCrLf
        ElseIf Val(txtIncome.Text) > 5000000 And strAY >= "2017-18" Then
            blnITR1NotApplicable = True
            strITRtoolTip &= ". Total Income >= 50 lakh" & vbCrLf
        ElseIf dtAssessee.Rows(0).Item("AssDirector").ToString = "Yes" And strAY >= "2019-20" Then
            blnITR1NotApplicable = True
            strITRtoolTip = ". Director in a company or has invested in unlisted equity shares."
        ElseIf dtIncomeHead.Rows(0)("OS").ToString = "1" Then
            StrSql = "select Count(AY) from OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) <> 0 Then
                blnITR1NotApplicable = True
                strITRtoolTip &= ". Minor Child" & vbCrLf
                Exit Sub
            End If

            StrSql = "select SpouceIncome from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) <> 0 Then
                blnITR1NotApplicable = True
                strITRtoolTip &= ". Splouse Income" & vbCrLf
                Exit Sub
            End If
        End If

        ' House property is checked separately from the chain above, so its reason can be added
        ' after an earlier one.
        If dtIncomeHead.Rows(0)("HP").ToString = "1" Then
            ' From 2018-19, two or more property rows rule out ITR-1. Earlier years also flag a
            ' single co-owned property.
            If strAY >= "2018-19" Then
                StrSql = "Select Count(AY) From HPStandard Where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                If Val(GetSqlvalue(StrSql, Nothing).ToString) >= 2 Then
                    blnITR1NotApplicable = True
                    strITRtoolTip &= ". More than 1 HP Income" & vbCrLf
                End If
            Else

                ' Counts all property rows and the co-owned ones among them. One co-owned row
                ' gives 1 and 1, which is enough to flag.
                StrSql = "Select AY,IsPropertyCoOwned From HPStandard Where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim intCount As Integer = 0
                Dim iCount As Integer = 0
                If blnIsMySql = False Then
                    Dim cmd As SqlClient.SqlDataReader = GetReader(StrSql)
                    If cmd.HasRows Then
                        Do While cmd.Read
                            intCount += 1
                            ' The co-owned column is compared with its text form "True".
                            If cmd("IsPropertyCoOwned").ToString = "True" Then iCount += 1
                        Loop
                    End If
                    cmd.Close()
                Else
                    Dim cmd As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)
                    If cmd.HasRows Then
                        Do While cmd.Read
                            intCount += 1
                            If cmd("IsPropertyCoOwned").ToString = "True" Then iCount += 1
                        Loop
                    End If
                    cmd.Close()
                End If
                If intCount >= 2 Or iCount >= 1 Then
                    blnITR1NotApplicable = True
                    strITRtoolTip &= ". More than 1 HP Income" & vbCrLf
                End If
            End If
        End If
        ' Positive other-source income combined with recorded expenses (dblOthIncExpenses) flags
        ' the return and exits.
        If Val(txtOthIncome.Text) > 0 And strAY >= "2017-18" Then

            If dblOthIncExpenses > 0 Then
                blnITR1NotApplicable = True
                strITRtoolTip &= ". expenses in Other Sources" & vbCrLf
                Exit Sub
            End If
        End If
        ' -Val(race-horse profit) is used as a Boolean, so any nonzero profit is True. A profit of
        ' 2000 becomes -2000, which is True, while 0 is False.
        If (Val(txtCasualIncome.Text) <> 0) Or -Val(txtRaceHorsesProfit.Text) Or (Val(txtClubbingIncome.Text) <> 0) Then
            blnITR1NotApplicable = True
            strITRtoolTip &= ". Casual Income, Race Horses and Winning Lottried" & vbCrLf
            Exit Sub
        End If

        ' Reached only when no earlier exit fired. Any nonzero total of common other-source
        ' expenses flags the return.
        StrSql = "select sum(Amount) from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        If Val(GetSqlvalue(StrSql, Nothing).ToString) <> 0 Then
            blnITR1NotApplicable = True
            strITRtoolTip &= ". expenses in Other Sources" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Each preview button passes its own PreviewStatement value to
    ''' clsSTIncome.PreveiwStatementOfIncome. The button sets nothing on this form.
    ''' </summary>
    Private Sub btnPartner1_Click(sender As System.Object, e As EventArgs) Handles btnPartner1.Click
        Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewPartnerDetails)
    End Sub

    Private Sub btnSetoff1_Click(sender As System.Object, e As EventArgs) Handles btnSetoff1.Click
        Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewCYLA)
    End Sub

    Private Sub btnSetoffB1_Click(sender As System.Object, e As EventArgs) Handles btnSetoffB1.Click
        Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewBFLA)
    End Sub

    Private Sub btnUn1_Click(sender As System.Object, e As EventArgs) Handles btnUn1.Click
        Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewUnAbsorbedLosses)
    End Sub

    Private Sub btnArrears1_Click(sender As System.Object, e As EventArgs) Handles btnArrears1.Click
        Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewArrears)
    End Sub

    Private Sub btnComp1_Click(sender As System.Object, e As EventArgs) Handles btnComp1.Click
        Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewCompensation)
    End Sub

End Class
