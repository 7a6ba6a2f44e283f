' Keeps a business's stored and on-screen detail rows consistent. A delete routine removes rows
' for the current assessee and assessment year from either the SQL Server or the MySQL connection,
' depending on blnIsMySql. A partner-lookup routine fills a partner grid row from AssesseeInfo by
' PAN and uses PartnerPANStatus to map the stored status onto the grid's categories. Both
' partner-grid change events call CalculatePartnerIncome. It recomputes the edited row's amounts
' from the active row of sprFirmSalInt and then re-totals every non-empty partner row into the
' summary text boxes.
Imports FarPoint.Win.Spread

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes one numbered row and closes the gap so serial numbers stay contiguous. For example,
    ''' with rows 1,2,3,4 and BussSrNo = 2, row 2 is deleted and rows 3 and 4 become 2 and 3. The
    ''' delete must run before the renumbering UPDATE. Otherwise row 3 would already be 2 and would
    ''' be deleted with the original.
    ''' </summary>
    Private Sub DeleteAndSetNewBussSrNo(ByVal TableName As String, ByVal BussSrNo As Integer)

        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()

            Dim scmd As SqlClient.SqlCommand
            Dim ColumnName As String
            ' BusinessProfessionDetails numbers its rows in SrNo, and every other table uses
            ' BussSrNo. TableName and the numbers are concatenated into the SQL, and only the year
            ' is passed as a parameter.
            If TableName = "BusinessProfessionDetails" Then ColumnName = "SrNo" Else ColumnName = "BussSrNo"

            ' When blnCommanAddLess is False, rows numbered 0 are deleted together with the target
            ' row. The renumbering below touches only numbers greater than BussSrNo, so 0-numbered
            ' rows are never shifted.
            If blnCommanAddLess = True Then
                strSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = @AY AND " & ColumnName & " = " & BussSrNo.ToString()
                scmd = New SqlClient.SqlCommand(strSql, cnTPIT)
                ' A Nothing year is sent as an empty string, so the parameter always has a value.
                scmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                scmd.ExecuteNonQuery()
            Else
                strSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = @AY AND " & ColumnName & " IN(" & BussSrNo.ToString() & ",0)"
                scmd = New SqlClient.SqlCommand(strSql, cnTPIT)
                scmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                scmd.ExecuteNonQuery()
            End If

            ' Decrements every later serial number by one for the same assessee and year. Rows
            ' numbered below BussSrNo keep their numbers.
            strSql = "UPDATE " & TableName & " SET " & ColumnName & "=" & ColumnName & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = @AY AND " & ColumnName & " > " & BussSrNo.ToString()
            scmd = New SqlClient.SqlCommand(strSql, cnTPIT)
            scmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            scmd.ExecuteNonQuery()
        Else
            ' This MySQL branch mirrors the SQL Server branch above step for step. Edit both
            ' branches together.
            If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()

            Dim scmd As MySql.Data.MySqlClient.MySqlCommand
            Dim ColumnName As String
            If TableName = "BusinessProfessionDetails" Then ColumnName = "SrNo" Else ColumnName = "BussSrNo"

            If blnCommanAddLess = True Then
                strSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = @AY AND " & ColumnName & " = " & BussSrNo.ToString()
                scmd = New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
                scmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                scmd.ExecuteNonQuery()
            Else
                strSql = "DELETE FROM " & TableName & " WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = @AY AND " & ColumnName & " IN(" & BussSrNo.ToString() & ",0)"
                scmd = New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
                scmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                scmd.ExecuteNonQuery()
            End If

            strSql = "UPDATE " & TableName & " SET " & ColumnName & "=" & ColumnName & "- 1  WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = @AY AND " & ColumnName & " > " & BussSrNo.ToString()
            scmd = New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
            scmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            scmd.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the partner entered in column 0 as "name-part | PAN" and fills that grid row from
    ''' the partner's own AssesseeInfo record.
    ''' </summary>
    Private Sub LoadSelectedPartnerDetails(ByVal intRow As Integer)

        Dim PartnerAddress, PartnerPAN, PartnerNamePAN As String
        PartnerNamePAN = sprPartnersDetails_Sheet1.Cells(intRow, 0).Text
        ' Without a "|", PartnerPAN stays Nothing and is queried as an empty string. Any split
        ' happens only when the separator exists, so index 1 is always present.
        If PartnerNamePAN.Contains("|") = True Then
            PartnerAddress = Trim(Split(PartnerNamePAN, "|")(0))
            PartnerPAN = Trim(Split(PartnerNamePAN, "|")(1))
        End If

        If blnIsMySql = False Then
            strSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim pmscmd As New SqlClient.SqlCommand(strSql, cnTPIT)
            pmscmd.Parameters.AddWithValue("@PAN", If(PartnerPAN, ""))
            Dim myReader As SqlClient.SqlDataReader = pmscmd.ExecuteReader
            ' Only the first matching record is read, and the row is left untouched when the PAN
            ' has no record.
            If myReader.HasRows Then
                myReader.Read()
                ' Column 0 is overwritten with just the text before the "|", and the PAN moves
                ' into column 1.
                sprPartnersDetails_Sheet1.Cells(intRow, 0).Text = PartnerAddress
                sprPartnersDetails_Sheet1.Cells(intRow, 1).Text = PartnerPAN
                ' The address parts are joined with single spaces and only the outer ends are
                ' trimmed. An empty middle part therefore leaves a double space, as in "12  Main
                ' Road".
                sprPartnersDetails_Sheet1.Cells(intRow, 10).Text = Trim(myReader.Item("PAFlat").ToString() & " " & myReader.Item("PAPremises").ToString() & " " & myReader.Item("PARoad").ToString() & " " & myReader.Item("PAArea").ToString() & " " & myReader.Item("PATown").ToString())
                sprPartnersDetails_Sheet1.Cells(intRow, 11).Text = myReader.Item("PADistrict").ToString()
                sprPartnersDetails_Sheet1.Cells(intRow, 12).Text = myReader.Item("PAState").ToString()
                sprPartnersDetails_Sheet1.Cells(intRow, 13).Text = myReader.Item("PAPin").ToString()
                sprPartnersDetails_Sheet1.Cells(intRow, 14).Text = PartnerPANStatus(myReader.Item("status").ToString())
                sprPartnersDetails_Sheet1.Cells(intRow, 18).Text = myReader.Item("AadharNo").ToString()
            End If
            myReader.Close()
        Else
            ' Same query and cell layout as the SQL Server branch, run on the MySQL connection.
            strSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim pmscmd As New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
            pmscmd.Parameters.AddWithValue("@PAN", If(PartnerPAN, ""))
            Dim myReader As MySql.Data.MySqlClient.MySqlDataReader = pmscmd.ExecuteReader
            If myReader.HasRows Then
                myReader.Read()
                sprPartnersDetails_Sheet1.Cells(intRow, 0).Text = PartnerAddress
                sprPartnersDetails_Sheet1.Cells(intRow, 1).Text = PartnerPAN
                sprPartnersDetails_Sheet1.Cells(intRow, 10).Text = Trim(myReader.Item("PAFlat").ToString() & " " & myReader.Item("PAPremises").ToString() & " " & myReader.Item("PARoad").ToString() & " " & myReader.Item("PAArea").ToString() & " " & myReader.Item("PATown").ToString())
                sprPartnersDetails_Sheet1.Cells(intRow, 11).Text = myReader.Item("PADistrict").ToString()
                sprPartnersDetails_Sheet1.Cells(intRow, 12).Text = myReader.Item("PAState").ToString()
                sprPartnersDetails_Sheet1.Cells(intRow, 13).Text = myReader.Item("PAPin").ToString()
                sprPartnersDetails_Sheet1.Cells(intRow, 14).Text = PartnerPANStatus(myReader.Item("status").ToString())
                sprPartnersDetails_Sheet1.Cells(intRow, 18).Text = myReader.Item("AadharNo").ToString()
            End If
            myReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Maps an AssesseeInfo status onto the category text used in partner column 14. For example,
    ''' "Private Company" becomes "Domestic_Company", "Individual" becomes empty, and any unlisted
    ''' status passes through unchanged.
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
    ''' Recomputes derived amounts for the edited row only, then rebuilds the totals from all rows.
    ''' The firm-level figures come from whichever row of sprFirmSalInt is active.
    ''' </summary>
    Private Sub CalculatePartnerIncome(ByVal Row As Integer)
        If chkAutoCalcPartnerDetail.Checked = True Then
            ' Profit share = column 2 ratio × (firm column 4 − firm column 5), rounded to whole
            ' units. For example, 0.25 × (100000 − 20000) = 20000. Math.Round with 0 digits rounds
            ' midpoints to even.
            sprPartnersDetails_Sheet1.Cells(Row, 3).Value = Math.Round(Val(sprPartnersDetails_Sheet1.Cells(Row, 2).Value) * (Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 4).Value) - Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 5).Value)), 0)
            ' Column 5 = column 4 ratio × firm column 3, and column 6 = column 4 ratio × firm
            ' column 5. Both are floored at 0 when a negative firm figure would make them
            ' negative.
            sprPartnersDetails_Sheet1.Cells(Row, 5).Value = Math.Round(Val(sprPartnersDetails_Sheet1.Cells(Row, 4).Value) * Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 3).Value), 0)
            If Val(sprPartnersDetails_Sheet1.Cells(Row, 5).Value) < 0 Then sprPartnersDetails_Sheet1.Cells(Row, 5).Value = 0
            sprPartnersDetails_Sheet1.Cells(Row, 6).Value = Math.Round(Val(sprPartnersDetails_Sheet1.Cells(Row, 4).Value) * Val(sprFirmSalInt_Sheet1.Cells(sprFirmSalInt_Sheet1.ActiveRowIndex, 5).Value), 0)
            If Val(sprPartnersDetails_Sheet1.Cells(Row, 6).Value) < 0 Then sprPartnersDetails_Sheet1.Cells(Row, 6).Value = 0
        End If
        ' The boxes are cleared first because Val("") is 0, so each sum below starts from zero
        ' instead of adding to the previous total.
        txtProfitRatio.Text = "" : txtProfit.Text = "" : txtSalaryRatio.Text = "" : txtSalaryAllowable.Text = "" : txtInterest.Text = "" : txtCapitalBalance.Text = "" : txtSalaryPaid.Text = ""
        ' When retired partners are excluded, rows whose column 16 begins with "Retired" add
        ' nothing to any total.
        If chkRetiredPartner.Checked = True Then
            For intRow As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                If sprPartnersDetails_Sheet1.Cells(intRow, 16).Text.StartsWith("Retired") = False Then
                    ' Ratios are stored as fractions and shown as percentages. For example, two
                    ' partners at 0.25 and 0.75 give 100.
                    txtProfitRatio.Text = Val(txtProfitRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(intRow, 2).Value) * 100)
                    txtProfit.Text = Val(txtProfit.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 3).Value)
                    txtSalaryRatio.Text = Val(txtSalaryRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(intRow, 4).Value) * 100)
                    txtSalaryPaid.Text = Val(txtSalaryPaid.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 5).Value)
                    txtSalaryAllowable.Text = Val(txtSalaryAllowable.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 6).Value)
                    txtInterest.Text = Val(txtInterest.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 7).Value)
                    txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 8).Value)
                End If
            Next
        Else
            ' Same sums as above over every non-empty row, retired or not.
            For intRow As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                txtProfitRatio.Text = Val(txtProfitRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(intRow, 2).Value) * 100)
                txtProfit.Text = Val(txtProfit.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 3).Value)
                txtSalaryRatio.Text = Val(txtSalaryRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(intRow, 4).Value) * 100)
                txtSalaryPaid.Text = Val(txtSalaryPaid.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 5).Value)
                txtSalaryAllowable.Text = Val(txtSalaryAllowable.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 6).Value)
                txtInterest.Text = Val(txtInterest.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 7).Value)
                txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprPartnersDetails_Sheet1.Cells(intRow, 8).Value)
            Next
        End If

    End Sub

    ''' <summary>
    ''' A committed cell change and a live edit both trigger the recalculation, so the totals follow
    ''' typing as well as the final value.
    ''' </summary>
    Private Sub sprPartnersDetails_Change(sender As Object, e As ChangeEventArgs) Handles sprPartnersDetails.Change
        CalculatePartnerIncome(e.Row)
    End Sub

    Private Sub sprPartnersDetails_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprPartnersDetails.EditChange
        CalculatePartnerIncome(e.Row)
    End Sub
End Class
