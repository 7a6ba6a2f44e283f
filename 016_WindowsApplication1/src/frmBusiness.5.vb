' Fills and totals the partner grid of the business form, and picks the caption for the net profit
' or loss line of the income report. When a partner row is chosen, its "name | PAN" text is split,
' and the PAN is used to look up address, status and Aadhaar details in AssesseeInfo. The lookup
' goes through either the SQL Server or the MySQL connection, chosen by blnIsMySql. Edits in the
' partner grid recompute that row's shares from the firm row currently active in sprFirmSalInt,
' then re-total every partner row into the summary text boxes. The report step maps the nature of
' business to trading or profession wording and adds one row when the net figure is non-zero.
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects column 0 of intRow to hold text such as "Name | PAN". When a record is found, column
    ''' 0 is rewritten with the name alone, column 1 with the PAN, and columns 10 to 14 and 18 from
    ''' the record. Both branches run the same query and fill the same columns; only the data
    ''' provider differs.
    ''' </summary>
    Private Sub LoadSelectedPartnerDetails(ByVal intRow As Integer)

        Dim strCellText As String
        Dim strName As String
        Dim strPAN As String

        strCellText = sprPartnersDetails_Sheet1.Cells(intRow, 0).Text

        ' Only the first two pieces of the split are used. Text without "|" leaves both variables
        ' unset, and the PAN parameter then falls back to an empty string.
        If strCellText.Contains("|") Then
            strName = Trim(Split(strCellText, "|")(0))
            strPAN = Trim(Split(strCellText, "|")(1))
        End If

        If Not blnIsMySql Then
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"

            ' The shared connection is opened only if it is not already open, and this method
            ' leaves it open afterwards.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If

            Dim cmd As SqlCommand
            Dim dbRead As SqlDataReader
            cmd = New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@PAN", If(strPAN, ""))
            dbRead = cmd.ExecuteReader()

            ' Only the first matching record is read. If nothing matches, the grid row keeps
            ' whatever it already held.
            If dbRead.HasRows Then
                dbRead.Read()

                sprPartnersDetails_Sheet1.Cells(intRow, 0).Text = strName
                sprPartnersDetails_Sheet1.Cells(intRow, 1).Text = strPAN
                ' Joins flat, premises, road, area and town with single spaces. Trim strips only
                ' the outer spaces, so an empty middle part leaves a double space, e.g. "12  MG
                ' Road".
                sprPartnersDetails_Sheet1.Cells(intRow, 10).Text = Trim((dbRead.Item("PAFlat").ToString & " " & dbRead.Item("PAPremises").ToString & " " & dbRead.Item("PARoad").ToString & " " & dbRead.Item("PAArea").ToString & " " & dbRead.Item("PATown").ToString))
                sprPartnersDetails_Sheet1.Cells(intRow, 11).Text = dbRead.Item("PADistrict").ToString
                sprPartnersDetails_Sheet1.Cells(intRow, 12).Text = dbRead.Item("PAState").ToString
                sprPartnersDetails_Sheet1.Cells(intRow, 13).Text = dbRead.Item("PAPin").ToString
                ' The raw status is passed through PartnerPANStatus before display, so column 14
                ' holds the grouped category rather than the stored status text.
                sprPartnersDetails_Sheet1.Cells(intRow, 14).Text = PartnerPANStatus(dbRead.Item("status").ToString)
                sprPartnersDetails_Sheet1.Cells(intRow, 18).Text = dbRead.Item("AadharNo").ToString


            End If

            ' The reader must be closed before another command can run on the same SqlClient
            ' connection.
            dbRead.Close()
        Else
            ' Same query and column mapping as the SQL Server branch, run through the MySQL
            ' connector, which also accepts @-named parameters.
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"

            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If

            Dim cmd As MySql.Data.MySqlClient.MySqlCommand
            Dim dbRead As MySql.Data.MySqlClient.MySqlDataReader
            cmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@PAN", If(strPAN, ""))
            dbRead = cmd.ExecuteReader()

            If dbRead.HasRows Then
                dbRead.Read()

                sprPartnersDetails_Sheet1.Cells(intRow, 0).Text = strName
                sprPartnersDetails_Sheet1.Cells(intRow, 1).Text = strPAN
                sprPartnersDetails_Sheet1.Cells(intRow, 10).Text = Trim((dbRead.Item("PAFlat").ToString & " " & dbRead.Item("PAPremises").ToString & " " & dbRead.Item("PARoad").ToString & " " & dbRead.Item("PAArea").ToString & " " & dbRead.Item("PATown").ToString))
                sprPartnersDetails_Sheet1.Cells(intRow, 11).Text = dbRead.Item("PADistrict").ToString
                sprPartnersDetails_Sheet1.Cells(intRow, 12).Text = dbRead.Item("PAState").ToString
                sprPartnersDetails_Sheet1.Cells(intRow, 13).Text = dbRead.Item("PAPin").ToString
                sprPartnersDetails_Sheet1.Cells(intRow, 14).Text = PartnerPANStatus(dbRead.Item("status").ToString)
                sprPartnersDetails_Sheet1.Cells(intRow, 18).Text = dbRead.Item("AadharNo").ToString


            End If

            dbRead.Close()
        End If

    End Sub


    ''' <summary>
    ''' Maps an assessee status from AssesseeInfo to the category text shown in column 14. Several
    ''' statuses collapse to one value: "Private Company" gives "Domestic_Company", and "Individual"
    ''' gives an empty string. Any status not listed passes through unchanged.
    ''' </summary>
    Private Function PartnerPANStatus(ByVal strPst As String) As String
        Select Case strPst
            Case "Individual"
                Return ""
            Case "Firm", "Professional Firm", "Unregistered Firm"
                Return "Firm"
            Case "AOP", "BOI"
                Return "AOP_BOI"
            Case "AOP(Trust)", "Trust/Institution Regd u/s 12A"
                Return "Trust"
            Case "Co-operative Bank", "Co-operative Society", "Society Regd under Societies Regd Act"
                Return "Co-operative Society"
            Case "Public Company", "Private Company"
                Return "Domestic_Company"
            Case "Local Authority"
                Return "Local_Authority"
            Case "Foreign Company"
                Return "Foreign_Company"
            Case Else
                Return strPst
        End Select
    End Function


    ''' <summary>
    ''' With auto-calculation on, uses the active row of sprFirmSalInt. Column 2 of the partner row
    ''' is a profit ratio applied to (firm column 4 − firm column 5). Column 4 is a salary ratio
    ''' applied to firm column 3 for salary paid and to firm column 5 for salary allowable. E.g.
    ''' ratio 0.25, firm column 4 = 400000, column 5 = 100000 gives 75000 in column 3.
    ''' </summary>
    Private Sub CalculatePartnerIncome(ByVal Row As Integer)
        If chkAutoCalcPartnerDetail.Checked Then
            sprPartnersDetails_Sheet1.Cells(Row, 3).Value = Math.Round(Val(sprPartnersDetails_Sheet1.Cells(Row, 2).Value) * (Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 4).Value) - Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 5).Value)), 0)
            sprPartnersDetails_Sheet1.Cells(Row, 5).Value = Math.Round(Val(sprPartnersDetails_Sheet1.Cells(Row, 4).Value) * Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 3).Value), 0)
            ' The salary columns 5 and 6 are clamped to zero when negative. Column 3 is not
            ' clamped, so a share of a loss stays negative.
            If Val(sprPartnersDetails_Sheet1.Cells(Row, 5).Value) < 0 Then
                sprPartnersDetails_Sheet1.Cells(Row, 5).Value = 0
            End If
            sprPartnersDetails_Sheet1.Cells(Row, 6).Value = Math.Round(Val(sprPartnersDetails_Sheet1.Cells(Row, 4).Value) * Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 5).Value), 0)
            If Val(sprPartnersDetails_Sheet1.Cells(Row, 6).Value) < 0 Then
                sprPartnersDetails_Sheet1.Cells(Row, 6).Value = 0
            End If
        End If
        ' The totals are cleared and rebuilt on every call, whether or not auto-calculation is on,
        ' so manually typed figures are summed as well. Val of an empty box is 0, which starts
        ' each sum at zero.
        txtProfitRatio.Text = ""
        txtProfit.Text = ""
        txtSalaryRatio.Text = ""
        txtSalaryAllowable.Text = ""
        txtInterest.Text = ""
        txtCapitalBalance.Text = ""
        txtSalaryPaid.Text = ""
        For intRow = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
            ' Ratios are multiplied by 100 so that fractions show as percentages; two partners at
            ' 0.5 each give 100. Empty cells read as 0 through Val and add nothing.
            txtProfitRatio.Text = Val(txtProfitRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(intRow, 2).Value) * 100)
            txtProfit.Text = Val(txtProfit.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 3).Value)
            txtSalaryRatio.Text = Val(txtSalaryRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(intRow, 4).Value) * 100)
            txtSalaryPaid.Text = Val(txtSalaryPaid.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 5).Value)
            txtSalaryAllowable.Text = Val(txtSalaryAllowable.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 6).Value)
            txtInterest.Text = Val(txtInterest.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 7).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 8).Value)
        Next
    End Sub

    ''' <summary>
    ''' Recalculates after a committed cell change, using the row that changed.
    ''' </summary>
    Private Sub sprPartnersDetails_Change(sender As Object, e As ChangeEventArgs)
        CalculatePartnerIncome(e.Row)
    End Sub

    ''' <summary>
    ''' Also recalculates during editing, so the row and the totals follow the value as it is being
    ''' typed.
    ''' </summary>
    Private Sub sprPartnersDetails_EditChange(sender As Object, e As EditorNotifyEventArgs)
        CalculatePartnerIncome(e.Row)
    End Sub

    ''' <summary>
    ''' Builds the caption for the net profit or loss line. It depends on the mapped business name,
    ''' whether the assessee status ends in "FIRM", the sign of NetProfitLoss, the multi-business
    ''' check box and the BookOfAccount value. The row is added only when the net figure is
    ''' non-zero.
    ''' </summary>
    Private Sub ReportAddNetProfitLossRows(ByRef dtReport As System.Data.DataTable, ByVal intIndex As Short)
        Dim strLabel As String
        'Calculate Net Profit/(Loss) if there is any Income/(Loss) from business

        StrSql = "SELECT Col2 FROM customize where Col1='" & Replace(NatureOfBusiness, "'", "''") & "'"
        ' The customize table may map the nature of business to one of the standard names listed
        ' below; an empty result falls back to NatureOfBusiness itself. Single quotes are doubled
        ' so that a name such as "Builder's Supply" stays a valid SQL literal.
        Dim strBusinessName As String = Connect.GetSqlvalue(StrSql, Nothing)
        strBusinessName = If(strBusinessName = "", NatureOfBusiness, strBusinessName)

        Select Case strBusinessName

            ' Trading, manufacturing and other business names get "P&L a/c" wording.
            Case "Retail Trading", "Wholesale Trading", "Retail & Wholesale Trading", "Manufacturing", "Manufacturing cum Trading", "Broker", "Civil Construction (Contractor)", "Plying & Hiring of Goods Carriage", "Money Lending", "Educational Institute,", "IT Services", "Trading in commodity derivatives(Not to be treated as speculative transation)", "Business"

                ' For firms, a ticked multi-business box gives "before Interest and Salary to
                ' Partners" wording; otherwise "after" is used. A NetProfitLoss of exactly 0 takes
                ' the profit branch.
                If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    If NetProfitLoss >= 0 Then
                        If chkFirmMultiBuss.Checked Then
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Profit as per estimated P&L a/c before Interest and Salary to Partners"
                            Else
                                strLabel = "   Profit as per P&L a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Profit as per estimated P&L a/c after Interest and Salary to Partners"
                            Else
                                strLabel = "   Profit as per P&L a/c after Interest and Salary to Partners"
                            End If
                        End If
                    Else
                        If chkFirmMultiBuss.Checked Then
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Loss as per estimated P&L a/c before Interest and Salary to Partners"
                            Else
                                strLabel = "   Loss as per P&L a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Loss as per estimated P&L a/c after Interest and Salary to Partners"
                            Else
                                strLabel = "   Loss as per P&L a/c after Interest and Salary to Partners"
                            End If
                        End If
                    End If
                Else
                    ' For non-firms without maintained books, the caption names the business
                    ' itself; with books, a generic Profit & Loss caption is used.
                    If NetProfitLoss >= 0 Then
                        If BookOfAccount = "Not-Maintained" Then
                            If LicenseUserId = "licensed.user@mail.example" Then
                                'Specific wording for one licensed user
                                strLabel = "   Income from " & NatureOfBusiness & " on estimated basis"
                            Else
                                strLabel = "   Income from " & NatureOfBusiness.ToString
                            End If
                        Else
                            strLabel = "   Net Profit as per Profit & Loss a/c"
                        End If
                    Else
                        If BookOfAccount = "Not-Maintained" Then
                            strLabel = "   Estimated Loss from " & NatureOfBusiness
                        Else
                            strLabel = "   Net Loss as per Profit & Loss a/c"
                        End If
                    End If
                End If

            ' Agency, speculation and professional names get "Income & Exp a/c" wording, following
            ' the same firm and non-firm branching as the trading case.
            Case "LIC Agent", "Agents of Govt. Bonds & Securities", "Speculation Business", "Chartered Accountant", "Lawyer", "Tax Practitioner", "Doctor", "Pathologists", "Engineer", "Architect", "Accountant", "Actor", "Artist", "Athlete", "Author", "Musician", "Playwright", "Sportman", "Singer", "Sculptor", "Profession"

                If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                    If NetProfitLoss >= 0 Then
                        If chkFirmMultiBuss.Checked Then
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Income as per estimated Income & Exp a/c before Interest and Salary to Partners"
                            Else
                                strLabel = "   Income as per Income & Exp a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Income as per estimated Income & Exp a/c after Interest and Salary to Partners"
                            Else
                                strLabel = "   Income as per Income & Exp a/c after Interest and Salary to Partners"
                            End If
                        End If
                    Else
                        If chkFirmMultiBuss.Checked Then
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Loss as per estimated Income & Exp a/c before Interest and Salary to Partners"
                            Else
                                strLabel = "   Loss as per Income & Exp a/c before Interest and Salary to Partners"
                            End If
                        Else
                            If BookOfAccount = "Not-Maintained" Then
                                strLabel = "   Loss as per estimated Income & Exp a/c after Interest and Salary to Partners"
                            Else
                                strLabel = "   Loss as per Income & Exp a/c after Interest and Salary to Partners"
                            End If
                        End If
                    End If
                Else
                    ' For non-firms without maintained books, the caption reads "profession of"
                    ' followed by the business name, e.g. "Income from profession of Doctor".
                    If NetProfitLoss >= 0 Then
                        If BookOfAccount = "Not-Maintained" Then
                            strLabel = "   Income from profession of " & NatureOfBusiness
                        Else
                            strLabel = "   Net Income as per Income & Expenditure a/c"
                        End If
                    Else
                        If BookOfAccount = "Not-Maintained" Then
                            strLabel = "   Estimated Loss from profession of " & NatureOfBusiness
                        Else
                            strLabel = "   Net Loss as per Income & Expenditure a/c"
                        End If
                    End If
                End If
        End Select

        ' An audited book adds the audit section to whichever caption was chosen, e.g. "...,
        ' Audited u/s 44AB" when AuditSection is "44AB".
        If BookOfAccount = "Audited" Then
            strLabel = strLabel & ", Audited u/s " & AuditSection
        End If

        ' A zero net figure adds no row, even though a caption has already been built.
        If NetProfitLoss <> 0 Then
            clsSTIncome.AddRow(strLabel, "", NetProfitLoss, "", "", "", "", "")
        End If
    End Sub


End Class
