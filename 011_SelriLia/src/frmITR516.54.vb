' Works out an assessee's exempt income for one assessment year and shows the results in the
' form's text boxes. It first reads other-income rows and sorts each amount by source into
' interest, dividend or other exempt totals. It then adds capital-gain figures from the CGOther
' and capitalGain tables and recalculates total capital gains. Last, it adds partnership profit
' share to the other exempt total. It depends on the form's shared fields intAssesseeNo, strAY,
' strsql, dt1 and Connect.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results go to four exemption text boxes and two STCG sheet cells rather than through a
    ''' return value.
    ''' </summary>
    Private Function CalExemptIncome() As Double
        Dim Interest As Double = 0
        Dim Dividend As Double = 0
        Dim TempSource As String = ""
        Dim exemptationdescription As String = ""
        Dim LTCG As Double = 0
        Dim OthExempt As Double = 0
        ' Only rows with MinorNo '0' are read, so income recorded against minors is not counted
        ' here.
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' If no rows come back, the loop is skipped and all three totals stay at zero.
        For intM = 0 To dt1.Rows.Count - 1
            TempSource = IIf(IsDBNull(dt1.Rows(intM).Item("strOthIncomeSource").ToString), "", dt1.Rows(intM).Item("strOthIncomeSource").ToString)
            ' Upper-casing makes the match case-insensitive, but the text must otherwise equal a
            ' case label exactly, spaces and punctuation included.
            TempSource = UCase(TempSource)
            Select Case TempSource
                Case "DIVIDEND"
                    ' Val reads the leading numeric part of the text, so "1500.50" adds 1500.5 and
                    ' non-numeric text adds 0.
                    Dividend += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "PPF INTEREST"
                    Interest += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                ' Each listed source from here down adds into the same OthExempt total.
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "SUM RECEIVED UNDER A LIFE INSURANCE POLICY"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    OthExempt += IIf(IsDBNull(dt1.Rows(intM).Item("OthIncome").ToString), 0, Val(dt1.Rows(intM).Item("OthIncome").ToString))
                Case Else
                    ' An unlisted source counts only when its extra-info text contains EXEMPT. For
                    ' example, source "Bank Interest" with info "exempt" adds to Interest, and the
                    ' same info on any other source adds to OthExempt. Rows without EXEMPT are
                    ' left out.
                    exemptationdescription = IIf(IsDBNull(dt1.Rows(intM).Item("OthIncOthInfo").ToString), "", dt1.Rows(intM).Item("OthIncOthInfo").ToString)
                    If UCase(exemptationdescription).Contains("EXEMPT") And (UCase(TempSource).Contains("INTEREST")) Then
                        Interest = Interest + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    ElseIf UCase(exemptationdescription).Contains("EXEMPT") Then
                        OthExempt = OthExempt + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    End If
            End Select
        Next

        ' Only the first returned row is used.
        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            LTCG = LTCG + IIf(IsDBNull(dt1.Rows(0).Item("LTCG10")), 0, Val(dt1.Rows(0).Item("LTCG10")))
            OthExempt = OthExempt + IIf(IsDBNull(dt1.Rows(0).Item("ExemptAgriculture")), 0, Val(dt1.Rows(0).Item("ExemptAgriculture")))
            OthExempt = OthExempt + IIf(IsDBNull(dt1.Rows(0).Item("LandAcquired")), 0, Val(dt1.Rows(0).Item("LandAcquired")))
            ' These two values are written into the STCG sheet before CalculateTotalCG runs below.
            sprSTCG_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(0).Item("us947111A").ToString), 0, Val(dt1.Rows(0).Item("us947111A").ToString))
            sprSTCG_Sheet1.Cells(49, 4).Value = IIf(IsDBNull(dt1.Rows(0).Item("us947Not111A").ToString), 0, Val(dt1.Rows(0).Item("us947Not111A").ToString))
        End If
        CalculateTotalCG()
        Dim strDesc As String = ""
        ' This filter keeps only zero-rate LTCG rows on listed shares, securities and mutual fund
        ' units.
        strDesc = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strDesc & ""
        ' A sum over no matching rows comes back as DBNull and is treated as 0.
        LTCG = LTCG + IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Val(Connect.Getsqlvalue(strsql, Nothing)))
        txtInterestExmptIncome.Text = Interest
        txtDividendExmptIncome.Text = Dividend
        ' Only LTCG is floored, so a total of -2000 shows as 0. Negative interest or other totals
        ' show as they are.
        txtLTCGExmptIncome.Text = IIf(LTCG < 0, 0, LTCG)
        txtOtherExemptIncome.Text = OthExempt
        Dim PartnerFirm As Double = 0
        PartnerFirm = 0
        ' This adds the profit share from partnership firms for the same assessee and year.
        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        PartnerFirm = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Val(Connect.Getsqlvalue(strsql, Nothing)))
        ' This replaces the earlier OthExempt display with the combined figure, so 5000 exempt
        ' plus 12000 profit share shows 17000.
        txtOtherExemptIncome.Text = OthExempt + PartnerFirm
    End Function
End Class
