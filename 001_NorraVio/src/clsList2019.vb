''' <summary>
''' Maps a salary item label to a fixed category name, folding transport and employer contribution
''' labels into Other Allowance and anything unlisted into Others.
''' </summary>
Public Class clsList2019
    Public Function SalatyItem(strItem As String) As String
        Dim strExpItem As String = ""
        Select Case strItem
            ' Matching is by whole string, so the asterisk is literal: only the text Basic* maps
            ' to Basic Salary, while plain Basic falls to Others.
            Case "Basic*"
                strExpItem = "Basic Salary"
            Case "Dearness Allowance"
                strExpItem = "Dearness Allowance"
            Case "Conveyance Allowance"
                strExpItem = "Conveyance Allowance"
            Case "House Rent Allowance"
                strExpItem = "House Rent Allowance"
            Case "Children Education Allowance"
                strExpItem = "Children Education Allowance"
            Case "Transport Allowance"
                strExpItem = "Other Allowance"
            Case "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF"
                strExpItem = "Other Allowance"
            Case "Commission"
                strExpItem = "Fees/ commission"
            Case "Leave Encashment"
                strExpItem = "Leave Encashment"

            Case ELSE
                strExpItem = "Others"

        End Select
        SalatyItem = strExpItem
    End Function
End Class
