' Translates between the short section codes stored for special-rate income and the descriptive
' labels shown to users, and also checks whether a PAN string has a minimal shape. GetOSText turns
' a code into its label and GetOSSectionCode turns a label back into a code, so a value chosen
' from a labelled list can be stored as its code and shown again later. The two tables are kept by
' hand and must agree text for text, because each lookup compares the whole string. CheckPAN looks
' only at emptiness, length and one character position. No state is shared, and each function
' depends only on its argument.
Imports NorraVio.clsGeneral
Imports NorraVio.ReadXML
Imports NorraVio.clsEmpITRPr
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Module TPITRMod1

    ''' <summary>
    ''' Returns the label for a code by exact string match. There is no Case Else, so an unknown
    ''' code, an empty string or Nothing leaves the return variable at its String default of
    ''' Nothing, and callers that concatenate or measure the result must allow for that. For
    ''' example, GetOSText("1A") gives the 111A text, but GetOSText("5AB1b") returns Nothing even
    ''' though GetOSSectionCode can produce that code.
    ''' </summary>
    Public Function GetOSText(strSEC As String) As String
        Select Case strSEC
            Case "1"
                GetOSText = "111 - Tax on accumulated balance of recognised PF"
            Case "1A"
                GetOSText = "111A (STCG on shares where STT paid)"
            Case "21"
                GetOSText = "112 (LTCG on others)"
            Case "22"
                GetOSText = "112 proviso (LTCG on listed securities/ units without indexation)"
            Case "21ciii"
                GetOSText = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
            Case "5A1ai"
                GetOSText = "115A(1)(a)(i)- Dividends interest and income from units purchase in foreign currency"
            Case "5A1aii"
                GetOSText = "115A(1)(a)(ii)- Interest received from govt/Indian Concerns recived in Foreign Currency"
            Case "5A1aiia"
                GetOSText = "115A(1) (a)(iia) -Interest from Infrastructure Debt Fund"
            Case "5A1aiiaa"
                GetOSText = "115A(1) (a)(iiaa) -Interest as per Sec. 194LC"
            Case "5A1aiiab"
                GetOSText = "115A(1) (a)(iiab) -Interest as per Sec. 194LD"
            Case "5A1aiii"
                GetOSText = "115A(1) (a)(iii) - Income received in respect of units of UTI purchased in Foreign Currency"
            Case "FA"
                GetOSText = "Para E II of Part I of Ist Sch of FA - Income from royalty or technical services - Non-domestic company"
            Case "5A1bA"
                GetOSText = "115A(1)(b)(A)- Income from royalty and technical services"
            Case "5A1bB"
                GetOSText = "115A(1)(b)(B) Income from royalty and technical services"
            Case "5AC1ab"
                GetOSText = "115AC(1)(a and b) - Income from bonds or GDR purchased in foreign currency - non-resident"
            Case "5AC1c"
                GetOSText = "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
            Case "5ACA1a"
                GetOSText = "115ACA(1)(a) - Income from GDR purchased in foreign currency -resident"
            Case "5ACA1b"
                GetOSText = "115ACA(1)(b) - LTCG arising from the transfer of GDR purchased in foreign currency -resident"
            Case "5AD1i"
                GetOSText = "115AD(1)(i) -Income received by an FII in respect of securities (other than units as per Sec 115AB)"
            Case "5AD1iP"
                GetOSText = "115AD(1)(i) -Income received by an FII in respect of bonds or government securities as per Sec 194LD"
            Case "5ADii"
                GetOSText = "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII"
            Case "5ADiii"
                GetOSText = "115AD(1)(iii)-Long term capital gains by an FII"

            Case "5B"
                GetOSText = "115B - Profits and gains of life insurance business"
            Case "5BB"
                GetOSText = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            Case "5BBA"
                GetOSText = "115BBA - Tax on non-residents sportsmen or sports associations"
            Case "5BBC"
                GetOSText = "115BBC - Anonymous donations"
            Case "5BBD"
                GetOSText = "115BBD-Tax on Dividend of an Indian Company from specified foreign Company"
            Case "5BBE"
                GetOSText = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
            Case "5Eacg"
                GetOSText = "115E(a)-LTCG on any asset other than a specified asset-non resident Indian"
            Case "5Eb"
                GetOSText = "115E(b) - Income by way of long term capital gains"
            ' DTAAOS and DTAA both yield the same text, and GetOSSectionCode maps that text back
            ' only to DTAAOS. A code stored as DTAA therefore comes back as DTAAOS after a round
            ' trip.
            Case "DTAAOS"
                GetOSText = "DTAA - Double Taxation Avoidance Agreement"
            Case "DTAA"
                GetOSText = "DTAA - Double Taxation Avoidance Agreement"
            Case "5AD1biip"
                GetOSText = "115AD(1)(b)(ii)- Short term capital gains referred to in section 111A"
            Case "5BBF"
                GetOSText = "115BBF -Tax on income from patent"
            Case "5BBDA"
                GetOSText = "115BBDA -Dividend income from domestic company"
            Case "5Ea"
                GetOSText = "115E(a) -Investment income"
            Case "5BBF_BP"
                GetOSText = "115BBF -Tax on income from patent(Income from BP)"
            Case "5BBG_BP"
                GetOSText = "115BBG -Tax on income from transfer of carbon credits"
            Case "5A1aiiac"
                GetOSText = "115BBG -Tax on income from transfer of carbon credits(Income from BP)"
            Case "5BBG"
                GetOSText = "115BBG -Tax on income from transfer of carbon credits"
            ' Others maps to itself and matches the fallback that GetOSSectionCode returns for
            ' unknown text, so this code survives a round trip unchanged.
            Case "Others"
                GetOSText = "Others"
        End Select
    End Function
    ''' <summary>
    ''' Finds the code for a label, the reverse of GetOSText, by comparing the whole string, so a
    ''' difference of one space or hyphen drops the label to Case Else. Unlike GetOSText it always
    ''' returns a value, because Case Else supplies Others for unknown, empty or Nothing input.
    ''' </summary>
    Public Function GetOSSectionCode(strSEC As String) As String
        Select Case strSEC
            Case "111 - Tax on accumulated balance of recognised PF"
                GetOSSectionCode = "1"
            Case "111A (STCG on shares where STT paid)"
                GetOSSectionCode = "1A"
            Case "112 (LTCG on others)"
                GetOSSectionCode = "21"
            Case "112 proviso (LTCG on listed securities/ units without indexation)"
                GetOSSectionCode = "22"
            Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                GetOSSectionCode = "21ciii"
            Case "115A(1)(a)(i)- Dividends interest and income from units purchase in foreign currency"
                GetOSSectionCode = "5A1ai"
            Case "115A(1)(a)(ii)- Interest received from govt/Indian Concerns recived in Foreign Currency"
                GetOSSectionCode = "5A1aii"
            Case "115A(1) (a)(iia) -Interest from Infrastructure Debt Fund"
                GetOSSectionCode = "5A1aiia"
            Case "115A(1) (a)(iiaa) -Interest as per Sec. 194LC"
                GetOSSectionCode = "5A1aiiaa"
            Case "115A(1) (a)(iiab) -Interest as per Sec. 194LD"
                GetOSSectionCode = "5A1aiiab"
            ' This 194LBA label gives 5A1aiiac, and so does the carbon-credit (Income from BP)
            ' label further down. GetOSText returns the carbon-credit text for that code.
            Case "115A(1)(a)(iiac)  -Interest as per Sec. 194LBA"
                GetOSSectionCode = "5A1aiiac"
            Case "115A(1) (a)(iii) - Income received in respect of units of UTI purchased in Foreign Currency"
                GetOSSectionCode = "5A1aiii"
            Case "Para E II of Part I of Ist Sch of FA - Income from royalty or technical services - Non-domestic company"
                GetOSSectionCode = "FA"
            Case "115A(1)(b)(A)- Income from royalty and technical services"
                GetOSSectionCode = "5A1bA"
            Case "115A(1)(b)(B) Income from royalty and technical services"
                GetOSSectionCode = "5A1bB"
            Case "115AC(1)(a and b) - Income from bonds or GDR purchased in foreign currency - non-resident"
                GetOSSectionCode = "5AC1ab"
            Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                GetOSSectionCode = "5AC1c"
            Case "115ACA(1)(a) - Income from GDR purchased in foreign currency -resident"
                GetOSSectionCode = "5ACA1a"
            Case "115ACA(1)(b) - LTCG arising from the transfer of GDR purchased in foreign currency -resident"
                GetOSSectionCode = "5ACA1b"
            Case "115AD(1)(i) -Income received by an FII in respect of securities (other than units as per Sec 115AB)"
                GetOSSectionCode = "5AD1i"
            Case "115AD(1)(i) -Income received by an FII in respect of bonds or government securities as per Sec 194LD"
                GetOSSectionCode = "5AD1iP"
            Case "115AD(1)(ii) -STCG (other than on equity share or equity oriented mutual fund referred to in section 111A) by an FII"
                GetOSSectionCode = "5ADii"
            Case "115AD(1)(iii)-Long term capital gains by an FII"
                GetOSSectionCode = "5ADiii"
            Case "115B - Profits and gains of life insurance business"
                GetOSSectionCode = "5B"
            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                GetOSSectionCode = "5BB"
            Case "115BBA - Tax on non-residents sportsmen or sports associations"
                GetOSSectionCode = "5BBA"
            Case "115BBC - Anonymous donations"
                GetOSSectionCode = "5BBC"
            Case "115BBD-Tax on Dividend of an Indian Company from specified foreign Company"
                GetOSSectionCode = "5BBD"
            Case "115BBG -Tax on income from transfer of carbon credits"
                GetOSSectionCode = "5BBG"
            Case "115BBDA -Dividend income from domestic company"
                GetOSSectionCode = "5BBDA"
            Case "115BBF -Tax on income from patent"
                GetOSSectionCode = "5BBF"

            Case "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
                GetOSSectionCode = "5BBE"
            ' The 115E(a) investment-income label has two spellings here, and both give 5Ea. The
            ' later spelling, without a space after the hyphen, is the exact text GetOSText
            ' produces for 5Ea.
            Case "115E(a) - Investment income"
                GetOSSectionCode = "5Ea"
            Case "115E(a)-LTCG on any asset other than a specified asset-non resident Indian"
                GetOSSectionCode = "5Eacg"
            Case "115E(b) - Income by way of long term capital gains"
                GetOSSectionCode = "5Eb"
            Case "DTAA - Double Taxation Avoidance Agreement"
                GetOSSectionCode = "DTAAOS"
            Case "115AD(1)(b)(ii)- Short term capital gains referred to in section 111A"
                GetOSSectionCode = "5AD1biip"
            ' The labels from here down are alternative wordings that GetOSText never returns, and
            ' they fold onto existing codes. For example, the 115AD STCG wording gives 5ADii, the
            ' same code as the FII STCG label above, and the 112(1)(c)(ii) wording gives 21ciii.
            ' The code 5AB1b is produced only here and has no entry in GetOSText.
            Case "115AB (LTCG for non-resident on units referred in section115AB)"
                GetOSSectionCode = "5AB1b"
            Case "115AD (STCG for FIIs on securities where STT not paid)"
                GetOSSectionCode = "5ADii"
            Case "112(1)(c)(ii) (LTCG for non-resident on unlisted securities)"
                GetOSSectionCode = "21ciii"
            Case "115AC (LTCG for non-resident on bonds/GDR)"
                GetOSSectionCode = "5AC1ab"
            Case "115AD (LTCG for FII on securities)"
                GetOSSectionCode = "5ADiii"
            Case "115AC (Income of a non-resident from bonds or GDR purchased in foreign currency)"
                GetOSSectionCode = "5ACA1a"
            Case "115BBE (Income under section 68, 69, 69A, 69B, 69C or 69D)"
                GetOSSectionCode = "5BBE"
            Case "115A(b) (Income of a non-resident from Royalty)"
                GetOSSectionCode = "5A1bA"
            Case "115E(a) -Investment income"
                GetOSSectionCode = "5Ea"
            Case "115BBF -Tax on income from patent(Income from BP)"
                GetOSSectionCode = "5BBF_BP"
            Case "115BBG -Tax on income from transfer of carbon credits(Income from BP)"
                GetOSSectionCode = "5A1aiiac"
            ' Unmatched text is classed as Others rather than raising an error, so a mistyped or
            ' reworded label is stored under Others without any warning.
            Case Else
                GetOSSectionCode = "Others"
        End Select
    End Function

    ''' <summary>
    ''' Returns True when the PAN is blank, or when it has exactly ten characters with a numeric
    ''' fifth character, and returns False for any other input. The result starts as False, so every
    ''' path that does not set True returns False.
    ''' </summary>
    Public Function CheckPAN(strPan As String) As Boolean
        CheckPAN = False
        ' A blank value counts as valid. Nothing also equals "" under Visual Basic string
        ' comparison, so a Nothing argument takes this path too.
        If strPan = "" Then
            CheckPAN = True
            Exit Function
        End If
        ' Len counts every character, including leading and trailing spaces, toward the ten. A
        ' nine-character or eleven-character value returns False here.
        If Len(strPan) <> 10 Then
            CheckPAN = False
            Exit Function
        Else
            ' Mid is 1-based, so this reads the fifth character. For example, "ABCD5XYZWQ" gives
            ' "5" and returns True, while "ABCDEXYZWQ" gives "E", IsNumeric is False and the
            ' initial False is returned. The other nine characters are not examined.
            If IsNumeric(Mid(strPan, 5, 1)) = True Then
                CheckPAN = True
            End If
        End If
    End Function

End Module
