' Picks which return form label to show in cboReturn for the current assessee and assessment year,
' using business, capital-gain, house-property and brought-forward-loss rows from the database
' plus form fields and form-level tables. It branches first on strAssesseeStatus: only Firm and
' Individual/HUF read any data, and the other statuses map straight to one form. Individual/HUF
' then branches on strAY into three rule sets: 2018-19 onward, 2017-18, and every earlier year.
' Most checks set cboReturn.Text and leave at once with Exit Sub, so the order of the checks
' decides which condition wins, and a later assignment overwrites an earlier one when no exit
' happens. It reads intAssesseeNo, strAY, dtIncomeHead, dtAssessee, dtOption, blnAuditedReturn and
' dblTDSCarriedFWD, reads blnITR1NotApplicable right after each ITR1Applicability call, and
' appends reasons to strITRtoolTip.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports excel = Microsoft.Office.Interop.Excel
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports BriteRexCalculation
Imports System.Runtime.InteropServices
Imports INIEncrypt
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Runtime.Serialization.Json
Imports System.Security.Cryptography
Imports BriteRexMain
Imports DocManager
Imports System.IO.Compression
Imports System.Web.Script.Serialization
Imports System.Windows.Forms.Design.AxImporter
Imports ElvaTec
Imports TaxProUpdate
Imports System.Numerics
Imports System.ComponentModel.Design
Imports System.Data.OleDb
Imports DocumentFormat.OpenXml.Wordprocessing
Imports DradaRio
Imports System.Windows.Annotations.Storage
Imports System.Runtime.CompilerServices
Imports System.Diagnostics.Eventing
Imports System.Windows.Interop
Imports System.Net.Http

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being an Async Sub, this returns to its caller at the first Await, so the caller carries on
    ''' before cboReturn is set; the rest runs about one second later, and its exceptions are
    ''' handled by the Catch below.
    ''' </summary>
    Private Async Sub ITRApplicability()
        Dim strBusOrProfNature As String = ""
        Dim blnIncomeFromFirmExists As Boolean = False
        Dim blnIsItr4Applicable As Boolean = False

        ' Clears the shared flag before any check, so a value left by an earlier run cannot block
        ' ITR-1; ITR1Applicability is called further down before the flag is read.
        blnITR1NotApplicable = False

        Dim dtBusiness = New DataTable
        Try
            ' Everything below this line, including the first database read, starts only after the
            ' one-second delay.
            Await Task.Delay(1000)

            ' Loads every business/profession row for this assessee and year; only the Firm and
            ' Individual/HUF branches use it, and an empty table leads to the no-business paths.
            StrSql = "Select BookOfAccount,BusOrProfNature,Business from BusinessProfessionDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtBusiness = Connect.GetTable(StrSql)

            Select Case strAssesseeStatus

                Case "Firm"
                    ' ITR-5 is the starting answer for a firm; the year and book checks below can
                    ' only move it to ITR-4 or ITR-4s, and the partner check at the end can move
                    ' it back.
                    cboReturn.Text = "ITR-5"

                    ' strAY is compared as text; the fixed "YYYY-YY" form makes text order match
                    ' year order, e.g. "2018-19" >= "2016-17" because '8' > '6' at the fourth
                    ' character.
                    If strAY >= "2016-17" Then
                        ' When the DefaultITR5 option row exists and its KeyValue is "True", the
                        ' firm is fixed at ITR-5 and every other check, the partner check
                        ' included, is skipped.
                        If dtOption.Select("KeyName = 'DefaultITR5'").Length > 0 Then

                            If dtOption.Select("KeyName = 'DefaultITR5'")(0).Item("KeyValue") = "True" Then
                                cboReturn.Text = "ITR-5"
                                Exit Sub
                            End If

                        End If

                        If dtBusiness.Rows.Count > 0 Then
                            For i = 0 To dtBusiness.Rows.Count - 1

                                ' All rows must have books not maintained to keep ITR-4/ITR-4s;
                                ' the first row with any other book status sets ITR-5 and ends the
                                ' method.
                                If dtBusiness.Rows(i).Item("BookOfAccount").ToString = "Not-Maintained" Then

                                    ' The same no-books case maps to ITR-4 from 2017-18 onward and
                                    ' to ITR-4s for 2016-17.
                                    If strAY >= "2017-18" Then
                                        cboReturn.Text = "ITR-4"
                                    Else
                                        cboReturn.Text = "ITR-4s"
                                    End If
                                Else
                                    cboReturn.Text = "ITR-5"
                                    Exit Sub

                                End If

                            Next
                        Else
                            ' With no business rows, the firm keeps ITR-5 and still goes on to the
                            ' partner check.
                            cboReturn.Text = "ITR-5"

                        End If

                    Else
                        cboReturn.Text = "ITR-5"

                    End If

                    ' Reached only when no ITR-5 exit happened above; partner rows are read in
                    ' SrNo order, though only their count is used.
                    StrSql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' order by SrNo"
                    Dim dtBussPartner As DataTable = Connect.GetTable(StrSql)

                    ' Any partner row, or a loss set-off greater than 0 in txtTotalLossSetOff,
                    ' overrides an ITR-4/ITR-4s pick back to ITR-5.
                    If Val(txtTotalLossSetOff.Text) > 0 Or dtBussPartner.Rows.Count > 0 Then '31/08/2020
                        cboReturn.Text = "ITR-5"
                    End If

                ' These statuses need no data: each maps straight to one form, and dtBusiness is
                ' loaded but not used.
                Case "Professional Firm", "Unregistered Firm", "Private Discretionary Trust", "AOP", "BOI", "Artificial Juridical Person", "Co-operative Society", "Co-operative Bank", "Society Regd under Societies Regd Act", "Limited Liability Firm", "Local Authority"
                    cboReturn.Text = "ITR-5"

                ' Companies always get ITR-6 and the two trust statuses get ITR-7, with no further
                ' checks.
                Case "Private Company", "Public Company", "Foreign Company"
                    cboReturn.Text = "ITR-6"

                Case "AOP(Trust)", "Trust/Institution Regd u/s 12A"
                    cboReturn.Text = "ITR-7"

                ' For Individual and HUF, the form depends on the year, the audit flag, business
                ' rows, income heads, losses and the 112A data.
                Case "Individual", "HUF"
                    Dim strLTCGOnly112A As String = ""
                    Dim dbllTCG112A As Double = 0

                    ' The 112A values are read only from 2025-26 onward; for earlier years
                    ' strLTCGOnly112A stays "" and dbllTCG112A stays 0, so the 112A shortcut below
                    ' never applies.
                    If strAY >= "2025-26" Then
                        StrSql = "Select * From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
                        Dim dtCGOther As DataTable
                        dtCGOther = Connect.GetTable(StrSql)

                        If dtCGOther.Rows.Count > 0 Then
                            ' When CGOther has several rows, each pass overwrites both values, so
                            ' the last row read decides.
                            For j = 0 To dtCGOther.Rows.Count - 1
                                strLTCGOnly112A = dtCGOther.Rows(j).Item("LTCG112AOnly").ToString
                                dbllTCG112A = Val(dtCGOther.Rows(j).Item("LTCG112A").ToString)
                            Next
                        End If
                    End If


                    ' Select Case compares strings in text order, so "2019-20" falls into the
                    ' first case, "2017-18" into the second, and "2016-17" or any earlier year
                    ' into Case Else.
                    Select Case strAY

                        Case Is >= "2018-19"
                            ' The 112A shortcut applies to amounts from 0 through 125000 inclusive
                            ' and only when the LTCG112AOnly option is "Yes"; e.g. 100000 with
                            ' "Yes" exits here, while 130000 goes on to the normal checks.
                            If dbllTCG112A >= 0 And dbllTCG112A <= 125000 Then
                                If strLTCGOnly112A = "Yes" Then
                                    cboReturn.Text = ""
                                    ' Under that shortcut, a business/profession head flagged "1"
                                    ' in the first income-head row gives ITR-4; otherwise ITR-1.
                                    If dtIncomeHead.Rows(0).Item("BP").ToString = "1" Then
                                        cboReturn.Text = "ITR-4"
                                    Else
                                        cboReturn.Text = "ITR-1"
                                    End If
                                    Me.ToolTip1.SetToolTip(Me.cboReturn, "In Capital gain selected option-To Show Long Term capital gains u/s 112A not chargeable to Income-tax)")
                                    Exit Sub

                                End If

                            End If

                            ' An audited return always means ITR-3 for these years, before
                            ' business rows are looked at.
                            If blnAuditedReturn = True Then
                                cboReturn.Text = "ITR-3"
                                Exit Sub

                            ElseIf dtBusiness.Rows.Count > 0 Then
                                ' Val reads the leading number in the text, and anything not
                                ' numeric gives 0; e.g. 5000001 stays on the next path, while
                                ' 5000002 gives ITR-3 with the income reason added to the tooltip.
                                If strAY >= "2019-20" And Val(txtIncome.Text) > 5000001 Then
                                    cboReturn.Text = "ITR-3"
                                    strITRtoolTip = strITRtoolTip & ". Income more than 50 Lakhs" & vbNewLine
                                    Exit Sub
                                Else
                                    ' The flag is read right after this call with True; if it
                                    ' comes back set, the business case ends at ITR-3.
                                    ITR1Applicability(True)

                                    If blnITR1NotApplicable = True Then
                                        cboReturn.Text = "ITR-3"
                                        Exit Sub
                                    End If

                                    ' House-property data is checked only when the first
                                    ' income-head row flags HP as "1".
                                    If dtIncomeHead.Rows.Count > 0 Then
                                        If dtIncomeHead.Rows(0).Item("HP").ToString = "1" Then
                                            ' Unlike the text-built queries above, this one passes
                                            ' the assessee and year as parameters, once for SQL
                                            ' Server and once for MySQL below.
                                            StrSql = "Select AY,IsPropertyCoOwned From HPStandard Where AssesseeNo = @AssesseeNo and AY=@AY"
                                            If blnIsMySql = False Then
                                                ' Opens the shared connection only if needed, then
                                                ' closes it after reading, even if it was already
                                                ' open before this method ran.
                                                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                                                Dim cmdSql As New SqlClient.SqlCommand(StrSql, cnTPIT)
                                                cmdSql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                                                cmdSql.Parameters.AddWithValue("@AY", strAY)
                                                Dim drSql As SqlClient.SqlDataReader = cmdSql.ExecuteReader
                                                Dim intHousePropertyCount As Int16 = 0
                                                Dim intHousePropertyCoOwnedCount As Int16 = 0
                                                ' Counts every house-property row and, separately,
                                                ' the rows marked co-owned ("True").
                                                If drSql.HasRows Then
                                                    Do While drSql.Read
                                                        intHousePropertyCount += 1

                                                        If drSql.Item("IsPropertyCoOwned").ToString = "True" Then
                                                            intHousePropertyCoOwnedCount += 1
                                                        End If

                                                    Loop
                                                End If

                                                drSql.Close()
                                                cnTPIT.Close()

                                                ' Two or more properties, or even one co-owned
                                                ' property, gives ITR-3; e.g. one co-owned row gives
                                                ' counts 1 and 1, so ITR-3.
                                                If intHousePropertyCount >= 2 Or intHousePropertyCoOwnedCount >= 1 Then
                                                    cboReturn.Text = "ITR-3"
                                                    strITRtoolTip = strITRtoolTip & ". More than 1 HP Income" & vbNewLine
                                                    Exit Sub
                                                End If
                                            Else 'if mysql
                                                ' MySQL version of the same count and rule, using
                                                ' the MySQL connection.
                                                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                                                Dim drSql As MySqlDataReader
                                                Dim cmdSql As New MySqlCommand(StrSql, cnTPITMysql)
                                                cmdSql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                                                cmdSql.Parameters.AddWithValue("@AY", strAY)
                                                drSql = cmdSql.ExecuteReader
                                                Dim intHousePropertyCount As Int16 = 0
                                                Dim intHousePropertyCoOwnedCount As Int16 = 0
                                                If drSql.HasRows Then
                                                    Do While drSql.Read
                                                        intHousePropertyCount += 1

                                                        If drSql.Item("IsPropertyCoOwned").ToString = "True" Then
                                                            intHousePropertyCoOwnedCount += 1
                                                        End If

                                                    Loop
                                                End If

                                                drSql.Close()
                                                cnTPITMysql.Close()

                                                If intHousePropertyCount >= 2 Or intHousePropertyCoOwnedCount >= 1 Then
                                                    cboReturn.Text = "ITR-3"
                                                    strITRtoolTip = strITRtoolTip & ". More than 1 HP Income" & vbNewLine
                                                    Exit Sub
                                                End If


                                            End If

                                        End If
                                    End If

                                    ' Each business row must be a presumptive entry (44AD, 44ADA
                                    ' or 44AE details) with books not maintained to stay on ITR-4;
                                    ' the first row that is not ends the method at ITR-3.
                                    For i = 0 To dtBusiness.Rows.Count - 1

                                        ' The director check sits inside the loop, so it takes
                                        ' effect on the first row, from 2019-20 onward.
                                        If dtAssessee.Rows(0).Item("AssDirector").ToString = "Yes" And strAY >= "2019-20" Then
                                            cboReturn.Text = "ITR-3"
                                            ' This reason replaces strITRtoolTip rather than
                                            ' adding to it.
                                            strITRtoolTip = ". Director in a company or has invested in unlisted equity shares."
                                            Exit Sub

                                        ElseIf (dtBusiness.Rows(i).Item("Business").ToString = "44AD Details" Or
                                        dtBusiness.Rows(i).Item("Business").ToString = "44ADA Details" Or
                                        dtBusiness.Rows(i).Item("Business").ToString = "44AE Details") And
                                        dtBusiness.Rows(i).Item("BookOfAccount").ToString = "Not-Maintained" Then
                                            cboReturn.Text = "ITR-4"
                                            ' Marks that every row checked so far fits ITR-4; the
                                            ' loss and income checks below confirm or overturn
                                            ' this.
                                            blnIsItr4Applicable = True

                                        Else
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub

                                        End If

                                    Next

                                    If blnIncomeFromFirmExists = True Then
                                        cboReturn.Text = "ITR-3"
                                        Exit Sub
                                    End If

                                    ' Any residential status other than "Resident" in the first
                                    ' assessee row gives ITR-3.
                                    If dtAssessee.Rows(0).Item("ResidentialStatus").ToString <> "Resident" Then
                                        cboReturn.Text = "ITR-3"
                                        Exit Sub
                                    End If

                                    If blnIsItr4Applicable = True Then
                                        Dim dblPTOBLCFWD As Long

                                        ' Adds up the brought-forward business-type losses with an
                                        ' empty LossAY.
                                        StrSql = "select sum(SpeculationLoss+SpecifiedLoss+BussLoss+DepreciationLoss+BussAllowanceLoss) as BussLoss from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and LossAY='' " 'following PointNo 2
                                        ' The sum goes through Val into a Long, so any non-numeric
                                        ' result gives 0.
                                        dblPTOBLCFWD = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

                                        ' With no income-head row, the ITR-4 set in the loop is
                                        ' kept.
                                        If dtIncomeHead.Rows.Count = 0 Then
                                            'No need to do anything
                                        ElseIf (Val(txtAgriIncome.Text) > 5000 Or dtIncomeHead.Rows(0).Item("CG").ToString = "1" Or dblPTOBLCFWD <> 0) Then
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub

                                        Else
                                            cboReturn.Text = "ITR-4"
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Else

                                ' Reached when the return is not audited and there are no business
                                ' rows.
                                Select Case strAssesseeStatus
                                    Case "HUF"
                                        cboReturn.Text = "ITR-2"
                                        ' An HUF with no business rows always gets ITR-2 in these
                                        ' years.
                                        Exit Sub

                                    Case "Individual"
                                        If blnITR1NotApplicable = False Then

                                            ' Called with False on the no-business path, unlike
                                            ' the True used on the business path; the flag is read
                                            ' right after.
                                            ITR1Applicability(False)

                                            Dim dblOLCFWD As Long
                                            ' Adds up the brought-forward losses that are not
                                            ' business losses (house property, race horse and
                                            ' capital-gain columns) with an empty LossAY.
                                            StrSql = "select sum(HPLoss+RaceHorseLoss+STCG15+STCG30+STCGOther+LTCG10+LTCG20) as TotalOtherLoss from BfLosses where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and LossAY='' " 'following PointNo 2
                                            dblOLCFWD = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

                                            ' ITR-1 needs the flag still clear and no such loss;
                                            ' TDS carried forward above 0 then moves it to ITR-2.
                                            If blnITR1NotApplicable = False And dblOLCFWD = 0 Then
                                                cboReturn.Text = "ITR-1"
                                                If dblTDSCarriedFWD > 0 Then
                                                    cboReturn.Text = "ITR-2"
                                                End If

                                            Else
                                                cboReturn.Text = "ITR-2"
                                            End If

                                        Else
                                            cboReturn.Text = "ITR-2"
                                        End If

                                        ' Shows whatever reasons strITRtoolTip has collected as
                                        ' the combo's tooltip.
                                        Me.ToolTip1.SetToolTip(Me.cboReturn, strITRtoolTip)
                                End Select
                            End If

                        ' 2017-18 rules; these are also the pattern that Case Else repeats with
                        ' older form labels.
                        Case "2017-18"
                            If blnAuditedReturn = True Then
                                ' An audited return gives ITR-3 at the first row whose Business is
                                ' not "Int. And Salary"; if every row is "Int. And Salary" it is
                                ' ITR-2, and with no rows the combo keeps its earlier text.
                                For i As Int16 = 0 To dtBusiness.Rows.Count - 1
                                    If dtBusiness.Rows(i).Item("Business").ToString <> "Int. And Salary" Then
                                        cboReturn.Text = "ITR-3"
                                        Exit Sub
                                    Else
                                        cboReturn.Text = "ITR-2"

                                    End If
                                Next

                            Else
                                Dim dblBussLossCFWD, dbllOLCFWD As Long
                                ' One parameterized query returns both brought-forward totals:
                                ' business-type losses and other losses.
                                StrSql = "select sum(SpeculationLoss+SpecifiedLoss+BussLoss+DepreciationLoss+BussAllowanceLoss) as BussLoss,sum(HPLoss+RaceHorseLoss+STCG15+STCG30+STCGOther+LTCG10+LTCG20) as TotalOtherLoss from BfLosses where AssesseeNo=@AssesseeNo and AY=@AY and LossAY='' "

                                If blnIsMySql = False Then
                                    ' This path does not open cnTPIT, so the connection must
                                    ' already be open; otherwise ExecuteReader throws and the
                                    ' Catch logs it.
                                    Dim cmdSql As New SqlCommand(StrSql, cnTPIT)
                                    cmdSql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                                    cmdSql.Parameters.AddWithValue("@AY", strAY)
                                    Dim drSql As SqlDataReader = cmdSql.ExecuteReader

                                    ' Only the first row is read; with no row both totals stay 0.
                                    If drSql.HasRows = True Then
                                        drSql.Read()
                                        dblBussLossCFWD = Val(drSql.Item("BussLoss").ToString)
                                        dbllOLCFWD = Val(drSql.Item("TotalOtherLoss").ToString)
                                    End If
                                    drSql.Close()

                                Else
                                    Dim cmdSql As New MySqlCommand(StrSql, cnTPITMysql)
                                    cmdSql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                                    cmdSql.Parameters.AddWithValue("@AY", strAY)
                                    Dim drSql As MySqlDataReader = cmdSql.ExecuteReader
                                    If drSql.HasRows = True Then
                                        drSql.Read()
                                        dblBussLossCFWD = Val(drSql.Item("BussLoss").ToString)
                                        dbllOLCFWD = Val(drSql.Item("TotalOtherLoss").ToString)
                                    End If
                                    drSql.Close()
                                End If

                                If dtBusiness.Rows.Count > 0 Then
                                    Dim strBookofAccount, strBusiness As String

                                    ' Each business row is sorted into the firm/LLP/AOP share
                                    ' case, the books-maintained case or the no-books case; the
                                    ' two flags collect what was seen across rows.
                                    For i = 0 To dtBusiness.Rows.Count - 1

                                        strBookofAccount = dtBusiness.Rows(i).Item("BookOfAccount").ToString
                                        strBusOrProfNature = dtBusiness.Rows(i).Item("BusOrProfNature").ToString
                                        strBusiness = dtBusiness.Rows(i).Item("Business").ToString

                                        ' A firm, LLP or AOP/BOI share with books maintained but
                                        ' not audited points to ITR-2 and marks firm income.
                                        If strBookofAccount = "Maintained (Not-Audited)" And (strBusOrProfNature = "Income from Firm" Or strBusOrProfNature = "Income from LLP" Or strBusOrProfNature = "Income from AOP/BOI") Then
                                            cboReturn.Text = "ITR-2"
                                            blnIncomeFromFirmExists = True

                                        ElseIf strBookofAccount = "Maintained (Not-Audited)" Then
                                            ' Any other business with books maintained but not
                                            ' audited gives ITR-3 at once.
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub

                                        ElseIf strBookofAccount = "Not-Maintained" And (strBusOrProfNature = "Income from Firm" Or strBusOrProfNature = "Income from LLP" Or strBusOrProfNature = "Income from AOP/BOI") And blnIncomeFromFirmExists = False Then
                                            ' The first firm, LLP or AOP/BOI share with books not
                                            ' maintained also points to ITR-2.
                                            cboReturn.Text = "ITR-2"
                                            blnIncomeFromFirmExists = True

                                        ElseIf (strBusiness = "Add/Less" Or strBusiness = "Comm. Details") And strBusOrProfNature <> "Income from Firm" Then
                                            ' Add/Less or Comm. Details rows that are not firm
                                            ' income force ITR-3.
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub
                                        ElseIf strBookofAccount = "Not-Maintained" And strBusOrProfNature <> "Income from Firm" And blnIsItr4Applicable = False Then
                                            ' The first other no-books row points to ITR-4.
                                            cboReturn.Text = "ITR-4"
                                            blnIsItr4Applicable = True

                                        End If

                                    Next

                                    ' Firm income together with an ITR-4-type business gives
                                    ' ITR-3; firm income alone gives ITR-2.
                                    If blnIncomeFromFirmExists = True And blnIsItr4Applicable = True Then
                                        cboReturn.Text = "ITR-3"
                                        Exit Sub

                                    ElseIf blnIncomeFromFirmExists = True Then
                                        cboReturn.Text = "ITR-2"
                                        Exit Sub
                                    ElseIf blnIsItr4Applicable = True Then
                                        ' ITR-4 holds unless the first income-head row shows
                                        ' capital gains or agricultural income is over 5000; with
                                        ' no income-head row, ITR-4 is kept.
                                        cboReturn.Text = "ITR-4"

                                        If dtIncomeHead.Rows.Count = 0 Then
                                        ElseIf Val(txtAgriIncome.Text) > 5000 Or dtIncomeHead.Rows(0).Item("CG").ToString = "1" Then
                                            cboReturn.Text = "ITR-3"
                                            Exit Sub
                                        End If

                                    End If

                                ElseIf dblBussLossCFWD <> 0 Then
                                    ' No business rows but a nonzero brought-forward business loss
                                    ' gives ITR-3, with the reason in the tooltip.
                                    cboReturn.Text = "ITR-3" '03/01/2018 
                                    Me.ToolTip1.SetToolTip(Me.cboReturn, "Previous year Business loss carried forward.")


                                Else
                                    ' No business rows and no brought-forward business loss: the
                                    ' same HUF and Individual rules as for later years.
                                    Select Case strAssesseeStatus
                                        Case "HUF"
                                            cboReturn.Text = "ITR-2"
                                            Exit Sub

                                        Case "Individual"
                                            If blnITR1NotApplicable = False Then

                                                ITR1Applicability(False)

                                                ' As in later years, ITR-1 needs the flag clear and
                                                ' no other brought-forward loss, and TDS carried
                                                ' forward above 0 moves it to ITR-2.
                                                If blnITR1NotApplicable = False And dbllOLCFWD = 0 Then
                                                    cboReturn.Text = "ITR-1"
                                                    If dblTDSCarriedFWD > 0 Then
                                                        cboReturn.Text = "ITR-2"
                                                    End If
                                                Else
                                                    cboReturn.Text = "ITR-2"
                                                End If

                                            Else
                                                cboReturn.Text = "ITR-2"
                                            End If

                                            Me.ToolTip1.SetToolTip(Me.cboReturn, strITRtoolTip)

                                    End Select

                                End If

                            End If

                        ' Every strAY that is neither "2017-18" nor at least "2018-19", e.g.
                        ' "2016-17"; the same structure with the older labels ITR-2A and ITR-4s,
                        ' and each outcome one label lower or higher than above.
                        Case Else
                            If blnAuditedReturn = True Then

                                ' Audited returns here give ITR-4 at the first row that is not
                                ' "Int. And Salary", else ITR-3.
                                For i As Int16 = 0 To dtBusiness.Rows.Count - 1
                                    If dtBusiness.Rows(i).Item("Business").ToString <> "Int. And Salary" Then
                                        cboReturn.Text = "ITR-4"
                                        Exit Sub
                                    Else
                                        cboReturn.Text = "ITR-3"

                                    End If

                                Next

                            Else

                                Dim dblBussLossCFWD, dbllOLCFWD As Long
                                ' Same two-total query as for 2017-18, with the same need for an
                                ' open connection.
                                StrSql = "select sum(SpeculationLoss+SpecifiedLoss+BussLoss+DepreciationLoss+BussAllowanceLoss) as BussLoss,sum(HPLoss+RaceHorseLoss+STCG15+STCG30+STCGOther+LTCG10+LTCG20) as TotalOtherLoss from BfLosses where AssesseeNo=@AssesseeNo and AY=@AY and LossAY='' "

                                If blnIsMySql = False Then
                                    Dim cmdSql As New SqlCommand(StrSql, cnTPIT)
                                    cmdSql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                                    cmdSql.Parameters.AddWithValue("@AY", strAY)
                                    Dim drSql As SqlDataReader = cmdSql.ExecuteReader

                                    If drSql.HasRows = True Then
                                        drSql.Read()
                                        dblBussLossCFWD = Val(drSql.Item("BussLoss").ToString)
                                        dbllOLCFWD = Val(drSql.Item("TotalOtherLoss").ToString)
                                    End If
                                    drSql.Close()

                                Else
                                    Dim cmdSql As New MySqlCommand(StrSql, cnTPITMysql)
                                    cmdSql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
                                    cmdSql.Parameters.AddWithValue("@AY", strAY)
                                    Dim drSql As MySqlDataReader = cmdSql.ExecuteReader
                                    If drSql.HasRows = True Then
                                        drSql.Read()
                                        dblBussLossCFWD = Val(drSql.Item("BussLoss").ToString)
                                        dbllOLCFWD = Val(drSql.Item("TotalOtherLoss").ToString)
                                    End If
                                    drSql.Close()
                                End If

                                If dtBusiness.Rows.Count > 0 Then
                                    Dim strBookofAccount, strBusiness As String

                                    ' Same row sorting as for 2017-18, but firm income points to
                                    ' ITR-3, maintained books to ITR-4, and the no-books case to
                                    ' ITR-4s.
                                    For i = 0 To dtBusiness.Rows.Count - 1

                                        strBookofAccount = dtBusiness.Rows(i).Item("BookOfAccount").ToString
                                        strBusOrProfNature = dtBusiness.Rows(i).Item("BusOrProfNature").ToString
                                        strBusiness = dtBusiness.Rows(i).Item("Business").ToString

                                        If strBookofAccount = "Maintained (Not-Audited)" And (strBusOrProfNature = "Income from Firm" Or strBusOrProfNature = "Income from LLP" Or strBusOrProfNature = "Income from AOP/BOI") Then
                                            cboReturn.Text = "ITR-3"
                                            blnIncomeFromFirmExists = True

                                        ElseIf strBookofAccount = "Maintained (Not-Audited)" Then
                                            cboReturn.Text = "ITR-4"
                                            Exit Sub

                                        ElseIf strBookofAccount = "Not-Maintained" And (strBusOrProfNature = "Income from Firm" Or strBusOrProfNature = "Income from LLP" Or strBusOrProfNature = "Income from AOP/BOI") And blnIncomeFromFirmExists = False Then
                                            cboReturn.Text = "ITR-3"
                                            blnIncomeFromFirmExists = True

                                        ElseIf strBusiness = "Add/Less" And strBusOrProfNature <> "Income from Firm" Then
                                            ' Only Add/Less counts here; Comm. Details rows fall
                                            ' through to the no-books test.
                                            cboReturn.Text = "ITR-4"
                                            Exit Sub
                                        ElseIf strBookofAccount = "Not-Maintained" And strBusOrProfNature <> "Income from Firm" And blnIsItr4Applicable = False Then
                                            cboReturn.Text = "ITR-4s"
                                            blnIsItr4Applicable = True

                                        End If

                                    Next

                                    ' Firm income together with an ITR-4s-type business gives
                                    ' ITR-4; firm income alone gives ITR-3.
                                    If blnIncomeFromFirmExists = True And blnIsItr4Applicable = True Then
                                        cboReturn.Text = "ITR-4"
                                        Exit Sub

                                    ElseIf blnIncomeFromFirmExists = True Then
                                        cboReturn.Text = "ITR-3"
                                        Exit Sub

                                    ElseIf blnIsItr4Applicable = True Then
                                        ' ITR-4s holds unless capital gains are flagged or
                                        ' agricultural income is over 5000, which gives ITR-4.
                                        cboReturn.Text = "ITR-4s"

                                        If dtIncomeHead.Rows.Count = 0 Then
                                        ElseIf Val(txtAgriIncome.Text) > 5000 Or dtIncomeHead.Rows(0).Item("CG").ToString = "1" Then
                                            cboReturn.Text = "ITR-4"
                                            Exit Sub
                                        End If

                                    End If

                                ElseIf dblBussLossCFWD <> 0 Then
                                    ' No business rows but a nonzero brought-forward business loss
                                    ' gives ITR-4 for these years.
                                    cboReturn.Text = "ITR-4" '03/01/2018
                                    Me.ToolTip1.SetToolTip(Me.cboReturn, "Previous year Business loss carried forward.")

                                Else
                                    ' With no income-head row, the capital-gains checks below
                                    ' cannot run, so ITR-2 is set and the method ends.
                                    If dtIncomeHead.Rows.Count = 0 Then
                                        cboReturn.Text = "ITR-2"
                                        Exit Sub
                                    End If

                                    Select Case strAssesseeStatus
                                        Case "HUF"
                                            ' An HUF gets ITR-2 only when the capital-gains head
                                            ' is flagged "1"; otherwise ITR-2A.
                                            If dtIncomeHead.Rows(0).Item("CG").ToString = "1" Then
                                                cboReturn.Text = "ITR-2"
                                            Else
                                                cboReturn.Text = "ITR-2A"
                                            End If
                                            Exit Sub

                                        Case "Individual"
                                            If blnITR1NotApplicable = False Then
                                                ITR1Applicability(False)

                                                ' Same ITR-1 test as in later years; when it fails,
                                                ' no capital gains and no other brought-forward loss
                                                ' gives ITR-2A, else ITR-2.
                                                If blnITR1NotApplicable = False And dbllOLCFWD = 0 Then
                                                    cboReturn.Text = "ITR-1"
                                                    If dblTDSCarriedFWD > 0 Then
                                                        cboReturn.Text = "ITR-2"
                                                    End If
                                                Else
                                                    If dtIncomeHead.Rows(0).Item("CG").ToString <> "1" And dbllOLCFWD = 0 Then
                                                        cboReturn.Text = "ITR-2A"
                                                    Else
                                                        cboReturn.Text = "ITR-2"
                                                    End If

                                                End If

                                            Else
                                                ' With the flag already set, ITR-1 is skipped and
                                                ' only the ITR-2A/ITR-2 choice is made.
                                                If dtIncomeHead.Rows(0).Item("CG").ToString <> "1" And dbllOLCFWD = 0 Then
                                                    cboReturn.Text = "ITR-2A"
                                                Else
                                                    cboReturn.Text = "ITR-2"
                                                End If

                                            End If

                                            ' Shows the collected reasons as the combo's tooltip.
                                            Me.ToolTip1.SetToolTip(Me.cboReturn, strITRtoolTip)
                                    End Select
                                End If
                            End If
                    End Select

            End Select


        Catch ex As Exception
            ' Any failure in the delay, the queries or the row reads is logged with this method's
            ' name and reported; cboReturn keeps whatever text it had when the error happened.
            ClsError.LogException("frmTaxDetail - ITRApplicability()", ex)
            ClsError.ReportException(ex)
        End Try

    End Sub

End Class
