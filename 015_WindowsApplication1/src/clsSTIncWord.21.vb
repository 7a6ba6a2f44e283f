' Fills two parts of a Word report for the current assessee (intAssesseeNo) and assessment year
' (strAY): the house-property computation and the tenant and co-owner tables. STIncomeHP reads the
' HPStandard and HPIntBorrowCap rows. For each property it writes a heading, value lines,
' deductions, interest and income into the computation table through AddRowWithData, and it keeps
' a running total. It then appends extra lines from HPOtherDetail, using either the SQL Server or
' the MySQL connection depending on blnIsMySql. HPTenantCoOwnerDetails finds its two Word tables
' by their position in STTableCollection, so that list must stay in step with the tables in
' section 0; it either fills both tables or removes both, together with their names. Both methods
' read shared state set elsewhere in the class: StrSql, the connections, dtOption and
' blnNewTaxRegime.
Imports FarPoint.Win.Spread
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Graphics

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Writes one block per HPStandard row in SrNo order, and dr sums each row's stored HPInc into
    ''' the head total. On any runtime error control jumps to ErrPart, which logs, reports and
    ''' exits, so rows already added to the table stay there.
    ''' </summary>
    Private Shared Sub STIncomeHP(ByRef ComputationTable As IWTable)
        On Error GoTo ErrPart
        Dim dtHP As New DataTable
        Dim dtHPLoan As DataTable
        Dim dr As Double = 0
        StrSql = "SELECT * FROM HPStandard where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "' order by SrNo"
        dtHP = Connect.GetTable(StrSql)

        StrSql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtHPLoan = Connect.GetTable(StrSql)

        Dim s As String, PropertyOwner As String, OthDed As String, OtherCaptions As String
        Dim i As Integer, j As Integer, k As Integer, TotalSO As Integer
        Dim AnnualLValue As Double, RentReceived As Double, MunicipalTax As Double
        Dim NAV As Double, AnnualValue30 As Double
        Dim OtherDed As Double, BorrowLoan As Double, IntOnPreConstBorrow As Double, InHandHP As Double
        Dim UnrealisedRent As Double
        Dim HPDeem As Integer
        ' HPDeem starts at -1 and rises by one for each fully self-occupied property met so far,
        ' counting the current row. It is therefore that count minus one: the first such property
        ' sees 0, the second 1, the third 2.
        HPDeem = -1

        For j = 0 To dtHP.Rows.Count - 1
            ' PercentSO is stored as a fraction, so 1 means the whole property is self-occupied.
            If CDbl(dtHP.Rows(j)("PercentSO").ToString) = 1 Then
                HPDeem = HPDeem + 1
            End If

            PropertyOwner = ""
            UnrealisedRent = 0

            AnnualLValue = Val(dtHP.Rows(j)("AnnualLatableValue").ToString)
            RentReceived = Val(dtHP.Rows(j)("RentReceived").ToString)
            MunicipalTax = IIf(IsDBNull(dtHP.Rows(j)("MunicipalTax")), 0, dtHP.Rows(j)("MunicipalTax"))
            NAV = IIf(IsDBNull(dtHP.Rows(j)("NetAnnualValue")), 0, dtHP.Rows(j)("NetAnnualValue"))
            OtherDed = IIf(IsDBNull(dtHP.Rows(j)("OtherDeductionAmount")), 0, dtHP.Rows(j)("OtherDeductionAmount"))
            OthDed = IIf(IsDBNull(dtHP.Rows(j)("OtherDeduction")), "", dtHP.Rows(j)("OtherDeduction"))
            BorrowLoan = IIf(IsDBNull(dtHP.Rows(j)("Interest")), 0, dtHP.Rows(j)("Interest"))
            IntOnPreConstBorrow = IIf(IsDBNull(dtHP.Rows(j)("PreConstInt")), 0, dtHP.Rows(j)("PreConstInt"))
            AnnualValue30 = IIf(IsDBNull(dtHP.Rows(j)("AnnualValue24")), 0, dtHP.Rows(j)("AnnualValue24"))
            ' The three percentage columns are stored as fractions and become whole percents here,
            ' e.g. 0.6 becomes 60. k is the let-out share, i the self-occupied share and TotalSO
            ' the business share.
            k = IIf(IsDBNull(dtHP.Rows(j)("PercentLetOut")), 0, dtHP.Rows(j)("PercentLetOut")) * 100
            i = IIf(IsDBNull(dtHP.Rows(j)("PercentSO")), 0, dtHP.Rows(j)("PercentSO")) * 100
            TotalSO = IIf(IsDBNull(dtHP.Rows(j)("PercentBuss")), 0, dtHP.Rows(j)("PercentBuss")) * 100

            PropertyOwner = IIf(IsDBNull(dtHP.Rows(j)("YourPercentage")), "", dtHP.Rows(j)("YourPercentage"))

            ' A stored share of "0 %" is shown as full ownership.
            If PropertyOwner = "0 %" Then
                PropertyOwner = "100 %"
            End If

            InHandHP = Val(dtHP.Rows(j)("InHandHPInc").ToString)

            If dtHP.Rows(j)("Address").ToString <> "" Then
                s = (j + 1).ToString + ". Income From " + dtHP.Rows(j)("PropertyType").ToString + " at " + dtHP.Rows(j)("Address").ToString + " " + dtHP.Rows(j)("City").ToString + " " + dtHP.Rows(j)("State").ToString + "-" + dtHP.Rows(j)("PIN").ToString
            Else
                s = (j + 1).ToString + ". Income From " + dtHP.Rows(j)("PropertyType").ToString
            End If

            ' The year test compares strings, which orders correctly while every AY uses the same
            ' "YYYY-YY" form. From 2020-21 the third fully self-occupied property (HPDeem = 2) is
            ' labelled deemed let out; in earlier years the label starts with the second (HPDeem =
            ' 1).
            If strAY >= "2020-21" Then
                If i = 100 Then
                    If HPDeem >= 2 Then
                        s = s + " (Deemed to be let out)"
                    Else
                        s = s + " (Self-Occupied)"
                    End If
                End If
            Else
                If i = 100 Then
                    If HPDeem >= 1 Then
                        s = s + " (Deemed to be let out)"
                    Else
                        s = s + " (Self-Occupied)"
                    End If
                End If
            End If

            AddRowWithData(ComputationTable, s)

            ' The split caption appears only for a mixed property: neither fully let out nor fully
            ' self-occupied, and not all three shares zero. For example, k = 60, i = 40 and
            ' TotalSO = 0 give " (Let-Out 60%, Self-Occupied 40%)".
            If k <> 100 And i <> 100 And Not (k = 0 And i = 0 And TotalSO = 0) Then
                OtherCaptions = ""
                OtherCaptions = " (Let-Out " & k.ToString & "%, Self-Occupied " & i.ToString & "%"

                If TotalSO > 0 Then
                    OtherCaptions = OtherCaptions + " Self-Business " & TotalSO.ToString & "%"
                End If
                OtherCaptions = OtherCaptions & ")"
                AddRowWithData(ComputationTable, OtherCaptions, , , , True)
            End If

            ' HPDeem equals j only when every property up to and including this one is fully
            ' self-occupied. The valuation lines are skipped in that case unless NAV is positive.
            If j <> HPDeem Or NAV > 0 Then
                If NAV <> 0 Then
                    If AnnualLValue > 0 Then
                        If i = 100 Then
                            AddRowWithData(ComputationTable, "  Annual lettable value", , AnnualLValue)
                        Else
                            If RentReceived > 0 Then
                                ' For a partly let-out property only the let-out share of the
                                ' lettable value is shown, e.g. 120000 at k = 50 shows 60000.
                                AddRowWithData(ComputationTable, "  Annual lettable value related to let-out portion", , AnnualLValue * k / 100)
                            Else
                                AddRowWithData(ComputationTable, "  Annual lettable value related to let-out portion", , AnnualLValue * k / 100)
                            End If
                        End If
                    End If
                    If RentReceived > 0 And AnnualLValue > 0 Then
                        AddRowWithData(ComputationTable, "  Rent received or receivable", , RentReceived)
                    Else
                        If RentReceived > 0 Then
                            AddRowWithData(ComputationTable, "  Rent received or receivable", , RentReceived)
                        End If
                    End If

                    ' UnrealisedRent here holds the let-out share of the lettable value when it
                    ' exceeds the rent, so the "higher of" line picks the right figure. For
                    ' example, 60000 against a rent of 50000 shows 60000. Otherwise it stays 0 and
                    ' the rent is shown.
                    If k > 0 And AnnualLValue * k / 100 > RentReceived Then
                        UnrealisedRent = AnnualLValue * k / 100
                    End If
                    If AnnualLValue > 0 And RentReceived > 0 Then
                        AddRowWithData(ComputationTable, "  Annual value (Higher of the above two)", , IIf(UnrealisedRent > RentReceived, UnrealisedRent, RentReceived))
                    End If
                End If

                ' RentReceived is reused to hold the unrealized rent. Its earlier value is not
                ' read again in this pass.
                If Val(dtHP.Rows(j)("UnRealizedRent").ToString) > 0 Then
                    s = "  Less: Unrealized rent"
                    RentReceived = Val(dtHP.Rows(j)("UnRealizedRent").ToString)
                    AddRowWithData(ComputationTable, s, , RentReceived)
                End If

                ' The "Less:" prefix goes on the tax line only when no unrealized-rent line
                ' already carries it.
                If MunicipalTax > 0 Then
                    If Val(dtHP.Rows(j)("UnRealizedRent").ToString) = 0 Then
                        s = "Less: Municipal Taxes"
                    Else
                        s = "       Municipal Taxes"
                    End If

                    ' The percentage caption shows the let-out share of the tax, 100 - i -
                    ' TotalSO. For example, i = 40 with tax 10000 gives "(60% of Rs. 10000)" and
                    ' the amount 6000. Str puts a leading space before positive numbers.
                    If ((100 - i) - TotalSO < 100) And Not (j > HPDeem And i = 100) Then
                        s = s + " (" & Str(100 - i - TotalSO) & "% of Rs." & Str(MunicipalTax) & ")"
                    End If

                    ' A fully self-occupied property keeps the whole tax figure; every other
                    ' property is apportioned to its let-out share.
                    If i <> 100 Then
                        MunicipalTax = MunicipalTax * (100 - i - TotalSO) / 100
                    End If

                    AddRowWithData(ComputationTable, s, , MunicipalTax)

                    ' Both branches add the same net annual value line whenever NAV is positive;
                    ' the ownership condition does not change the output.
                    If NAV > 0 And PropertyOwner <> "" And PropertyOwner <> "0%" Then
                        AddRowWithData(ComputationTable, "  Net annual value", , NAV)
                    Else
                        If NAV > 0 Then
                            AddRowWithData(ComputationTable, "  Net annual value", , NAV)
                        End If
                    End If
                    ' InHandHP is the assessee's own share of the annual value, printed next to
                    ' the ownership percentage.
                    If PropertyOwner <> "" And PropertyOwner <> "0 %" Then
                        AddRowWithData(ComputationTable, "  Annual value of the property owned  " + PropertyOwner, , InHandHP)
                    End If
                Else
                    If PropertyOwner <> "" And PropertyOwner <> "0 %" Then
                        AddRowWithData(ComputationTable, "  Annual value of the property owned " + PropertyOwner, , InHandHP)
                    End If
                End If
                ' The AnnualValue24 column already holds the 30% deduction amount; it is printed
                ' as stored and not computed here.
                If AnnualValue30 > 0 Then
                    AddRowWithData(ComputationTable, "  Less:  30% of the annual value (u/s 24)", , AnnualValue30)
                End If
            End If

            If OtherDed > 0 Then
                AddRowWithData(ComputationTable, OthDed, , OtherDed)
            End If

            ' When NAV is zero, the CapBorrowedDuring text is added to the caption. The percentage
            ' note appears when let-out plus self-occupied is under 100, i.e. when part of the
            ' property is used for business.
            If BorrowLoan > 0 Then
                OtherCaptions = ""
                OtherCaptions = "  Interest on borrowed capital "
                If NAV = 0 Then
                    OtherCaptions = OtherCaptions + Trim(dtHP.Rows(j)("CapBorrowedDuring").ToString)
                End If
                If (k + i) < 100 Then
                    OtherCaptions = OtherCaptions + "(" & Str(k + i) & "% of Rs." & Str(BorrowLoan) & ")"
                End If

                ' Without pre-construction interest, the HPIntBorrowCap rows whose HPNo equals
                ' this property's 1-based position (j + 1) are listed under the interest line.
                ' This relies on HPNo following the SrNo order of dtHP.
                If IntOnPreConstBorrow > 0 Then
                    AddRowWithData(ComputationTable, OtherCaptions, BorrowLoan)
                Else
                    AddRowWithData(ComputationTable, OtherCaptions, BorrowLoan)
                    Dim KAtest As Short
                    For KAtest = 0 To dtHPLoan.Rows.Count - 1
                        If Val(dtHPLoan.Rows(KAtest)("HPNo").ToString) = j + 1 Then
                            AddRowWithData(ComputationTable, dtHPLoan.Rows(KAtest)("InterestFrom").ToString, Val(dtHPLoan.Rows(KAtest)("IntAmt").ToString))
                        End If
                    Next
                End If
            End If

            ' Pre-construction interest is shown as one fifth of the stored amount, e.g. 50000
            ' shows 10000. Its percentage note uses BorrowLoan, not IntOnPreConstBorrow.
            If IntOnPreConstBorrow > 0 Then
                OtherCaptions = ""
                OtherCaptions = "  Interest on preconstruction period borrowings"
                If (k + i) < 100 Then
                    OtherCaptions = OtherCaptions + "(" & Str(k + i) & "% of Rs." & Str(BorrowLoan) & ")"
                End If
                AddRowWithData(ComputationTable, OtherCaptions)
                If BorrowLoan > 0 Then
                    AddRowWithData(ComputationTable, "  (Deductible equally in 5 years i.e. Rs." & Str(IntOnPreConstBorrow) & " / 5 )", , IntOnPreConstBorrow / 5)
                Else
                    AddRowWithData(ComputationTable, "  (Deductible equally in 5 years i.e. Rs." & Str(IntOnPreConstBorrow) & " / 5 )", , IntOnPreConstBorrow / 5)
                End If
            End If

            ' This line is a caption only and carries no amount.
            If BorrowLoan > 0 And IntOnPreConstBorrow > 0 Then
                AddRowWithData(ComputationTable, "  Total Interest Deductible", , , , True)
            End If
            ' The per-property income comes straight from the stored HPInc column and is not
            ' worked out from the lines above.
            AddRowWithData(ComputationTable, "  Income From " + dtHP.Rows(j)("PropertyType").ToString, , dtHP.Rows(j)("HPInc").ToString, , True)

            ' Val yields 0 for an empty or non-numeric HPInc, so such a row adds nothing to the
            ' total.
            dr = dr + Val(dtHP.Rows(j)("HPInc").ToString)

        Next

        ' From 2020-21 the head total is clamped. Under the new regime a loss becomes 0. Otherwise
        ' a loss is floored at -200000, e.g. -250000 shows -200000. Before 2020-21 the sum is
        ' printed as it is.
        If strAY >= "2020-21" Then
            If blnNewTaxRegime = True Then
                If dr < 0 Then dr = 0
                AddRowWithData(ComputationTable, "  Income chargeable under the head 'House Property'", , , IIf(dr < 0, 0, dr), True, , , , , , , , , , , True, , , , , True)
            Else
                AddRowWithData(ComputationTable, "  Income chargeable under the head 'House Property'", , , IIf(dr < -200000, -200000, dr), True, , , , , , , , , , , True, , , , , True)
            End If
        Else
            AddRowWithData(ComputationTable, "  Income chargeable under the head 'House Property'", , , dr, True, , , , , , , , , , , True, , , , , True)
        End If

        ' Only the first HPOtherDetail row for the assessee and year is read. Each of its three
        ' amounts is printed only when it is non-zero, and null counts as zero.
        StrSql = "Select * from HPOtherDetail where AssesseeNo=@AssesseeNo AND AY=@AY"
        If blnIsMySql = False Then
            ' The SQL Server connection is opened only if it is closed or broken, and it is left
            ' open afterwards; only the reader is closed.
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then cnTPIT.Open()
            Dim cmdWorksheet As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmdWorksheet.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmdWorksheet.Parameters.AddWithValue("@AY", strAY)
            Dim drWorksheet As SqlClient.SqlDataReader
            drWorksheet = cmdWorksheet.ExecuteReader
            If drWorksheet.HasRows Then
                drWorksheet.Read()
                If IIf(IsDBNull(drWorksheet!HPShareFromAOP), 0, Val(drWorksheet!HPShareFromAOP)) <> 0 Then
                    AddRowWithData(ComputationTable, drWorksheet!HPShareFromAOPDesc.ToString, " Rs. " & drWorksheet!HPShareFromAOP.ToString)
                End If

                If IIf(IsDBNull(drWorksheet!UnrealisedRent), 0, Val(drWorksheet!UnrealisedRent)) <> 0 Then
                    AddRowWithData(ComputationTable, "  Rent of earlier years realized under section 25A/AA", drWorksheet!UnrealisedRent.ToString)
                End If
                If IIf(IsDBNull(drWorksheet!ArrearsRent), 0, Val(drWorksheet!ArrearsRent)) <> 0 Then
                    AddRowWithData(ComputationTable, "  Arrears of rent received during the year under section 25B after deducting 30%", drWorksheet!ArrearsRent.ToString)
                End If
            End If
            drWorksheet.Close()
        Else
            ' The MySQL branch writes the same three optional lines as the SQL Server branch.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmdWorksheet As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmdWorksheet.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmdWorksheet.Parameters.AddWithValue("@AY", strAY)
            Dim drWorksheet As MySql.Data.MySqlClient.MySqlDataReader
            drWorksheet = cmdWorksheet.ExecuteReader
            If drWorksheet.HasRows Then
                drWorksheet.Read()
                If IIf(IsDBNull(drWorksheet!HPShareFromAOP), 0, Val(drWorksheet!HPShareFromAOP)) <> 0 Then
                    AddRowWithData(ComputationTable, drWorksheet!HPShareFromAOPDesc.ToString, " Rs. " & drWorksheet!HPShareFromAOP.ToString)
                End If

                If IIf(IsDBNull(drWorksheet!UnrealisedRent), 0, Val(drWorksheet!UnrealisedRent)) <> 0 Then
                    AddRowWithData(ComputationTable, "  Rent of earlier years realized under section 25A/AA", drWorksheet!UnrealisedRent.ToString)
                End If
                If IIf(IsDBNull(drWorksheet!ArrearsRent), 0, Val(drWorksheet!ArrearsRent)) <> 0 Then
                    AddRowWithData(ComputationTable, "  Arrears of rent received during the year under section 25B after deducting 30%", drWorksheet!ArrearsRent.ToString)
                End If
            End If
            drWorksheet.Close()
        End If

Finish:
        Exit Sub
' The error handler logs and reports under this method's label, then leaves through Finish.
ErrPart:
        Dim msg As String = "clsSTInWord - STIncomeHP()"
        ClsError.LogError(msg)
        ClsError.ReportErrors()
        Resume Finish
    End Sub

    ''' <summary>
    ''' Each table is found by the position of its name in STTableCollection, so that list must
    ''' mirror the order of the tables in section 0. The tables are filled only when dtOption has
    ''' HPTenant set to "True"; otherwise both are deleted.
    ''' </summary>
    Private Shared Sub HPTenantCoOwnerDetails(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument, ByRef STTableCollection As List(Of String))
        Dim tblHPTenant As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("HPTenantDetails"))
        Dim tblHPCoowner As IWTable = document.Sections(0).Tables(STTableCollection.IndexOf("HPCoownerDetails"))
        Dim DeleteFrom As Int16 = 0
        If dtOption.Select("KeyName = 'HPTenant'").Length > 0 AndAlso dtOption.Select("KeyName = 'HPTenant'")(0)("KeyValue") = "True" Then
            ' The HPNo limit keeps rows only for property numbers that exist in HPStandard, and
            ' rows with a blank tenant name are excluded.
            StrSql = "SELECT * FROM HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "' and HPNo<=(select Count(*) from HPStandard where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "') and NameofTenant<>'' order by HPNo"
            Dim dtTenant As DataTable
            dtTenant = Connect.GetTable(StrSql)
            If dtTenant.Rows.Count > 0 Then
                ' One row is added before the loop and one more for each record except the last,
                ' giving one row per record. Data goes to row i + 2, which assumes two existing
                ' rows at the top: three tenants fill rows 2, 3 and 4.
                tblHPTenant.AddRow(True, True)
                For i As Integer = 0 To dtTenant.Rows.Count - 1
                    DeleteFrom = i + 2
                    If i < dtTenant.Rows.Count - 1 Then
                        tblHPTenant.AddRow(True, True)
                    End If
                    ' Column 0 holds a running serial number starting at 1, separate from the
                    ' property number in column 1.
                    tblHPTenant.Item(DeleteFrom, 0).AddParagraph.AppendText(Val(i + 1).ToString)
                    tblHPTenant.Item(DeleteFrom, 1).AddParagraph.AppendText(dtTenant.Rows(i)("HPNo").ToString)
                    tblHPTenant.Item(DeleteFrom, 2).AddParagraph.AppendText(dtTenant.Rows(i)("NameOfTenant").ToString)
                    tblHPTenant.Item(DeleteFrom, 3).AddParagraph.AppendText(dtTenant.Rows(i)("PANOfTenant").ToString)
                    tblHPTenant.Item(DeleteFrom, 4).AddParagraph.AppendText(dtTenant.Rows(i)("AadharOfTenant").ToString)
                    tblHPTenant.Item(DeleteFrom, 5).AddParagraph.AppendText(dtTenant.Rows(i)("TANOfTenant").ToString)
                Next
            End If

            ' The co-owner query reuses dtTenant and fills the same row layout. Here column 4
            ' holds the share percentage and column 5 the Aadhaar number, a different order from
            ' the tenant table.
            StrSql = "SELECT * FROM HPCownerDetails where AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' and HPNo<=(select Count(*) from HPStandard where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "') and NameOfCowner<>'' order by HPNo"
            dtTenant.Clear()
            dtTenant = New DataTable
            dtTenant = Connect.GetTable(StrSql)
            If dtTenant.Rows.Count > 0 Then
                tblHPCoowner.AddRow(True, True)
                For i As Integer = 0 To dtTenant.Rows.Count - 1
                    DeleteFrom = i + 2
                    If i < dtTenant.Rows.Count - 1 Then
                        tblHPCoowner.AddRow(True, True)
                    End If
                    tblHPCoowner.Item(DeleteFrom, 0).AddParagraph.AppendText(Val(i + 1).ToString)
                    tblHPCoowner.Item(DeleteFrom, 1).AddParagraph.AppendText(dtTenant.Rows(i)("HPNo").ToString)
                    tblHPCoowner.Item(DeleteFrom, 2).AddParagraph.AppendText(dtTenant.Rows(i)("NameOfCowner").ToString)
                    tblHPCoowner.Item(DeleteFrom, 3).AddParagraph.AppendText(dtTenant.Rows(i)("PANOfCowner").ToString)
                    tblHPCoowner.Item(DeleteFrom, 4).AddParagraph.AppendText(dtTenant.Rows(i)("SharePercent").ToString)
                    tblHPCoowner.Item(DeleteFrom, 5).AddParagraph.AppendText(dtTenant.Rows(i)("AadharOfCowner").ToString)
                Next
            End If
        Else
            ' Each name is removed from STTableCollection together with its table, so later
            ' lookups by index still point at the right tables.
            document.Sections(0).Body.ChildEntities.Remove(tblHPTenant)
            STTableCollection.Remove("HPTenantDetails")
            document.Sections(0).Body.ChildEntities.Remove(tblHPCoowner)
            STTableCollection.Remove("HPCoownerDetails")
        End If
    End Sub

End Class
