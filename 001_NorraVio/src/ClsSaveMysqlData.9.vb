' Saves an assessee's house-property figures for one assessment year from one of four return-entry
' forms into MySQL. Each save replaces earlier data: rows keyed by AssesseeNo and AY are deleted
' first, then rebuilt from the form. The ITR1 and ITR4 forms give a single HPStandard row from
' text boxes, while ITR2 and ITR3 give one row per spreadsheet column plus co-owner and tenant
' rows. The code shares the class fields strAY, strsql and cnTPITMysql with the Connect helper and
' reads the live form controls, so the chosen form must hold the entered values when this runs.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Linq
Imports System.Xml.Serialization
Imports Microsoft.Office.Interop
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' ITRName picks the source form ("1", "2", "3" or "4"); any other value matches no Case and
    ''' nothing is written. lnAssNo is a Long, so its ToString gives only digits and sign, which is
    ''' what lets it be concatenated straight into the WHERE clauses.
    ''' </summary>
    Private Sub SaveHouseProperty2019(ITRName As String, lnAssNo As Long)
        Dim i As Int16
        Dim j As Int16
        ' The year is escaped once here for every concatenated delete, select and insert. If
        ' guards against a Nothing strAY. The parameterised inserts pass strAY itself, since
        ' parameters need no escaping.
        Dim strAYSql As String = MySqlHelper.EscapeString(If(strAY, ""))
        ' The ITR1 and ITR4 branches differ only in the form they read, and so do the ITR2 and
        ' ITR3 branches. A change to one should be mirrored in its twin.
        Select Case ITRName
            Case "1"
                ' Val returns 0 for blank or non-numeric text. A zero income leaves the method
                ' before any delete, so rows saved earlier for this assessee and year stay as they
                ' were.
                If Val(frmITR1_19.txtHouseIncome.Text) = 0 Then Exit Sub
                ' Clearing the assessee's rows for this year before inserting makes a second save
                ' overwrite rather than duplicate the property.
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                ' The simple forms hold a single property, so SrNo is fixed at 1 and no address,
                ' co-owner or rent-not-realised columns are written.
                strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                ' The shared connection is opened only when it is not already open and is left
                ' open for later commands on it.
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim cmdMySql As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmdMySql.Parameters.AddWithValue("AY", strAY)
                cmdMySql.Parameters.AddWithValue("SrNo", 1)
                cmdMySql.Parameters.AddWithValue("PropertyType", "House")
                cmdMySql.Parameters.AddWithValue("IsPropertyCoOwned", "False")
                ' A "Yes" in the combo marks the property as let out. The two percent columns act
                ' as a 1/0 flag pair: "Yes" gives PercentLetOut=1, PercentSO=0, and anything else
                ' gives the reverse.
                If frmITR1_19.cboHPType.Text = "Yes" Then
                    cmdMySql.Parameters.AddWithValue("PercentLetOut", 1)
                    cmdMySql.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmdMySql.Parameters.AddWithValue("PercentLetOut", 0)
                    cmdMySql.Parameters.AddWithValue("PercentSO", 1)
                End If
                ' Each amount passes through Val, so a blank or non-numeric box is stored as 0
                ' rather than raising an error.
                cmdMySql.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR1_19.txtHPRent.Text))
                cmdMySql.Parameters.AddWithValue("MunicipalTax", Val(frmITR1_19.txtHPMuncipal.Text))
                cmdMySql.Parameters.AddWithValue("NetAnnualValue", Val(frmITR1_19.txtHPAnnu.Text))
                cmdMySql.Parameters.AddWithValue("AnnualValue24", Val(frmITR1_19.txtHP30.Text))
                cmdMySql.Parameters.AddWithValue("Interest", Val(frmITR1_19.txtHpInterest.Text))
                cmdMySql.Parameters.AddWithValue("HPInc", Val(frmITR1_19.txtHouseIncome.Text))
                ' The HPStandard row is written here, before the HPOtherDetail summary row is
                ' replaced below.
                cmdMySql.ExecuteNonQuery()
                ' HPOtherDetail holds one summary row per assessee and year, and it is replaced
                ' the same way: delete, then insert.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                ' NoProperty is written as the literal '1' in every branch.
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAYSql & "','1')"
                Connect.RunSql(strsql)

            Case "4"
                ' The same zero-income early exit applies to the ITR4 form, with the same effect
                ' on stored rows.
                If Val(frmITR4_19.txtHouseIncome.Text) = 0 Then Exit Sub
                strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)"
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim cmdMySql As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmdMySql.Parameters.AddWithValue("AY", strAY)
                cmdMySql.Parameters.AddWithValue("SrNo", 1)
                cmdMySql.Parameters.AddWithValue("PropertyType", "House")
                cmdMySql.Parameters.AddWithValue("IsPropertyCoOwned", "False")
                ' Same flag rule as ITR1: "Yes" means let out (1/0), otherwise self-occupied
                ' (0/1).
                If frmITR4_19.cboHPType.Text = "Yes" Then
                    cmdMySql.Parameters.AddWithValue("PercentLetOut", 1)
                    cmdMySql.Parameters.AddWithValue("PercentSO", 0)
                Else
                    cmdMySql.Parameters.AddWithValue("PercentLetOut", 0)
                    cmdMySql.Parameters.AddWithValue("PercentSO", 1)
                End If
                cmdMySql.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR4_19.txtHPRent.Text))
                cmdMySql.Parameters.AddWithValue("MunicipalTax", Val(frmITR4_19.txtHPMuncipal.Text))
                cmdMySql.Parameters.AddWithValue("NetAnnualValue", Val(frmITR4_19.txtHPAnnu.Text))
                cmdMySql.Parameters.AddWithValue("AnnualValue24", Val(frmITR4_19.txtHP30.Text))
                cmdMySql.Parameters.AddWithValue("Interest", Val(frmITR4_19.txtHpInterest.Text))
                cmdMySql.Parameters.AddWithValue("HPInc", Val(frmITR4_19.txtHouseIncome.Text))
                ' Inserted before the HPOtherDetail replacement, mirroring the ITR1 order.
                cmdMySql.ExecuteNonQuery()
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAYSql & "','1')"
                Connect.RunSql(strsql)

            Case "2"
                ' For ITR2 the total house-property income box decides whether anything is saved;
                ' zero exits before any row is touched.
                If Val(frmITR2.txtHousePropIncome.Text) = 0 Then Exit Sub
                ' All of this assessee's HPStandard rows for the year are removed once, outside
                ' the loop, so each column can then be inserted as a new row.
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                Dim NoofProperty As Int16 = 0
                ' The property sheet is laid out with one property per column from column 1
                ' onward. With NonEmptyColumnCount = 4 the loop covers columns 1, 2 and 3, giving
                ' SrNo "1", "2" and "3". A count of 0 or 1 runs no iterations, so HPStandard ends
                ' up empty for the year.
                For i = 1 To frmITR2.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    ' A new command is built on each pass so its parameter collection starts empty
                    ' for every property.
                    Dim cmdMySql As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

                    cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdMySql.Parameters.AddWithValue("AY", strAY)
                    ' SrNo is the column index as text, so a property's serial number follows its
                    ' column position in the sheet.
                    cmdMySql.Parameters.AddWithValue("SrNo", i.ToString)
                    ' Sheet rows are fields: rows 0 to 3 give address, city, state and PIN; row 4
                    ' the co-owned tick; row 5 the owner's percentage; row 6 the occupancy type.
                    cmdMySql.Parameters.AddWithValue("Address", frmITR2.sprHouseProperty_Sheet1.Cells(0, i).Text)
                    cmdMySql.Parameters.AddWithValue("City", frmITR2.sprHouseProperty_Sheet1.Cells(1, i).Text)
                    cmdMySql.Parameters.AddWithValue("State", frmITR2.sprHouseProperty_Sheet1.Cells(2, i).Text)
                    cmdMySql.Parameters.AddWithValue("Pin", frmITR2.sprHouseProperty_Sheet1.Cells(3, i).Text)
                    cmdMySql.Parameters.AddWithValue("PropertyType", "House")
                    ' Cell Value is an Object compared to True. A ticked cell gives "True", while
                    ' an unticked or empty cell (Nothing compares as False) gives "False".
                    cmdMySql.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR2.sprHouseProperty_Sheet1.Cells(4, i).Value = True, "True", "False"))
                    ' YourPercentage is stored as the cell's text, unconverted, unlike the amounts
                    ' below.
                    cmdMySql.Parameters.AddWithValue("YourPercentage", frmITR2.sprHouseProperty_Sheet1.Cells(5, i).Text)


                    ' Only the exact text "Let Out" sets the let-out flag. Any other text,
                    ' including blank, is saved as self-occupied.
                    If frmITR2.sprHouseProperty_Sheet1.Cells(6, i).Text = "Let Out" Then
                        cmdMySql.Parameters.AddWithValue("PercentLetOut", 1)
                        cmdMySql.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmdMySql.Parameters.AddWithValue("PercentLetOut", 0)
                        cmdMySql.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    ' Amounts come from rows 9, 10, 11, 12, 15, 16 and 18 of the same column. Rows
                    ' 7, 8, 13, 14 and 17 are not saved. Val turns a blank cell into 0.
                    cmdMySql.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(9, i).Value))
                    cmdMySql.Parameters.AddWithValue("UnRealizedRent", Val(frmITR2.sprHouseProperty_Sheet1.Cells(10, i).Value))
                    cmdMySql.Parameters.AddWithValue("MunicipalTax", Val(frmITR2.sprHouseProperty_Sheet1.Cells(11, i).Value))
                    cmdMySql.Parameters.AddWithValue("NetAnnualValue", Val(frmITR2.sprHouseProperty_Sheet1.Cells(12, i).Value))
                    cmdMySql.Parameters.AddWithValue("AnnualValue24", Val(frmITR2.sprHouseProperty_Sheet1.Cells(15, i).Value))
                    cmdMySql.Parameters.AddWithValue("Interest", Val(frmITR2.sprHouseProperty_Sheet1.Cells(16, i).Value))
                    cmdMySql.Parameters.AddWithValue("HPInc", Val(frmITR2.sprHouseProperty_Sheet1.Cells(18, i).Value))

                    ' Each property is written as soon as its parameters are set, so a failure
                    ' part-way leaves the earlier columns already inserted after the delete above.
                    cmdMySql.ExecuteNonQuery()
                    NoofProperty = NoofProperty + 1
                Next
                ' The summary row is replaced after the loop, once the property rows exist.
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAYSql & "','1')"
                Connect.RunSql(strsql)

                ' The co-owner rows are deleted before the select below. That makes the select
                ' return an empty table with the table's column layout, ready to receive only the
                ' new rows.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Dim dtTPITMySql As DataTable = Connect.GetTable(strsql)
                ' The co-owner sheet lists one co-owner per row starting at row 0. With no
                ' non-empty rows, nothing is written and the delete above leaves the year with no
                ' co-owners.
                If frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    For j = 0 To frmITR2.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        Dim drMySql As DataRow
                        drMySql = dtTPITMySql.NewRow
                        drMySql("AssesseeNo") = lnAssNo.ToString
                        drMySql("AY") = strAY
                        ' HPNo is read from column 0 as a number via Val, so a blank cell gives 0.
                        ' The name and PAN are kept as cell text, and the share goes through Val
                        ' as well.
                        drMySql("HPNo") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Value)
                        drMySql("NameOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(j, 1).Text
                        drMySql("PANOfCowner") = frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(j, 2).Text
                        drMySql("SharePercent") = Val(frmITR2.sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Value)
                        dtTPITMySql.Rows.Add(drMySql)
                    Next
                    ' The filled table is handed to Connect.UpdateDataSet together with the select
                    ' that produced it, so the rows added in the loop can be written back in one
                    ' call.
                    Connect.UpdateDataSet(strsql, dtTPITMySql)
                End If
                ' Tenant details follow the same pattern: delete, reselect an empty table, fill it
                ' from the sheet, and write it back.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                ' The variable is reassigned to a fresh table so the tenant rows do not mix with
                ' the co-owner table's schema or rows.
                dtTPITMySql = New DataTable
                dtTPITMySql = Connect.GetTable(strsql)
                If frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For j = 0 To frmITR2.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        Dim drMySql As DataRow
                        drMySql = dtTPITMySql.NewRow
                        drMySql("AssesseeNo") = lnAssNo.ToString
                        drMySql("AY") = strAY
                        ' Tenant sheet columns are 0 for HPNo (numeric via Val), 1 for the tenant
                        ' name and 2 for the PAN.
                        drMySql("HPNo") = Val(frmITR2.sprTenantDetails_Sheet1.Cells(j, 0).Value)
                        drMySql("NameOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(j, 1).Text
                        drMySql("PANOfTenant") = frmITR2.sprTenantDetails_Sheet1.Cells(j, 2).Text
                        dtTPITMySql.Rows.Add(drMySql)
                    Next
                    ' Written only when the tenant sheet has at least one non-empty row; otherwise
                    ' the year is left with no tenant rows.
                    Connect.UpdateDataSet(strsql, dtTPITMySql)
                End If

            Case "3"
                ' The ITR3 branch repeats the ITR2 logic against frmITR3's controls, including its
                ' exit on a zero total income.
                If Val(frmITR3.txtHousePropIncome.Text) = 0 Then Exit Sub
                strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                Dim NoofProperty As Int16 = 0
                ' The same column-per-property layout applies: columns 1 to NonEmptyColumnCount -
                ' 1 become SrNo 1 upward.
                For i = 1 To frmITR3.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
                    strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent)"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdMySql As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

                    cmdMySql.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdMySql.Parameters.AddWithValue("AY", strAY)
                    cmdMySql.Parameters.AddWithValue("SrNo", i.ToString)
                    cmdMySql.Parameters.AddWithValue("Address", frmITR3.sprHouseProperty_Sheet1.Cells(0, i).Text)
                    cmdMySql.Parameters.AddWithValue("City", frmITR3.sprHouseProperty_Sheet1.Cells(1, i).Text)
                    cmdMySql.Parameters.AddWithValue("State", frmITR3.sprHouseProperty_Sheet1.Cells(2, i).Text)
                    cmdMySql.Parameters.AddWithValue("Pin", frmITR3.sprHouseProperty_Sheet1.Cells(3, i).Text)
                    cmdMySql.Parameters.AddWithValue("PropertyType", "House")
                    cmdMySql.Parameters.AddWithValue("IsPropertyCoOwned", IIf(frmITR3.sprHouseProperty_Sheet1.Cells(4, i).Value = True, "True", "False"))
                    cmdMySql.Parameters.AddWithValue("YourPercentage", frmITR3.sprHouseProperty_Sheet1.Cells(5, i).Text)


                    ' Only "Let Out" sets PercentLetOut=1; every other occupancy text is stored as
                    ' self-occupied.
                    If frmITR3.sprHouseProperty_Sheet1.Cells(6, i).Text = "Let Out" Then
                        cmdMySql.Parameters.AddWithValue("PercentLetOut", 1)
                        cmdMySql.Parameters.AddWithValue("PercentSO", 0)
                    Else
                        cmdMySql.Parameters.AddWithValue("PercentLetOut", 0)
                        cmdMySql.Parameters.AddWithValue("PercentSO", 1)
                    End If

                    ' Amount rows 9, 10, 11, 12, 15, 16 and 18 map to the same columns as in the
                    ' ITR2 branch, so a layout change must be made in both.
                    cmdMySql.Parameters.AddWithValue("AnnualLatableValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(9, i).Value))
                    cmdMySql.Parameters.AddWithValue("UnRealizedRent", Val(frmITR3.sprHouseProperty_Sheet1.Cells(10, i).Value))
                    cmdMySql.Parameters.AddWithValue("MunicipalTax", Val(frmITR3.sprHouseProperty_Sheet1.Cells(11, i).Value))
                    cmdMySql.Parameters.AddWithValue("NetAnnualValue", Val(frmITR3.sprHouseProperty_Sheet1.Cells(12, i).Value))
                    cmdMySql.Parameters.AddWithValue("AnnualValue24", Val(frmITR3.sprHouseProperty_Sheet1.Cells(15, i).Value))
                    cmdMySql.Parameters.AddWithValue("Interest", Val(frmITR3.sprHouseProperty_Sheet1.Cells(16, i).Value))
                    cmdMySql.Parameters.AddWithValue("HPInc", Val(frmITR3.sprHouseProperty_Sheet1.Cells(18, i).Value))

                    cmdMySql.ExecuteNonQuery()
                    NoofProperty = NoofProperty + 1
                Next
                strsql = "delete from HPOtherDetail where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                ' The summary row gets NoProperty '1', as in the other branches.
                strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" & lnAssNo.ToString & ",'" & strAYSql & "','1')"
                Connect.RunSql(strsql)

                ' Deleting before the select again yields an empty, correctly shaped table for the
                ' co-owner rows.
                strsql = "Delete from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "Select * from HPCownerDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Dim dtTPITMySql As DataTable = Connect.GetTable(strsql)
                ' The co-owner sheet on the ITR3 form carries the same name as ITR2's, and its
                ' columns are read in the same order.
                If frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
                    For j = 0 To frmITR3.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        Dim drMySql As DataRow
                        drMySql = dtTPITMySql.NewRow
                        drMySql("AssesseeNo") = lnAssNo.ToString
                        drMySql("AY") = strAY
                        drMySql("HPNo") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Value)
                        drMySql("NameOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(j, 1).Text
                        drMySql("PANOfCowner") = frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(j, 2).Text
                        drMySql("SharePercent") = Val(frmITR3.sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Value)
                        dtTPITMySql.Rows.Add(drMySql)
                    Next
                    Connect.UpdateDataSet(strsql, dtTPITMySql)
                End If
                ' Tenant rows for ITR3 are rebuilt last, after the co-owner rows, using the same
                ' delete, select and update sequence.
                strsql = "Delete from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "Select * from HPTenantDetails where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAYSql & "'"
                dtTPITMySql = New DataTable
                dtTPITMySql = Connect.GetTable(strsql)
                If frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
                    For j = 0 To frmITR3.sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        Dim drMySql As DataRow
                        drMySql = dtTPITMySql.NewRow
                        drMySql("AssesseeNo") = lnAssNo.ToString
                        drMySql("AY") = strAY
                        drMySql("HPNo") = Val(frmITR3.sprTenantDetails_Sheet1.Cells(j, 0).Value)
                        drMySql("NameOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(j, 1).Text
                        drMySql("PANOfTenant") = frmITR3.sprTenantDetails_Sheet1.Cells(j, 2).Text
                        dtTPITMySql.Rows.Add(drMySql)
                    Next
                    ' The final write for ITR3; the method ends after the Select, with nothing
                    ' more done for any branch.
                    Connect.UpdateDataSet(strsql, dtTPITMySql)
                End If


        End Select

    End Sub
    

End Class
