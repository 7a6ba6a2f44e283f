' Saves house-property details from one of four return forms into the database for one assessee
' number and strAY value, replacing whatever was stored before. Every table goes through
' delete-then-insert, so a save overwrites earlier rows instead of adding to them. ITR1 and ITR4
' hold a single property in text boxes. ITR2 and ITR3 read a spreadsheet where each column after
' the first is one property, then copy the co-owner and tenant grids. All branches share the
' unqualified strsql, strAY and cnTPIT, and the helpers RunSql, GetTable and UpdateDataSet.
Imports NorraVio.TPITRMod1
Imports NorraVio.Connect
Imports System.Data.SqlClient

Partial Public Class clsSaveData
    ''' <summary>
    ''' Chooses the source form from ITRName. Any value other than "1", "2", "3" or "4" matches no
    ''' case, so nothing is read or written.
    ''' </summary>
    Private Sub SaveHouseProperty(ByVal ITRName As String, ByVal lnAssNo As Long)
        Select Case ITRName
            Case "1" 'ITR1
                ' Val returns 0 for empty or non-numeric text as well as for a real zero. In that
                ' case the sub leaves before any delete, so rows saved earlier for this assessee
                ' and AY stay untouched.
                If Val(frmITR1.txtHouseIncome.Text) = 0 Then Exit Sub
                ' Clears the old standard rows first so the insert below does not add a second row
                ' with SrNo 1 for the same assessee and AY.
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                ' The shared connection is opened only when it is not already open, and it is left
                ' open afterwards for later calls.
                If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString())
                cmd.Parameters.AddWithValue("AY", strAY)
                ' Only one property exists on this form, so its serial number is always 1.
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.Parameters.AddWithValue("PropertyType", "House")
                ' The two percent columns act as a pair of 1/0 flags. "Yes" marks the property let
                ' out. Any other text, including an empty box, marks it self-occupied.
                If frmITR1.cboHPType.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("PercentLetOut", 1)
                    cmd.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmd.Parameters.AddWithValue("PercentLetOut", 0)
                    cmd.Parameters.AddWithValue("PercentSO", 1)
                End If
                ' Each amount passes through Val, so a box holding "abc" is stored as 0 and never
                ' raises an error.
                cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1.txtHPRent.Text))
                cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR1.txtHPMuncipal.Text))
                cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR1.txtHPAnnu.Text))
                cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR1.txtHP30.Text))
                cmd.Parameters.AddWithValue("Interest", Val(frmITR1.txtHpInterest.Text))
                cmd.Parameters.AddWithValue("HPInc", Val(frmITR1.txtHouseIncome.Text))
                cmd.ExecuteNonQuery()

                ' HPOtherDetail is replaced by a single row for this assessee and AY, using the
                ' same delete-then-insert order as HPStandard.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')" '1 for Sr.no of record.
                RunSql(strsql)
            ' Same steps as the ITR1 branch, but reading the matching controls on frmITR4.
            Case "4" 'ITR4
                If Val(frmITR4.txtHouseIncome.Text) = 0 Then Exit Sub
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString())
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
            Case "2" 'ITR2
                ' The guard reads the form's total house-property box, not the grid. A zero total
                ' skips all four tables even if the grid has entries.
                If Val(frmITR2.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                'ITR2
                Dim i As Short = 0
                ' Properties run across columns and column 0 is skipped. Column j becomes the row
                ' with SrNo j. For example, a NonEmptyColumnCount of 3 inserts columns 1 and 2 as
                ' SrNo "1" and "2". A count of 1 or less inserts no HPStandard rows, but
                ' HPOtherDetail and the grids below are still rewritten.
                For j As Short = 1 To frmITR2.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    ' A fresh command is built on each pass because parameters are added by name.
                    ' Reusing one command would add the same names a second time.
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString())
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", j.ToString)
                    ' Rows 0 to 3 of the property column hold the address parts and are saved as
                    ' cell text without conversion.
                    cmd.Parameters.AddWithValue("Address", frmITR2.sprHouseProperty_Sheet1.Cells(0, j).Text)
                    cmd.Parameters.AddWithValue("City", frmITR2.sprHouseProperty_Sheet1.Cells(1, j).Text)
                    cmd.Parameters.AddWithValue("State", frmITR2.sprHouseProperty_Sheet1.Cells(2, j).Text)
                    cmd.Parameters.AddWithValue("Pin", frmITR2.sprHouseProperty_Sheet1.Cells(3, j).Text)
                    cmd.Parameters.AddWithValue("PropertyType", "House")

                    ' Row 4 is compared with True. Any other cell value, including empty, is
                    ' stored as the string "False".
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2.sprHouseProperty_Sheet1.Cells(4, j).Value = True, "True", "False"))
                    cmd.Parameters.AddWithValue("YourPercentage", frmITR2.sprHouseProperty_Sheet1.Cells(5, j).Text)

                    ' Only the exact text "Let Out" in row 6 sets the let-out flag. Every other
                    ' entry falls to the self-occupied pair.
                    If frmITR2.sprHouseProperty_Sheet1.Cells(6, j).Text = "Let Out" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If
                    ' The amounts come from rows 9, 10, 11, 12, 15, 16 and 18. The rows between
                    ' them are not read here, so moving a figure to another row in the sheet means
                    ' changing these indexes too.
                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(9, j).Value))
                    cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR2.sprHouseProperty_Sheet1.Cells(10, j).Value))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR2.sprHouseProperty_Sheet1.Cells(11, j).Value))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(12, j).Value))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR2.sprHouseProperty_Sheet1.Cells(15, j).Value))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR2.sprHouseProperty_Sheet1.Cells(16, j).Value))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR2.sprHouseProperty_Sheet1.Cells(18, j).Value))
                    cmd.ExecuteNonQuery()
                    i = i + 1
                Next

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' The NoProperty value written is '1' regardless of how many property columns were
                ' inserted above.
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)

                ' The delete runs before the select. The select therefore returns an empty table
                ' that still carries the HPCownerDetails columns, which the new rows are built on.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim dt As DataTable
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dt = GetTable(strsql)
                Dim i1 As Short
                Dim dr As DataRow
                ' Co-owners run down rows, not across columns. Each row up to NonEmptyRowCount - 1
                ' becomes one record, with HPNo taken from column 0 through Val. A non-numeric
                ' entry there becomes 0.
                If frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    For i1 = 0 To frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY
                        dr("HPNo") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(i1, 0).Value)
                        dr("NameOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(i1, 1).Text
                        dr("PANOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(i1, 2).Text
                        dr("SharePercent") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(i1, 3).Value)
                        dt.Rows.Add(dr)
                    Next
                    ' UpdateDataSet is given the same select text that produced the table,
                    ' together with the rows added to it. When the grid is empty this call is
                    ' skipped, and the earlier delete leaves no co-owner rows for this assessee
                    ' and AY.
                    UpdateDataSet(strsql, dt)
                End If

                ' Tenants follow the same pattern: delete, then re-select to get an empty table
                ' with the HPTenantDetails columns.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dt = New DataTable
                ' The empty table created on the previous line is replaced at once by the one
                ' GetTable returns.
                dt = GetTable(strsql)
                Dim i2 As Short
                ' Clearing the tenant grid still removes stored tenants, because the delete has
                ' already run before this check.
                If frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For i2 = 0 To frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY
                        ' HPNo is read from column 0 in the same way as for co-owners, with the
                        ' tenant name and PAN in columns 1 and 2.
                        dr("HPNo") = Val(frmITR2.sprTenantDetails_Sheet1.Cells(i2, 0).Value)
                        dr("NameOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(i2, 1).Text
                        dr("PANOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(i2, 2).Text
                        dt.Rows.Add(dr)
                    Next
                    UpdateDataSet(strsql, dt)
                End If

            Case "3" 'ITR3
                ' Same steps as the ITR2 branch, applied to frmITR3. The guard again uses the
                ' total box, so a zero total leaves every table unchanged.
                If Val(frmITR3.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                Dim i As Short = 0
                ' Same column layout as ITR2: column j from 1 becomes SrNo j, and column 0 is not
                ' saved.
                For j As Short = 1 To frmITR3.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString())
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("SrNo", j.ToString)

                    cmd.Parameters.AddWithValue("Address", frmITR3.sprHouseProperty_Sheet1.Cells(0, j).Text)
                    cmd.Parameters.AddWithValue("City", frmITR3.sprHouseProperty_Sheet1.Cells(1, j).Text)
                    cmd.Parameters.AddWithValue("State", frmITR3.sprHouseProperty_Sheet1.Cells(2, j).Text)
                    cmd.Parameters.AddWithValue("Pin", frmITR3.sprHouseProperty_Sheet1.Cells(3, j).Text)
                    cmd.Parameters.AddWithValue("PropertyType", "House")

                    ' Row 4 is saved as "True" only when its value equals True. Row 5 is stored as
                    ' text.
                    cmd.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3.sprHouseProperty_Sheet1.Cells(4, j).Value = True, "True", "False"))
                    cmd.Parameters.AddWithValue("YourPercentage", frmITR3.sprHouseProperty_Sheet1.Cells(5, j).Text)

                    ' The let-out test needs the exact text "Let Out", as in ITR2.
                    If frmITR3.sprHouseProperty_Sheet1.Cells(6, j).Text = "Let Out" Then
                        cmd.Parameters.AddWithValue("PercentLetOut", 1)
                        cmd.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmd.Parameters.AddWithValue("PercentLetOut", 0)
                        cmd.Parameters.AddWithValue("PercentSO", 1)
                    End If
                    ' These amounts read the same row indexes as ITR2, so the two sheets must keep
                    ' matching layouts.
                    cmd.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(9, j).Value))
                    cmd.Parameters.AddWithValue("UnRealizedRent", Val(frmITR3.sprHouseProperty_Sheet1.Cells(10, j).Value))
                    cmd.Parameters.AddWithValue("MunicipalTax", Val(frmITR3.sprHouseProperty_Sheet1.Cells(11, j).Value))
                    cmd.Parameters.AddWithValue("NetAnnualValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(12, j).Value))
                    cmd.Parameters.AddWithValue("AnnualValue24", Val(frmITR3.sprHouseProperty_Sheet1.Cells(15, j).Value))
                    cmd.Parameters.AddWithValue("Interest", Val(frmITR3.sprHouseProperty_Sheet1.Cells(16, j).Value))
                    cmd.Parameters.AddWithValue("HPInc", Val(frmITR3.sprHouseProperty_Sheet1.Cells(18, j).Value))
                    cmd.ExecuteNonQuery()
                    i = i + 1
                Next

                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAY & "','1')"
                RunSql(strsql)
                ' Co-owner rows for ITR3 come from a grid on frmITR3 named
                ' sprITR2CoOwnerProp_Sheet1, with the same columns as on frmITR2.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim dt As DataTable
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dt = GetTable(strsql)
                Dim dr As DataRow
                If frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    For i1 As Short = 0 To frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY
                        dr("HPNo") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(i1, 0).Value)
                        dr("NameOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(i1, 1).Text
                        dr("PANOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(i1, 2).Text
                        dr("SharePercent") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(i1, 3).Value)
                        dt.Rows.Add(dr)
                    Next
                    UpdateDataSet(strsql, dt)
                End If

                ' The tenant save repeats the ITR2 delete, re-select and fill sequence against
                ' frmITR3's tenant grid.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                dt = New DataTable
                dt = GetTable(strsql)
                If frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For i2 As Short = 0 To frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        dr = dt.NewRow
                        dr("AssesseeNo") = lnAssNo.ToString
                        dr("AY") = strAY
                        dr("HPNo") = Val(frmITR3.sprTenantDetails_Sheet1.Cells(i2, 0).Value)
                        dr("NameOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(i2, 1).Text
                        dr("PANOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(i2, 2).Text
                        dt.Rows.Add(dr)
                    Next
                    ' This call runs only when frmITR3's tenant grid has rows. Otherwise the table
                    ' is left empty by the delete above.
                    UpdateDataSet(strsql, dt)
                End If
        End Select
    End Sub
End Class
