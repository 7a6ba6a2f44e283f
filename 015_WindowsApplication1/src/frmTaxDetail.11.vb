' Copies the tax figures worked out on this form into the text boxes and spreadsheet grids of
' frmAdvanceTax, and then deletes the stored tax, loss and deduction rows for the current assessee
' and assessment year. The assessee number, the assessment year and the SQL text all come from
' shared fields on BriteRexMain.
Imports RestSharp
Imports WindowsApplication1.EVC

Partial Public Class frmTaxDetail

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Reads every value through Val, so blank or non-numeric cells become 0 instead of raising an
    ''' error.
    ''' </summary>
    Private Sub PopulateAdvTaxCalcDetails()
        ' The advance-tax figure is the sum of both taxes, e.g. "1500" and "" give 1500.
        frmAdvanceTax.txtTax.Text = Val(txtTaxOnTotalIncome.Text) + Val(txtLTCGTax.Text)
        frmAdvanceTax.txtRebate.Text = Val(txtRebate88.Text)
        frmAdvanceTax.txtSC.Text = Val(txtSC.Text)
        frmAdvanceTax.txtCess.Text = Val(txtCess.Text)
        frmAdvanceTax.txtRelief.Text = Val(txtRelief.Text)
        frmAdvanceTax.txtTaxAfterTDS.Text = Val(txtTaxAftTDS.Text)

        ' Column 5 of the first four rows of the advance-tax grid fills the four instalment boxes
        ' in row order.
        frmAdvanceTax.txtAdvTax15Jun.Text = Val(sprAdvanceTax_Sheet1.Cells(0, 5).Value)
        frmAdvanceTax.txtAdvTax15Sep.Text = Val(sprAdvanceTax_Sheet1.Cells(1, 5).Value)
        frmAdvanceTax.txtAdvTax15Dec.Text = Val(sprAdvanceTax_Sheet1.Cells(2, 5).Value)
        frmAdvanceTax.txtAdvTax15Mar.Text = Val(sprAdvanceTax_Sheet1.Cells(3, 5).Value)

        ' The rows shift between the two grids: source rows 0 and 1 go to target rows 1 and 2, and
        ' source rows 4 and 5 go to target rows 3 and 4.
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(1, 1).Value = Val(sprTaxDetails_Sheet1.Cells(0, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(1, 2).Value = Val(sprTaxDetails_Sheet1.Cells(0, 2).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(2, 1).Value = Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(2, 2).Value = Val(sprTaxDetails_Sheet1.Cells(1, 2).Value)
        ' The years are compared as strings, which orders correctly only while every year uses the
        ' same "YYYY-YY" width.
        If BriteRexMain.strAY >= "2025-26" Then
            frmAdvanceTax.sprTaxDetails_Sheet1.Cells(10, 1).Value = Val(sprTaxDetails_Sheet1.Cells(8, 1).Value)
            ' Math.Round rounds halves to even, e.g. 12345 * 0.2 = 2469.
            frmAdvanceTax.sprTaxDetails_Sheet1.Cells(10, 2).Value = Math.Round(Val(sprTaxDetails_Sheet1.Cells(8, 1).Value) * 0.2)
        End If
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(3, 1).Value = Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(3, 2).Value = Val(sprTaxDetails_Sheet1.Cells(4, 2).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(4, 1).Value = Val(sprTaxDetails_Sheet1.Cells(5, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(4, 2).Value = Val(sprTaxDetails_Sheet1.Cells(5, 2).Value)

        ' Rows 0 and 1 of the LTCG grid become target rows 6 and 7.
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(6, 1).Value = Val(sprLTCG_Sheet1.Cells(0, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(6, 2).Value = Val(sprLTCG_Sheet1.Cells(0, 2).Value)
        If BriteRexMain.strAY >= "2025-26" Then
            frmAdvanceTax.sprTaxDetails_Sheet1.Cells(9, 1).Value = Val(sprLTCG_Sheet1.Cells(5, 1).Value)
            ' For example, 10004 * 0.125 = 1250.5, which rounds to 1250.
            frmAdvanceTax.sprTaxDetails_Sheet1.Cells(9, 2).Value = Math.Round(Val(sprLTCG_Sheet1.Cells(5, 1).Value) * 0.125)
        End If
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(7, 1).Value = Val(sprLTCG_Sheet1.Cells(1, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(7, 2).Value = Val(sprLTCG_Sheet1.Cells(1, 2).Value)

        ' Each statement is run at once, before StrSql is overwritten for the next table.
        BriteRexMain.StrSql = "delete from TaxDetails where AssesseeNo=" & BriteRexMain.intAssesseeNo & " and AY='" & BriteRexMain.strAY & "'"
        Connect.RunSql(BriteRexMain.StrSql)
        BriteRexMain.StrSql = "Delete From BfLosses Where  AssesseeNo = " & BriteRexMain.intAssesseeNo & " AND AY = '" & BriteRexMain.strAY & "'"
        Connect.RunSql(BriteRexMain.StrSql)
        BriteRexMain.StrSql = "delete from BfLossesSetOff where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY & "'"
        Connect.RunSql(BriteRexMain.StrSql)
        BriteRexMain.StrSql = "delete from CurrSetOff where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY & "'"
        Connect.RunSql(BriteRexMain.StrSql)

        BriteRexMain.StrSql = "delete from deductionOtherDetails where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY & "'"
        Connect.RunSql(BriteRexMain.StrSql)

    End Sub

End Class
