' Fills the form's tax-payment and deduction grids from the database for the assessee and
' assessment year in intAssesseeNo and strAY. FillScheduleTDS reads four tables in turn through
' Connect.GetTable. Advance tax, tax paid before self-assessment and self-assessment payments all
' go into one shared grid, and deduction rows are split among three grids. After each set of grids
' is filled, its Change handler is called directly, so the form's edit processing runs over the
' loaded data. Any runtime error is passed to ClsError.LogError and ClsError.ReportErrors and ends
' the routine, and rows already written stay in place.
Imports System.Windows.Forms.Application
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports ClsSignXML
Imports ClsMD5Hash
Imports ClsMD5StringHash
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Xml.Serialization
Imports ClsAES
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleTDS()
        ' Any failure jumps to PROC_ERR. Rows written before the failure remain in the grids, and
        ' the later queries and Change calls are skipped.
        On Error GoTo PROC_ERR

        Dim I As Integer
        ' I16A, I26QB and ITCS start at zero, as Integer locals do, and each holds the next free
        ' row of its own grid.
        Dim I16A As Integer, I26QB As Integer, ITCS As Integer
        Dim DtblTDS As New DataTable

        ' Advance Tax
        strsql = "Select * from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        ' The query doubles single quotes in strAY so the year stays inside its SQL literal, while
        ' intAssesseeNo is concatenated as a number.
        DtblTDS = Connect.GetTable(strsql)

        ' IAdv is the next row of sprAdvanceTax to write and is shared by all three payment loops,
        ' so self-assessment rows follow the advance tax rows without gaps.
        Dim IAdv As Integer = 0
        Dim DtblSATax As DataTable

        For I = 0 To DtblTDS.Rows.Count - 1
            ' The grid grows whenever the target row is its last row or beyond, which keeps an
            ' empty row below the data. For example, with RowCount 3 and IAdv 2, RowCount becomes
            ' 4 and row 3 stays blank.
            If IAdv >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1
            End If
            ' Advance tax challans with a null, zero or negative amount are skipped and use no
            ' grid row, because IAdv advances only when a row is written.
            If IIf(IsDBNull(DtblTDS.Rows(I)("ChallanAmount")), 0, Val(DtblTDS.Rows(I)("ChallanAmount"))) > 0 Then
                sprAdvanceTax_Sheet1.Cells(IAdv, 0).Text = "Advance Tax"
                sprAdvanceTax_Sheet1.Cells(IAdv, 1).Text = IIf(IsDBNull(DtblTDS.Rows(I)("BSRCode")), "", DtblTDS.Rows(I)("BSRCode"))
                sprAdvanceTax_Sheet1.Cells(IAdv, 2).Text = IIf(IsDBNull(DtblTDS.Rows(I)("ChallanDate")), "", DtblTDS.Rows(I)("ChallanDate"))
                sprAdvanceTax_Sheet1.Cells(IAdv, 3).Text = IIf(IsDBNull(DtblTDS.Rows(I)("ChallanNo")), "", DtblTDS.Rows(I)("ChallanNo"))
                sprAdvanceTax_Sheet1.Cells(IAdv, 4).Value = IIf(IsDBNull(DtblTDS.Rows(I)("ChallanAmount")), 0, Val(DtblTDS.Rows(I)("ChallanAmount")))
                IAdv = IAdv + 1
            End If
        Next

        ' Tax paid before Self Assessment
        strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"
        DtblTDS = Connect.GetTable(strsql)

        ' Unlike advance tax, every row here is written whatever its amount, under the same "SA
        ' Tax" label used for the SATax rows below.
        For I = 0 To DtblTDS.Rows.Count - 1
            If IAdv >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1
            End If
            sprAdvanceTax_Sheet1.Cells(IAdv, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(IAdv, 1).Text = IIf(IsDBNull(DtblTDS.Rows(I)("BSRCode")), "", DtblTDS.Rows(I)("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(IAdv, 2).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DateOfPayment")), "", DtblTDS.Rows(I)("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(IAdv, 3).Text = IIf(IsDBNull(DtblTDS.Rows(I)("ChallanSrNo")), "", DtblTDS.Rows(I)("ChallanSrNo"))
            sprAdvanceTax_Sheet1.Cells(IAdv, 4).Value = IIf(IsDBNull(DtblTDS.Rows(I)("Amount")), 0, Val(DtblTDS.Rows(I)("Amount")))
            IAdv = IAdv + 1
        Next

        ' Self Assessment Tax
        DtblSATax = New DataTable
        strsql = "Select * from SATax where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DtblSATax = Connect.GetTable(strsql)

        For I = 0 To DtblSATax.Rows.Count - 1
            If IAdv >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1
            End If
            sprAdvanceTax_Sheet1.Cells(IAdv, 0).Text = "SA Tax"
            sprAdvanceTax_Sheet1.Cells(IAdv, 1).Text = IIf(IsDBNull(DtblSATax.Rows(I)("BSRCode")), "", DtblSATax.Rows(I)("BSRCode"))
            sprAdvanceTax_Sheet1.Cells(IAdv, 2).Text = IIf(IsDBNull(DtblSATax.Rows(I)("DateOfPayment")), "", DtblSATax.Rows(I)("DateOfPayment"))
            sprAdvanceTax_Sheet1.Cells(IAdv, 3).Text = IIf(IsDBNull(DtblSATax.Rows(I)("ChallanSrNo")), "", DtblSATax.Rows(I)("ChallanSrNo"))
            ' The null test first picks 0 or the raw value, then Val converts the result, so a
            ' null amount becomes 0.
            sprAdvanceTax_Sheet1.Cells(IAdv, 4).Value = Val(IIf(IsDBNull(DtblSATax.Rows(I)("Amount")), 0, DtblSATax.Rows(I)("Amount")))
            IAdv = IAdv + 1
        Next
        ' The handler is called with a ChangeEventArgs naming cell (0,0) of a new view on
        ' sprAdvanceTax, and only after all three payment sources are in, so its processing sees
        ' the complete grid.
        sprAdvanceTax_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))

        strsql = "Select * From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        DtblTDS = Connect.GetTable(strsql)

        If DtblTDS.Rows.Count > 0 Then
            For I = 0 To DtblTDS.Rows.Count - 1
                ' All three deduction grids are grown on every pass, whichever one receives the
                ' row, so each keeps a spare row beneath its data.
                If I16A >= sprTDS16A_Sheet1.RowCount - 1 Then
                    sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1
                End If
                If I26QB >= sprTDS26QB_Sheet1.RowCount - 1 Then
                    sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1
                End If
                If ITCS >= sprTCS_Sheet1.RowCount - 1 Then
                    sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1
                End If
                'TDS For Sale of Property
                If DtblTDS.Rows(I)("Description").ToString = "Sales of Immovable Property u/s 194IA" Then
                    ' The description match is exact and is tested before TDSTCS, so a
                    ' property-sale row goes to sprTDS26QB even when it is marked TCS. Rows that
                    ' do not match the description and whose TDSTCS is neither "TCS" nor "TDS" are
                    ' shown nowhere.
                    sprTDS26QB_Sheet1.Cells(I26QB, 0).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductorTAN")), "", DtblTDS.Rows(I)("DeductorTAN"))
                    sprTDS26QB_Sheet1.Cells(I26QB, 1).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductorName")), "", DtblTDS.Rows(I)("DeductorName"))
                    sprTDS26QB_Sheet1.Cells(I26QB, 2).Text = IIf(IsDBNull(DtblTDS.Rows(I)("CertificateNo")), "", DtblTDS.Rows(I)("CertificateNo"))
                    ' Val of the empty string gives 0, so null numeric columns become 0. Val reads
                    ' only the leading number, for example "12abc" gives 12.
                    sprTDS26QB_Sheet1.Cells(I26QB, 3).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("DeductedYear")), "", DtblTDS.Rows(I)("DeductedYear")))
                    sprTDS26QB_Sheet1.Cells(I26QB, 4).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("AmountBroughtfd")), "", DtblTDS.Rows(I)("AmountBroughtfd")))
                    sprTDS26QB_Sheet1.Cells(I26QB, 5).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("TaxDeducted")), "", DtblTDS.Rows(I)("TaxDeducted")))
                    sprTDS26QB_Sheet1.Cells(I26QB, 6).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("AmountClaimed")), "", DtblTDS.Rows(I)("AmountClaimed")))
                    sprTDS26QB_Sheet1.Cells(I26QB, 7).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("AmountCarryfd")), "", DtblTDS.Rows(I)("AmountCarryfd")))
                    I26QB = I26QB + 1
                ElseIf DtblTDS.Rows(I)("TDSTCS").ToString = "TCS" Then
                    ' TCS
                    sprTCS_Sheet1.Cells(ITCS, 0).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductorTAN")), "", DtblTDS.Rows(I)("DeductorTAN"))
                    ' TCS columns are all set as Text, amounts included, and this grid has no
                    ' certificate column, so from DeductedYear onward its columns sit one place
                    ' left of those in the TDS grids.
                    sprTCS_Sheet1.Cells(ITCS, 1).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductorName")), "", DtblTDS.Rows(I)("DeductorName"))
                    sprTCS_Sheet1.Cells(ITCS, 2).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductedYear")), "", DtblTDS.Rows(I)("DeductedYear"))
                    sprTCS_Sheet1.Cells(ITCS, 3).Text = IIf(IsDBNull(DtblTDS.Rows(I)("AmountBroughtfd")), "", DtblTDS.Rows(I)("AmountBroughtfd"))
                    sprTCS_Sheet1.Cells(ITCS, 4).Text = IIf(IsDBNull(DtblTDS.Rows(I)("TaxDeducted")), "", DtblTDS.Rows(I)("TaxDeducted"))
                    sprTCS_Sheet1.Cells(ITCS, 5).Text = IIf(IsDBNull(DtblTDS.Rows(I)("AmountClaimed")), "", DtblTDS.Rows(I)("AmountClaimed"))
                    sprTCS_Sheet1.Cells(ITCS, 6).Text = IIf(IsDBNull(DtblTDS.Rows(I)("AmountCarryfd")), "", DtblTDS.Rows(I)("AmountCarryfd"))
                    ITCS = ITCS + 1
                ElseIf DtblTDS.Rows(I)("TDSTCS").ToString = "TDS" Then
                    ' TDS
                    sprTDS16A_Sheet1.Cells(I16A, 0).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductorTAN")), "", DtblTDS.Rows(I)("DeductorTAN"))
                    sprTDS16A_Sheet1.Cells(I16A, 1).Text = IIf(IsDBNull(DtblTDS.Rows(I)("DeductorName")), "", DtblTDS.Rows(I)("DeductorName"))
                    sprTDS16A_Sheet1.Cells(I16A, 2).Text = IIf(IsDBNull(DtblTDS.Rows(I)("CertificateNo")), "", DtblTDS.Rows(I)("CertificateNo"))
                    sprTDS16A_Sheet1.Cells(I16A, 3).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("DeductedYear")), "", DtblTDS.Rows(I)("DeductedYear")))
                    sprTDS16A_Sheet1.Cells(I16A, 4).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("AmountBroughtfd")), "", DtblTDS.Rows(I)("AmountBroughtfd")))
                    sprTDS16A_Sheet1.Cells(I16A, 5).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("TaxDeducted")), "", DtblTDS.Rows(I)("TaxDeducted")))
                    sprTDS16A_Sheet1.Cells(I16A, 6).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("AmountClaimed")), "", DtblTDS.Rows(I)("AmountClaimed")))
                    sprTDS16A_Sheet1.Cells(I16A, 7).Value = Val(IIf(IsDBNull(DtblTDS.Rows(I)("AmountCarryfd")), "", DtblTDS.Rows(I)("AmountCarryfd")))
                    I16A = I16A + 1
                End If

            Next
        End If
        ' These three handlers run even when TDSDetails returned no rows, so the deduction grids
        ' are always processed after loading.
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

PROC_EXIT:
        Exit Sub
PROC_ERR:
        ' The context string names the form and routine, so the log shows where the error arose.
        ClsError.LogError("frmITR616 - FillScheduleTDS")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

End Class
