' Saves the house-property section of an income tax return form to MySQL for one assessee and
' assessment year. SaveHouseProperty chooses the source form from the return type text. For each
' form it first deletes the rows keyed by the assessee number and the shared strAY value, then
' inserts fresh ones, so saving twice replaces the data rather than duplicating it. The ITR1 and
' ITR4 forms write one fixed property from text boxes. The ITR2 and ITR3 forms write one row per
' spreadsheet column, then rebuild the co-owner and tenant tables from two further grids, through
' the shared cnTPITMysql connection, the shared strsql field, RunSql, GetTable and UpdateDataSet.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Dispatches on ITRName as text: "1" and "4" read single-property text boxes, "2" and "3" read
    ''' grids, and any other value writes nothing. lnAssNo and strAY together key every delete and
    ''' insert, so strAY must already hold the year before this is called. Deletes and inserts are
    ''' separate statements and no transaction is opened here, so an exception after a delete leaves
    ''' that table with no rows for this assessee and year.
    ''' </summary>
    Private Sub SaveHouseProperty(ByVal ITRName As String, ByVal lnAssNo As Long)
        Select Case ITRName
            Case "1"
                ' Val turns blank or non-numeric text into 0, so an empty income box exits before
                ' any delete and leaves earlier saved rows as they were. Text such as "12500abc"
                ' reads as 12500 and passes the check.
                If Val(frmITR1.txtHouseIncome.Text) = 0 Then Exit Sub
                ' Clearing first means this branch leaves exactly one HPStandard row for the
                ' assessee and year once the insert below succeeds.
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "insert into HPStandard " & _
                        "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)" & _
                        "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                ' Parsed as (State = Open) = False, so Open is called only when the connection is
                ' not already open, which the command below needs.
                If cnTPITMysql.State = ConnectionState.Open = False Then
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                ' A single-property return always gets serial number 1 and property type "House".
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.Parameters.AddWithValue("PropertyType", "House")
                ' The two percent columns act as opposite 0/1 flags: "Yes" in the combo marks the
                ' property let out, and any other text, blank included, marks it self-occupied.
                If frmITR1.cboHPType.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("PercentLetOut", 1)
                    cmd.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmd.Parameters.AddWithValue("PercentLetOut", 0)
                    cmd.Parameters.AddWithValue("PercentSO", 1)
                End If

                ' Each amount is stored as the Double returned by Val, so a blank box stores 0.
                cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1.txtHPRent.Text))
                cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR1.txtHPMuncipal.Text))
                cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR1.txtHPAnnu.Text))
                cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR1.txtHP30.Text))
                cmd.Parameters.AddWithValue("Interest", Val(frmITR1.txtHpInterest.Text))
                cmd.Parameters.AddWithValue("HPInc", Val(frmITR1.txtHouseIncome.Text))
                ' Runs directly on cnTPITMysql; if it throws, the old HPStandard row has already
                ' been deleted above.
                cmd.ExecuteNonQuery()
                ' HPOtherDetail is replaced the same way, with a single row whose NoProperty is
                ' the text '1'.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)
            Case "4"
                ' Same sequence as the ITR1 branch, reading the controls of the same names on
                ' frmITR4.
                If Val(frmITR4.txtHouseIncome.Text) = 0 Then Exit Sub
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "insert into HPStandard " & _
                        "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)" & _
                        "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                If cnTPITMysql.State = ConnectionState.Open = False Then
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.Parameters.AddWithValue("PropertyType", "House")
                If frmITR4.cboHPType.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("PercentLetOut", 1)
                    cmd.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmd.Parameters.AddWithValue("PercentLetOut", 0)
                    cmd.Parameters.AddWithValue("PercentSO", 1)
                End If
                cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR4.txtHPRent.Text))
                cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR4.txtHPMuncipal.Text))
                cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR4.txtHPAnnu.Text))
                cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR4.txtHP30.Text))
                cmd.Parameters.AddWithValue("Interest", Val(frmITR4.txtHpInterest.Text))
                cmd.Parameters.AddWithValue("HPInc", Val(frmITR4.txtHouseIncome.Text))
                cmd.ExecuteNonQuery()
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)
            Case "2"
                ' The gate uses the total income box, not the grid, so grid contents are never
                ' saved while that total is zero or blank.
                If Val(frmITR2.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim k As Int16 = 0
                ' Each spreadsheet column from 1 onward holds one property, with its fields
                ' running down the rows; column 0 is never read. With NonEmptyColumnCount 3,
                ' columns 1 and 2 become rows with SrNo "1" and "2". A count of 0 or 1 inserts
                ' nothing, yet HPOtherDetail and the detail tables are still rebuilt below. Column
                ' indexes must fit the Int16 counter.
                For col As Int16 = 1 To (frmITR2.sprHouseProperty_Sheet1.NonEmptyColumnCount) - 1
                    strsql = "insert into HPStandard " & _
                            "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)" & _
                            "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If cnTPITMysql.State = ConnectionState.Open = False Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' SrNo is the column index, so serial numbers follow grid position rather than
                    ' a running count of saved properties.
                    cmd.Parameters.AddWithValue("SrNo", col.ToString())
                    cmd.Parameters.AddWithValue("Address", frmITR2.sprHouseProperty_Sheet1.Cells(0, col).Text)
                    cmd.Parameters.AddWithValue("City", frmITR2.sprHouseProperty_Sheet1.Cells(1, col).Text)
                    cmd.Parameters.AddWithValue("State", frmITR2.sprHouseProperty_Sheet1.Cells(2, col).Text)
                    cmd.Parameters.AddWithValue("Pin", frmITR2.sprHouseProperty_Sheet1.Cells(3, col).Text)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    ' The co-owned cell is compared with True and stored as the text "True" or
                    ' "False"; an empty cell compares as False.
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2.sprHouseProperty_Sheet1.Cells(4, col).Value = True, "True", "False"))
                    cmd.Parameters.AddWithValue("YourPercentage", frmITR2.sprHouseProperty_Sheet1.Cells(5, col).Text)
                    ' Row 6 must read exactly "Let Out" to set the let-out flag; any other text,
                    ' blank included, is saved as self-occupied.
                    If frmITR2.sprHouseProperty_Sheet1.Cells(6, col).Text = "Let Out" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If
                    ' Amounts come from fixed grid rows 9, 10, 11, 12, 15, 16 and 18, each through
                    ' Val; rows 7, 8, 13, 14 and 17 are not saved.
                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(9, col).Value))
                    cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR2.sprHouseProperty_Sheet1.Cells(10, col).Value))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR2.sprHouseProperty_Sheet1.Cells(11, col).Value))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(12, col).Value))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR2.sprHouseProperty_Sheet1.Cells(15, col).Value))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR2.sprHouseProperty_Sheet1.Cells(16, col).Value))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR2.sprHouseProperty_Sheet1.Cells(18, col).Value))
                    ' Executes once per column, so a failure part-way leaves the earlier columns
                    ' inserted and the later ones missing.
                    cmd.ExecuteNonQuery()
                    k = k + 1
                Next

                ' Written once after the loop, with NoProperty '1'.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)
                ' Co-owner rows are deleted before the select below, so that select returns an
                ' empty table whose columns supply the schema NewRow needs.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Dim dtTable As DataTable = GetTable(strsql)
                Dim dtRow As DataRow
                ' When the co-owner grid has no non-empty rows, UpdateDataSet is skipped and the
                ' table stays empty for this assessee and year after the delete.
                If frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    ' Each grid row becomes one record: column 0 links it to a property through
                    ' HPNo, columns 1 and 2 give the co-owner's name and PAN as text, and column 3
                    ' gives the share through Val, so a blank share stores 0.
                    For dtrows As Int16 = 0 To frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        dtRow = dtTable.NewRow()
                        dtRow("AssesseeNo") = lnAssNo.ToString
                        dtRow("AY") = strAY
                        dtRow("HPNo") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 0).Value)
                        dtRow("NameOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 1).Text
                        dtRow("PANOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 2).Text
                        dtRow("SharePercent") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 3).Value)
                        dtTable.Rows.Add(dtRow)
                    Next
                    ' Rows are only added to the in-memory table in the loop; UpdateDataSet
                    ' receives the same select text with that table and writes them in one call.
                    UpdateDataSet(strsql, dtTable)
                End If
                ' Tenant details follow the same pattern of delete, empty select and batch add,
                ' with HPNo, name and PAN from grid columns 0 to 2.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtTable = New DataTable
                dtTable = GetTable(strsql)
                ' An empty tenant grid skips UpdateDataSet, leaving no tenant rows after the
                ' delete.
                If frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For dtrows As Int16 = 0 To frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        dtRow = dtTable.NewRow()
                        dtRow("AssesseeNo") = lnAssNo.ToString
                        dtRow("AY") = strAY
                        dtRow("HPNo") = Val(frmITR2.sprTenantDetails_Sheet1.Cells(dtrows, 0).Value)
                        dtRow("NameOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(dtrows, 1).Text
                        dtRow("PANOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(dtrows, 2).Text
                        dtTable.Rows.Add(dtRow)
                    Next
                    UpdateDataSet(strsql, dtTable)
                End If
            Case "3"
                ' Mirrors the ITR2 branch step for step against the controls on frmITR3, including
                ' the grid row layout and the co-owner and tenant rebuild.
                If Val(frmITR3.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim k As Int16 = 0
                ' Same column-per-property layout as ITR2: columns 1 to NonEmptyColumnCount - 1,
                ' with SrNo taken from the column index.
                For col As Int16 = 1 To (frmITR3.sprHouseProperty_Sheet1.NonEmptyColumnCount) - 1
                    strsql = "insert into HPStandard " & _
                          "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)" & _
                          "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If cnTPITMysql.State = ConnectionState.Open = False Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", col.ToString())
                    cmd.Parameters.AddWithValue("Address", frmITR3.sprHouseProperty_Sheet1.Cells(0, col).Text)
                    cmd.Parameters.AddWithValue("City", frmITR3.sprHouseProperty_Sheet1.Cells(1, col).Text)
                    cmd.Parameters.AddWithValue("State", frmITR3.sprHouseProperty_Sheet1.Cells(2, col).Text)
                    cmd.Parameters.AddWithValue("Pin", frmITR3.sprHouseProperty_Sheet1.Cells(3, col).Text)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3.sprHouseProperty_Sheet1.Cells(4, col).Value = True, "True", "False"))
                    cmd.Parameters.AddWithValue("YourPercentage", frmITR3.sprHouseProperty_Sheet1.Cells(5, col).Text)
                    If frmITR3.sprHouseProperty_Sheet1.Cells(6, col).Text = "Let Out" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If
                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(9, col).Value))
                    cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR3.sprHouseProperty_Sheet1.Cells(10, col).Value))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR3.sprHouseProperty_Sheet1.Cells(11, col).Value))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(12, col).Value))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR3.sprHouseProperty_Sheet1.Cells(15, col).Value))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR3.sprHouseProperty_Sheet1.Cells(16, col).Value))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR3.sprHouseProperty_Sheet1.Cells(18, col).Value))
                    ' As in ITR2, each column is inserted on its own, so an exception stops the
                    ' loop with only the earlier columns saved.
                    cmd.ExecuteNonQuery()
                    k = k + 1
                Next

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)

                ' As in ITR2, deleting first makes the following select an empty, correctly shaped
                ' table for the new co-owner rows.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Dim dtTable As DataTable = GetTable(strsql)
                Dim dtRow As DataRow
                If frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    For dtrows As Int16 = 0 To frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        dtRow = dtTable.NewRow()
                        dtRow("AssesseeNo") = lnAssNo.ToString
                        dtRow("AY") = strAY
                        dtRow("HPNo") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 0).Value)
                        dtRow("NameOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 1).Text
                        dtRow("PANOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 2).Text
                        dtRow("SharePercent") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(dtrows, 3).Value)
                        dtTable.Rows.Add(dtRow)
                    Next
                    ' Only reached when the co-owner grid has at least one non-empty row; all of
                    ' its rows are written together here.
                    UpdateDataSet(strsql, dtTable)
                End If
                ' The tenant table is rebuilt the same way from frmITR3's tenant grid, with
                ' nothing written when that grid is empty.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtTable = New DataTable
                dtTable = GetTable(strsql)
                If frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For dtrows As Int16 = 0 To frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        dtRow = dtTable.NewRow()
                        dtRow("AssesseeNo") = lnAssNo.ToString
                        dtRow("AY") = strAY
                        dtRow("HPNo") = Val(frmITR3.sprTenantDetails_Sheet1.Cells(dtrows, 0).Value)
                        dtRow("NameOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(dtrows, 1).Text
                        dtRow("PANOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(dtrows, 2).Text
                        dtTable.Rows.Add(dtRow)
                    Next
                    UpdateDataSet(strsql, dtTable)
                End If
        End Select
    End Sub
End Class
