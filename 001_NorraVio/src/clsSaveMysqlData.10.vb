' Saves the house-property part of a return from whichever entry form ITRName picks into MySQL
' tables, keyed by the assessee number and the year held in strAY. For that assessee and year,
' each branch first deletes the existing rows and then writes new ones, so saving again replaces
' the data instead of adding to it. Codes "1" and "4" write a single HPStandard row from text
' boxes. Codes "2" and "3" write one row per grid column, then rebuild the co-owner and tenant
' rows from two more grids. All branches share the class-level strsql string and the cnTPITMysql
' connection, and each writes one HPOtherDetail row.
Imports FarPoint.Win.Spread
Imports ElvaTec
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' ITRName chooses which form is read, and any value other than "1" to "4" changes nothing.
    ''' lnAssNo keys every row written. It is joined into the SQL text and also passed as a
    ''' parameter.
    ''' </summary>
    Private Sub SaveHouseProperty2020(ITRName As String, lnAssNo As Int64)
        Select Case ITRName
            Case "1"
                ' Val turns an empty or non-numeric box into 0, so a blank income exits here
                ' before the delete below. Any rows saved earlier for this assessee and year stay
                ' in place.
                If Val(frmITR1_20.txtHouseIncome.Text) = 0 Then Exit Sub
                ' Clearing this assessee's rows for the year first leaves the insert below as
                ' their only HPStandard row. Without the delete, each save would add another row
                ' with SrNo 1.
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "insert into HPStandard " _
                    & "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc" _
                    & ")" _
                    & "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc" _
                    & ")"
                ' The command runs directly on cnTPITMysql rather than through RunSql, so the
                ' connection is opened here if it is not already open.
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim MysqlCmd As New MySqlCommand(strsql, cnTPITMysql)
                With MysqlCmd
                    .Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    .Parameters.AddWithValue("AY", strAY)
                    ' These forms hold one property only, so the serial number is fixed at 1.
                    .Parameters.AddWithValue("SrNo", 1)
                    .Parameters.AddWithValue("PropertyType", "House")
                    .Parameters.AddWithValue("IsPropertyCoOwned", "False")
                    ' Only the exact text "Yes" sets the let-out flag. Any other choice, including
                    ' an empty box, sets PercentSO instead. The two columns hold 1 and 0 as flags,
                    ' not shares: "Yes" gives PercentLetOut 1 and PercentSO 0.
                    If frmITR1_20.cboHPType.Text = "Yes" Then
                        .Parameters.AddWithValue("PercentLetOut", 1)
                        .Parameters.AddWithValue("PercentSO", 0)
                    Else
                        .Parameters.AddWithValue("PercentLetOut", 0)
                        .Parameters.AddWithValue("PercentSO", 1)
                    End If
                    ' Every amount goes through Val, so an empty box is saved as 0 rather than
                    ' stopping the insert.
                    .Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1_20.txtHPRent.Text))
                    .Parameters.AddWithValue("MunicipalTax", Val(frmITR1_20.txtHPMuncipal.Text))
                    .Parameters.AddWithValue("NetAnnualValue", Val(frmITR1_20.txtHPAnnu.Text))
                    .Parameters.AddWithValue("AnnualValue24", Val(frmITR1_20.txtHP30.Text))
                    .Parameters.AddWithValue("Interest", Val(frmITR1_20.txtHpInterest.Text))
                    .Parameters.AddWithValue("HPInc", Val(frmITR1_20.txtHouseIncome.Text))
                    .ExecuteNonQuery()
                End With

                ' HPOtherDetail keeps one row per assessee and year and is replaced the same way
                ' as HPStandard. NoProperty is written as the text '1'.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)


            Case "4"
                ' Same steps as the "1" branch, reading the matching controls on frmITR4_20.
                If Val(frmITR4_20.txtHouseIncome.Text) = 0 Then Exit Sub
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "insert into HPStandard " _
                    & "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc" _
                    & ")" _
                    & "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc" _
                    & ")"
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim MysqlCmd As New MySqlCommand(strsql, cnTPITMysql)
                With MysqlCmd
                    .Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    .Parameters.AddWithValue("AY", strAY)
                    .Parameters.AddWithValue("SrNo", 1)
                    .Parameters.AddWithValue("PropertyType", "House")
                    .Parameters.AddWithValue("IsPropertyCoOwned", "False")
                    If frmITR4_20.cboHPType.Text = "Yes" Then
                        .Parameters.AddWithValue("PercentLetOut", 1)
                        .Parameters.AddWithValue("PercentSO", 0)
                    Else
                        .Parameters.AddWithValue("PercentLetOut", 0)
                        .Parameters.AddWithValue("PercentSO", 1)
                    End If
                    .Parameters.AddWithValue("AnnualLatableValue", Val(frmITR4_20.txtHPRent.Text))
                    .Parameters.AddWithValue("MunicipalTax", Val(frmITR4_20.txtHPMuncipal.Text))
                    .Parameters.AddWithValue("NetAnnualValue", Val(frmITR4_20.txtHPAnnu.Text))
                    .Parameters.AddWithValue("AnnualValue24", Val(frmITR4_20.txtHP30.Text))
                    .Parameters.AddWithValue("Interest", Val(frmITR4_20.txtHpInterest.Text))
                    .Parameters.AddWithValue("HPInc", Val(frmITR4_20.txtHouseIncome.Text))
                    .ExecuteNonQuery()
                End With

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)


            Case "2"
                ' Only the total income box is checked. If it reads 0, the grids are ignored and
                ' nothing for this assessee and year is deleted or rewritten, co-owner and tenant
                ' rows included.
                If Val(frmITR2.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim lnNoProperty As Short
                lnNoProperty = 0
                ' Each grid column from 1 onward is one property and each grid row is one field;
                ' column 0 is never read. With NonEmptyColumnCount 3 the loop runs for p = 1 and
                ' 2, giving SrNo "1" and "2". A count of 1 or less runs no iterations, so after
                ' the delete above HPStandard holds nothing for this assessee and year.
                For p As Short = 1 To frmITR2.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard " _
                        & "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO," _
                        & "AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent" _
                        & ")" _
                        & "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO" _
                        & ",@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent" _
                        & ")"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    ' A fresh command is built for every column because AddWithValue adds to the
                    ' parameter collection. Reusing one command would add the same names again.
                    Dim MysqlCmd1 As New MySqlCommand(strsql, cnTPITMysql)
                    With MysqlCmd1
                        .Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        .Parameters.AddWithValue("AY", strAY)
                        ' The column index becomes the serial number, so SrNo follows each
                        ' property's column position in the grid.
                        .Parameters.AddWithValue("SrNo", p.ToString)
                        .Parameters.AddWithValue("Address", frmITR2.sprHouseProperty_Sheet1.Cells(0, p).Text)
                        .Parameters.AddWithValue("City", frmITR2.sprHouseProperty_Sheet1.Cells(1, p).Text)
                        .Parameters.AddWithValue("State", frmITR2.sprHouseProperty_Sheet1.Cells(2, p).Text)
                        .Parameters.AddWithValue("Pin", frmITR2.sprHouseProperty_Sheet1.Cells(3, p).Text)
                        .Parameters.AddWithValue("PropertyType", "House")
                        ' Row 4 holds the co-owned flag. A cell value equal to True is stored as
                        ' the text "True", and anything else as "False".
                        .Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2.sprHouseProperty_Sheet1.Cells(4, p).Value = True, "True", "False"))
                        ' YourPercentage is passed as the cell's display text and does not go
                        ' through Val.
                        .Parameters.AddWithValue("YourPercentage", frmITR2.sprHouseProperty_Sheet1.Cells(5, p).Text)
                        ' Row 6 must read exactly "Let Out" to set PercentLetOut to 1. Any other
                        ' text sets PercentSO to 1.
                        If frmITR2.sprHouseProperty_Sheet1.Cells(6, p).Text = "Let Out" Then
                            .Parameters.AddWithValue("PercentLetOut", 1)
                            .Parameters.AddWithValue("PercentSO", 0)
                        Else
                            .Parameters.AddWithValue("PercentLetOut", 0)
                            .Parameters.AddWithValue("PercentSO", 1)
                        End If
                        ' Amounts come from fixed grid rows: 9 AnnualLatableValue, 10
                        ' UnRealizedRent, 11 MunicipalTax, 12 NetAnnualValue, 15 AnnualValue24, 16
                        ' Interest and 18 HPInc. Rows 7, 8, 13, 14 and 17 are not read, so any
                        ' change to the grid layout means changing these indexes.
                        .Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(9, p).Value))
                        .Parameters.AddWithValue("UnRealizedRent", Val(frmITR2.sprHouseProperty_Sheet1.Cells(10, p).Value))
                        .Parameters.AddWithValue("MunicipalTax", Val(frmITR2.sprHouseProperty_Sheet1.Cells(11, p).Value))
                        .Parameters.AddWithValue("NetAnnualValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(12, p).Value))
                        .Parameters.AddWithValue("AnnualValue24", Val(frmITR2.sprHouseProperty_Sheet1.Cells(15, p).Value))
                        .Parameters.AddWithValue("Interest", Val(frmITR2.sprHouseProperty_Sheet1.Cells(16, p).Value))
                        .Parameters.AddWithValue("HPInc", Val(frmITR2.sprHouseProperty_Sheet1.Cells(18, p).Value))
                        .ExecuteNonQuery()
                    End With

                    lnNoProperty = lnNoProperty + 1
                Next
                ' This runs after the loop, so the summary row is replaced even when the grid gave
                ' no HPStandard rows.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)

                ' Co-owner rows for the assessee and year are cleared before the grid is copied.
                ' Rows removed from the grid therefore disappear from the table, and an empty grid
                ' leaves none.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim dtTable As DataTable
                Dim dtrow As DataRow
                ' After the delete, this select with the same filter supplies a table with the
                ' HPCownerDetails columns to hold the new rows. strsql must still contain this
                ' select when UpdateDataSet is called, because both are passed together.
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtTable = GetTable(strsql)
                If frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    ' Each non-empty grid row becomes one co-owner record: column 0 HPNo, 1
                    ' NameOfCowner, 2 PANOfCowner, 3 SharePercent. With NonEmptyRowCount 2, grid
                    ' rows 0 and 1 are copied.
                    For m As Short = 0 To frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        dtrow = dtTable.NewRow
                        dtrow("AssesseeNo") = lnAssNo.ToString
                        dtrow("AY") = strAY
                        ' HPNo is taken from the grid through Val and is not checked against the
                        ' SrNo values written above.
                        dtrow("HPNo") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(m, 0).Value)
                        dtrow("NameOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(m, 1).Text
                        dtrow("PANOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(m, 2).Text
                        dtrow("SharePercent") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(m, 3).Value)
                        dtTable.Rows.Add(dtrow)
                    Next
                    ' Called once, after all rows are added, and only when the grid had rows.
                    UpdateDataSet(strsql, dtTable)
                End If

                ' Tenant rows follow the same delete, select and add steps as co-owners, using
                ' column 0 HPNo, 1 NameOfTenant and 2 PANOfTenant.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' As with co-owners, strsql holds this select until UpdateDataSet receives it with
                ' the filled table.
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtTable = New DataTable
                dtTable = GetTable(strsql)
                If frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For m As Short = 0 To frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        dtrow = dtTable.NewRow
                        dtrow("AssesseeNo") = lnAssNo.ToString
                        dtrow("AY") = strAY
                        dtrow("HPNo") = Val(frmITR2.sprTenantDetails_Sheet1.Cells(m, 0).Value)
                        dtrow("NameOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(m, 1).Text
                        dtrow("PANOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(m, 2).Text
                        dtTable.Rows.Add(dtrow)
                    Next
                    UpdateDataSet(strsql, dtTable)
                End If

            Case "3"
                ' This branch repeats the "2" branch step for step against frmITR3, including its
                ' grid named sprITR2CoOwnerProp_Sheet1. A layout change has to be made in both
                ' branches.
                If Val(frmITR3.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim lnNoProperty As Short
                lnNoProperty = 0
                ' Same column-per-property layout as the "2" branch: column 0 is skipped and SrNo
                ' comes from p.
                For p As Short = 1 To frmITR3.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard " _
                        & "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO," _
                        & "AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent" _
                        & ")" _
                        & "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO" _
                        & ",@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent" _
                        & ")"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    ' A new command per column, as in the "2" branch, so parameter names are never
                    ' added twice.
                    Dim MysqlCmd As New MySqlCommand(strsql, cnTPITMysql)
                    With MysqlCmd
                        .Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        .Parameters.AddWithValue("AY", strAY)
                        .Parameters.AddWithValue("SrNo", p.ToString)
                        .Parameters.AddWithValue("Address", frmITR3.sprHouseProperty_Sheet1.Cells(0, p).Text)
                        .Parameters.AddWithValue("City", frmITR3.sprHouseProperty_Sheet1.Cells(1, p).Text)
                        .Parameters.AddWithValue("State", frmITR3.sprHouseProperty_Sheet1.Cells(2, p).Text)
                        .Parameters.AddWithValue("Pin", frmITR3.sprHouseProperty_Sheet1.Cells(3, p).Text)
                        .Parameters.AddWithValue("PropertyType", "House")
                        ' Row 4 is converted to the text "True" or "False" in the same way as in
                        ' the "2" branch.
                        .Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3.sprHouseProperty_Sheet1.Cells(4, p).Value = True, "True", "False"))
                        .Parameters.AddWithValue("YourPercentage", frmITR3.sprHouseProperty_Sheet1.Cells(5, p).Text)
                        ' Only the exact text "Let Out" sets PercentLetOut. Any other value sets
                        ' PercentSO.
                        If frmITR3.sprHouseProperty_Sheet1.Cells(6, p).Text = "Let Out" Then
                            .Parameters.AddWithValue("PercentLetOut", 1)
                            .Parameters.AddWithValue("PercentSO", 0)
                        Else
                            .Parameters.AddWithValue("PercentLetOut", 0)
                            .Parameters.AddWithValue("PercentSO", 1)
                        End If
                        ' Grid rows 9 to 18 map to the same columns as in the "2" branch, so keep
                        ' the two index sets in step.
                        .Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(9, p).Value))
                        .Parameters.AddWithValue("UnRealizedRent", Val(frmITR3.sprHouseProperty_Sheet1.Cells(10, p).Value))
                        .Parameters.AddWithValue("MunicipalTax", Val(frmITR3.sprHouseProperty_Sheet1.Cells(11, p).Value))
                        .Parameters.AddWithValue("NetAnnualValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(12, p).Value))
                        .Parameters.AddWithValue("AnnualValue24", Val(frmITR3.sprHouseProperty_Sheet1.Cells(15, p).Value))
                        .Parameters.AddWithValue("Interest", Val(frmITR3.sprHouseProperty_Sheet1.Cells(16, p).Value))
                        .Parameters.AddWithValue("HPInc", Val(frmITR3.sprHouseProperty_Sheet1.Cells(18, p).Value))
                        .ExecuteNonQuery()
                    End With
                    lnNoProperty = lnNoProperty + 1
                Next

                ' The summary row is rewritten whether or not the loop inserted anything.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)

                ' Clearing first means an empty co-owner grid leaves no co-owner rows for this
                ' assessee and year.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim dtTable As DataTable
                Dim dtrow As DataRow
                ' The select shapes the table for the new rows and must stay in strsql until
                ' UpdateDataSet below.
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtTable = GetTable(strsql)
                If frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    For m As Short = 0 To frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        dtrow = dtTable.NewRow
                        dtrow("AssesseeNo") = lnAssNo.ToString
                        dtrow("AY") = strAY
                        ' HPNo is read from grid column 0 as entered and is not matched to the
                        ' SrNo values above.
                        dtrow("HPNo") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(m, 0).Value)
                        dtrow("NameOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(m, 1).Text
                        dtrow("PANOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(m, 2).Text
                        dtrow("SharePercent") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(m, 3).Value)
                        dtTable.Rows.Add(dtrow)
                    Next
                    UpdateDataSet(strsql, dtTable)
                End If

                ' The tenant rows for this assessee and year are deleted before the tenant grid is
                ' copied.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtTable = New DataTable
                dtTable = GetTable(strsql)
                If frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    ' One tenant record per non-empty row. An empty grid skips the loop and
                    ' UpdateDataSet, leaving the table cleared for this assessee and year.
                    For m As Short = 0 To frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        dtrow = dtTable.NewRow
                        dtrow("AssesseeNo") = lnAssNo.ToString
                        dtrow("AY") = strAY
                        dtrow("HPNo") = Val(frmITR3.sprTenantDetails_Sheet1.Cells(m, 0).Value)
                        dtrow("NameOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(m, 1).Text
                        dtrow("PANOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(m, 2).Text
                        dtTable.Rows.Add(dtrow)
                    Next
                    UpdateDataSet(strsql, dtTable)
                End If

        End Select

    End Sub

End Class
