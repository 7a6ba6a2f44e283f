' Turns a "+"-separated list of slab terms into an aligned text breakdown with a total. Each term
' is cleaned, evaluated by EvaluateExpression through a DataTable computed column, and padded to a
' common width.
Imports MySql.Data.MySqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

Partial Public Class clsSTIncWord
    Private Shared Function TaxCalculationAsPerSlabRate(expression As String) As String
        Dim parts = expression.Split("+"c)
        Dim result As New List(Of String)
        Dim total As Double = 0
        Dim maxLen As Integer = parts.Max(Function(p) p.Trim().Length)

        For Each part In parts
            Dim expr = part.Trim()
            Dim cleanExpr = expr.Trim(" "c, "("c, ")"c)
            ' Percent becomes division, so "(500000*5%)" is evaluated as 500000*5/100 = 25000.
            cleanExpr = cleanExpr.Replace("%", "/100")

            Try
                Dim value As Double = EvaluateExpression(cleanExpr)
                total += value
                Dim line = $"{expr.PadRight(maxLen + 2)}   =    {value.ToString("N0").PadLeft(10)}"
                result.Add(line)
            Catch ex As Exception
                ' A term that fails to evaluate is shown as an error and adds nothing to the
                ' total.
                Dim errorLine = $"{expr.PadRight(maxLen + 2)}= [Error]"
                result.Add(errorLine)
            End Try
        Next

        result.Add(New String("_"c, maxLen + 16))
        result.Add($"{"Total".PadRight(maxLen + 2)}    =   {total.ToString("N0").PadLeft(10)}")

        Return String.Join(Environment.NewLine, result)
    End Function

    Private Shared Function EvaluateExpression(expr As String) As Double
        Dim table = New DataTable()
        ' The expression column computes the term's value, using DataTable expression syntax, for
        ' the single row added below.
        table.Columns.Add("Eval", GetType(Double), expr)
        Dim r = table.NewRow()
        table.Rows.Add(r)
        Return CDbl(r("Eval"))
    End Function

End Class
