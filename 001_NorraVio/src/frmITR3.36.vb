' Fills the ITR-3 entry form for one assessee from database tables, and imports loss set-off and
' deduction figures from return XML into the form's grids. FillFromDataBase copies the first
' assessee row into the personal, verification, address and contact controls. It then reads option
' keys and routes bank rows from two tables into the main bank boxes or the domestic and foreign
' grids. Finally it calls the schedule fill routines in a fixed order. The two XML helpers walk a
' root node's children and strip the namespace prefix strVar from each element name. They then
' write the inner text into grid cells chosen by that name. Shared form state (dtAssesseeInfo,
' dtOption, intAssesseeNo, strsql, dt1, Connect) must be set before FillFromDataBase runs.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only row 0 of dtAssesseeInfo is read. When that table is empty, the whole personal section
    ''' is skipped, but the bank lookup and every schedule fill below still run.
    ''' </summary>
    Private Sub FillFromDataBase()
        '========================Part A  General section
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString

            ' Status must equal "HUF" exactly. In that case the verification name, father's name
            ' and PAN come from the Auth* columns, and a blank AuthCap falls back to "K-Karta"
            ' rather than "S-Self".
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
                ' The date is formatted as dd/MM/yyyy to match the masked date box; for example,
                ' the fifth of March becomes "05/03/2024".
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString = "", "K-Karta", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString)
            Else
                ' RepFlag is compared as text, so only a value whose ToString is "True" picks the
                ' representative columns. A DBNull ("") or "False" falls to the assessee's own
                ' name, father's name and PAN.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
                End If
                ' This place is overwritten by the address block below, so the final form place is
                ' the town of whichever address that block picks.
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString = "", "S-Self", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString)
            End If
            ' dtOption is a key/value table. Each key is looked up with Select, and only the first
            ' matching row's KeyValue is used. A key with no row leaves its text box as it was.
            If dtOption.Rows.Count > 0 Then
                If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                    txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0)("KeyValue").ToString
                End If

                If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                    txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0)("KeyValue").ToString
                End If
                If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                    txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0)("KeyValue").ToString
                    ' The intermediary check box is only ever set here, never cleared, and only
                    ' when the stored name is not blank after trimming.
                    If txtIntemediaryName.Text.Trim <> "" Then
                        chkERI.Checked = True
                    End If
                End If
                If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                    txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0)("KeyValue").ToString
                End If
            End If
            ' A blank or "False" ResAddressFlag loads the PA* (permanent) address columns. Any
            ' other value, such as "True", loads the RA* columns instead.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
            End If

            ' The stored category "GOVT." is shown as "Government", and any other value is copied
            ' as is. A blank result is then replaced with "NA" on the next line.
            If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString = "GOVT." Then
                cboEmployerCategory.Text = "Government"

            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
            End If
            If cboEmployerCategory.Text = "" Then cboEmployerCategory.Text = "NA"
            ' A country name that is blank or whitespace only defaults the combo to "India".
            If Trim(dtAssesseeInfo.Rows(0).Item("CountryName").ToString) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0).Item("CountryName").ToString
            Else
                cboCountry.Text = "India"
            End If

            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString
            ' The representative radio buttons and fields follow the same text test on RepFlag
            ' used above.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                rdoNo.Checked = True
            End If

        End If

        '==========================BANk
        Dim i, rBA, rBF As Int16
        ' rBA and rBF are the next free rows in the domestic and foreign bank grids. Both start at
        ' 0 and are shared with the SchBBank loop below, so those rows are appended after the Bank
        ' rows.
        Dim dtBank As New DataTable


        ' The query is built by concatenating the assessee number, so intAssesseeNo must be set
        ' before this method runs.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = Connect.GetTable(strsql)
        If dtBank.Rows.Count > 0 Then
            ' A single row whose trimmed SWIFT code is shorter than 2 characters goes straight
            ' into the main bank boxes, whatever its ECS flag. For example, one row with SWIFTCode
            ' "" has length 0 and lands in those boxes.
            If dtBank.Rows.Count = 1 And Len(Trim(dtBank.Rows(0).Item("SWIFTCode").ToString)) < 2 Then
                cboBankFlag.Text = "Yes"
                txtBankName.Text = dtBank.Rows(0).Item("BankName").ToString
                txtBankAcNumber.Text = dtBank.Rows(0).Item("AccountNumber").ToString
                txtIFSC.Text = dtBank.Rows(0).Item("IFSCCode").ToString
            Else
                ' With several rows, or one row with a SWIFT code, each row flagged ECS "Y" fills
                ' the main boxes, and a later ECS row overwrites an earlier one. Every other row
                ' goes to a grid.
                cboBankFlag.Text = "Yes"
                For i = 0 To dtBank.Rows.Count - 1
                    If dtBank.Rows(i).Item("ECS").ToString = "Y" Then
                        txtBankName.Text = dtBank.Rows(i).Item("BankName").ToString
                        txtBankAcNumber.Text = dtBank.Rows(i).Item("AccountNumber").ToString
                        txtIFSC.Text = dtBank.Rows(i).Item("IFSCCode").ToString
                    Else
                        ' Both grids are grown whichever one is written, keeping a spare row past
                        ' each write index. For example, RowCount 1 with rBA 0 gives 0 >= 0, so
                        ' RowCount becomes 2.
                        If rBA >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                        If rBF >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1
                        ' A trimmed SWIFT code longer than 2 characters marks a foreign account,
                        ' filling columns 0–3 with SWIFT, bank, country and account. Otherwise
                        ' columns 0–2 of the domestic grid get IFSC, bank and account, so a
                        ' 2-character code counts as domestic.
                        If Len(Trim(dtBank.Rows(i).Item("SWIFTCode").ToString)) > 2 Then 'Foreign Bank
                            sprBankForeign_Sheet1.Cells(rBF, 0).Text = Trim(dtBank.Rows(i).Item("SWIFTCode").ToString)
                            sprBankForeign_Sheet1.Cells(rBF, 1).Text = dtBank.Rows(i).Item("BankName").ToString
                            sprBankForeign_Sheet1.Cells(rBF, 2).Text = dtBank.Rows(i).Item("CountryName").ToString
                            sprBankForeign_Sheet1.Cells(rBF, 3).Text = dtBank.Rows(i).Item("AccountNumber").ToString
                            rBF += 1
                        Else
                            sprSchBA_Sheet1.Cells(rBA, 0).Text = Trim(dtBank.Rows(i).Item("IFSCCode").ToString)
                            sprSchBA_Sheet1.Cells(rBA, 1).Text = dtBank.Rows(i).Item("BankName").ToString
                            sprSchBA_Sheet1.Cells(rBA, 2).Text = dtBank.Rows(i).Item("AccountNumber").ToString
                            rBA += 1
                        End If
                    End If
                Next
            End If
        End If
        ''Other Bank

        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt1 = New DataTable
        ' The empty table created above is replaced by the query result.
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Routing matches the Bank loop, but there is no ECS test here, so every row lands in
            ' a grid. The domestic IFSC comes from the "IFSC" column and is written through Value
            ' rather than Text.
            For intM = 0 To dt1.Rows.Count - 1
                If rBA >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                If rBF >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1
                If Len(Trim(dt1.Rows(intM).Item("SWIFTCode").ToString)) > 2 Then 'Foreign Bank
                    sprBankForeign_Sheet1.Cells(rBF, 0).Text = Trim(dt1.Rows(intM).Item("SWIFTCode").ToString)
                    sprBankForeign_Sheet1.Cells(rBF, 1).Text = dt1.Rows(intM).Item("BankName").ToString
                    sprBankForeign_Sheet1.Cells(rBF, 3).Text = dt1.Rows(intM).Item("AccountNumber").ToString
                    sprBankForeign_Sheet1.Cells(rBF, 2).Text = dt1.Rows(intM).Item("CountryName").ToString
                    rBF += 1
                Else
                    sprSchBA_Sheet1.Cells(rBA, 0).Value = dt1.Rows(intM).Item("IFSC").ToString
                    sprSchBA_Sheet1.Cells(rBA, 1).Value = dt1.Rows(intM).Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(rBA, 2).Value = dt1.Rows(intM).Item("AccountNumber").ToString
                    rBA += 1
                End If
            Next
        End If


        ' The schedule fills run in this order after the header and bank data are in place.
        FillScheduleSalary_HP()
        FillScheduleBS()
        FillSchedulePL()
        FillScheduleBP()

        FillScheduleCYLA_BFLA_CFL_UD()

        ' BPSetOff receives the value in row 67, column 5 of the business/profession grid as it
        ' stands after the fills above. Calling it earlier would pass that cell's value from
        ' before FillScheduleBP ran.
        BPSetOff(sprSchBP_Sheet1.Cells(67, 5).Value)
        FillScheduleCG()
        FillScheduleOS()
        FillScheduleSPI_IP()
        FillDepreciation()

        FillDeductionDetails()
        FillDonations()
        FillOtherSchedule()

        FillScheduleTDS()
        FillAuditorDetails_OI_QD()
        FillAMTCFromComputation16()
        FillTaxDetails()
        FillExemptIncome()

    End Sub

    ''' <summary>
    ''' After a choice in the first column, a text holding "|" is split. Its third part goes back
    ''' into column 0 and its second part into column 1. For example, "X | Y | Z" gives column 0 "Z"
    ''' and column 1 "Y", so a chosen text is expected to have at least three parts.
    ''' </summary>
    Private Sub sprBusinessActivity_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessActivity.ComboCloseUp
        Dim strCategory As String
        strCategory = sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text
        If strCategory.Contains("|") Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCategory, "|")(2))
            sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCategory, "|")(1))
        End If
    End Sub

    Private Sub sprDeduction_Enter(sender As Object, e As EventArgs) Handles sprDeduction.Enter
        ' The grid is enlarged on entry and shrunk again by the Leave handler below, so the two
        ' handlers work as a pair.
        MaximiseSpread(sprDeduction)
    End Sub

    Private Sub sprDeduction_Leave(sender As Object, e As EventArgs) Handles sprDeduction.Leave
        MinimisedSprad(sprDeduction)
    End Sub

    ''' <summary>
    ''' Copies an exemption section code and amount from the children of RootNode into columns 0 and
    ''' 1 of the given row. If the element repeats, the last one wins. Because On Error Resume Next
    ''' is active, any failing step is skipped silently and the rest continue.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, Row As Integer, strVar As String, RootNode As XmlNode)
        On Error Resume Next
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim subnode As XmlNode
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                subnode = RootNode.ChildNodes(i)
                If subnode IsNot Nothing Then
                    ' Removing strVar from the element name lets prefixed and unprefixed names
                    ' match the same Case.
                    Select Case subnode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = subnode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = subnode.InnerText
                    End Select
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Finds the first node matching "//" &amp; strVar &amp; RootNodeName through nsmgr and fills
    ''' the current-year set-off grid. Each income head fills rows 1–12, while the three total
    ''' elements fill rows 0, 13 and 14.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim RetCl As Integer
        ' With Resume Next, an error such as a missing or malformed child skips only the failing
        ' statement, and the import carries on.
        On Error Resume Next
        Dim Row As Integer = 0
        Dim RootNode As XmlNode
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName$, nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim subnode As XmlNode
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                subnode = RootNode.ChildNodes(i)
                If subnode IsNot Nothing Then
                    ' Each income head element sets RetCl to its grid row. The total elements set
                    ' it to -1 so the head-row block after this Select does not treat them as
                    ' heads.
                    Select Case subnode.Name.Replace(strVar, "")
                        Case "Salary"
                            RetCl = 1
                        Case "HP"
                            RetCl = 2
                        Case "BusProfExclSpecProf"
                            RetCl = 3
                        Case "SpeculativeInc"
                            RetCl = 4
                        Case "SpecifiedInc"
                            RetCl = 5
                        Case "STCG15Per"
                            RetCl = 6

                        Case "STCG30Per"
                            RetCl = 7
                        Case "STCGAppRate"
                            RetCl = 8
                        Case "LTCG10Per"
                            RetCl = 9
                        Case "LTCG20Per"
                            RetCl = 10

                        Case "OthSrcExclRaceHorse"
                            RetCl = 11
                        Case "OthSrcRaceHorse"
                            RetCl = 12


                        Case "TotalCurYr"
                            RetCl = -1
                            If subnode.HasChildNodes = True Then
                                For J As Integer = 0 To subnode.ChildNodes.Count - 1
                                    If subnode.ChildNodes(J) IsNot Nothing Then
                                        Select Case subnode.ChildNodes(J).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val reads the leading numeric part of the text and
                                                ' gives 0 when there is none. For example,
                                                ' Val("1500") is 1500 and Val("") is 0, so a missing
                                                ' amount shows as 0.
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(subnode.ChildNodes(J).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(subnode.ChildNodes(J).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = Val(subnode.ChildNodes(J).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' The total of losses set off goes into row 13, in the same columns as row
                        ' 0: 2 for house property, 3 for business and 4 for other sources.
                        Case "TotalLossSetOff"
                            RetCl = -1
                            If subnode.HasChildNodes = True Then
                                For J As Integer = 0 To subnode.ChildNodes.Count - 1
                                    If subnode.ChildNodes(J) IsNot Nothing Then
                                        Select Case subnode.ChildNodes(J).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 2).Text = Val(subnode.ChildNodes(J).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 3).Text = Val(subnode.ChildNodes(J).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 4).Text = Val(subnode.ChildNodes(J).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' The loss balance remaining after set-off goes into row 14, using the
                        ' same three columns.
                        Case "LossRemAftSetOff"
                            RetCl = -1
                            If subnode.HasChildNodes = True Then
                                For J As Integer = 0 To subnode.ChildNodes.Count - 1
                                    If subnode.ChildNodes(J) IsNot Nothing Then
                                        Select Case subnode.ChildNodes(J).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(14, 2).Text = Val(subnode.ChildNodes(J).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(14, 3).Text = Val(subnode.ChildNodes(J).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(14, 4).Text = Val(subnode.ChildNodes(J).InnerText)

                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                    ' For a head, the amounts sit one level deeper, and only the head's first
                    ' child is read. Its children map by name to columns 1–5. For example,
                    ' STCG30Per sets RetCl to 7, so its IncOfCurYrAfterSetOff value lands in cell
                    ' (7, 5).
                    If RetCl >= 1 And RetCl <= 12 Then
                        If subnode.HasChildNodes = True Then
                            For J As Integer = 0 To subnode.ChildNodes(0).ChildNodes.Count - 1
                                Dim subsubnode As XmlNode
                                subsubnode = subnode.ChildNodes(0).ChildNodes(J)
                                If subsubnode IsNot Nothing Then
                                    Select Case subsubnode.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            sprCurrYearSetoff_Sheet1.Cells(RetCl, 1).Text = Val(subsubnode.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(RetCl, 2).Text = Val(subsubnode.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(RetCl, 3).Text = Val(subsubnode.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(RetCl, 4).Text = Val(subsubnode.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(RetCl, 5).Text = Val(subsubnode.InnerText)
                                    End Select

                                End If
                            Next
                        End If
                    End If
                End If

            Next
        End If


    End Sub
End Class
