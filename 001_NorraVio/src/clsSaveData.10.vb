' Saves the house property section of a 2019 return, picking the source form by the return number
' passed in. Each case first reads the form's total house income and stops if it is zero.
' Otherwise it deletes the assessee's HPStandard rows for strAY and inserts fresh ones, so saving
' twice replaces rows rather than adding more. Forms 1 and 4 give one property from text boxes,
' while forms 2 and 3 give several from a grid in which each column after the first is a property.
' Every case also replaces the HPOtherDetail row, and forms 2 and 3 go on to replace co-owner and
' tenant rows, each time deleting before inserting. The shared strsql, strAY and cnTPIT, and the
' helpers RunSql, GetTable and UpdateDataSet, belong to the rest of the class.
Imports System.Data.SqlClient
Imports System.Math


Partial Public Class clsSaveData




#Region "House Property"
    ''' <summary>
    ''' ITRName must be the exact text "1", "2", "3" or "4"; any other value matches no case, and
    ''' the method returns without touching the database. lnAssNo and strAY together key every row
    ''' deleted and written here.
    ''' </summary>
    Private Sub SaveHouseProperty2019(ByVal ITRName As String, ByVal lnAssNo As Long)

        Select Case ITRName
            Case "1" ''ITR1
                ' Val reads leading digits and returns 0 for blank or non-numeric text, so "" or
                ' "abc" exits here while "1200abc" gives 1200 and saves. The exit comes before the
                ' delete, so rows saved earlier for this assessee and year are left in place, not
                ' cleared.
                If Val(frmITR1_19.txtHouseIncome.Text) = 0 Then
                    Exit Sub ''* not saving Zero Income 
                End If

                ' Deleting before the insert keeps at most this one HPStandard row per assessee
                ' and year for this form, however often the user saves.
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)
                strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                ' The command below runs on cnTPIT directly, so the connection is opened only when
                ' it is not already open, and it is left open afterwards for later calls.
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.Parameters.AddWithValue("PropertyType", "House")
                cmd.Parameters.AddWithValue("IsPropertyCoOwned", "False")

                ' The combo is matched on the exact text "Yes", which stores PercentLetOut 1 and
                ' PercentSO 0. Any other text, including an empty combo, is saved as PercentLetOut
                ' 0 and PercentSO 1.
                If frmITR1_19.cboHPType.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("PercentLetOut", 1)
                    cmd.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmd.Parameters.AddWithValue("PercentLetOut", 0)
                    cmd.Parameters.AddWithValue("PercentSO", 1)
                End If
                ' Each amount goes through Val, so an empty box is stored as 0 rather than failing
                ' the insert.
                cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1_19.txtHPRent.Text))
                cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR1_19.txtHPMuncipal.Text))
                cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR1_19.txtHPAnnu.Text))
                cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR1_19.txtHP30.Text))
                cmd.Parameters.AddWithValue("Interest", Val(frmITR1_19.txtHpInterest.Text))
                cmd.Parameters.AddWithValue("HPInc", Val(frmITR1_19.txtHouseIncome.Text))

                ' The HPStandard row is written at this point, before HPOtherDetail is touched, so
                ' an error in the later statements still leaves this row saved.
                cmd.ExecuteNonQuery()

                ' HPOtherDetail is replaced the same way, delete then insert, with NoProperty
                ' written as the fixed text '1'.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)

                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                Call RunSql(strsql)



            ' Same steps as form 1, reading the same controls from frmITR4_19, and with the same
            ' early exit when house income is zero.
            Case "4" ''ITR4 ; House Property
                If Val(frmITR4_19.txtHouseIncome.Text) = 0 Then
                    Exit Sub ''* not saving Zero Income 
                End If

                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)
                strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.Parameters.AddWithValue("PropertyType", "House")
                cmd.Parameters.AddWithValue("IsPropertyCoOwned", "False")

                ' As in form 1, only the exact text "Yes" marks the property let out; anything
                ' else stores it as self-occupied.
                If frmITR4_19.cboHPType.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("PercentLetOut", 1)
                    cmd.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmd.Parameters.AddWithValue("PercentLetOut", 0)
                    cmd.Parameters.AddWithValue("PercentSO", 1)
                End If
                cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR4_19.txtHPRent.Text))
                cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR4_19.txtHPMuncipal.Text))
                cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR4_19.txtHPAnnu.Text))
                cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR4_19.txtHP30.Text))
                cmd.Parameters.AddWithValue("Interest", Val(frmITR4_19.txtHpInterest.Text))
                cmd.Parameters.AddWithValue("HPInc", Val(frmITR4_19.txtHouseIncome.Text))

                cmd.ExecuteNonQuery()

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)

                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                Call RunSql(strsql)

            ' Form 2 keeps one property per grid column, so HPStandard is cleared once here and
            ' then filled with one row per column in the loop below.
            Case "2" ''ITR2
                If Val(frmITR2_19.txtHousePropIncome.Text) = 0 Then
                    Exit Sub ''* not saving Zero Income 
                End If

                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)


                Dim lnhpCnt As Short = 0
                Dim dtCoOwnerProp As DataTable
                Dim drShare As DataRow

                ' Column 0 is never read, so properties start at column 1. With
                ' NonEmptyColumnCount = 3 the loop runs for i = 1 and 2 and saves two rows with
                ' SrNo "1" and "2". A count of 0 or 1 skips the loop, leaving no HPStandard rows
                ' after the delete.
                For i As Int16 = 1 To frmITR2_19.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    ' A new command is built on each pass. Reusing one command would add a second
                    ' parameter of each name on every pass.
                    Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", i.ToString)
                    ' Grid rows 0 to 3 give the address, city, state and pin as text. Row 4 is the
                    ' co-owned flag and row 5 is the owner's share, also saved as text.
                    cmd.Parameters.AddWithValue("Address", frmITR2_19.sprHouseProperty_Sheet1.Cells(0, i).Text)
                    cmd.Parameters.AddWithValue("City", frmITR2_19.sprHouseProperty_Sheet1.Cells(1, i).Text)
                    cmd.Parameters.AddWithValue("State", frmITR2_19.sprHouseProperty_Sheet1.Cells(2, i).Text)
                    cmd.Parameters.AddWithValue("Pin", frmITR2_19.sprHouseProperty_Sheet1.Cells(3, i).Text)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    ' The cell's value is compared with True and stored as the text "True" or
                    ' "False". An unticked or empty cell gives "False".
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2_19.sprHouseProperty_Sheet1.Cells(4, i).Value = True, "True", "False"))
                    cmd.Parameters.AddWithValue("YourPercentage", frmITR2_19.sprHouseProperty_Sheet1.Cells(5, i).Text)

                    ' Row 6 must read exactly "Let Out" to store PercentLetOut 1. Any other
                    ' occupancy text is stored as self-occupied.
                    If frmITR2_19.sprHouseProperty_Sheet1.Cells(6, i).Text = "Let Out" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    ' Amounts come from rows 9, 10, 11, 12, 15, 16 and 18 of the column. Rows 7,
                    ' 8, 13, 14 and 17 are not saved, and each value passes through Val.
                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(9, i).Value))
                    cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(10, i).Value))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(11, i).Value))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(12, i).Value))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(15, i).Value))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(16, i).Value))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR2_19.sprHouseProperty_Sheet1.Cells(18, i).Value))


                    ' Each property is sent as soon as it is built. If a later column raises an
                    ' error, the earlier properties stay written and the rest of this case does
                    ' not run.
                    cmd.ExecuteNonQuery()
                    lnhpCnt += 1
                Next

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)

                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                Call RunSql(strsql)

                ' Co-owner rows for this assessee and year are deleted first. The select that
                ' follows then matches no rows, so GetTable is used to get the table's columns to
                ' build new rows from.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)
                'Co Owner of a property has less share in property
                'This grid is not fix, so it will take the data which is entered by the user.
                'In this grid will enter the the name and share % of other owners.
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtCoOwnerProp = GetTable(strsql)

                ' With an empty co-owner grid, nothing is added and UpdateDataSet is not called,
                ' so the delete above leaves no co-owner rows.
                If frmITR2_19.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then

                    ' Each non-empty grid row is one co-owner. Column 0 holds the property number
                    ' that matches a property's SrNo, and column 3 holds the share, both read
                    ' through Val.
                    For i As Int16 = 0 To frmITR2_19.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        drShare = dtCoOwnerProp.NewRow
                        drShare("AssesseeNo") = lnAssNo.ToString
                        drShare("AY") = strAY
                        drShare("HPNo") = Val(frmITR2_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value) 'HP number
                        drShare("NameOfCowner") = frmITR2_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text
                        drShare("PANOfCowner") = frmITR2_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text
                        drShare("SharePercent") = Val(frmITR2_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value)
                        dtCoOwnerProp.Rows.Add(drShare)
                    Next

                    ' strsql still holds the co-owner select for this assessee and year when it is
                    ' passed with the table, which now carries only the rows added in the loop.
                    UpdateDataSet(strsql, dtCoOwnerProp)
                End If
                ' Tenant rows follow the same delete, select and add pattern, keyed by property
                ' number in column 0.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)
                'If property is given to other persons/ Tenant
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"

                dtCoOwnerProp = New DataTable
                ' dtCoOwnerProp and drShare are reused here for the tenant table, so from this
                ' point they hold tenant columns, not co-owner ones.
                dtCoOwnerProp = GetTable(strsql)

                If frmITR2_19.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then

                    ' Each non-empty tenant row adds one record with the tenant's name from column
                    ' 1 and PAN from column 2.
                    For i As Int16 = 0 To frmITR2_19.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        drShare = dtCoOwnerProp.NewRow
                        drShare("AssesseeNo") = lnAssNo.ToString
                        drShare("AY") = strAY
                        drShare("HPNo") = Val(frmITR2_19.sprTenantDetails_Sheet1.Cells(i, 0).Value)  'HP number
                        drShare("NameOfTenant") = frmITR2_19.sprTenantDetails_Sheet1.Cells(i, 1).Text
                        drShare("PANOfTenant") = frmITR2_19.sprTenantDetails_Sheet1.Cells(i, 2).Text
                        dtCoOwnerProp.Rows.Add(drShare)
                    Next

                    ' As with co-owners, UpdateDataSet runs only when the tenant grid has rows, so
                    ' an empty grid leaves the table cleared for this assessee and year.
                    UpdateDataSet(strsql, dtCoOwnerProp)
                End If
            ' Form 3 repeats form 2 step for step, reading frmITR3_19 and its grids, including the
            ' co-owner grid named sprITR2CoOwnerProp_Sheet1 on that form.
            Case "3" ''ITR3
                If Val(frmITR3_19.txtHousePropIncome.Text) = 0 Then
                    Exit Sub ''* not saving Zero Income 
                End If

                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)


                Dim lnhpCnt As Short = 0
                Dim dtCoOwnerProp As DataTable
                Dim drShare As DataRow

                ' Properties again run from column 1 to NonEmptyColumnCount - 1, with SrNo taken
                ' from the column index.
                For i As Int16 = 1 To frmITR3_19.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", i.ToString)
                    cmd.Parameters.AddWithValue("Address", frmITR3_19.sprHouseProperty_Sheet1.Cells(0, i).Text)
                    cmd.Parameters.AddWithValue("City", frmITR3_19.sprHouseProperty_Sheet1.Cells(1, i).Text)
                    cmd.Parameters.AddWithValue("State", frmITR3_19.sprHouseProperty_Sheet1.Cells(2, i).Text)
                    cmd.Parameters.AddWithValue("Pin", frmITR3_19.sprHouseProperty_Sheet1.Cells(3, i).Text)
                    cmd.Parameters.AddWithValue("PropertyType", "House")
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3_19.sprHouseProperty_Sheet1.Cells(4, i).Value = True, "True", "False"))
                    cmd.Parameters.AddWithValue("YourPercentage", frmITR3_19.sprHouseProperty_Sheet1.Cells(5, i).Text)

                    ' Only the exact text "Let Out" in row 6 stores the property as let out.
                    If frmITR3_19.sprHouseProperty_Sheet1.Cells(6, i).Text = "Let Out" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(9, i).Value))
                    cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(10, i).Value))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(11, i).Value))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(12, i).Value))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(15, i).Value))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(16, i).Value))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR3_19.sprHouseProperty_Sheet1.Cells(18, i).Value))


                    ' One insert per property, sent as soon as its parameters are set, as in form
                    ' 2.
                    cmd.ExecuteNonQuery()
                    lnhpCnt += 1
                Next

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)

                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                Call RunSql(strsql)

                ' The co-owner delete must come before the select, so the table returned is empty
                ' and holds only the rows added below.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)
                'Co Owner of a property has less share in property
                'This grid is not fix, so it will take the data which is entered by the user.
                'In this grid will enter the the name and share % of other owners.
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dtCoOwnerProp = GetTable(strsql)

                ' An empty co-owner grid skips both the loop and the UpdateDataSet call.
                If frmITR3_19.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then

                    For i As Int16 = 0 To frmITR3_19.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        drShare = dtCoOwnerProp.NewRow
                        drShare("AssesseeNo") = lnAssNo.ToString
                        drShare("AY") = strAY
                        drShare("HPNo") = Val(frmITR3_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Value)  'HP number
                        drShare("NameOfCowner") = frmITR3_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text
                        drShare("PANOfCowner") = frmITR3_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text
                        drShare("SharePercent") = Val(frmITR3_19.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Value)


                        dtCoOwnerProp.Rows.Add(drShare)
                    Next

                    UpdateDataSet(strsql, dtCoOwnerProp)
                End If
                ' Tenant rows for form 3 are cleared and rebuilt the same way as for form 2.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Call RunSql(strsql)
                'If property is given to other persons
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"

                dtCoOwnerProp = New DataTable
                dtCoOwnerProp = GetTable(strsql)

                If frmITR3_19.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then

                    For i As Int16 = 0 To frmITR3_19.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        drShare = dtCoOwnerProp.NewRow
                        drShare("AssesseeNo") = lnAssNo.ToString
                        drShare("AY") = strAY
                        drShare("HPNo") = Val(frmITR3_19.sprTenantDetails_Sheet1.Cells(i, 0).Value)  'HP number
                        drShare("NameOfTenant") = frmITR3_19.sprTenantDetails_Sheet1.Cells(i, 1).Text
                        drShare("PANOfTenant") = frmITR3_19.sprTenantDetails_Sheet1.Cells(i, 2).Text
                        dtCoOwnerProp.Rows.Add(drShare)
                    Next

                    ' The tenant select text and the filled table are passed together, as in the
                    ' co-owner step above.
                    UpdateDataSet(strsql, dtCoOwnerProp)
                End If
        End Select

    End Sub

#End Region
End Class
