' Turns a short income-section code into the label text for that section, formatted as the code, a
' colon, the statutory section reference and a short description. It is one Select Case over fixed
' string literals, with no shared state and nothing that must be called first.
Imports Microsoft.Office.Interop

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the label for strSecCode. An unknown code gets an empty string rather than an error,
    ''' and so does Nothing, because Visual Basic compares a Nothing string as equal to "".
    ''' </summary>
    Private Function GetSecDescriptionNRIOsDTAA(strSecCode As String) As String
        GetSecDescriptionNRIOsDTAA = ""
        Select Case strSecCode
            ' In every label the text before the first colon is exactly the code matched by its
            ' Case. For example, "56i" yields "56i:56(2)(i)- Dividends".
            Case "56i"
                GetSecDescriptionNRIOsDTAA = "56i:56(2)(i)- Dividends"
            Case "56"
                GetSecDescriptionNRIOsDTAA = "56:56(2)-Interest"
            ' Codes that begin with "5" stand for sections beginning with "115". For example,
            ' "5A1ai" maps to section 115A(1)(a)(i) and "5BB" maps to 115BB.
            Case "5A1ai"
                GetSecDescriptionNRIOsDTAA = "5A1ai:115A(1)(a)(i)- Dividends interest and income from units purchase in foreign currency"
            Case "5A1aii"
                GetSecDescriptionNRIOsDTAA = "5A1aii:115A(1)(a)(ii)- Interest received from govt/Indian Concerns recived in Foreign Currency"
            Case "5A1aiia"
                GetSecDescriptionNRIOsDTAA = "5A1aiia:115A(1)(a)(iia) -Interest from Infrastructure Debt Fund"
            Case "5A1aiiaa"
                GetSecDescriptionNRIOsDTAA = "5A1aiiaa:115A(1) (a)(iiaa) -Interest as per Sec. 194LC"
            Case "5A1aiiab"
                GetSecDescriptionNRIOsDTAA = "5A1aiiab:115A(1) (a)(iiab) -Interest as per Sec. 194LD"
            Case "5A1aiii"
                GetSecDescriptionNRIOsDTAA = "5A1aiii:115A(1) (a)(iii) - Income received in respect of units of UTI purchased in Foreign Currency"
            Case "5A1bA"
                GetSecDescriptionNRIOsDTAA = "5A1bA:115A(1)(b)(A)- Income from royalty and technical services"
            Case "5A1bB"
                GetSecDescriptionNRIOsDTAA = "5A1bB:115A(1)(b)(B) Income from royalty and technical services"
            Case "5AC1ab"
                GetSecDescriptionNRIOsDTAA = "5AC1ab:115AC(1)(a and b) - Income from bonds or GDR purchased in foreign currency - non-resident"
            Case "5BB"
                GetSecDescriptionNRIOsDTAA = "5BB:115BB (Winnings from lotteries, puzzles, races, games etc.)"
            Case "5BBA"
                GetSecDescriptionNRIOsDTAA = "5BBA:115BBA - Tax on non-residents sportsmen or sports associations"
            Case "5BBC"
                GetSecDescriptionNRIOsDTAA = "5BBC:115BBC - Anonymous donations"
            Case "5BBDA"
                GetSecDescriptionNRIOsDTAA = "5BBDA:115BBDA - Tax on certain dividends received from domestic companies."
            Case "5BBG"
                GetSecDescriptionNRIOsDTAA = "5BBG:115BBG - Tax on income from transfer of carbon credits."
            Case "5BBF"
                GetSecDescriptionNRIOsDTAA = "5BBF:115BBG - Tax on income from transfer of carbon credits."
            Case "5Ea"
                GetSecDescriptionNRIOsDTAA = "5Ea:115E(a) -Investment income"
            Case "5A1aiiac"
                ' Unlike every other label, this one has a tab character between the colon and the
                ' section text. Code that splits or aligns on the colon will see that tab.
                GetSecDescriptionNRIOsDTAA = "5A1aiiac:" & vbTab & "115A(1)(a)(iiac) -Interest as per Sec. 194LBA"
            Case "5ACA1a"
                GetSecDescriptionNRIOsDTAA = "5ACA1a:115ACA(1)(a) - Income from GDR purchased in foreign currency -resident"
            Case "5AD1i"
                GetSecDescriptionNRIOsDTAA = "5AD1i:115AD(1)(i) -Income received by an FII in respect of securities (other than units as per Sec 115AB)"
            Case "5AD1iP"
                GetSecDescriptionNRIOsDTAA = "5AD1iP:115AD(1)(i) -Income received by an FII in respect of bbonds or government securities as per Sec 194LD"
            ' The code "1" maps to section 111, so it does not follow the "5" to "115" shortening
            ' used by the other codes.
            Case "1"
                GetSecDescriptionNRIOsDTAA = "1:111 - Tax on accumulated balance of recognised PF"
            ' This branch gives the same empty result as the initial assignment, so any code not
            ' listed above comes back as "".
            Case Else
                GetSecDescriptionNRIOsDTAA = ""
        End Select
    End Function

End Class
