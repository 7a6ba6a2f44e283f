' Checks bulk income-tax return rows typed into the sprITR grid and lists each problem found in
' the sprValidation grid. PicValidateData_Click walks every filled ITR row and runs a fixed set of
' blank-field, date, IFSC and income-total checks. Each failure goes through WriteErrorFile, which
' grows the validation sheet as needed. The two handlers share the running counter intRowNum,
' which is the next free validation row. Button1_Click reads cells from the validation grid and
' inserts one GSTRate record per row over cnTPIT, and btnUpdateMaster_Click loads the AssesseeInfo
' table.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Partial Public Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every check on each ITR row and writes one validation line per failed check, so a
    ''' single record can produce many lines.
    ''' </summary>
    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        TabControl1.SelectedIndex = 1
        ' With dataOnly set to False, contents and formatting are cleared for the existing rows,
        ' but RowCount is left as it was.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, False)
        ' intRowNum starts at 0 on each click and is never reset inside the loop, so messages from
        ' all records stack one after another.
        Dim strErrMsg As String, intRowNum As Integer

        ' NonEmptyRowCount runs up to the last used row, so blank rows in between are still
        ' checked. The Int16 counter overflows past row 32767.
        For intRow As Int16 = 0 To sprITR_Sheet1.NonEmptyRowCount - 1
            If sprITR_Sheet1.Cells(intRow, 4).Text = "" Then
                strErrMsg = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
                ' For the personal and filing-status checks, the Tag holds the source ITR row
                ' index that produced the message.
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1

            End If
            If sprITR_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  PAN should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1

            End If
            If sprITR_Sheet1.Cells(intRow, 9).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 11).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Road/Street/Post Office should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 12).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Area or Locality should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 13).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Town/City/District should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 14).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  State should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 15).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  PIN should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 19).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Mobile No. should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 16).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Email-id should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            ' IsDate also fails on empty text, so one message covers both a missing and a
            ' malformed date of birth.
            If IsDate(sprITR_Sheet1.Cells(intRow, 7).Text) = False Then
                strErrMsg = "Part A Personal Information  --  Date of Birth should be valid date"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If

            If sprITR_Sheet1.Cells(intRow, 22).Text = String.Empty Then
                strErrMsg = "Part A Personal Information  --  Employer Category should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 23).Text = String.Empty Then
                strErrMsg = "Part A Filling Status  --  Return File Section should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 24).Text = String.Empty Then
                strErrMsg = "Part A Filling Status  --  Return Type should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 26).Text = String.Empty Then
                strErrMsg = "Part A Filling Status  --  Return Status should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 25).Text = String.Empty Then
                strErrMsg = "Part A Filling Status  --  Residential Status should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = intRow
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            ' Val reads the cell as a number, and text it cannot parse counts as 0, so only a
            ' readable negative amount is flagged.
            If Val(sprITR_Sheet1.Cells(intRow, 29).Value) < 0 Then
                strErrMsg = "Part B & C OtherSource Income  --  Other Source Income Should not be Negative"
                ' From here on the Tag holds a fixed number instead of the source row: 1 for
                ' income and tax checks, 2 for Taxes Paid and 4 for Verification.
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 1
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 76).Text = String.Empty Then
                strErrMsg = "Taxes Paid  --  Bank Account No. should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 2
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            ' The ElseIf chain reports only the first IFSC problem. A blank code is never
            ' length-checked, and a wrong length skips the fifth-character test.
            If sprITR_Sheet1.Cells(intRow, 75).Text = "" Then
                strErrMsg = "Taxes Paid  --  IFSC Code should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 2
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            ElseIf Len(sprITR_Sheet1.Cells(intRow, 75).Text) <> 11 Then
                strErrMsg = "Taxes Paid  --  IFSC Code should be 11 Character"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 2
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            ElseIf Mid(sprITR_Sheet1.Cells(intRow, 75).Text, 5, 1) <> "0" Then
                strErrMsg = "Taxes Paid  --  IFSC Code fifth character should be Zero."
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 2
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 74).Text = "" Then
                strErrMsg = "Taxes Paid  --  Bank Name should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 2
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 70).Text = String.Empty Then
                strErrMsg = "Verification  --  Name of Verified Person should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 4
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 71).Text = String.Empty Then
                strErrMsg = "Verification  --  Name of Father should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 4
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            If sprITR_Sheet1.Cells(intRow, 72).Text = String.Empty Then
                strErrMsg = "Verification  --  Place should not be Blank"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 4
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            ' As with the date of birth, a blank verification date fails IsDate and is reported
            ' here.
            If IsDate(sprITR_Sheet1.Cells(intRow, 73).Text) = False Then
                strErrMsg = "Verification  --  Enter proper Date"
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 4
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            ' VB's And evaluates both sides. For example, column 50 at 0 and column 51 at 1200 is
            ' flagged, while 0 and 0 is not.
            If Val(sprITR_Sheet1.Cells(intRow, 50).Value) = 0 And Val(sprITR_Sheet1.Cells(intRow, 51).Text) > 0 Then
                strErrMsg = "Tax computation has been disclosed but Gross Total Income is nil."
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 1
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If

            ' The value in column 30 must equal the sum of columns 27 to 29. For example, 250000 +
            ' 0 + 12000 requires exactly 262000; any difference, even unreadable text read as 0,
            ' is reported.
            If Val(sprITR_Sheet1.Cells(intRow, 30).Value) <> Val(sprITR_Sheet1.Cells(intRow, 27).Value) + Val(sprITR_Sheet1.Cells(intRow, 28).Value) + Val(sprITR_Sheet1.Cells(intRow, 29).Value) Then
                strErrMsg = "Gross Total Income is not equal to the Total of Incomes from Salary,House Property & Other Sources."
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 1
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
            ' Any positive amount in column 64 is reported, so a row passes this check only when
            ' that value is 0 or less.
            If Val(sprITR_Sheet1.Cells(intRow, 64).Value) > 0 Then
                strErrMsg = "Tax determined as payable in the return has not been paid."
                sprValidation_Sheet1.Cells(intRowNum, 0).Tag = 1
                WriteErrorFile(intRowNum, strErrMsg)
                intRowNum = intRowNum + 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes strText into column 0 of validation row IntRowNum, adding one row to the sheet on
    ''' each call where IntRowNum is no greater than RowCount.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        ' For example, with RowCount 3 and IntRowNum 3, the row count becomes 4 and row 3 is
        ' written. A rerun starts again at 0 while earlier rows remain, so each message still adds
        ' a row.
        If sprValidation_Sheet1.RowCount < IntRowNum Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        ' The Tag was set by the caller before this call, so the message and its tag end up in the
        ' same cell.
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

    Private Sub btnUpdateMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateMaster.Click

        ' strsql is set here and passed to Connect.GetTable, which returns all AssesseeInfo rows
        ' as a DataTable.
        strsql = "Select * from AssesseeInfo"
        Dim dtGSTRate As DataTable = Connect.GetTable(strsql)
        Dim drRow As DataRow



        For intRow As Int16 = 0 To sprITR_Sheet1.NonEmptyRowCount - 1

        Next

    End Sub

    ''' <summary>
    ''' Inserts one GSTRate record for each row up to the last used row of the validation sheet,
    ''' reading the even-numbered columns 0 to 10.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        For intRow As Integer = 0 To sprValidation_Sheet1.NonEmptyRowCount - 1
            ' The values are passed as named parameters rather than joined into the SQL text, so
            ' cell contents cannot change the statement.
            Dim strInsert As String = "Insert into GSTRate(MainGoods,Nil,SlabRate1,SlabRate2,SlabRate3,SlabRate4)" + _
                     "values(@MainGoods,@Nil,@SlabRate1,@SlabRate2,@SlabRate3,@SlabRate4)"
            ' The connection is opened only when it is not already open and is left open
            ' afterwards, so later iterations and later clicks reuse it.
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim cmdInsert As New SqlClient.SqlCommand(strInsert, cnTPIT)
            ' AddWithValue receives the cell Text, so every column is sent as a string and any
            ' conversion happens on the database side.
            cmdInsert.Parameters.AddWithValue("@MainGoods", sprValidation_Sheet1.Cells(intRow, 0).Text)
            cmdInsert.Parameters.AddWithValue("@Nil", sprValidation_Sheet1.Cells(intRow, 2).Text)
            cmdInsert.Parameters.AddWithValue("@SlabRate1", sprValidation_Sheet1.Cells(intRow, 4).Text)
            cmdInsert.Parameters.AddWithValue("@SlabRate2", sprValidation_Sheet1.Cells(intRow, 6).Text)
            cmdInsert.Parameters.AddWithValue("@SlabRate3", sprValidation_Sheet1.Cells(intRow, 8).Text)
            cmdInsert.Parameters.AddWithValue("@SlabRate4", sprValidation_Sheet1.Cells(intRow, 10).Text)
            ' Each row is sent by its own ExecuteNonQuery, so an exception stops the loop after
            ' the earlier rows have already been inserted.
            cmdInsert.ExecuteNonQuery()
        Next

    End Sub
End Class
