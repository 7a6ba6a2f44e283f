' Loads one assessee's tax payments and tax deductions for the current assessment year from the
' database into the form's spreadsheet grids. The filter values come from the shared fields
' intAssesseeNo and strAY, and each query goes through the shared strsql and Connect.GetTable.
' Advance-tax challans and two kinds of self-assessment payments go into one grid that shares a
' single row cursor. TDS/TCS detail rows are split across four grids, each with its own cursor.
' After each grid is filled, its Change handler is called directly, so the same logic that runs
' after a user edit also runs after loading.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Existing grid rows are overwritten from index 0 and never cleared here, so any rows past the
    ''' last one written keep whatever they held before.
    ''' </summary>
    Private Sub FillScheduleTDS()
        Dim dt As New DataTable
        Dim dtAdv As DataTable
        Dim i As Integer
        Dim RowCntSal As Integer
        Dim RowCnt194 As Integer
        Dim RowCnt192 As Integer
        Dim RowCntTCS As Integer
        ' RowNo is shared by all three payment loops, so self-assessment rows follow the
        ' advance-tax rows in the same grid. For example, 2 challans with a positive amount plus 1
        ' SA payment leave RowNo at 3.
        Dim RowNo As Integer = 0
        ' Single quotes in strAY are doubled so the year can sit inside a SQL literal. The
        ' assessee number is numeric and is inserted as it stands.
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            ' The grid grows only when the cursor reaches its current size, so rows that already
            ' exist are reused before any new row is added.
            If RowNo >= Me.sprAdvanceTax_Sheet1.RowCount Then
                Me.sprAdvanceTax_Sheet1.RowCount += 1
            End If
            ' Challans whose amount is null, zero or negative are skipped and do not advance
            ' RowNo, and Val turns non-numeric text into 0. With amounts 5000, null and 0, only
            ' one row is written.
            If (IIf(IsDBNull(dt.Rows(i).Item("ChallanAmount")), 0, Val(dt.Rows(i).Item("ChallanAmount"))) > 0) Then
                Me.sprAdvanceTax_Sheet1.Cells(RowNo, 0).Text = "Advance Tax"
                Me.sprAdvanceTax_Sheet1.Cells(RowNo, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("BSRCode")), "", dt.Rows(i).Item("BSRCode"))
                Me.sprAdvanceTax_Sheet1.Cells(RowNo, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("ChallanDate")), "", dt.Rows(i).Item("ChallanDate"))
                Me.sprAdvanceTax_Sheet1.Cells(RowNo, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("ChallanNo")), "", dt.Rows(i).Item("ChallanNo"))
                Me.sprAdvanceTax_Sheet1.Cells(RowNo, 4).Value = IIf(IsDBNull(dt.Rows(i).Item("ChallanAmount")), 0, Val(dt.Rows(i).Item("ChallanAmount")))
                RowNo = RowNo + 1
            End If
        Next
        ' Every row from this table is copied with no amount filter, and each is labelled SA Tax.
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"
        dt = Connect.GetTable(strsql)

        For i = 0 To dt.Rows.Count - 1
            If RowNo >= Me.sprAdvanceTax_Sheet1.RowCount Then
                Me.sprAdvanceTax_Sheet1.RowCount += 1
            End If
            Me.sprAdvanceTax_Sheet1.Cells(RowNo, 0).Text = "SA Tax"
            Me.sprAdvanceTax_Sheet1.Cells(RowNo, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("BSRCode")), "", dt.Rows(i).Item("BSRCode"))
            Me.sprAdvanceTax_Sheet1.Cells(RowNo, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("DateOfPayment")), "", dt.Rows(i).Item("DateOfPayment"))
            Me.sprAdvanceTax_Sheet1.Cells(RowNo, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("ChallanSrNo")), "", dt.Rows(i).Item("ChallanSrNo"))
            Me.sprAdvanceTax_Sheet1.Cells(RowNo, 4).Value = IIf(IsDBNull(dt.Rows(i).Item("Amount")), 0, Val(dt.Rows(i).Item("Amount")))
            RowNo += 1
        Next
        dtAdv = New DataTable
        ' This is a second source of SA Tax rows with the same column mapping, appended after the
        ' rows from TaxPaidbeforeSelfAssessment.
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dtAdv = Connect.GetTable(strsql)
        For i = 0 To dtAdv.Rows.Count - 1
            If RowNo >= sprAdvanceTax_Sheet1.RowCount Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(RowNo, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(RowNo, 1).Text = IIf(IsDBNull(dtAdv.Rows(i).Item("BSRCode")), "", dtAdv.Rows(i).Item("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(RowNo, 2).Text = IIf(IsDBNull(dtAdv.Rows(i).Item("DateOfPayment")), "", dtAdv.Rows(i).Item("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(RowNo, 3).Text = IIf(IsDBNull(dtAdv.Rows(i).Item("ChallanSrNo")), "", dtAdv.Rows(i).Item("ChallanSrNo"))
            ' Here Val is applied after the null substitution, which still gives 0 for a null
            ' amount.
            sprAdvanceTax_Sheet1.Cells(RowNo, 4).Value = Val(IIf(IsDBNull(dtAdv.Rows(i).Item("Amount")), 0, dtAdv.Rows(i).Item("Amount")))
            RowNo += 1
        Next
        ' The handler is called with a dummy sender and a new SpreadView positioned at cell 0,0,
        ' so its logic runs once for the loaded data as if a cell had been edited.
        sprAdvanceTax_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dt = Connect.GetTable(strsql)
        ' Each TDSDetails row goes to exactly one of four grids, chosen by the first condition
        ' that matches.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' All four grids are checked on every pass, even those not written in that pass. A
                ' grid grows by at most one spare row, because after growing, its cursor is below
                ' its row count until that grid is written. For example, an empty salary grid with
                ' 3 TCS records grows to 1 row on the first pass and stays there.
                If RowCntSal >= Me.sprTDS16_Sheet1.RowCount Then
                    Me.sprTDS16_Sheet1.RowCount += 1
                End If
                If RowCnt194 >= Me.sprTDS26QB_Sheet1.RowCount Then
                    Me.sprTDS26QB_Sheet1.RowCount += 1
                End If
                If RowCnt192 >= Me.sprTDS16A_Sheet1.RowCount Then
                    Me.sprTDS16A_Sheet1.RowCount += 1
                End If
                If RowCntTCS >= Me.sprTCS_Sheet1.RowCount Then
                    Me.sprTCS_Sheet1.RowCount += 1
                End If
                ' The Description comparisons are exact, case-sensitive string equality.
                If dt.Rows(i).Item("Description").ToString = "from Salary" Then
                    Me.sprTDS16_Sheet1.Cells(RowCntSal, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorTAN")), "", dt.Rows(i).Item("DeductorTAN"))
                    Me.sprTDS16_Sheet1.Cells(RowCntSal, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorName")), "", dt.Rows(i).Item("DeductorName"))
                    ' A null amount becomes "", and Val("") gives 0.
                    Me.sprTDS16_Sheet1.Cells(RowCntSal, 2).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountPaid")), "", dt.Rows(i).Item("AmountPaid")))
                    Me.sprTDS16_Sheet1.Cells(RowCntSal, 3).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountClaimed")), "", dt.Rows(i).Item("AmountClaimed")))
                    RowCntSal += 1
                ElseIf dt.Rows(i).Item("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorTAN")), "", dt.Rows(i).Item("DeductorTAN"))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorName")), "", dt.Rows(i).Item("DeductorName"))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("CertificateNo")), "", dt.Rows(i).Item("CertificateNo"))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 3).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("DeductedYear")), "", dt.Rows(i).Item("DeductedYear")))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 4).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountBroughtfd")), "", dt.Rows(i).Item("AmountBroughtfd")))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 5).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("TaxDeducted")), "", dt.Rows(i).Item("TaxDeducted")))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 6).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountClaimed")), "", dt.Rows(i).Item("AmountClaimed")))
                    Me.sprTDS26QB_Sheet1.Cells(RowCnt194, 8).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountCarryfd")), "", dt.Rows(i).Item("AmountCarryfd")))
                    RowCnt194 += 1
                ElseIf dt.Rows(i).Item("TDSTCS").ToString = "TCS" Then
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorTAN")), "", dt.Rows(i).Item("DeductorTAN"))
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorName")), "", dt.Rows(i).Item("DeductorName"))
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductedYear")), "", dt.Rows(i).Item("DeductedYear"))
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("AmountBroughtfd")), "", dt.Rows(i).Item("AmountBroughtfd"))
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("TaxDeducted")), "", dt.Rows(i).Item("TaxDeducted"))
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("AmountClaimed")), "", dt.Rows(i).Item("AmountClaimed"))
                    Me.sprTCS_Sheet1.Cells(RowCntTCS, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("AmountCarryfd")), "", dt.Rows(i).Item("AmountCarryfd"))
                    RowCntTCS += 1
                Else
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorTAN")), "", dt.Rows(i).Item("DeductorTAN"))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 1).Text = IIf(IsDBNull(dt.Rows(i).Item("DeductorName")), "", dt.Rows(i).Item("DeductorName"))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("CertificateNo")), "", dt.Rows(i).Item("CertificateNo"))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 3).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("DeductedYear")), "", dt.Rows(i).Item("DeductedYear")))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 4).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountBroughtfd")), "", dt.Rows(i).Item("AmountBroughtfd")))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 5).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("TaxDeducted")), "", dt.Rows(i).Item("TaxDeducted")))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 6).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountClaimed")), "", dt.Rows(i).Item("AmountClaimed")))
                    Me.sprTDS16A_Sheet1.Cells(RowCnt192, 8).Value = Val(IIf(IsDBNull(dt.Rows(i).Item("AmountCarryfd")), "", dt.Rows(i).Item("AmountCarryfd")))
                    RowCnt192 += 1
                End If
            Next
        End If
        ' These handlers run after the whole TDS loop, in this order, even when TDSDetails
        ' returned no rows.
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub

End Class
