' Turns a short section code into a display string for a form of the partial class frmITR2, using
' a fixed Select Case table. Each string starts with the code and a colon, then the section
' reference and a short text, and unknown codes give an empty string.
Option Strict Off
Option Explicit On

Partial Public Class frmITR2
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes a code such as "56i" and returns "56i:56(2)(i)- Dividends". The code is matched as the
    ''' whole string, so "56" and "56i" land on different cases and a partial code matches nothing.
    ''' </summary>
    Private Function GetSecDescriptionNRIOsDTAA(ByVal strSecCode As String) As String
        ' Starts empty so the variable is set before any case runs, though every branch, Case Else
        ' included, assigns it again.
        Dim strSecDescription As String = ""
        ' Select Case runs only the first Case whose literal equals strSecCode and makes no other
        ' comparisons, so each code gives exactly one result.
        Select Case strSecCode
            Case "56i"
                strSecDescription = "56i:56(2)(i)- Dividends"
            Case "56"
                strSecDescription = "56:56(2)-Interest"
            Case "5A1ai"
                strSecDescription = "5A1ai:115A(1)(a)(i)- Dividends interest and income from units purchase in foreign currency"
            Case "5A1aii"
                strSecDescription = "5A1aii:115A(1)(a)(ii)- Interest received from govt/Indian Concerns recived in Foreign Currency"
            Case "5A1aiia"
                strSecDescription = "5A1aiia:115A(1)(a)(iia) -Interest from Infrastructure Debt Fund"
            Case "5A1aiiaa"
                strSecDescription = "5A1aiiaa:115A(1) (a)(iiaa) -Interest as per Sec. 194LC"
            Case "5A1aiiab"
                strSecDescription = "5A1aiiab:115A(1) (a)(iiab) -Interest as per Sec. 194LD"
            Case "5A1aiii"
                strSecDescription = "5A1aiii:115A(1) (a)(iii) - Income received in respect of units of UTI purchased in Foreign Currency"
            Case "5A1bA"
                strSecDescription = "5A1bA:115A(1)(b)(A)- Income from royalty and technical services"
            Case "5A1bB"
                strSecDescription = "5A1bB:115A(1)(b)(B) Income from royalty and technical services"
            Case "5AC1ab"
                strSecDescription = "5AC1ab:115AC(1)(a and b) - Income from bonds or GDR purchased in foreign currency - non-resident"
            Case "5BB"
                strSecDescription = "5BB:115BB (Winnings from lotteries, puzzles, races, games etc.)"
            Case "5BBA"
                strSecDescription = "5BBA:115BBA - Tax on non-residents sportsmen or sports associations"
            Case "5BBC"
                strSecDescription = "5BBC:115BBC - Anonymous donations"
            Case "5BBDA"
                strSecDescription = "5BBDA:115BBDA - Tax on certain dividends received from domestic companies."
            Case "5BBG"
                strSecDescription = "5BBG:115BBG - Tax on income from transfer of carbon credits."
            Case "5BBF"
                strSecDescription = "5BBF:115BBG - Tax on income from transfer of carbon credits."
            Case "5Ea"
                strSecDescription = "5Ea:115E(a) -Investment income"
            Case "5A1aiiac"
                ' This string joins the code prefix and the section text with vbTab, so unlike the
                ' other results its colon is followed by a tab character.
                strSecDescription = "5A1aiiac:" & vbTab & "115A(1)(a)(iiac) -Interest as per Sec. 194LBA"
            Case "5ACA1a"
                strSecDescription = "5ACA1a:115ACA(1)(a) - Income from GDR purchased in foreign currency -resident"
            Case "5AD1i"
                strSecDescription = "5AD1i:115AD(1)(i) -Income received by an FII in respect of securities (other than units as per Sec 115AB)"
            Case "5AD1iP"
                strSecDescription = "5AD1iP:115AD(1)(i) -Income received by an FII in respect of bbonds or government securities as per Sec 194LD"
            ' The code is the text "1", not a number, and it is matched against strSecCode like
            ' every other string literal.
            Case "1"
                strSecDescription = "1:111 - Tax on accumulated balance of recognised PF"
            ' Any code not listed, including Nothing or an empty string, ends here and yields an
            ' empty string rather than raising an error.
            Case Else
                strSecDescription = ""
        End Select
        ' Callers receive either a full "code:section - text" string or an empty string, never
        ' Nothing.
        Return strSecDescription
    End Function
End Class
