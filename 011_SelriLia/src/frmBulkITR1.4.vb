' Saves a grid of bulk ITR-1 return rows to the BulkITR1 table and helps with editing that grid.
' Saving goes through each non-empty grid row and reads or creates the matching database record.
' It copies the row's cells into that record by fixed column position and writes it back through a
' data adapter. Editing a cell passes its row to SalaryTaxCalculation. A context-menu action
' copies one value down the active column of every non-empty row.
Imports SelriLia.TPITRMod1
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column positions are fixed. Column 0 holds the database RowId and column 5 holds the PAN.
    ''' Columns 1 to 77 map one-to-one onto the named fields below, so moving a grid column means
    ''' changing its index here.
    ''' </summary>
    Private Sub PicSave_Click(sender As Object, e As EventArgs) Handles PicSave.Click
        Dim i As Short
        ' NonEmptyRowCount limits the loop to rows that hold data, so trailing blank rows in the
        ' sheet are never visited.
        For i = 0 To sprITR_Sheet1.NonEmptyRowCount - 1
            ' Rows with a blank PAN are skipped entirely, so they are neither inserted nor
            ' updated, even if other cells hold data.
            If sprITR_Sheet1.Cells(i, 5).Text <> "" Then
                Dim ds As DataTable
                Dim da As New SqlClient.SqlDataAdapter
                ds = New DataTable
                ' Val reads leading numeric text and returns 0 for blank or non-numeric text. A
                ' row with no stored RowId therefore takes the insert path below.
                Dim RowId As Long = CLng(Val(sprITR_Sheet1.Cells(i, 0).Value))
                Dim dr As DataRow
                If RowId = 0 Then
                    ' This query fills ds with the BulkITR1 column schema, so NewRow builds a row
                    ' with every field this method assigns.
                    strsql = "Select * From [BulkITR1] Where RowId =-1"
                    da = New SqlClient.SqlDataAdapter(strsql, cnTPIT)
                    da.Fill(ds)
                    dr = ds.NewRow
                Else
                    ' If no record matches this RowId, ds stays empty and Rows(0) throws an
                    ' IndexOutOfRangeException, which stops the save part-way through the loop.
                    strsql = "Select * From [BulkITR1] Where RowId =" & RowId.ToString
                    da = New SqlClient.SqlDataAdapter(strsql, cnTPIT)
                    da.Fill(ds)
                    dr = ds.Rows(0)
                End If
                ' The assessee number and assessment year come from the module-level intAssesseeNo
                ' and strAY, so each saved row is stamped with whatever those hold at save time.
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY
                dr("FileGeneration") = Val(sprITR_Sheet1.Cells(i, 1).Value)
                dr("FName") = sprITR_Sheet1.Cells(i, 2).Text
                dr("MName") = sprITR_Sheet1.Cells(i, 3).Text
                dr("LName") = sprITR_Sheet1.Cells(i, 4).Text
                dr("PAN") = sprITR_Sheet1.Cells(i, 5).Text
                dr("Sex") = sprITR_Sheet1.Cells(i, 6).Text
                dr("DOB") = sprITR_Sheet1.Cells(i, 7).Text
                dr("Ward") = sprITR_Sheet1.Cells(i, 8).Text
                dr("Flat") = sprITR_Sheet1.Cells(i, 9).Text
                dr("Building") = sprITR_Sheet1.Cells(i, 10).Text
                dr("Road") = sprITR_Sheet1.Cells(i, 11).Text
                dr("Area") = sprITR_Sheet1.Cells(i, 12).Text
                dr("Town") = sprITR_Sheet1.Cells(i, 13).Text
                dr("State") = sprITR_Sheet1.Cells(i, 14).Text
                dr("Pin") = sprITR_Sheet1.Cells(i, 15).Text
                dr("EmailId") = sprITR_Sheet1.Cells(i, 16).Text
                dr("STD") = sprITR_Sheet1.Cells(i, 17).Text
                dr("Phone") = sprITR_Sheet1.Cells(i, 18).Text
                dr("MobileNo1") = sprITR_Sheet1.Cells(i, 19).Text
                dr("MobileNo2") = sprITR_Sheet1.Cells(i, 20).Text
                dr("AdharNo") = sprITR_Sheet1.Cells(i, 21).Text
                dr("EmployerType") = sprITR_Sheet1.Cells(i, 22).Text
                dr("FilingCode") = sprITR_Sheet1.Cells(i, 23).Text
                dr("ReturnType") = sprITR_Sheet1.Cells(i, 24).Text
                dr("ResidentialStatus") = sprITR_Sheet1.Cells(i, 25).Text
                dr("TaxStatus") = sprITR_Sheet1.Cells(i, 26).Text
                ' Amount columns pass through Val, which stops at the first character it cannot
                ' parse. For example, a cell showing "1,500" as text is stored as 1, and a blank
                ' cell is stored as 0.
                dr("Salary") = Val(sprITR_Sheet1.Cells(i, 27).Value)
                dr("HouseProperty") = Val(sprITR_Sheet1.Cells(i, 28).Value)
                dr("OtherSource") = Val(sprITR_Sheet1.Cells(i, 29).Value)
                dr("GrossTotal") = Val(sprITR_Sheet1.Cells(i, 30).Value)
                dr("Ded80C") = Val(sprITR_Sheet1.Cells(i, 31).Value)
                dr("Ded80CCC") = Val(sprITR_Sheet1.Cells(i, 32).Value)
                dr("Ded80CCD1") = Val(sprITR_Sheet1.Cells(i, 33).Value)
                dr("Ded80CCD1B") = Val(sprITR_Sheet1.Cells(i, 34).Value)
                dr("Ded80CCD2") = Val(sprITR_Sheet1.Cells(i, 35).Value)
                dr("Ded80D") = Val(sprITR_Sheet1.Cells(i, 36).Value)
                dr("Ded80DD") = Val(sprITR_Sheet1.Cells(i, 37).Value)
                dr("Ded80DDB") = Val(sprITR_Sheet1.Cells(i, 38).Value)
                dr("Ded80E") = Val(sprITR_Sheet1.Cells(i, 39).Value)
                dr("Ded80G") = Val(sprITR_Sheet1.Cells(i, 40).Value)
                dr("Ded80GG") = Val(sprITR_Sheet1.Cells(i, 41).Value)
                dr("Ded80GGA") = Val(sprITR_Sheet1.Cells(i, 42).Value)
                dr("Ded80GGC") = Val(sprITR_Sheet1.Cells(i, 43).Value)
                dr("Ded80U") = Val(sprITR_Sheet1.Cells(i, 44).Value)
                dr("Ded80RRB") = Val(sprITR_Sheet1.Cells(i, 45).Value)
                dr("Ded80QQB") = Val(sprITR_Sheet1.Cells(i, 46).Value)
                dr("Ded80CCG") = Val(sprITR_Sheet1.Cells(i, 47).Value)
                dr("Ded80TTA") = Val(sprITR_Sheet1.Cells(i, 48).Value)
                dr("DedTotal") = Val(sprITR_Sheet1.Cells(i, 49).Value)
                dr("TotalTaxableIncome") = Val(sprITR_Sheet1.Cells(i, 50).Value)
                dr("TaxPayable") = Val(sprITR_Sheet1.Cells(i, 51).Value)
                dr("Refund87") = Val(sprITR_Sheet1.Cells(i, 52).Value)
                dr("TaxAfterRebate") = Val(sprITR_Sheet1.Cells(i, 53).Value)
                dr("Surcharge") = Val(sprITR_Sheet1.Cells(i, 54).Value)
                dr("EduCess") = Val(sprITR_Sheet1.Cells(i, 55).Value)
                dr("TotTaxPayable") = Val(sprITR_Sheet1.Cells(i, 56).Value)
                dr("Relief89") = Val(sprITR_Sheet1.Cells(i, 57).Value)
                dr("BalanceTaxRelief") = Val(sprITR_Sheet1.Cells(i, 58).Value)
                dr("InterestA") = Val(sprITR_Sheet1.Cells(i, 59).Value)
                dr("InterestB") = Val(sprITR_Sheet1.Cells(i, 60).Value)
                dr("InterestC") = Val(sprITR_Sheet1.Cells(i, 61).Value)
                dr("TaxAndInterest") = Val(sprITR_Sheet1.Cells(i, 62).Value)
                dr("TaxDeducted") = Val(sprITR_Sheet1.Cells(i, 63).Value)
                dr("AmountPayable") = Val(sprITR_Sheet1.Cells(i, 64).Value)
                dr("AmountRefundable") = Val(sprITR_Sheet1.Cells(i, 65).Value)
                dr("TAN") = sprITR_Sheet1.Cells(i, 66).Text
                dr("EmployerName") = sprITR_Sheet1.Cells(i, 67).Text
                ' These two income fields are stored from the cell's Text rather than through Val,
                ' unlike the other amounts.
                dr("IncomeChargeableSalary") = sprITR_Sheet1.Cells(i, 68).Text
                dr("ExemptIncome") = sprITR_Sheet1.Cells(i, 69).Text
                dr("VerName") = sprITR_Sheet1.Cells(i, 70).Text
                dr("VerFatherName") = sprITR_Sheet1.Cells(i, 71).Text
                dr("VerPlace") = sprITR_Sheet1.Cells(i, 72).Text
                dr("VerDate") = sprITR_Sheet1.Cells(i, 73).Text
                dr("BankName") = sprITR_Sheet1.Cells(i, 74).Text
                dr("Ifsc") = sprITR_Sheet1.Cells(i, 75).Text
                dr("AccountNo") = sprITR_Sheet1.Cells(i, 76).Text
                dr("SeniorCitizen") = sprITR_Sheet1.Cells(i, 77).Text

                ' Only a new row is attached to the table. An existing row is already in ds.Rows,
                ' and its field edits mark it Modified.
                If RowId = 0 Then
                    ds.Rows.Add(dr)
                End If
                ' The command builder creates the INSERT and UPDATE statements from the adapter's
                ' SELECT. To generate UPDATE, that SELECT must return a primary key or unique
                ' column.
                Dim rsCmd As New SqlClient.SqlCommandBuilder(da)
                ' Update sends an INSERT for the added row or an UPDATE for the modified one. Each
                ' grid row is written in its own round trip.
                da.Update(ds)
                ds.AcceptChanges()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each edit triggers a recalculation for only the row being edited.
    ''' </summary>
    Private Sub sprITR_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprITR.EditChange
        SalaryTaxCalculation(e.Row)
    End Sub
    Private Sub AssignValueForAllRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AssignValueForAllRowToolStripMenuItem.Click
        Dim Msg As String = String.Empty
        Dim Title As String = String.Empty
        Dim strDefaultValue As String = String.Empty
        Dim ColId As Short
        ' The value is written to the active cell's column, so the user must select a cell in the
        ' target column before using the menu item.
        ColId = sprITR_Sheet1.ActiveColumnIndex
        Msg = "Enter Text to Assign in All rows."
        Title = "Enter Details"
        ' The active cell's current text is offered as the default, so pressing OK without typing
        ' repeats that value down the column.
        strDefaultValue = sprITR_Sheet1.Cells(sprITR_Sheet1.ActiveRowIndex, ColId).Text
        Dim stEnteredTextValue As Object
        ' InputBox returns an empty string when the user cancels, and that empty value is still
        ' written to every row below.
        stEnteredTextValue = InputBox(Msg, Title, strDefaultValue)
        Dim i As Short
        ' Only rows up to NonEmptyRowCount are filled, so blank rows below the data stay
        ' untouched.
        For i = 0 To sprITR_Sheet1.NonEmptyRowCount - 1
            sprITR_Sheet1.Cells(i, ColId).Text = stEnteredTextValue
        Next
    End Sub
End Class
