' Fills this form's text boxes from the saved Form10E row for the current assessee number and the
' year shown in lblFY: place, date and four parallel groups of amounts (AnxII, AnxIIA, AnxIII,
' AnxIV). LoadForm10E picks one of two branches by blnIsMySql. Both branches send the same query
' through Connect.GetTable and read only the first row returned. They differ only in how column
' values become text: one calls ToString or Val directly, the other replaces DBNull first. Any
' runtime error ends in a message box, and boxes already filled before the error keep their new
' values.
Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads shared form state instead: intAssesseeNo, lblFY.Text and
    ''' blnIsMySql must be set before the call, and StrSql is overwritten. Nothing is returned; the
    ''' result is the changed text box contents.
    ''' </summary>
    Private Sub LoadForm10E()
        ' Any runtime error in either branch jumps to err_Renamed, so a missing column or a failed
        ' query stops the load partway through.
        On Error GoTo err_Renamed
        If blnIsMySql = False Then
            ' Single quotes in the year text are doubled so the value stays inside its SQL string
            ' literal. For example, O'X becomes 'O''X'. The assessee number is inserted without
            ' quotes, as a number.
            StrSql = "Select * From Form10E Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text.Replace("'", "''") & "'"
            Dim rsGeneral As DataTable = Connect.GetTable(StrSql)
            ' With zero rows nothing is assigned, so every box keeps whatever it already showed.
            ' With several matching rows, only the first is used.
            If rsGeneral.Rows.Count > 0 Then
                ' In this branch the first nine fields use plain ToString. A DBNull value
                ' therefore shows as an empty box, and stored text is shown unchanged.
                txtPlace.Text = rsGeneral.Rows(0).Item("Place").ToString
                mskDate.Text = rsGeneral.Rows(0).Item("Date").ToString
                txtGratuityAnxII.Text = rsGeneral.Rows(0).Item("GratuityReceivedAnxII").ToString
                txtTotalIncAnxII.Text = rsGeneral.Rows(0).Item("TotalIncome1AnxII").ToString
                txtTaxAnxII.Text = rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxII").ToString
                txtAvgRateAnxII.Text = rsGeneral.Rows(0).Item("AvgRateOfTax1AnxII").ToString
                txtTaxPayableAnxII.Text = rsGeneral.Rows(0).Item("TaxOnGratuity1AnxII").ToString
                txtItem10AnxII.Text = rsGeneral.Rows(0).Item("AvgOnAvgAnxII").ToString
                txtItem11AnxII.Text = rsGeneral.Rows(0).Item("TaxOnGratuity2AnxII").ToString
                ' From here on each value passes through Val, so the box shows a Double rather
                ' than the stored text. For example, a stored "100.00" is displayed as "100", and
                ' only the leading numeric part of a string is kept.
                txtReliefAnxII.Text = Val(rsGeneral.Rows(0).Item("ReliefAnxII")).ToString
                txtGratuityAnxIIA.Text = Val(rsGeneral.Rows(0).Item("GratuityReceivedAnxIIA")).ToString
                txtTotalIncAnxIIA.Text = Val(rsGeneral.Rows(0).Item("TotalIncome1AnxIIA")).ToString
                txtTaxAnxIIA.Text = Val(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIIA")).ToString
                txtAvgRateAnxIIA.Text = Val(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIIA")).ToString
                txtTaxPayableAnxIIA.Text = Val(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIIA")).ToString
                txtItem10AnxIIA.Text = Val(rsGeneral.Rows(0).Item("AvgOnAvgAnxIIA")).ToString
                txtItem11AnxIIA.Text = Val(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIIA")).ToString
                txtReliefAnxIIA.Text = Val(rsGeneral.Rows(0).Item("ReliefAnxIIA")).ToString
                txtCompensationAnxIII.Text = Val(rsGeneral.Rows(0).Item("GratuityReceivedAnxIII")).ToString
                txtTotalIncAnxIII.Text = Val(rsGeneral.Rows(0).Item("TotalIncome1AnxIII")).ToString
                txtTaxAnxIII.Text = Val(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIII")).ToString
                txtAvgRateAnxIII.Text = Val(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIII")).ToString
                txtTaxPayableAnxIII.Text = Val(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIII")).ToString
                txtItem10AnxIII.Text = Val(rsGeneral.Rows(0).Item("AvgOnAvgAnxIII")).ToString
                txtItem11AnxIII.Text = Val(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIII")).ToString
                txtReliefAnxIII.Text = Val(rsGeneral.Rows(0).Item("ReliefAnxIII")).ToString
                txtPensionAnxIV.Text = Val(rsGeneral.Rows(0).Item("GratuityReceivedAnxIV")).ToString
                txtTotalIncAnxIV.Text = Val(rsGeneral.Rows(0).Item("TotalIncome1AnxIV")).ToString
                txtTaxAnxIV.Text = Val(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIV")).ToString
                txtAvgRateAnxIV.Text = Val(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIV")).ToString
                txtTaxPayableAnxIV.Text = Val(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIV")).ToString
                txtItem10AnxIV.Text = Val(rsGeneral.Rows(0).Item("AvgOnAvgAnxIV")).ToString
                txtItem11AnxIV.Text = Val(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIV")).ToString
                txtReliefAnxIV.Text = Val(rsGeneral.Rows(0).Item("ReliefAnxIV")).ToString

            End If

        Else
            ' Builds the same query text as the other branch, so both database modes read the same
            ' columns. Only the null handling below differs.
            StrSql = "Select * From Form10E Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text.Replace("'", "''") & "'"

            Dim rsGeneral As DataTable = Connect.GetTable(StrSql)
            If rsGeneral.Rows.Count > 0 Then
                ' IIf evaluates both of its arguments before choosing one. A DBNull place is shown
                ' as an empty string, and any other value is assigned as it is stored.
                txtPlace.Text = IIf(IsDBNull(rsGeneral.Rows(0).Item("Place")) = True, "", rsGeneral.Rows(0).Item("Place"))
                mskDate.Text = IIf(IsDBNull(rsGeneral.Rows(0).Item("Date")) = True, "", rsGeneral.Rows(0).Item("Date"))
                txtGratuityAnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("GratuityReceivedAnxII")) = True, "", rsGeneral.Rows(0).Item("GratuityReceivedAnxII")))
                txtTotalIncAnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TotalIncome1AnxII")) = True, 0, rsGeneral.Rows(0).Item("TotalIncome1AnxII")))
                txtTaxAnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxII")) = True, 0, rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxII")))
                txtAvgRateAnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxII")) = True, 0, rsGeneral.Rows(0).Item("AvgRateOfTax1AnxII")))
                txtTaxPayableAnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxII")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity1AnxII")))
                txtItem10AnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgOnAvgAnxII")) = True, 0, rsGeneral.Rows(0).Item("AvgOnAvgAnxII")))
                txtItem11AnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxII")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity2AnxII")))
                txtReliefAnxII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("ReliefAnxII")) = True, 0, rsGeneral.Rows(0).Item("ReliefAnxII")))
                txtGratuityAnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("GratuityReceivedAnxIIA")) = True, "", rsGeneral.Rows(0).Item("GratuityReceivedAnxIIA")))
                txtTotalIncAnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TotalIncome1AnxIIA")) = True, 0, rsGeneral.Rows(0).Item("TotalIncome1AnxIIA")))
                txtTaxAnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIIA")) = True, 0, rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIIA")))
                txtAvgRateAnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIIA")) = True, 0, rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIIA")))
                txtTaxPayableAnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIIA")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIIA")))
                txtItem10AnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgOnAvgAnxIIA")) = True, 0, rsGeneral.Rows(0).Item("AvgOnAvgAnxIIA")))
                txtItem11AnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIIA")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIIA")))
                txtReliefAnxIIA.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("ReliefAnxIIA")) = True, 0, rsGeneral.Rows(0).Item("ReliefAnxIIA")))
                ' The compensation box reads the GratuityReceived column of its group. This keeps
                ' the column naming uniform across groups even though the text box name differs.
                txtCompensationAnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("GratuityReceivedAnxIII")) = True, "", rsGeneral.Rows(0).Item("GratuityReceivedAnxIII")))
                txtTotalIncAnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TotalIncome1AnxIII")) = True, 0, rsGeneral.Rows(0).Item("TotalIncome1AnxIII")))
                txtTaxAnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIII")) = True, 0, rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIII")))
                txtAvgRateAnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIII")) = True, 0, rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIII")))
                txtTaxPayableAnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIII")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIII")))
                txtItem10AnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgOnAvgAnxIII")) = True, 0, rsGeneral.Rows(0).Item("AvgOnAvgAnxIII")))
                txtItem11AnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIII")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIII")))
                txtReliefAnxIII.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("ReliefAnxIII")) = True, 0, rsGeneral.Rows(0).Item("ReliefAnxIII")))
                ' The pension box also reads the GratuityReceived column, here for the AnxIV
                ' group.
                txtPensionAnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("GratuityReceivedAnxIV")) = True, "", rsGeneral.Rows(0).Item("GratuityReceivedAnxIV")))
                txtTotalIncAnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TotalIncome1AnxIV")) = True, 0, rsGeneral.Rows(0).Item("TotalIncome1AnxIV")))
                txtTaxAnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIV")) = True, 0, rsGeneral.Rows(0).Item("TaxOnTotalIncome1AnxIV")))
                txtAvgRateAnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIV")) = True, 0, rsGeneral.Rows(0).Item("AvgRateOfTax1AnxIV")))
                txtTaxPayableAnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIV")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity1AnxIV")))
                txtItem10AnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("AvgOnAvgAnxIV")) = True, 0, rsGeneral.Rows(0).Item("AvgOnAvgAnxIV")))
                txtItem11AnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIV")) = True, 0, rsGeneral.Rows(0).Item("TaxOnGratuity2AnxIV")))
                txtReliefAnxIV.Text = Val(IIf(IsDBNull(rsGeneral.Rows(0).Item("ReliefAnxIV")) = True, 0, rsGeneral.Rows(0).Item("ReliefAnxIV")))
            End If
        End If
' The normal exit point, reached both when loading finishes and after an error is reported.
exit_Renamed:
        Exit Sub
err_Renamed:
        ' Shows the form and method name with Err.Description in an informational box. It does not
        ' rethrow, so the caller cannot tell whether the load succeeded.
        MsgBox("Error at frmForm10E : LoadForm10E " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the pending error and continues at exit_Renamed, so the method always
        ' returns to its caller.
        Resume exit_Renamed
    End Sub


End Class
