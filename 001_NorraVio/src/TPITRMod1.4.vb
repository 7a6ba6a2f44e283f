' Shared helpers for a Windows Forms program: converting between two-digit state codes and state
' names, styling and resetting the controls on a form, and a reversible character shift for
' strings. The module keeps no state, so its routines can be called in any order. The pairs
' DecodeState/EncodeState and EncryptString/DecryptString are each other's inverse for the inputs
' they cover.
Imports MySql.Data.MySqlClient

Module TPITRMod1
    ''' <summary>
    ''' Maps a two-digit code to a display name by exact string match, so "1" or " 01" does not
    ''' match "01" and falls through to "OTHERS". Names come back mostly in upper case, with a few
    ''' in mixed case.
    ''' </summary>
    Public Function DecodeState(ByVal strStateCode As String) As String   'State and Code Conversion Converts Code to State Name
        Dim strState As String
        Select Case strStateCode
            Case "01"
                strState = "Andmaan And Nicobar Island"
            Case "02"
                strState = "ANDHRA PRADESH"
            Case "03"
                strState = "ARUNACHAL PRADESH"
            Case "04"
                strState = "ASSAM"
            Case "05"
                strState = "BIHAR"
            Case "06"
                strState = "CHANDIGARH"
            Case "07"
                strState = "DADRA AND NAGAR HAVELI"
            Case "08"
                strState = "DAMAN AND DIU"
            Case "09"
                strState = "DELHI"
            Case "10"
                strState = "GOA"
            Case "11"
                strState = "GUJARAT"
            Case "12"
                strState = "HARYANA"
            Case "13"
                strState = "HIMACHAL PRADESH"
            Case "14"
                strState = "JAMMU AND KASHMIR"
            Case "15"
                strState = "KARNATAKA"
            Case "16"
                strState = "KERALA"
            Case "17"
                strState = "LAKSHWADEEP"
            Case "18"
                strState = "MADHYA PRADESH"
            Case "19"
                strState = "MAHARASHTRA"
            Case "20"
                strState = "MANIPUR"
            Case "21"
                strState = "MEGHALAYA"
            Case "22"
                strState = "MIZORAM"
            Case "23"
                strState = "NAGALAND"
            Case "24"
                strState = "ORISSA"
            Case "25"
                strState = "PONDICHERRY"
            Case "26"
                strState = "PUNJAB"
            Case "27"
                strState = "RAJASTHAN"
            Case "28"
                strState = "SIKKIM"
            Case "29"
                strState = "TAMILNADU"
            Case "30"
                strState = "TRIPURA"
            Case "31"
                strState = "UTTAR PRADESH"
            Case "32"
                strState = "WEST BENGAL"
            Case "33"
                strState = "CHHATISGARH"
            Case "34"
                strState = "UTTARAKHAND"
            Case "35"
                strState = "JHARKHAND"
            Case "36"
                strState = "TELANGANA"
            Case "37"
                strState = "Ladakh"
            Case "99"
                strState = "State outside India"
            ' Any code not listed, including an empty one, yields "OTHERS". EncodeState turns that
            ' name into "99", which decodes to the outside-India name rather than back to
            ' "OTHERS".
            Case Else
                strState = "OTHERS"
        End Select
        Return strState
    End Function

    ''' <summary>
    ''' Upper-cases and trims the name before matching, so " goa " gives "10". Several spellings
    ''' share a code, such as "TAMIL NADU" and "TAMILNADU" both giving "29". Every name DecodeState
    ''' returns maps back to its own code, including the mixed-case ones once upper-cased.
    ''' </summary>
    Public Function EncodeState(ByVal strState As String) As String   'State and Code Conversion Converts State Name to State Code
        Dim strStateCode As String = ""
        Select Case UCase(strState).Trim
            Case "ANDAMAN AND NICOBAR ISLANDS"
                strStateCode = "01"
            Case "ANDMAAN AND NICOBAR ISLAND"
                strStateCode = "01"
            Case "ANDHRA PRADESH"
                strStateCode = "02"
            Case "ARUNACHAL PRADESH"
                strStateCode = "03"
            Case "ASSAM"
                strStateCode = "04"
            Case "BIHAR"
                strStateCode = "05"
            Case "CHANDIGARH"
                strStateCode = "06"
            Case "DADRA AND NAGAR HAVELI"
                strStateCode = "07"
            Case "DAMAN AND DIU"
                strStateCode = "08"
            Case "DELHI"
                strStateCode = "09"
            Case "GOA"
                strStateCode = "10"
            Case "GUJARAT"
                strStateCode = "11"
            Case "HARYANA"
                strStateCode = "12"
            Case "HIMACHAL PRADESH"
                strStateCode = "13"
            Case "JAMMU AND KASHMIR"
                strStateCode = "14"
            Case "KARNATAKA"
                strStateCode = "15"
            Case "KERALA"
                strStateCode = "16"
            Case "LAKHSWADEEP"
                strStateCode = "17"
            Case "LAKSHWADEEP"
                strStateCode = "17"
            Case "MADHYA PRADESH"
                strStateCode = "18"
            Case "MAHARASHTRA"
                strStateCode = "19"
            Case "MANIPUR"
                strStateCode = "20"
            Case "MEGHALAYA"
                strStateCode = "21"
            Case "MIZORAM"
                strStateCode = "22"
            Case "NAGALAND"
                strStateCode = "23"
            Case "ORISSA"
                strStateCode = "24"
            Case "PONDICHERRY"
                strStateCode = "25"
            Case "PUNJAB"
                strStateCode = "26"
            Case "RAJASTHAN"
                strStateCode = "27"
            Case "SIKKIM"
                strStateCode = "28"
            Case "TAMILNADU"
                strStateCode = "29"
            Case "TAMIL NADU"
                strStateCode = "29"
            Case "TRIPURA"
                strStateCode = "30"
            Case "UTTAR PRADESH"
                strStateCode = "31"
            Case "WEST BENGAL"
                strStateCode = "32"
            Case "CHHATTISGARH"
                strStateCode = "33"
            Case "CHHATISHGARH"
                strStateCode = "33"
            Case "CHHATISGARH"
                strStateCode = "33"
            Case "UTTARANCHAL"
                strStateCode = "34"
            Case "UTTARACHAL"
                strStateCode = "34"
            Case "UTTARAKHAND"
                strStateCode = "34"
            Case "JHARKHAND"
                strStateCode = "35"
            Case "TELANGANA"
                strStateCode = "36"
            Case "LADAKH"
                strStateCode = "37"
            Case "OTHERS"
                strStateCode = "99"
            ' Any unrecognised name, including the outside-India name from DecodeState, gives
            ' "99".
            Case Else
                strStateCode = "99"
        End Select
        Return strStateCode
    End Function

    ''' <summary>
    ''' Only the container's direct children are visited, so boxes inside nested panels or group
    ''' boxes keep their font. Container is late-bound, so any object with a Controls collection is
    ''' accepted.
    ''' </summary>
    Public Sub SetTextBoxFont(ByRef Container As Object)     'Sets the Font of textbox and combobox
        ' A single Font instance, 12 pixels, bold Arial, is shared by every matched control.
        Dim mDefaultFont As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Pixel, 1, True)
        Dim ctl As Control
        For Each ctl In Container.Controls
            If TypeOf (ctl) Is TextBox Then
                CType(ctl, TextBox).Font = mDefaultFont
            End If
            If TypeOf (ctl) Is ComboBox Then
                CType(ctl, ComboBox).Font = mDefaultFont
            End If
            ' MaskedTextBox does not derive from TextBox, so it needs its own check.
            If TypeOf (ctl) Is MaskedTextBox Then
                CType(ctl, MaskedTextBox).Font = mDefaultFont
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets a form's direct child controls for a new entry while keeping the fields listed below,
    ''' which are meant to carry over between entries.
    ''' </summary>
    Public Sub ClearControlText(ByRef Container As Object)
        Dim ctl As Control
        For Each ctl In Container.Controls
            Select Case ctl.Name
                ' These controls are deliberately left as they are: the empty Case branch skips
                ' them before any of the clearing checks below.
                Case "txtFullName", "txtFormPlace", "txtFatherName", "txtAssessmentYear", "txtVerificationPAN", "mskNoticeDate", "cboReturnType", "mskRetDate"
                Case "mskFormDate"
                    ' The form date is refilled with today's date as day/month/year, with the day
                    ' and month zero-padded, instead of being blanked.
                    CType(ctl, MaskedTextBox).Text = Format(Date.Now.Date, "dd/MM/yyyy")
                Case Else
                    If TypeOf (ctl) Is TextBox Then
                        ' The notice and receipt numbers survive the reset, and every other text
                        ' box is emptied.
                        If ctl.Name = "txtNoticeNo" Or ctl.Name = "txtReceiptNo" Then
                        Else
                            CType(ctl, TextBox).Text = ""
                        End If
                    End If
                    If TypeOf (ctl) Is ComboBox Then
                        ' The return code combo keeps its selection. Other combos get
                        ' SelectedIndex -1, which leaves nothing selected.
                        If ctl.Name = "cboReturnCode" Then
                        Else
                            CType(ctl, ComboBox).SelectedIndex = -1
                        End If
                    End If
                    If TypeOf (ctl) Is MaskedTextBox Then
                        CType(ctl, MaskedTextBox).Text = ""
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shifts each character's Asc code up by 127 and rebuilds the string with Chr, so the output
    ''' has the same length as the input. For example, "A" has code 65, which becomes 192. An empty
    ''' input returns an empty string.
    ''' </summary>
    Public Function EncryptString(ByVal strIn As String) As String
        Dim i As Integer, strOut As String
        strOut = ""
        For i = 1 To Len(strIn)
            ' Asc and Chr use the current ANSI code page, so a round trip through DecryptString
            ' holds only when code+127 is a value Chr accepts on that code page.
            strOut = strOut & Chr(Asc(Mid(strIn, i, 1)) + 127)
        Next
        Return strOut
    End Function

    ''' <summary>
    ''' Undoes EncryptString by subtracting 127 from each code: for example, 192 gives 65, which is
    ''' "A" again. It is meant only for strings produced by EncryptString.
    ''' </summary>
    Public Function DecryptString(ByVal strIn As String) As String
        Dim i As Integer, strOut As String
        strOut = ""
        For i = 1 To Len(strIn)
            strOut = strOut & Chr(Asc(Mid(strIn, i, 1)) - 127)
        Next
        Return strOut
    End Function

End Module
