''' <summary>
''' Checks a claimed deduction amount against a fixed ceiling for each section code and, for some
''' sections, whether an income figure is zero or above a threshold, returning a warning message for
''' the caller to display.
''' </summary>
Public Class clsITRValidation

    ''' <summary>
    ''' Returns Nothing when the section is unknown or no check fails, so callers must treat Nothing
    ''' as valid; dblIncome defaults to 0, which makes the income checks fire when it is omitted.
    ''' </summary>
    Public Function ValidateChapVIA(strSec As String, dblAmount As Double, Optional ByVal dblIncome As Double = 0) As String


        Select Case strSec

            Case "80CCD1B"
                If dblAmount > 50000 Then ValidateChapVIA = "For Sec-80CCD1B Maximum limit kept as Rs. 50,000"


            Case "80D"
                If dblAmount > 60000 Then ValidateChapVIA = "For Sec-80D Maximum limit kept as Rs. 60000"


            Case "80DD"
                If dblAmount > 125000 Then ValidateChapVIA = "For Sec-80DD Maximum limit kept as Rs. 125000"


            Case "80DDB"
                If dblAmount > 80000 Then ValidateChapVIA = "For Sec-80DDB Maximum limit kept as Rs. 80000"


            Case "80EE"
                If dblAmount > 50000 Then ValidateChapVIA = "For Sec-80EE Maximum limit kept as Rs. 50000"


            Case "80GG"
                If dblAmount > 60000 Then ValidateChapVIA = "For Sec-80GG Maximum limit kept as Rs. 60000"

            Case "80U"
                If dblAmount > 125000 Then ValidateChapVIA = "For Sec-80U Maximum limit kept as Rs. 125000"


            Case "80RRB"
                If dblAmount > 300000 Then ValidateChapVIA = "For Sec-80RRB Maximum limit kept as Rs. 300000 "
                ' For a Double, comparing with Nothing is the same as comparing with 0, so an
                ' omitted income counts as not disclosed.
                If dblIncome = Nothing Then ValidateChapVIA = "Assessee is claiming deduction u/s 80RRB but 'Income from Other sources' is not disclosed."


            Case "80QQB"
                If dblAmount > 300000 Then ValidateChapVIA = "For Sec-80QQB Maximum limit kept as Rs. 300000"
                ' Appending here keeps the amount message: amount 350000 with no income returns
                ' both texts joined with no separator.
                If dblIncome = Nothing Then ValidateChapVIA = ValidateChapVIA & "Assessee is claiming deduction u/s 80QQB but 'Income from Other sources' is not disclosed."


            Case "80CCG"
                If dblAmount > 25000 Then ValidateChapVIA = "For Sec-80CCG Maximum limit kept as Rs. 25000 "
                ' Example: amount 20000 with income 1300000 yields only the income message, since
                ' the amount is within 25000.
                If dblIncome > 1200000 Then ValidateChapVIA = ValidateChapVIA & "Deduction u/s 80CCG is claimed by the assessee whose Gross total income is more than Rs. 12 lakhs. "

            Case "80TTA"
                If dblAmount > 10000 Then ValidateChapVIA = "For Sec-80TTA Maximum limit kept as Rs.10000"
                If dblIncome = Nothing Then ValidateChapVIA = ValidateChapVIA & "Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources. "


        End Select

    End Function


End Class
