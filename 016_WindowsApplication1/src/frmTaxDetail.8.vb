' Copies the calculated tax figures from this form into frmAdvanceTax, then deletes the stored
' rows for the current assessee and strAY from five tables. Every copied value goes through Val,
' so blank or non-numeric text arrives as 0. SqlQuote escapes strAY before it is placed in each
' delete statement.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub PopulateAdvTaxCalcDetails()
        ' Val returns numbers, so the two values are added rather than joined as text: "1200" and
        ' "300" give 1500.
        frmAdvanceTax.txtTax.Text = Val(Me.txtTaxOnTotalIncome.Text) + Val(Me.txtLTCGTax.Text)
        frmAdvanceTax.txtRebate.Text = Val(Me.txtRebate88.Text)
        frmAdvanceTax.txtSC.Text = Val(Me.txtSC.Text)
        frmAdvanceTax.txtCess.Text = Val(Me.txtCess.Text)
        frmAdvanceTax.txtRelief.Text = Val(Me.txtRelief.Text)
        frmAdvanceTax.txtTaxAfterTDS.Text = Val(Me.txtTaxAftTDS.Text)
        frmAdvanceTax.txtAdvTax15Jun.Text = Val(sprAdvanceTax_Sheet1.Cells(0, 5).Value)
        frmAdvanceTax.txtAdvTax15Sep.Text = Val(sprAdvanceTax_Sheet1.Cells(1, 5).Value)
        frmAdvanceTax.txtAdvTax15Dec.Text = Val(sprAdvanceTax_Sheet1.Cells(2, 5).Value)
        frmAdvanceTax.txtAdvTax15Mar.Text = Val(sprAdvanceTax_Sheet1.Cells(3, 5).Value)
        ' Tax-detail rows 0, 1, 4 and 5 fill rows 1 to 4 of the target sheet, in columns 1 and 2;
        ' source rows 2 and 3 are not copied.
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(1, 1).Value = Val(sprTaxDetails_Sheet1.Cells(0, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(1, 2).Value = Val(sprTaxDetails_Sheet1.Cells(0, 2).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(2, 1).Value = Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(2, 2).Value = Val(sprTaxDetails_Sheet1.Cells(1, 2).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(3, 1).Value = Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(3, 2).Value = Val(sprTaxDetails_Sheet1.Cells(4, 2).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(4, 1).Value = Val(sprTaxDetails_Sheet1.Cells(5, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(4, 2).Value = Val(sprTaxDetails_Sheet1.Cells(5, 2).Value)
        ' The first two LTCG rows fill target rows 6 and 7.
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(6, 1).Value = Val(sprLTCG_Sheet1.Cells(0, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(6, 2).Value = Val(sprLTCG_Sheet1.Cells(0, 2).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(7, 1).Value = Val(sprLTCG_Sheet1.Cells(1, 1).Value)
        frmAdvanceTax.sprTaxDetails_Sheet1.Cells(7, 2).Value = Val(sprLTCG_Sheet1.Cells(1, 2).Value)

        ' Each delete runs as its own RunSql call, one after another.
        StrSql = "delete from TaxDetails where AssesseeNo=" & intAssesseeNo & " and AY='" & SqlQuote(strAY) & "'"
        RunSql(StrSql)

        StrSql = "Delete From BfLosses Where  AssesseeNo = " & intAssesseeNo & " AND AY = '" & SqlQuote(strAY) & "'"
        RunSql(StrSql)

        StrSql = "delete from BfLossesSetOff where AssesseeNo='" & intAssesseeNo & "' and AY='" & SqlQuote(strAY) & "'"
        RunSql(StrSql)

        StrSql = "delete from CurrSetOff where AssesseeNo='" & intAssesseeNo & "' and AY='" & SqlQuote(strAY) & "'"
        RunSql(StrSql)

        StrSql = "delete from deductionOtherDetails where AssesseeNo='" & intAssesseeNo & "' and AY='" & SqlQuote(strAY) & "'"
        RunSql(StrSql)
    End Sub

    ''' <summary>
    ''' Doubles every backslash and every single quote so the value can sit inside a quoted SQL
    ''' literal, for example O'Neil\x becomes O''Neil\\x.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

End Class
