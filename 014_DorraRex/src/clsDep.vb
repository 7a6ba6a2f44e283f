''' <summary>
''' Copies depreciation data for the current assessee into a spreadsheet view and into the Form3CD
''' tables. GetDetails first fills sheet rows from FinDepreciationSheet for the year in strFY. It
''' then uses strAY to rebuild Form3CDDepreciationAddition and Form3CDDepreciationDeduction from the
''' matching FinDepreciation tables, deleting the target rows and inserting copies. DepItem turns a
''' block name into the row label, and DepRateMsg separately warns about rates above 40. Both
''' methods read shared globals (intAssesseeNo, strFY, strAY, strSQL) that must be set before the
''' call.
''' </summary>
Public Class ClsDep

    Sub GetDetails(ByRef sprDep As FarPoint.Win.Spread.SheetView)
        strSQL = "Select * from FinDepreciationSheet where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and Sheet='DepreciationSheet1' order by 'Index'"
        Dim Dt As DataTable = GetTable(strSQL)

        If Dt.Rows.Count > 0 Then

            ' Blanks the previously filled rows before they are rewritten, but leaves columns 3, 6
            ' and 8 alone. This only happens when the query returned rows, so an empty result
            ' leaves the sheet untouched.
            For X As Int16 = 0 To sprDep.NonEmptyRowCount - 1
                With sprDep
                    .Cells(X, 0).Text = ""
                    .Cells(X, 1).Text = ""
                    .Cells(X, 2).Text = ""
                    .Cells(X, 4).Text = ""
                    .Cells(X, 5).Text = ""
                    .Cells(X, 7).Text = ""
                    .Cells(X, 9).Text = ""
                    .Cells(X, 10).Text = ""
                    .Cells(X, 11).Text = ""
                    .Cells(X, 12).Text = ""
                    .Cells(X, 13).Text = ""
                    .Cells(X, 14).Text = ""
                    .Cells(X, 15).Text = ""
                    .Cells(X, 16).Text = ""
                    .Cells(X, 17).Text = ""
                    .Cells(X, 18).Text = ""
                    .Cells(X, 19).Text = ""
                End With
            Next

            For Z As Int16 = 0 To Dt.Rows.Count - 1
                ' Keeps one spare row below the row being written: with RowCount 5, Z = 4 meets 4
                ' >= 4 and RowCount becomes 6.
                If Z >= sprDep.RowCount - 1 Then sprDep.RowCount += 1
                ' The label is the DepItem text plus the rate, so Building at rate 10 gives
                ' "Building @ 10%". Block names with no mapping pass through unchanged.
                sprDep.Cells(Z, 0).Text = DepItem(Dt.Rows(Z).Item("BlockOfAsset").ToString) & " " & Dt.Rows(Z).Item("DepRate").ToString & "%"
                sprDep.Cells(Z, 1).Text = Dt.Rows(Z).Item("DepRate").ToString & "%"
                ' Val reads the leading number of the text, so an empty or non-numeric value is
                ' written as 0.
                sprDep.Cells(Z, 2).Text = Val(Dt.Rows(Z).Item("OpeningBal").ToString)
                sprDep.Cells(Z, 18).Text = Val(Dt.Rows(Z).Item("NetDepreciation").ToString)
                sprDep.Cells(Z, 17).Text = Val(Dt.Rows(Z).Item("DepDisallow").ToString)
            Next
        End If
        ' The addition and deduction copies are keyed by AY, whereas the sheet rows above are
        ' keyed by FY.
        strSQL = "SELECT * FROM FinDepreciationAddition WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        Dt.Clear()
        Dt = GetTable(strSQL)

        Dim Dt2 As DataTable
        Dim R As DataRow

        ' Removing the assessee's existing rows for the year first means each call replaces the
        ' copied set rather than appending to it.
        strSQL = "Delete FROM Form3CDDepreciationAddition WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        RunSql(strSQL)

        strSQL = "SELECT * FROM Form3CDDepreciationAddition WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' The table is empty after the delete. It is fetched so that NewRow produces rows with the
        ' target's columns.
        Dt2 = GetTable(strSQL)

        'ADDITION TAB CONVERTING ROWS... IN BOTH SHEET START
        'APPROACH- DELETE ALL RECORDS THEN ADD BOTH SHEET ROWS
        For A As Int16 = 0 To Dt.Rows.Count - 1
            R = Dt2.NewRow

            R.Item("AssesseeNo") = intAssesseeNo.ToString
            R.Item("AY") = strAY
            R.Item("SrNo") = Dt.Rows(A).Item("SrNo").ToString
            R.Item("DateOfPurchase") = Dt.Rows(A).Item("DateOfPurchase").ToString
            R.Item("DatePutToUse") = Dt.Rows(A).Item("DatePutToUse").ToString
            ' Source column AddAmount is stored in the target's Amount column; every value goes in
            ' as text.
            R.Item("Amount") = Dt.Rows(A).Item("AddAmount").ToString
            R.Item("CENVAT") = Dt.Rows(A).Item("CENVAT").ToString
            R.Item("ExchangeRate") = Dt.Rows(A).Item("ExchangeRate").ToString
            R.Item("SubsidyGrant") = Dt.Rows(A).Item("SubsidyGrant").ToString
            R.Item("TotalAmount") = Dt.Rows(A).Item("TotalAmount").ToString

            Dt2.Rows.Add(R)
        Next

        'ADDITION TAB CONVERTING ROW... IN BOTH SHEET END
        UpdateDataSet(strSQL, Dt2)

        'DEDUCTION TAB CONVERTING ROWS... IN BOTH SHEET START
        'APPROACH- DELETE ALL RECORDS THEN ADD BOTH SHEET ROW
        strSQL = "SELECT * FROM FinDepreciationDeduction WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        Dt.Clear()
        Dt = GetTable(strSQL)

        ' Same delete-then-copy sequence as for the additions, here mapping DedAmount to Amount.
        strSQL = "Delete FROM Form3CDDepreciationDeduction WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        RunSql(strSQL)

        strSQL = "SELECT * FROM Form3CDDepreciationDeduction WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        Dt2.Clear()
        Dt2 = GetTable(strSQL)

        For A As Int16 = 0 To Dt.Rows.Count - 1
            R = Dt2.NewRow

            R.Item("AssesseeNo") = intAssesseeNo.ToString
            R.Item("AY") = strAY
            R.Item("SrNo") = Dt.Rows(A).Item("SrNo").ToString
            R.Item("SaleDate") = Dt.Rows(A).Item("SaleDate").ToString
            R.Item("Amount") = Dt.Rows(A).Item("DedAmount").ToString
            R.Item("Amount") = Dt.Rows(A).Item("DedAmount").ToString
            R.Item("DeletionChk") = Dt.Rows(A).Item("DeletionChk").ToString

            Dt2.Rows.Add(R)
        Next

        'DEDUCTION TAB CONVERTING ROW... IN BOTH SHEET END
        UpdateDataSet(strSQL, Dt2)

    End Sub
    ''' <summary>
    ''' Maps six known block names to a label ending in "@". Any other value, including an empty
    ''' one, is returned as given.
    ''' </summary>
    Private Function DepItem(ByVal strDep As String) As String
        Select Case strDep
            Case "Plant & Machinery"
                strDep = "Plant and Machinery @"
            Case "Building"
                strDep = "Building @"
            Case "Furniture & Fittings"
                strDep = "Furnitures and Fittings @"
            Case "Ships"
                strDep = "Ships @"
            Case "Land"
                strDep = "Land @"
            Case "Intangible Assets"
                strDep = "Intangible Assets @"
        End Select
        Return strDep
    End Function
    Public Sub DepRateMsg(ByVal strRate As String)
        ' strAY is compared as text, so "2019-20" >= "2018-19" holds. A rate of "45" gives Val 45
        ' and shows the warning, while exactly 40 does not.
        If Val(strRate) > 40 And strAY >= "2018-19" Then
            MsgBox("Maximum Rate 40% from AY 2018-19")
        End If

    End Sub

End Class
