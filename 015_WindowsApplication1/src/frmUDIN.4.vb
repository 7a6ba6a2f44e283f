' Rebuilds the financial-particulars grid with a fresh set of labelled rows each time the
' certificate type changes. It first reads figures that several layouts share from the database:
' the summed WDV, plus current-year turnover and net-profit percentage from the Form 3CD tables
' for the current assessee and assessment year. It then picks a block by which of the two radio
' buttons is checked and, inside that block, a layout by the exact text of the selected
' certificate type. Each layout writes a locked label into column 1 and, where the code has a
' value, fills column 2 from those figures or from the form's shared state (PAN from dtAssessee,
' strFRN, and the built year strings). Value cells that are not filled are left empty for the user
' to type in.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.data.SqlClient
Imports System.Math
Imports System.Object
Imports BriteRex.Connect
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Printing

Partial Public Class frmUDIN
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every selection change, so it rebuilds the grid from scratch each time. It expects
    ''' intAssesseeNo, BriteRexMain.strAY, strFinancialYear, strAssesseeStatus, strFRN and
    ''' dtAssessee to already hold the current assessee's data, and it reuses the shared StrSql
    ''' field for each query it sends.
    ''' </summary>
    Private Sub cboCetificateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCetificateType.SelectedIndexChanged
        Dim WDV As Double
        Dim dtTable As DataTable
        Dim OS_AY As String
        Dim OS_FY As String
        Dim Turnover As Double
        Dim ProfitPercent As Double

        ' Setting the row count to zero first drops the previous layout's labels and values before
        ' the matching case sets its own row count. If neither radio button is checked, or the
        ' audit block finds no matching text, the grid stays empty.
        sprFinParticulars_Sheet1.RowCount = 0

        ' Builds a year range from the first four characters of strAY: "1234" becomes "1234-1235".
        ' Val reads only a leading number, so non-numeric text such as "abcd" gives 0 and the
        ' result becomes "abcd-1".
        OS_AY = Strings.Left(BriteRexMain.strAY, 4).ToString + "-" + (Val(Strings.Left(BriteRexMain.strAY, 4)) + 1).ToString
        ' Builds the same kind of range from the financial year, for the layouts that show a
        ' financial year instead of an assessment year.
        OS_FY = Strings.Left(BriteRexMain.strFinancialYear, 4).ToString + "-" + (Val(Strings.Left(BriteRexMain.strFinancialYear, 4)) + 1).ToString

        ' Sums WDV over every depreciation row for this assessee and assessment year. The one
        ' total feeds both the GST block's "WDV of Fixed Assets" row and the statutory-audit "Net
        ' Block" row.
        StrSql = "select sum(WDV) as WDV from Form3CDDepreciationMain Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & BriteRexMain.strAY & "'"
        ' Val takes the leading number of the returned text, so a result with no leading digits
        ' becomes 0 instead of raising a conversion error.
        WDV = Val(GetSqlvalue(StrSql, Nothing).ToString)

        ' Reads the current-year turnover and net-profit ratio that the Form 3CD data holds for
        ' the same assessee and assessment year.
        StrSql = "select txtCYTurnover,txtCYNetProfit,txtCYNetProfitPercent from Form3CDMain Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & BriteRexMain.strAY & "'"
        dtTable = GetTable(StrSql)
        ' If no row matches, Turnover and ProfitPercent keep their default of 0 and the layouts
        ' show 0. If several rows match, only row 0 is read.
        If dtTable.Rows.Count > 0 Then
            Turnover = Val(dtTable.Rows(0)("txtCYTurnover").ToString)
            ProfitPercent = Val(dtTable.Rows(0)("txtCYNetProfitPercent").ToString)
        End If
        ' The table is released once the two numbers have been copied into locals; nothing below
        ' reads it again.
        dtTable.Dispose()

        ' The GST and tax-report layouts. This block and the audit block below are separate If
        ' statements, each tested on its own; this one is evaluated first.
        If rdoGST.Checked = True Then

            Select Case cboCetificateType.Text
                ' These tax-report forms share one layout. Six rows are allocated but only rows 0
                ' to 4 are filled, so row 5 stays blank.
                Case "Form 3CB - Section 44AB(a)", "Form 3CB - Section 44AB(b)", "Form 3CB - Section 44AB(c)", "Form 3CB - Section 44AB(d)", "Form 3CB - Section 44AB(e)", "Form 3CA - 3rd proviso to Section 44AB"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Total Turnover as per Form 3CD"
                    ' This code locks only the label cell in column 1; the value cells in column 2
                    ' keep whatever locking the sheet gives them by default.
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    ' Assigning the Double to Text converts it with the current culture's number
                    ' format. For example, 1500.5 shows as "1500.5" where the culture uses a dot
                    ' as the decimal separator.
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = Turnover

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "Net Profit/ Turnover (ratio) as per Form 3CD"
                    ' The stored ratio is shown as it is; it is not recomputed from turnover and
                    ' net profit.
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = ProfitPercent
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "WDV of Fixed Assets"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(2, 2).Text = WDV

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Assessment Year"
                    sprFinParticulars_Sheet1.Cells(3, 2).Text = OS_AY
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    ' The PAN lookup reads row 0 of dtAssessee, so that table must hold at least
                    ' one row here and in every other layout that shows a PAN, or the row indexer
                    ' throws.
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                ' GST annual reconciliation layout. Rows 0, 1 and 4 get labels only, so both
                ' turnover figures and the GSTIN are typed in by the user; only the financial year
                ' and FRN are filled in.
                Case "Form GST 9C - Section 35(5) of CGST, 2017 - Form GST 9C"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Turnover (incl. exports) as per Audited Financial Statements under Clause 5 (A) of Form 9C"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "Turnover as declared in Annual Return (GSTR9) under Clause 5 (Q) of Form 9C"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(2, 2).Text = OS_FY
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(3, 2).Text = strFRN
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "GSTIN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                ' Rows 0 and 1 carry the same label, giving two separate entry rows. As in the 9C
                ' layout, only the year and FRN are filled in and the GSTIN row is left for input.
                Case "Form ADT-04 - Section 66(1) of CGST, 2017 - Form ADT-04"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Short payment of Tax as per Form ADT-04"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "Short payment of Tax as per Form ADT-04"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(2, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(3, 2).Text = strFRN

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "GSTIN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                ' Only three of the six allocated rows get labels; rows 3 to 5 stay blank.
                Case "Other Report under CGST, Act 2017"
                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = strFRN

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "GSTIN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True
                ' Unlike the CGST layouts, this one shows the assessment-year range rather than
                ' the financial year.
                Case "VAT Audit"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Assessment Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_AY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = strFRN

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "GSTIN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True
                ' Reached by any other certificate text while the GST radio button is checked. Row
                ' 2 is skipped, so the PAN lands in row 3 below an empty row, and rows 4 and 5
                ' stay blank.
                Case Else
                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Assessment Year"
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_AY
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = strFRN

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "PAN of the Assessee / Auditee"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(3, 2).Text = dtAssessee.Rows(0)("PAN").ToString
            End Select
        End If

        ' Assurance and audit layouts. Capital is looked up before the Select Case because the
        ' table it comes from depends on the assessee's constitution, not on the certificate type.
        If rdoAuditAssurance.Checked = True Then
            ' Declared inside this block, so it exists only here and starts at 0 if a query yields
            ' no number.
            Dim Capital As Double

            ' Or evaluates both comparisons. A match on either sends the lookup to the
            ' proprietor-capital sum in the individual/HUF balance-sheet table.
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                StrSql = "select sum(PropritorCapital) as PropritorCapital  from  FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
                Capital = Val(GetSqlvalue(StrSql, Nothing).ToString)
            ElseIf strAssesseeStatus.Contains("Company") Then
                ' Capital here is the paid-up plus subscribed amounts. In SQL, if either SUM is
                ' NULL (no rows, or only NULL values), the whole expression is NULL.
                StrSql = "select (SUM(issuedsubscribepaidup)+ SUM(Subscribed)) AS Subscribed  FROM FinBSCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFinancialYear.ToString & "'"
                Capital = Val(GetSqlvalue(StrSql, Nothing).ToString)
            Else
                StrSql = " SELECT SUM(PartenerCapital) AS PartenerCapital FROM FinBSFirm Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFinancialYear.ToString & "'"
                Capital = Val(GetSqlvalue(StrSql, Nothing).ToString)
            End If

            ' In every case below, rows 0 and 1 are financial year and PAN, and FRN sits in the
            ' last row (index RowCount - 1). Case labels must match the combo box text character
            ' for character. Text that matches no case leaves zero rows, because there is no Case
            ' Else.
            Select Case cboCetificateType.Text
                ' The only layout that uses Capital. It also reuses the Form 3CD turnover and
                ' shows the WDV sum as the net block, so all six value cells are filled in.
                Case "Statutory Audit - Corporate", "Statutory Audit - Non Corporate", "Statutory Audit - Branch", "Independent Financial Audit"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Gross Turnover/Gross Receipt"
                    sprFinParticulars_Sheet1.Cells(2, 2).Text = Turnover
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Shareholder Fund/Owners Fund"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(3, 2).Text = Capital

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Net Block of Property, Plant & Equipment"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = WDV

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' Five rows. The two observation rows share a label and are left for the user to
                ' fill.
                Case "Forensic Audit"

                    sprFinParticulars_Sheet1.RowCount = 5

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Observation & its impact"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Observation & its impact"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = strFRN
                ' The cash-balance row and the two comment rows have no value filled in.
                Case "Concurrent Audit", "Audit of Capital Market Intermediaries", "Audit of Financial Intermediaries", "Internal Audit"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Cash and Cash Equivalent"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' The units figure and both comment rows are typed in by the user.
                Case "Energy Audit"
                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Units Generated/Consumed"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' Reuses the Form 3CD turnover as the gross figure, so row 2 is filled in and only
                ' the two comment rows stay empty.
                Case "Income / Receipt and Payment / Expenditure Audit"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Gross Turnover/Gross Receipt / Gross Income"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(2, 2).Text = Turnover

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' Both audit types share this five-row layout, which has two blank comment rows.
                Case "Propriety Audit", "Compliance Audit"

                    sprFinParticulars_Sheet1.RowCount = 5

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = strFRN

                ' Three entry rows sit between PAN and FRN: water use, recycled waste and a
                ' comment.
                Case "Environment Audit"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Water consumption"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Qty/value of recycled/reutilised waste"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' Same five-row shape as the forensic layout, with two observation rows for input.
                Case "Information System Audit"
                    sprFinParticulars_Sheet1.RowCount = 5

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Observation & its impact"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Observation & its impact"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = strFRN

                ' The nature, quantity and value of stock are all left for the user to enter.
                Case "Stock Audit"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Nature of stock"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Qty of Stock"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Value of Stock"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' Five rows in all; the valuation total and the method are entry rows.
                Case "Valuation Reports"

                    sprFinParticulars_Sheet1.RowCount = 5

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Final total value as per report"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Method use for valuation"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = strFRN

                ' The resolution-plan amount and the two comment rows are entry rows.
                Case "Insolvency Services"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Amount approved in Resolution Plan"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' Three fund and asset figures are entry rows between PAN and FRN.
                Case "Audit of various Government Schemes"

                    sprFinParticulars_Sheet1.RowCount = 6

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Total Fund Utilised"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Unutilised Fund"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "Asset value"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(5, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(5, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(5, 2).Text = strFRN

                ' The label "Quaterly" must stay spelled exactly as the combo box item reads, or
                ' this case never matches.
                Case "Quaterly Review Reports", "Limited Review Reports"

                    sprFinParticulars_Sheet1.RowCount = 5

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY

                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Cash and Cash Equivalent"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(4, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(4, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(4, 2).Text = strFRN

                ' The smallest layout: four rows, with a single comment row between PAN and FRN.
                Case "Any Other Audit not covered above"

                    sprFinParticulars_Sheet1.RowCount = 4

                    sprFinParticulars_Sheet1.Cells(0, 1).Text = "Financial Year"
                    sprFinParticulars_Sheet1.Cells(0, 2).Text = OS_FY
                    sprFinParticulars_Sheet1.Cells(0, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 1).Text = "PAN of the Assessee"
                    sprFinParticulars_Sheet1.Cells(1, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(1, 2).Text = dtAssessee.Rows(0)("PAN").ToString

                    sprFinParticulars_Sheet1.Cells(2, 1).Text = "Any Comment/ Recommendation/ Adverse Comment"
                    sprFinParticulars_Sheet1.Cells(2, 1).Locked = True

                    sprFinParticulars_Sheet1.Cells(3, 1).Text = "FRN"
                    sprFinParticulars_Sheet1.Cells(3, 1).Locked = True
                    sprFinParticulars_Sheet1.Cells(3, 2).Text = strFRN
            End Select

        End If

    End Sub

End Class
