' Replaces the stored trial balance for the current assessee and financial year with the grid's
' rows. It deletes the old rows, loads the now-empty table, adds one row per grid row and writes
' the table back.
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The delete runs first so the select below returns no old rows, and the save replaces the
        ' year's data instead of adding to it.
        strSql = "Delete from FinTallyTrialBalance where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        Call RunSql(strSql)

        Dim dtrow As DataRow
        ' strSql keeps this select text because UpdateDataSet reuses it to write the new rows.
        strSql = "select * from FinTallyTrialBalance where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        Dim dtTrialBAl As DataTable = GetTable(strSql)
        For i As Int16 = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            dtrow = dtTrialBAl.NewRow
            dtrow("AssesseeNo") = intAssesseeNo.ToString
            dtrow("FY") = strFY
            ' SrNo is one-based, so grid row 0 is stored as 1.
            dtrow("SrNo") = (i + 1).ToString
            dtrow("ListMaxi") = Trim(sprTB_Sheet1.Cells(i, 0).Text)
            dtrow("ParentNode") = Trim(sprTB_Sheet1.Cells(i, 1).Text)
            dtrow("Particulars") = sprTB_Sheet1.Cells(i, 2).Text
            ' Val turns blank or non-numeric cells into 0.
            dtrow("DebitBalance") = Val(sprTB_Sheet1.Cells(i, 3).Value)
            dtrow("CreditBalance") = Val(sprTB_Sheet1.Cells(i, 4).Value)
            dtrow("LinkToITR") = sprTB_Sheet1.Cells(i, 5).Text

            dtTrialBAl.Rows.Add(dtrow)
        Next
        Call UpdateDataSet(strSql, dtTrialBAl)

        MsgBox("Data Saved Successfully.")
    End Sub

End Class
