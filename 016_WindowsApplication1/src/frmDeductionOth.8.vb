' Reads stored capital gains figures for the current assessee and year into a two-row grid. It
' also saves the 80M deduction grid by replacing that assessee's stored rows. The 80M total is
' then copied into the int80CCERow row of frmDeduction's grid, that form's overall deductible
' total is recomputed, and the form closes. Both routines build queries from the shared StrSql,
' intAssesseeNo and strAY.
Option Strict Off
Imports Connection.Connect

Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A row with CGDesc "111AApp" fills grid row 0 and one with "111ANotApp" fills row 1. Other
    ''' descriptions are ignored, and if two rows share a description the later one overwrites the
    ''' earlier. Val turns blank or non-numeric text into 0.
    ''' </summary>
    Private Sub LoadCG()
        Dim i As Short, strCGDesc As String

        ' Single quotes in the year are doubled so the text literal cannot break the query.
        StrSql = "select * from CG111A97A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        Dim tbl As DataTable = GetTable(StrSql)

        For i = 0 To tbl.Rows.Count - 1
            strCGDesc = tbl.Rows(i).Item("CGDesc").ToString
            If strCGDesc = "111AApp" Then
                With sprCapitalGains111A_Sheet1
                    .Cells(0, 1).Text = Val(tbl.Rows(i).Item("UptoJune").ToString)
                    .Cells(0, 2).Text = Val(tbl.Rows(i).Item("UptoSep").ToString)
                    .Cells(0, 3).Text = Val(tbl.Rows(i).Item("UptoDec").ToString)
                    .Cells(0, 4).Text = Val(tbl.Rows(i).Item("UptoMar").ToString)
                    .Cells(0, 5).Value = Val(tbl.Rows(i).Item("UptoApr").ToString)
                End With
            ElseIf strCGDesc = "111ANotApp" Then
                With sprCapitalGains111A_Sheet1
                    .Cells(1, 1).Text = Val(tbl.Rows(i).Item("UptoJune").ToString)
                    .Cells(1, 2).Text = Val(tbl.Rows(i).Item("UptoSep").ToString)
                    .Cells(1, 3).Text = Val(tbl.Rows(i).Item("UptoDec").ToString)
                    .Cells(1, 4).Text = Val(tbl.Rows(i).Item("UptoMar").ToString)
                    .Cells(1, 5).Value = Val(tbl.Rows(i).Item("UptoApr").ToString)
                End With
            End If
        Next
    End Sub
    Private Sub btnSave80M_Click(sender As Object, e As EventArgs) Handles btnSave80M.Click
        Dim bln80M As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        '************************************************************************************'
        'Save data before we calculate total and exit if user click Save and Exit button  '
        '************************************************************************************'
        StrSql = "delete from Schedule80M where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
        RunSql(StrSql)

        ' After the delete this select returns no rows. The table serves only as a schema for new
        ' rows, and UpdateDataSet later writes them back using the same query.
        StrSql = "select * from Schedule80M where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
        Dim DTbl80M As DataTable = GetTable(StrSql)
        Dim rw80M As DataRow
        Dim i As Integer
        Dim totalDeductionamt As Double
        totalDeductionamt = 0.0
        ' Blank amounts become 0 through Val, so they add nothing to the total.
        For i = 0 To spr80M_Sheet1.NonEmptyRowCount - 1
            rw80M = DTbl80M.NewRow
            rw80M("AssesseeNo") = intAssesseeNo.ToString
            rw80M("AY") = strAY.ToString
            rw80M("DedType") = spr80M_Sheet1.Cells(i, 0).Text
            rw80M("DedDate") = spr80M_Sheet1.Cells(i, 1).Text
            rw80M("DedAmount") = Val(spr80M_Sheet1.Cells(i, 2).Value)
            ' Running sum of the amounts column; for example, 5000 and 2500 give 7500.
            totalDeductionamt += Val(spr80M_Sheet1.Cells(i, 2).Value)
            DTbl80M.Rows.Add(rw80M)
        Next
        Connect.UpdateDataSet(StrSql, DTbl80M)
        bln80M.Text = totalDeductionamt
        ' The total appears as the button caption in column 2 and as the value in column 3.
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = bln80M 'Chapter VIA Deductions
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = totalDeductionamt
        ' The total is reset and then summed from column 3 of every non-empty row. With rows of
        ' 7500 and 1000 it becomes 8500.
        frmDeduction.txtDeductibleAmtTotal.Text = 0
        Dim rowIdx As Integer
        For rowIdx = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(rowIdx, 3).Value)
        Next
        Close()
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl80D.Paint
    End Sub
End Class
