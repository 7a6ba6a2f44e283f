' Saves the house-property section of an income tax return form to the database for one assessee
' and one assessment year, reading values directly from the open form for return type 1, 2, 3 or
' 4. The shared flag blnIsMySql chooses between a SQL Server path over cnTPIT and a MySQL path
' over cnTPITMysql, and both paths issue the same statements in the same order. Each table is
' handled by deleting the rows already stored for the assessee number and the shared strAY year,
' then inserting fresh ones, so saving twice replaces rows instead of duplicating them. Types 1
' and 4 write a single property from text boxes. Types 2 and 3 write one row for each filled
' column of a property grid, then rebuild the co-owner and tenant tables from two more grids. The
' shared strsql field is overwritten at every step, so nothing can rely on its value after a call.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Imports System.Runtime.InteropServices.Marshal
Imports BasicFunctions

Partial Public Class clsSaveData

    ''' <summary>
    ''' Saves house-property data for the return type passed as text in ITRName ("1" to "4"). Any
    ''' other value matches no Case, and nothing is read or written. lnAssNo together with strAY
    ''' keys every row touched. When the form's income total is 0, or is text that Val reads as 0
    ''' (blank or "abc"), the method exits before any delete, so rows saved earlier stay in place.
    ''' </summary>
    Private Sub SaveHouseProperty2020(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' False takes the SQL Server branch. The Else branch mirrors it with identical SQL text
        ' and parameters but uses the MySQL connection and command types.
        If blnIsMySql = False Then
            Select Case ITRName
                Case "1"
                    ' Val parses only the leading numeric part, so "1200abc" counts as 1200 and
                    ' the save goes ahead, while an empty box exits here.
                    If Val(frmITR1_20.txtHouseIncome.Text) = 0 Then Exit Sub

                    ' The delete must come before the insert. Without it, each save would add
                    ' another SrNo 1 row for the same assessee and year. The key values are
                    ' concatenated into the text, and strAY is wrapped in single quotes.
                    strsql = "Delete  FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    ' Only the twelve listed columns get values on this path. Address, City,
                    ' State, Pin and the other grid-only columns used by types 2 and 3 are not set
                    ' here.
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                         ",NetAnnualValue,AnnualValue24,Interest,HPInc)" & _
                         "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                         ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"

                    ' The shared connection is opened only if it is not already open, and this
                    ' method never closes it, so later statements and later calls reuse it.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    ' Values travel as named parameters instead of being pasted into the text, so
                    ' quotes typed in the form boxes do not change the SQL.
                    Dim cmd As New System.Data.SqlClient.SqlCommand(strsql, cnTPIT)
                    ' AssesseeNo is bound as text produced by lnAssNo.ToString; for example, 1045
                    ' is sent as "1045".
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' Types 1 and 4 hold one property only, so SrNo is always 1 here and
                    ' NoProperty below is '1'.
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", "False")

                    ' The combo decides the split. "Yes" stores let-out as 1 and self-occupied as
                    ' 0, and any other text, including no selection, stores the reverse. The two
                    ' values are flags, never partial shares.
                    If frmITR1_20.cboHPType.Text = "Yes" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    ' Each amount is converted with Val and arrives as a Double. A box holding
                    ' "12,000" gives 12 because Val stops at the comma, and a blank box gives 0.
                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1_20.txtHPRent.Text))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR1_20.txtHPMuncipal.Text))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR1_20.txtHPAnnu.Text))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR1_20.txtHP30.Text))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR1_20.txtHpInterest.Text))
                    ' HPInc comes from the same box tested at the top, so any row written on this
                    ' path has a nonzero HPInc.
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR1_20.txtHouseIncome.Text))

                    ' If this insert throws, HPStandard has already been emptied by the earlier
                    ' delete, and the HPOtherDetail steps below are skipped.
                    cmd.ExecuteNonQuery()
                    ' HPOtherDetail gets the same delete-then-insert treatment, leaving one row
                    ' per assessee and year after a successful save.
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    ' NoProperty is written as the quoted text '1' inside the statement itself,
                    ' not as a parameter.
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                ' Same steps as type 1, but every value is read from frmITR4_20, whose controls
                ' use the same names as the type 1 form.
                Case "4"
                    If Val(frmITR4_20.txtHouseIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete  FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                         ",NetAnnualValue,AnnualValue24,Interest,HPInc)" & _
                         "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                         ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmd As New System.Data.SqlClient.SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", "False")

                    If frmITR4_20.cboHPType.Text = "Yes" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR4_20.txtHPRent.Text))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR4_20.txtHPMuncipal.Text))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR4_20.txtHPAnnu.Text))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR4_20.txtHP30.Text))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR4_20.txtHpInterest.Text))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR4_20.txtHouseIncome.Text))

                    cmd.ExecuteNonQuery()
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                ' Type 2 saves many properties. Each grid column after column 0 is one property,
                ' and each fixed row index holds one field of that property.
                Case "2"
                    ' The gate uses the total box txtHousePropIncome, not the grid. A grid with
                    ' data but a zero total therefore saves nothing and deletes nothing.
                    If Val(frmITR2_20.txtHousePropIncome.Text) = 0 Then Exit Sub

                    ' All of the assessee's HPStandard rows for the year are removed in one
                    ' statement, so properties taken out of the grid since the last save disappear
                    ' too.
                    strsql = "Delete FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    Dim iHPIndex As Short = 0
                    ' Columns run from 1 to NonEmptyColumnCount - 1, so column 0 is never read.
                    ' With 3 non-empty columns, columns 1 and 2 are saved as SrNo "1" and "2".
                    ' With 1 or 0, the loop body never runs and HPStandard stays empty after the
                    ' delete.
                    For ColNo As Short = 1 To frmITR2_20.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                        ' The text is rebuilt on each pass. This grid version fills eight more
                        ' columns than types 1 and 4: address, city, state, pin, the co-owned
                        ' flag, own percentage, unrealized rent and InHandHPInc.
                        strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                        ",NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" & _
                        "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                        ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)"

                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If

                        ' A new command is created for each column, which keeps each property's
                        ' parameters apart. Reusing one command would mean clearing its Parameters
                        ' first, or the names would be added twice.
                        Dim cmd As New System.Data.SqlClient.SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        ' SrNo is the grid column number as text, so the stored numbering follows
                        ' the grid's left-to-right order.
                        cmd.Parameters.AddWithValue("SrNo", ColNo.ToString)
                        ' Rows 0 to 3 of the column are read as displayed text, giving address,
                        ' city, state and pin unchanged.
                        cmd.Parameters.AddWithValue("Address", frmITR2_20.sprHouseProperty_Sheet1.Cells(0, ColNo).Text)
                        cmd.Parameters.AddWithValue("City", frmITR2_20.sprHouseProperty_Sheet1.Cells(1, ColNo).Text)
                        cmd.Parameters.AddWithValue("State", frmITR2_20.sprHouseProperty_Sheet1.Cells(2, ColNo).Text)
                        cmd.Parameters.AddWithValue("Pin", frmITR2_20.sprHouseProperty_Sheet1.Cells(3, ColNo).Text)
                        cmd.Parameters.AddWithValue("PropertyType", "House")
                        ' Row 4 holds a check value. Only a value equal to True stores "True", and
                        ' an unchecked or empty cell stores "False". IIf evaluates both branches,
                        ' which only yields constant strings here.
                        cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2_20.sprHouseProperty_Sheet1.Cells(4, ColNo).Value = True, "True", "False"))
                        ' YourPercentage is taken as raw cell text without Val, so it is stored
                        ' exactly as shown in the grid.
                        cmd.Parameters.AddWithValue("YourPercentage", frmITR2_20.sprHouseProperty_Sheet1.Cells(5, ColNo).Text)
                        ' Only the exact text "Let Out" in row 6 marks a property as let out. Any
                        ' other text, blank included, is saved as self-occupied.
                        If frmITR2_20.sprHouseProperty_Sheet1.Cells(6, ColNo).Text = "Let Out" Then
                            cmd.Parameters.AddWithValue("PercentLetOut", 1)
                            cmd.Parameters.AddWithValue("PercentSO", 0)
                        Else
                            cmd.Parameters.AddWithValue("PercentLetOut", 0)
                            cmd.Parameters.AddWithValue("PercentSO", 1)
                        End If
                        ' Amounts come from rows 9, 10, 11, 13, 14, 15, 16 and 19, while rows 7,
                        ' 8, 12, 17 and 18 are never read. Each cell's Value goes through Val, so
                        ' a number held as text is still converted.
                        cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(9, ColNo).Value))
                        cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(10, ColNo).Value))
                        cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(11, ColNo).Value))
                        cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(13, ColNo).Value))
                        cmd.Parameters.AddWithValue("InHandHPInc", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(14, ColNo).Value))
                        cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(15, ColNo).Value))
                        cmd.Parameters.AddWithValue("Interest", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(16, ColNo).Value))
                        cmd.Parameters.AddWithValue("HPInc", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(19, ColNo).Value))

                        ' There is one insert per grid column. If one fails partway, the earlier
                        ' columns stay saved and the co-owner and tenant tables are left
                        ' untouched, because the method stops here.
                        cmd.ExecuteNonQuery()
                        iHPIndex = iHPIndex + 1
                    Next
                    ' HPOtherDetail is rewritten with NoProperty '1' no matter how many columns
                    ' the loop saved.
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                    ' Co-owner rows are cleared for the assessee and year even when the grid below
                    ' is empty. Removing every co-owner in the form therefore removes them from
                    ' the database.
                    strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    ' Because it runs straight after the delete, this select returns no rows. Its
                    ' use is to give the DataTable the table's column layout, so NewRow has the
                    ' named columns filled in below.
                    strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    Dim HPCowner As DataTable = GetTable(strsql)
                    Dim HPCownerRow As DataRow
                    ' When the co-owner grid has no rows, nothing is added and UpdateDataSet is
                    ' not called.
                    If frmITR2_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        ' Grid rows 0 to NonEmptyRowCount - 1 each become one co-owner row. Row 0
                        ' is data here, unlike column 0 of the property grid. The Short counter
                        ' limits this to 32767 rows.
                        For i As Short = 0 To frmITR2_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            ' HPNo ties a co-owner to a property through the number in grid column
                            ' 0, read with Val. Nothing here checks that it matches a SrNo saved
                            ' above.
                            HPCownerRow("HPNo") = Val(frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfCowner") = frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfCowner") = frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text
                            ' SharePercent is converted with Val, unlike YourPercentage on the
                            ' property grid, so a cell holding "50 percent" stores 50.
                            HPCownerRow("SharePercent") = Val(frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value)
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        ' The new rows, together with the same select text, are handed to
                        ' UpdateDataSet in a single call once every row has been built.
                        UpdateDataSet(strsql, HPCowner)
                    End If

                    ' Tenants follow the same clear-then-refill order as co-owners, so an empty
                    ' tenant grid leaves no tenant rows for the year.
                    strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    ' The New DataTable is replaced straight away by GetTable's result. HPCowner
                    ' and HPCownerRow are then reused to hold tenant rows.
                    HPCowner = New DataTable
                    HPCowner = GetTable(strsql)

                    If frmITR2_20.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR2_20.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            ' Tenant rows carry only HPNo, name and PAN from grid columns 0 to 2;
                            ' there is no share column as there is for co-owners.
                            HPCownerRow("HPNo") = Val(frmITR2_20.sprTenantDetails_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfTenant") = frmITR2_20.sprTenantDetails_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfTenant") = frmITR2_20.sprTenantDetails_Sheet1.Cells(i, 2).Text
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        UpdateDataSet(strsql, HPCowner)
                    End If
                ' Type 3 repeats the type 2 steps on frmITR3_20, whose grids and boxes use the
                ' same names, including sprITR2CoOwnerProp.
                Case "3"
                    If Val(frmITR3_20.txtHousePropIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    Dim iHPIndex As Short = 0
                    ' The column walk matches type 2. A property grid on this form with 2
                    ' non-empty columns saves only column 1, as SrNo "1".
                    For ColNo As Short = 1 To frmITR3_20.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                        strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                        ",NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" & _
                        "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                        ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)"

                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If

                        Dim cmd As New System.Data.SqlClient.SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("SrNo", ColNo.ToString)
                        cmd.Parameters.AddWithValue("Address", frmITR3_20.sprHouseProperty_Sheet1.Cells(0, ColNo).Text)
                        cmd.Parameters.AddWithValue("City", frmITR3_20.sprHouseProperty_Sheet1.Cells(1, ColNo).Text)
                        cmd.Parameters.AddWithValue("State", frmITR3_20.sprHouseProperty_Sheet1.Cells(2, ColNo).Text)
                        cmd.Parameters.AddWithValue("Pin", frmITR3_20.sprHouseProperty_Sheet1.Cells(3, ColNo).Text)
                        cmd.Parameters.AddWithValue("PropertyType", "House")
                        cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3_20.sprHouseProperty_Sheet1.Cells(4, ColNo).Value = True, "True", "False"))
                        cmd.Parameters.AddWithValue("YourPercentage", frmITR3_20.sprHouseProperty_Sheet1.Cells(5, ColNo).Text)
                        If frmITR3_20.sprHouseProperty_Sheet1.Cells(6, ColNo).Text = "Let Out" Then
                            cmd.Parameters.AddWithValue("PercentLetOut", 1)
                            cmd.Parameters.AddWithValue("PercentSO", 0)
                        Else
                            cmd.Parameters.AddWithValue("PercentLetOut", 0)
                            cmd.Parameters.AddWithValue("PercentSO", 1)
                        End If
                        cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(9, ColNo).Value))
                        cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(10, ColNo).Value))
                        cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(11, ColNo).Value))
                        cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(13, ColNo).Value))
                        cmd.Parameters.AddWithValue("InHandHPInc", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(14, ColNo).Value))
                        cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(15, ColNo).Value))
                        cmd.Parameters.AddWithValue("Interest", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(16, ColNo).Value))
                        ' The HPInc stored for each property is row 19 of its own column, not the
                        ' form total checked at the top.
                        cmd.Parameters.AddWithValue("HPInc", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(19, ColNo).Value))

                        cmd.ExecuteNonQuery()
                        iHPIndex = iHPIndex + 1
                    Next
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                    strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    Dim HPCowner As DataTable = GetTable(strsql)
                    Dim HPCownerRow As DataRow
                    If frmITR3_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR3_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            HPCownerRow("HPNo") = Val(frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfCowner") = frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfCowner") = frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text
                            HPCownerRow("SharePercent") = Val(frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value)
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        UpdateDataSet(strsql, HPCowner)
                    End If

                    ' On the type 3 form the tenant rows are cleared here, after the co-owner
                    ' update, so a failure in the co-owner step leaves the old tenant rows in
                    ' place.
                    strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    HPCowner = New DataTable
                    HPCowner = GetTable(strsql)

                    If frmITR3_20.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR3_20.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            HPCownerRow("HPNo") = Val(frmITR3_20.sprTenantDetails_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfTenant") = frmITR3_20.sprTenantDetails_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfTenant") = frmITR3_20.sprTenantDetails_Sheet1.Cells(i, 2).Text
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        UpdateDataSet(strsql, HPCowner)
                    End If
            End Select
        Else
            ' MySQL path. It keeps the same order of deletes and inserts, but inserts run as
            ' MySqlCommand on cnTPITMysql, while RunSql, GetTable and UpdateDataSet are called
            ' exactly as on the SQL Server path.
            Select Case ITRName
                Case "1"
                    If Val(frmITR1_20.txtHouseIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete  FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    ' The @name placeholders work for both providers, so this text is identical to
                    ' the SQL Server version.
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                         ",NetAnnualValue,AnnualValue24,Interest,HPInc)" & _
                         "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                         ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"

                    ' Only cnTPITMysql is opened on this path; cnTPIT is not touched.
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If

                    ' MySqlCommand binds the same AddWithValue names, so this parameter block
                    ' matches the SQL Server one line for line.
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", "False")

                    ' The same "Yes" rule applies: let-out becomes 1 and self-occupied 0,
                    ' otherwise the reverse.
                    If frmITR1_20.cboHPType.Text = "Yes" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1_20.txtHPRent.Text))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR1_20.txtHPMuncipal.Text))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR1_20.txtHPAnnu.Text))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR1_20.txtHP30.Text))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR1_20.txtHpInterest.Text))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR1_20.txtHouseIncome.Text))

                    ' After this insert, the HPOtherDetail delete and insert run through RunSql
                    ' just as on the other path.
                    cmd.ExecuteNonQuery()
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                ' Type 4 on MySQL: a single property read from frmITR4_20, saved as SrNo 1.
                Case "4"
                    If Val(frmITR4_20.txtHouseIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete  FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                         ",NetAnnualValue,AnnualValue24,Interest,HPInc)" & _
                         "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                         ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"

                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If

                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", "False")

                    If frmITR4_20.cboHPType.Text = "Yes" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR4_20.txtHPRent.Text))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR4_20.txtHPMuncipal.Text))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR4_20.txtHPAnnu.Text))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR4_20.txtHP30.Text))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR4_20.txtHpInterest.Text))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR4_20.txtHouseIncome.Text))

                    cmd.ExecuteNonQuery()
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                ' Type 2 on MySQL. The grid rows and columns read below follow the layout
                ' described for the SQL Server path.
                Case "2"
                    If Val(frmITR2_20.txtHousePropIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    Dim iHPIndex As Short = 0
                    ' For a grid whose NonEmptyColumnCount is 4, ColNo takes the values 1, 2 and
                    ' 3, giving three HPStandard rows.
                    For ColNo As Short = 1 To frmITR2_20.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                        strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                        ",NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" & _
                        "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                        ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)"

                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If

                        ' A new MySqlCommand is created for each property column, so parameters
                        ' never carry over between properties.
                        Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("SrNo", ColNo.ToString)
                        cmd.Parameters.AddWithValue("Address", frmITR2_20.sprHouseProperty_Sheet1.Cells(0, ColNo).Text)
                        cmd.Parameters.AddWithValue("City", frmITR2_20.sprHouseProperty_Sheet1.Cells(1, ColNo).Text)
                        cmd.Parameters.AddWithValue("State", frmITR2_20.sprHouseProperty_Sheet1.Cells(2, ColNo).Text)
                        cmd.Parameters.AddWithValue("Pin", frmITR2_20.sprHouseProperty_Sheet1.Cells(3, ColNo).Text)
                        cmd.Parameters.AddWithValue("PropertyType", "House")
                        cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2_20.sprHouseProperty_Sheet1.Cells(4, ColNo).Value = True, "True", "False"))
                        cmd.Parameters.AddWithValue("YourPercentage", frmITR2_20.sprHouseProperty_Sheet1.Cells(5, ColNo).Text)
                        If frmITR2_20.sprHouseProperty_Sheet1.Cells(6, ColNo).Text = "Let Out" Then
                            cmd.Parameters.AddWithValue("PercentLetOut", 1)
                            cmd.Parameters.AddWithValue("PercentSO", 0)
                        Else
                            cmd.Parameters.AddWithValue("PercentLetOut", 0)
                            cmd.Parameters.AddWithValue("PercentSO", 1)
                        End If
                        cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(9, ColNo).Value))
                        cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(10, ColNo).Value))
                        cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(11, ColNo).Value))
                        cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(13, ColNo).Value))
                        cmd.Parameters.AddWithValue("InHandHPInc", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(14, ColNo).Value))
                        cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(15, ColNo).Value))
                        cmd.Parameters.AddWithValue("Interest", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(16, ColNo).Value))
                        cmd.Parameters.AddWithValue("HPInc", Val(frmITR2_20.sprHouseProperty_Sheet1.Cells(19, ColNo).Value))

                        cmd.ExecuteNonQuery()
                        iHPIndex = iHPIndex + 1
                    Next
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                    strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    ' This empty select supplies the column layout for the new co-owner rows, as
                    ' on the SQL Server path.
                    strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    Dim HPCowner As DataTable = GetTable(strsql)
                    Dim HPCownerRow As DataRow
                    If frmITR2_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR2_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            HPCownerRow("HPNo") = Val(frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfCowner") = frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfCowner") = frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text
                            HPCownerRow("SharePercent") = Val(frmITR2_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value)
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        UpdateDataSet(strsql, HPCowner)
                    End If

                    strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    ' The table and row variables are reused for tenants after the co-owner update
                    ' has been handed off.
                    HPCowner = New DataTable
                    HPCowner = GetTable(strsql)

                    If frmITR2_20.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR2_20.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            HPCownerRow("HPNo") = Val(frmITR2_20.sprTenantDetails_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfTenant") = frmITR2_20.sprTenantDetails_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfTenant") = frmITR2_20.sprTenantDetails_Sheet1.Cells(i, 2).Text
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        UpdateDataSet(strsql, HPCowner)
                    End If
                ' Type 3 on MySQL, reading from frmITR3_20 with the same grid layout as type 2.
                Case "3"
                    If Val(frmITR3_20.txtHousePropIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete FROM HPStandard" & " WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    Dim iHPIndex As Short = 0
                    ' Columns start at 1 here as well, so column 0 of the property grid is never
                    ' saved.
                    For ColNo As Short = 1 To frmITR3_20.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                        strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax" & _
                        ",NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" & _
                        "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax" & _
                        ",@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)"

                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If

                        Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("SrNo", ColNo.ToString)
                        cmd.Parameters.AddWithValue("Address", frmITR3_20.sprHouseProperty_Sheet1.Cells(0, ColNo).Text)
                        cmd.Parameters.AddWithValue("City", frmITR3_20.sprHouseProperty_Sheet1.Cells(1, ColNo).Text)
                        cmd.Parameters.AddWithValue("State", frmITR3_20.sprHouseProperty_Sheet1.Cells(2, ColNo).Text)
                        cmd.Parameters.AddWithValue("Pin", frmITR3_20.sprHouseProperty_Sheet1.Cells(3, ColNo).Text)
                        cmd.Parameters.AddWithValue("PropertyType", "House")
                        cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3_20.sprHouseProperty_Sheet1.Cells(4, ColNo).Value = True, "True", "False"))
                        cmd.Parameters.AddWithValue("YourPercentage", frmITR3_20.sprHouseProperty_Sheet1.Cells(5, ColNo).Text)
                        If frmITR3_20.sprHouseProperty_Sheet1.Cells(6, ColNo).Text = "Let Out" Then
                            cmd.Parameters.AddWithValue("PercentLetOut", 1)
                            cmd.Parameters.AddWithValue("PercentSO", 0)
                        Else
                            cmd.Parameters.AddWithValue("PercentLetOut", 0)
                            cmd.Parameters.AddWithValue("PercentSO", 1)
                        End If
                        cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(9, ColNo).Value))
                        cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(10, ColNo).Value))
                        cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(11, ColNo).Value))
                        cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(13, ColNo).Value))
                        cmd.Parameters.AddWithValue("InHandHPInc", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(14, ColNo).Value))
                        cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(15, ColNo).Value))
                        cmd.Parameters.AddWithValue("Interest", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(16, ColNo).Value))
                        cmd.Parameters.AddWithValue("HPInc", Val(frmITR3_20.sprHouseProperty_Sheet1.Cells(19, ColNo).Value))

                        ' Each ExecuteNonQuery writes one property row, and the next pass builds a
                        ' fresh command.
                        cmd.ExecuteNonQuery()
                        iHPIndex = iHPIndex + 1
                    Next
                    strsql = "delete from HPOtherDetail" & " where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)" & " values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                    RunSql(strsql)

                    ' Co-owner rows for the assessee and year are cleared even if none are added
                    ' back below.
                    strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    Dim HPCowner As DataTable = GetTable(strsql)
                    Dim HPCownerRow As DataRow
                    If frmITR3_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR3_20.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            HPCownerRow("HPNo") = Val(frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfCowner") = frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfCowner") = frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text
                            HPCownerRow("SharePercent") = Val(frmITR3_20.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value)
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        UpdateDataSet(strsql, HPCowner)
                    End If

                    strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)

                    strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                    HPCowner = New DataTable
                    HPCowner = GetTable(strsql)

                    ' When the tenant grid is empty, the empty select result is dropped and the
                    ' method ends with no tenant rows stored for the year.
                    If frmITR3_20.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                        For i As Short = 0 To frmITR3_20.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                            HPCownerRow = HPCowner.NewRow
                            HPCownerRow("AssesseeNo") = lnAssNo.ToString
                            HPCownerRow("AY") = strAY
                            HPCownerRow("HPNo") = Val(frmITR3_20.sprTenantDetails_Sheet1.Cells(i, 0).Value)
                            HPCownerRow("NameOfTenant") = frmITR3_20.sprTenantDetails_Sheet1.Cells(i, 1).Text
                            HPCownerRow("PANOfTenant") = frmITR3_20.sprTenantDetails_Sheet1.Cells(i, 2).Text
                            HPCowner.Rows.Add(HPCownerRow)
                        Next
                        ' This is the method's last write; after it, strsql still holds the tenant
                        ' select text.
                        UpdateDataSet(strsql, HPCowner)
                    End If
            End Select
        End If
    End Sub

End Class
