Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR2 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR2

    ' From frmITR3 (frmITR3.33.vb).
    ''' <summary>
    ''' Losses are read from row 0 (columns 3 to 7) and gains from column 2 (rows 1 to 5). Each
    ''' amount set off goes where the loss column meets the gain row. Column 8 of rows 1 to 5 is
    ''' only read back here, never written.
    ''' </summary>
    Private Sub CGSetOff()
        Dim dblSTCG15 As Double
        Dim dblSTCGAppRate As Double
        Dim dblLTCG10 As Double
        Dim dblLTCG20 As Double
        Dim dblLossSTCG15 As Double
        Dim dblLossSTCG30 As Double
        Dim dblLossAppRate As Double
        Dim dblLossLTCG10 As Double
        Dim dblLossLTCG20 As Double
        Dim dblTempAmt As Double
        Dim RowCount As Integer


        dblLossSTCG15 = 0
        dblLossSTCG30 = 0
        dblTempAmt = 0


        'Set CG Losses
        dblLossSTCG15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        dblLossSTCG30 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        dblLossAppRate = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        dblLossLTCG10 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        dblLossLTCG20 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        dblSTCG15 = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        dblSTCGAppRate = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        dblLTCG10 = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        dblLTCG20 = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value

        ' The set-off cells are blanked before new amounts are written, so figures from an earlier
        ' run do not linger.
        For RowCount = 1 To 5
            If RowCount = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            ElseIf RowCount = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            ElseIf RowCount = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            ElseIf RowCount = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
            ElseIf RowCount = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            End If
        Next

        'Start Set off for current year
        If dblLossSTCG15 > 0 Then
            ' Gain amounts are never reduced as losses are applied. Every block compares against
            ' the gain read at the start, so a row-5 gain used here is offered in full again to
            ' the later losses.
            If dblSTCGAppRate > 0 Then
                dblTempAmt = dblSTCGAppRate
                If dblTempAmt >= dblLossSTCG15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = dblLossSTCG15
                    dblLossSTCG15 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = dblTempAmt
                    dblLossSTCG15 = dblLossSTCG15 - dblTempAmt
                End If
            End If
            If dblLossSTCG15 > 0 Then
                If dblLTCG20 > 0 Then
                    dblTempAmt = dblLTCG20
                    If dblTempAmt >= dblLossSTCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = dblLossSTCG15
                        dblLossSTCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = dblTempAmt
                        dblLossSTCG15 = dblLossSTCG15 - dblTempAmt
                    End If
                End If
            End If
            If dblLossSTCG15 > 0 Then
                If dblLTCG10 > 0 Then
                    dblTempAmt = dblLTCG10
                    If dblTempAmt >= dblLossSTCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = dblLossSTCG15
                        dblLossSTCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = dblTempAmt
                        dblLossSTCG15 = dblLossSTCG15 - dblTempAmt
                    End If
                End If
            End If
        End If

        If dblLossAppRate > 0 Then
            If dblSTCG15 > 0 Then
                dblTempAmt = dblSTCG15
                If dblTempAmt >= dblLossAppRate Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = dblLossAppRate
                    dblLossAppRate = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = dblTempAmt
                    dblLossAppRate = dblLossAppRate - dblTempAmt
                End If
            End If
            If dblLossAppRate > 0 Then
                If dblLTCG20 > 0 Then
                    dblTempAmt = dblLTCG20
                    If dblTempAmt >= dblLossAppRate Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = dblLossAppRate
                        dblLossAppRate = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = dblTempAmt
                        dblLossAppRate = dblLossAppRate - dblTempAmt
                    End If
                End If
            End If
            If dblLossAppRate > 0 Then
                If dblLTCG10 > 0 Then
                    dblTempAmt = dblLTCG10
                    If dblTempAmt >= dblLossAppRate Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = dblLossAppRate
                        dblLossAppRate = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = dblTempAmt
                        dblLossAppRate = dblLossAppRate - dblTempAmt
                    End If
                End If
            End If
        End If

        If dblLossLTCG10 > 0 Then
            If dblLTCG20 > 0 Then
                dblTempAmt = dblLTCG20
                If dblTempAmt >= dblLossLTCG10 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = dblLossLTCG10
                    dblLossLTCG10 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = dblTempAmt
                    dblLossLTCG10 = dblLossLTCG10 - dblTempAmt
                End If
            Else
                ' With no row-5 gain, the cell gets 0 rather than staying blank.
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If

        If dblLossLTCG20 > 0 Then
            If dblLTCG10 > 0 Then
                dblTempAmt = dblLTCG10
                If dblTempAmt >= dblLossLTCG20 Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = dblLossLTCG20
                    dblLossLTCG20 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = dblTempAmt
                    dblLossLTCG20 = dblLossLTCG20 - dblTempAmt
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub

    ' From frmITR3 (frmITR3.33.vb).
    Private Sub CalculateTotalCG()
        ' A runtime error raised inside CGSetOff has no handler there, so it also lands in
        ' ErrHandler below.
        On Error GoTo ErrHandler
        Dim dblNegLTCG As Double
        Dim dblNegSTCG As Double
        Dim dblSTCG As Double
        Dim dblLTCG As Double
        Dim dblTotalSTCG As Double

        dblNegLTCG = 0
        dblNegSTCG = 0
        dblSTCG = 0
        dblLTCG = 0
        dblTotalSTCG = 0

        ' The total short-term gain shown is row 52 as it stands, not a sum of the rows below.
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(52, 4).Value)

        dblSTCG = Val(sprSTCG_Sheet1.Cells(23, 4).Value) + Val(sprSTCG_Sheet1.Cells(25, 4).Value)
        dblNegSTCG = Val(sprSTCG_Sheet1.Cells(36, 4).Value)
        dblTotalSTCG = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(26, 4).Value) + Val(sprSTCG_Sheet1.Cells(46, 4).Value) + Val(sprSTCG_Sheet1.Cells(47, 4).Value) + Val(sprSTCG_Sheet1.Cells(50, 4).Value))

        ' A negative net is stored as a positive loss in row 0 and its gain cell is blanked, so
        ' only one side ever holds a value. For example, -500 puts 500 in (0,3) and leaves (1,2)
        ' empty.
        If dblSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -dblSTCG
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = dblSTCG
        End If

        If dblNegSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -dblNegSTCG
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = dblNegSTCG
        End If

        If dblTotalSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -dblTotalSTCG
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = dblTotalSTCG
        End If

        txtTotalLTCG.Text = Val(Val(sprLTCG_Sheet1.Cells(71, 4).Value))
        dblLTCG = Val(Val(sprLTCG_Sheet1.Cells(33, 4).Value) + Val(sprLTCG_Sheet1.Cells(48, 4).Value) + Val(sprLTCG_Sheet1.Cells(52, 4).Value))
        dblTotalSTCG = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(22, 4).Value) + Val(sprLTCG_Sheet1.Cells(37, 4).Value) + Val(sprLTCG_Sheet1.Cells(55, 4).Value) + Val(sprLTCG_Sheet1.Cells(65, 4).Value) + Val(sprLTCG_Sheet1.Cells(66, 4).Value) + Val(sprLTCG_Sheet1.Cells(69, 4).Value))


        ' The row 70 value is subtracted from this total, unlike every other row in the sum.
        dblTotalSTCG = dblTotalSTCG - Val(sprLTCG_Sheet1.Cells(70, 4).Value)

        If dblLTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -dblLTCG
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = dblLTCG
        End If

        If dblTotalSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -dblTotalSTCG
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = dblTotalSTCG
        End If

        ' CGSetOff reads the loss and gain cells written above, so it must run after them.
        CGSetOff()
ExitProc:
        Exit Sub
ErrHandler:
        Dim stemp As String = "frmITR3 - CalculateTotalCG"

        Call ClsError.LogError(stemp)
        Call ClsError.ReportErrors()
        ' Cells written before the error keep their new values; nothing is rolled back.
        Resume ExitProc

    End Sub

    ' From frmITR3 (frmITR3.6.vb).
    ''' <summary>
    ''' Writes the PartA_GEN1 block: PersonalInfo, then FilingStatus. STRVAR is put in front of
    ''' every element name, and each start element is closed in reverse order, so the writer is left
    ''' at the same depth it started at.
    ''' </summary>
    Private Sub GeneratePartA_GEN1(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        textWriter.WriteStartElement(STRVAR & "PartA_GEN1")
        textWriter.WriteStartElement(STRVAR & "PersonalInfo")
        textWriter.WriteStartElement(STRVAR & "AssesseeName")
        If txtFirstName.Text <> "" Then textWriter.WriteElementString(STRVAR & "FirstName", txtFirstName.Text)
        If txtMiddleName.Text <> "" Then textWriter.WriteElementString(STRVAR & "MiddleName", txtMiddleName.Text)
        textWriter.WriteElementString(STRVAR & "SurNameOrOrgName", txtLastName.Text)
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PAN", txtPAN.Text)
        textWriter.WriteStartElement(STRVAR & "Address")
        textWriter.WriteElementString(STRVAR & "ResidenceNo", txtAddress1.Text)
        If txtAddress2.Text <> "" Then textWriter.WriteElementString(STRVAR & "ResidenceName", txtAddress2.Text)
        If txtAddress3.Text <> "" Then textWriter.WriteElementString(STRVAR & "RoadOrStreet", txtAddress3.Text)
        textWriter.WriteElementString(STRVAR & "LocalityOrArea", txtAddress4.Text)
        textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", txtCity.Text)
        textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(cboState.Text))
        textWriter.WriteElementString(STRVAR & "CountryCode", GetCountryCode(cboCountry.Text))
        ' Val keeps only the leading number and drops leading zeros. Empty text gives "0", and
        ' "0123" gives "123".
        textWriter.WriteElementString(STRVAR & "PinCode", Val(txtPIN.Text))
        ' strAY is compared as text. This orders years correctly only because it has the fixed
        ' form "YYYY-YY", e.g. "2018-19" >= "2017-18". A non-India address always gets a ZipCode
        ' from that year on, and an empty box gives the fixed "XXXXXX" value.
        If UCase(cboCountry.Text) <> "INDIA" And strAY >= "2017-18" And txtZipCode.Text = "" Then
            textWriter.WriteElementString(STRVAR & "ZipCode", "XXXXXX")
        ElseIf UCase(cboCountry.Text) <> "INDIA" And strAY >= "2017-18" And txtZipCode.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "ZipCode", txtZipCode.Text)
        End If
        If txtPhoneNo.Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "Phone")
            textWriter.WriteElementString(STRVAR & "STDcode", Val(txtSTDCode.Text))
            textWriter.WriteElementString(STRVAR & "PhoneNo", txtPhoneNo.Text)
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR & "MobileNo", Val(txtMobileNo1.Text))
        If txtMobileNo2.Text <> "" Then textWriter.WriteElementString(STRVAR & "MobileNoSec", Val(txtMobileNo2.Text))
        textWriter.WriteElementString(STRVAR & "EmailAddress", txtEmail1.Text)
        If txtEmail2.Text <> "" Then textWriter.WriteElementString(STRVAR & "EmailAddressSec", txtEmail2.Text)
        ' Closes Address. DOB and the rest still belong to PersonalInfo.
        textWriter.WriteEndElement()
        ' A date that does not parse is left out rather than written. A valid one is always
        ' written as yyyy-MM-dd, whatever the display format.
        If IsDate(mskDOB.Text) Then textWriter.WriteElementString(STRVAR & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
        Dim strEmployerCat As String
        ' "PSU" is passed through as typed. Any other text, including empty, becomes "NA".
        Select Case cboEmployerCategory.Text
            Case Is = "Government"
                strEmployerCat = "GOV"
            Case Is = "PSU"
                strEmployerCat = cboEmployerCategory.Text
            Case Is = "Others"
                strEmployerCat = "OTH"
            Case Else
                strEmployerCat = "NA"
        End Select
        textWriter.WriteElementString(STRVAR & "EmployerCategory", strEmployerCat)
        ' HUF forces Gender X and Status H, and cboSex is ignored. Every other status is written
        ' as an individual, I.
        If cboStatus.Text = "HUF" Then
            textWriter.WriteElementString(STRVAR & "Gender", "X")
            textWriter.WriteElementString(STRVAR & "Status", "H")
        Else
            If cboSex.Text = "Female" Then
                textWriter.WriteElementString(STRVAR & "Gender", "F")
            ElseIf cboSex.Text = "Male" Then
                textWriter.WriteElementString(STRVAR & "Gender", "M")
            ElseIf cboSex.Text = "Transgender" Then
                textWriter.WriteElementString(STRVAR & "Gender", "T")
            ElseIf cboSex.Text = "Not Applicable" Then
                textWriter.WriteElementString(STRVAR & "Gender", "X")
            Else
                ' An unmatched or empty sex still writes an empty Gender element.
                textWriter.WriteElementString(STRVAR & "Gender", "")
            End If
            textWriter.WriteElementString(STRVAR & "Status", "I")
        End If
        ' From 2017-18 only the Aadhaar number and enrolment id are written, each only if filled.
        ' Before that AadhaarCardFlg is always written: Y with a number, X for HUF, otherwise N.
        If strAY >= "2017-18" Then
            If txtAadharNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text)
            If txtAadharId.Text <> "" Then textWriter.WriteElementString(STRVAR & "AadhaarEnrolmentId", txtAadharId.Text)
        Else
            If txtAadharNo.Text <> "" Then
                textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "Y")
                textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text)
            Else
                If cboStatus.Text = "HUF" Then
                    textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "X")
                Else
                    textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "N")
                End If
            End If
            If txtPassport.Text <> "" Then textWriter.WriteElementString(STRVAR & "PassportNo", txtPassport.Text)
        End If

        ' Closes PersonalInfo before FilingStatus opens.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "FilingStatus")
        If txtAssDesignation.Text <> "" Then textWriter.WriteElementString(STRVAR & "DesigOfficerWardorCircle", txtAssDesignation.Text)
        ' Only the first two characters of the chosen return code are written.
        textWriter.WriteElementString(STRVAR & "ReturnFileSec", Microsoft.VisualBasic.Left(cboReturnCode.Text, 2))
        If txtNoticeNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "NoticeNo", txtNoticeNo.Text)
        ' The check skips empty text and the literal "  /  /".
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDate", _
                                          Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Anything other than "Revised", including empty, is written as original, O.
        If cboReturnType.Text = "Revised" Then
            textWriter.WriteElementString(STRVAR & "ReturnType", "R")
        Else
            textWriter.WriteElementString(STRVAR & "ReturnType", "O")
        End If
        If txtReceiptNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "ReceiptNo", txtReceiptNo.Text)
        If IsDate(mskRetDate.Text) Then textWriter.WriteElementString(STRVAR & "OrigRetFiledDate", _
                                      Format(CDate(mskRetDate.Text), "yyyy-MM-dd"))
        ' The same notice date field also feeds NoticeDateUnderSec.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDateUnderSec", _
                Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Any text other than the two listed, including empty, is written as resident, RES.
        Select Case cboResStatus.Text
            Case Is = "Non-Resident"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NRI")
            Case Is = "R-NOR"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NOR")
            Case Else
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "RES")
        End Select
        If strAY >= "2017-18" Then
            textWriter.WriteElementString(STRVAR & "BenefitUs115HFlg", If(cboBenefitUs115HFlg.Text = "Yes", "Y", "N"))
        End If
        textWriter.WriteElementString(STRVAR & "NotifiedUs94AFlg", IIf(cbo94AYes.Text = "Yes", "Y", "N"))
        ' Tax payable is checked first, so it wins when both values are positive. Zero or
        ' non-numeric values in both give NT.
        If Val(txtTaxPayable.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TP")
        ElseIf Val(txtRefund.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TR")
        Else
            textWriter.WriteElementString(STRVAR & "TaxStatus", "NT")
        End If
        ' If neither button is checked, no AsseseeRepFlg is written. With Y, the AssesseeRep block
        ' is written only when a name is entered.
        If rdoYes.Checked = True Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "Y")
            If txtReprName.Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "AssesseeRep")
                textWriter.WriteElementString(STRVAR & "RepName", txtReprName.Text)
                textWriter.WriteElementString(STRVAR & "RepAddress", txtReprAddress.Text)
                If mskReprPAN.Text <> "" Then textWriter.WriteElementString(STRVAR & "RepPAN", mskReprPAN.Text)
                textWriter.WriteEndElement()
            End If
        ElseIf rdoNo.Checked = True Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "N")
        End If
        ' Only the first character of the selection is written.
        If cboCivilCode.Text <> "" Then textWriter.WriteElementString(STRVAR & "PortugeseCC5A", Microsoft.VisualBasic.Left(cboCivilCode.Text, 1))
        ' Closes FilingStatus, then PartA_GEN1.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
    End Sub

    ' From frmITR3 (frmITR3.7.vb).
    ''' <summary>
    ''' Writes the whole capital-gains schedule as one element into the caller's writer. The
    ''' sections come in this order: short-term gains, long-term gains, the schedule total,
    ''' deduction claims, current-year loss set-off, and gains by accrual period. The writer must
    ''' already be positioned where the schedule belongs. Every element started here is ended before
    ''' return, unless a conversion throws partway.
    ''' </summary>
    Private Sub GenerateScheduleCGFor23(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim rowctr As Integer
        Dim Coln As Integer
        Dim EqCOLN As Integer
        Dim strVal As String

        Dim strRow1 As Short
        Dim strRow2 As Short
        Dim strRow3 As Short
        Dim strRow4 As Short
        Dim strRow5 As Short
        Dim strRow6 As Short

        ' STRVAR is prepended to every element name written below, so this one argument controls
        ' the names for the whole schedule.
        textWriter.WriteStartElement(STRVAR & "ScheduleCGFor23")

        textWriter.WriteStartElement(STRVAR & "ShortTermCapGainFor23")

        ' Amounts sit in column 4 and each row is a fixed position. Adding or removing a grid row
        ' shifts every later Cells(row, Coln) read in this block.
        Coln = 4


        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        ' Val turns the cell into a Double, which is then written as text. Non-numeric text gives
        ' 0, and only a leading number is read, so "1200" gives 1200 but "1,200" gives 1.
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(2, Coln).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprSTCG_Sheet1.Cells(3, Coln).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprSTCG_Sheet1.Cells(4, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(6, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(7, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(8, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(9, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(10, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprSTCG_Sheet1.Cells(11, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(12, Coln).Value))
        textWriter.WriteEndElement()

        ' The loop runs from Coln to 4, so with Coln set to 4 it writes at most one EquityMFonSTT
        ' block, from column 4. A blank section cell leaves the block out entirely.
        For EqCOLN = Coln To 4
            If sprSTCG_Sheet1.Cells(13, EqCOLN).Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "EquityMFonSTT")
                ' The label is matched as exact text. Any other non-blank text, including a
                ' slightly different spelling, is coded as 1A.
                If sprSTCG_Sheet1.Cells(13, EqCOLN).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)" Then
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "5AD1biip")
                Else
                    textWriter.WriteElementString(STRVAR & "MFSectionCode", "1A")
                End If

                textWriter.WriteStartElement(STRVAR & "EquityMFonSTTDtls")
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(14, EqCOLN).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(16, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(17, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(18, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(19, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(20, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(21, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(22, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        Next

        textWriter.WriteStartElement(STRVAR & "NRITransacSec48Dtl")
        textWriter.WriteElementString(STRVAR & "NRItaxSTTPaid", Val(sprSTCG_Sheet1.Cells(25, Coln).Value))
        textWriter.WriteElementString(STRVAR & "NRItaxSTTNotPaid", Val(sprSTCG_Sheet1.Cells(26, Coln).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "NRISecur115AD")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(28, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(30, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(31, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(32, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(33, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(34, Coln).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(35, Coln).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(36, Coln).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "SaleOnOtherAssets")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprSTCG_Sheet1.Cells(38, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprSTCG_Sheet1.Cells(40, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprSTCG_Sheet1.Cells(41, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprSTCG_Sheet1.Cells(42, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprSTCG_Sheet1.Cells(43, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprSTCG_Sheet1.Cells(44, Coln).Value))
        textWriter.WriteElementString(STRVAR & "LossSec94of7Or94of8", Val(sprSTCG_Sheet1.Cells(45, Coln).Value))
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprSTCG_Sheet1.Cells(46, Coln).Value))
        textWriter.WriteEndElement()

        strVal = sprSTCG_Sheet1.Cells(47, Coln).Text
        ' Only "Yes", "NO" and "No" map to Y or N. "NA", a blank cell and any other text all give
        ' X, so the flag element is always written.
        Select Case strVal
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedStcgFlag", "X")
        End Select

        ' The carried-forward block is read only when the grid has rows. Row 0 column 3 gates the
        ' 2011-12 group and row 1 column 3 gates the 2012-13 group, and each is tested on its own.
        If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
            If Val(sprSTCG1_Sheet1.Cells(0, 3).Value) > 0 Then

                textWriter.WriteStartElement(STRVAR & "UnutilizedCg")

                ' strRow1 is a Short, so a grid with 32768 or more non-empty rows overflows the
                ' counter. Rows are picked by the year text in column 0, not by their position.
                For strRow1 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG1_Sheet1.Cells(strRow1, 0).Text = "2011-12" Then
                        ' All 2011-12 rows go inside the single UnutilizedCg opened above. If the
                        ' gate passes but no row carries that year text, UnutilizedCg is written
                        ' with no children.
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(strRow1, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", sprSTCG1_Sheet1.Cells(strRow1, 1).Text)
                        ' Keeps the first four characters, so "2009-10" becomes "2009". Shorter
                        ' text is kept whole.
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG1_Sheet1.Cells(strRow1, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(strRow1, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(strRow1, 4).Value))
                        textWriter.WriteEndElement()
                    End If
                Next

                textWriter.WriteEndElement()
            End If

            If Val(sprSTCG1_Sheet1.Cells(1, 3).Value) > 0 Then

                For strRow2 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                    If sprSTCG1_Sheet1.Cells(strRow2, 0).Text = "2012-13" Then
                        ' Each 2012-13 row gets its own UnutilizedCgConst wrapper, unlike the
                        ' 2011-12 rows, so two such rows produce two sibling wrappers.
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst")
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprSTCG1_Sheet1.Cells(strRow2, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", sprSTCG1_Sheet1.Cells(strRow2, 1).Text)
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprSTCG1_Sheet1.Cells(strRow2, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprSTCG1_Sheet1.Cells(strRow2, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprSTCG1_Sheet1.Cells(strRow2, 4).Value))
                        textWriter.WriteEndElement()
                        textWriter.WriteEndElement()
                    End If
                Next

            End If
        End If

        textWriter.WriteElementString(STRVAR & "AmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(49, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedStcg", Val(sprSTCG_Sheet1.Cells(50, Coln).Value))

        ' NRICgDTAA appears only when the treaty grid has rows, with one NRIDTAADtls per row in
        ' grid order.
        If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For strRow3 = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprSTCG2_Sheet1.Cells(strRow3, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprSTCG2_Sheet1.Cells(strRow3, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprSTCG2_Sheet1.Cells(strRow3, 2).Text)
                ' The flag cell's text is written exactly as the cell shows it, with no mapping.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", sprSTCG2_Sheet1.Cells(strRow3, 3).Text)
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprSTCG2_Sheet1.Cells(strRow3, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprSTCG2_Sheet1.Cells(strRow3, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAAStcg", Val(sprSTCG_Sheet1.Cells(51, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalSTCG", Val(sprSTCG_Sheet1.Cells(52, Coln).Value))
        textWriter.WriteEndElement()

        ' Coln is set to 4 again for the long-term grid, whose rows follow their own fixed layout,
        ' separate from the short-term grid.
        textWriter.WriteStartElement(STRVAR & "LongTermCapGain23")

        Coln = 4

        textWriter.WriteStartElement(STRVAR & "SaleofLandBuild")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(2, Coln).Value))
        textWriter.WriteElementString(STRVAR & "PropertyValuation", Val(sprLTCG_Sheet1.Cells(3, Coln).Value))
        textWriter.WriteElementString(STRVAR & "FullConsideration50C", Val(sprLTCG_Sheet1.Cells(4, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(6, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(7, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(8, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(9, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(10, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        ' Deduction rows from the grid are written inside ExemptionOrDednUs54 ahead of
        ' ExemptionGrandTotal, and the output keeps that order. An empty grid leaves only the
        ' grand total.
        If sprDeduct1_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct1_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(11, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(12, Coln).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "SaleofBondsDebntr")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(14, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(16, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(17, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(18, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(19, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(20, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct2_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct2_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(21, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(22, Coln).Value))
        textWriter.WriteEndElement()

        ' With Coln at 4, this writes one Proviso112Applicable block from column 4. Unlike the
        ' equity loop above, the block is written even when the section cell is blank.
        For EqCOLN = Coln To 4
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicable")
            ' Exact text match. Every other value, blank included, becomes code 22.
            If sprLTCG_Sheet1.Cells(23, EqCOLN).Text = "GDR of an Indian company reffered in sec.115ACA" Then
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "5ACA1b")
            Else
                textWriter.WriteElementString(STRVAR & "Proviso112SectionCode", "22")
            End If
            textWriter.WriteStartElement(STRVAR & "Proviso112Applicabledtls")
            textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(24, EqCOLN).Value))
            textWriter.WriteStartElement(STRVAR & "DeductSec48")
            textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(26, EqCOLN).Value))
            textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(27, EqCOLN).Value))
            textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(28, EqCOLN).Value))
            textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(29, EqCOLN).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(30, EqCOLN).Value))
            textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
            ' The deduction grid depends on the column being written. Column 4 uses sprDeduct31
            ' and column 5 uses sprDeduct32; no rows are added for any other column.
            Select Case EqCOLN
                Case 4
                    If sprDeduct31_Sheet1.NonEmptyRowCount <> 0 Then
                        GenerateCGDeduction(sprDeduct31_Sheet1, textWriter, STRVAR)
                    End If
                Case 5
                    If sprDeduct32_Sheet1.NonEmptyRowCount <> 0 Then
                        GenerateCGDeduction(sprDeduct32_Sheet1, textWriter, STRVAR)
                    End If
            End Select

            textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(31, Coln).Value))
            textWriter.WriteEndElement()
            textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(32, Coln).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next

        textWriter.WriteStartElement(STRVAR & "NRIProvisoSec48")
        textWriter.WriteElementString(STRVAR & "LTCGWithoutBenefit", Val(sprLTCG_Sheet1.Cells(35, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
        If sprDeduct4_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct4_Sheet1, textWriter, STRVAR)
        End If
        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(36, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(37, Coln).Value))
        textWriter.WriteEndElement()

        ' The whole NRIOnSec112and115 group depends on the section cell in row 38 of column Coln.
        ' When that cell is blank, nothing from rows 38 to 47 is written.
        If sprLTCG_Sheet1.Cells(38, Coln).Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115")
            For EqCOLN = Coln To 4
                textWriter.WriteStartElement(STRVAR & "NRIOnSec112and115Dtls")
                ' The section code is copied from the cell text unchanged.
                textWriter.WriteElementString(STRVAR & "SectionCode", sprLTCG_Sheet1.Cells(38, EqCOLN).Text)
                textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(39, EqCOLN).Value))
                textWriter.WriteStartElement(STRVAR & "DeductSec48")
                textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(41, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(42, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(43, EqCOLN).Value))
                textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(44, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(45, EqCOLN).Value))
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")
                ' The deduction grid is chosen by Coln: 4 uses sprDeduct51 and 5 uses sprDeduct52.
                Select Case Coln
                    Case 4
                        If sprDeduct51_Sheet1.NonEmptyRowCount <> 0 Then
                            GenerateCGDeduction(sprDeduct51_Sheet1, textWriter, STRVAR)
                        End If
                    Case 5
                        If sprDeduct52_Sheet1.NonEmptyRowCount <> 0 Then
                            GenerateCGDeduction(sprDeduct52_Sheet1, textWriter, STRVAR)
                        End If
                End Select

                textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(46, EqCOLN).Value))
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(47, EqCOLN).Value))
                textWriter.WriteEndElement()
            Next

            textWriter.WriteEndElement()
        End If

        textWriter.WriteStartElement(STRVAR & "NRISaleofForeignAsset")
        textWriter.WriteElementString(STRVAR & "SaleonSpecAsset", Val(sprLTCG_Sheet1.Cells(50, Coln).Value))
        textWriter.WriteElementString(STRVAR & "DednSpecAssetus115", Val(sprLTCG_Sheet1.Cells(51, Coln).Value))
        textWriter.WriteElementString(STRVAR & "BalonSpeciAsset", Val(sprLTCG_Sheet1.Cells(52, Coln).Value))
        textWriter.WriteElementString(STRVAR & "SaleOtherSpecAsset", Val(sprLTCG_Sheet1.Cells(53, Coln).Value))
        textWriter.WriteElementString(STRVAR & "DednOtherSpecAssetus115", Val(sprLTCG_Sheet1.Cells(54, Coln).Value))
        textWriter.WriteElementString(STRVAR & "BalOtherthanSpecAsset", Val(sprLTCG_Sheet1.Cells(55, Coln).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "SaleofAssetNA")
        textWriter.WriteElementString(STRVAR & "FullConsideration", Val(sprLTCG_Sheet1.Cells(57, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "DeductSec48")
        textWriter.WriteElementString(STRVAR & "AquisitCost", Val(sprLTCG_Sheet1.Cells(59, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ImproveCost", Val(sprLTCG_Sheet1.Cells(60, Coln).Value))
        textWriter.WriteElementString(STRVAR & "ExpOnTrans", Val(sprLTCG_Sheet1.Cells(61, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalDedn", Val(sprLTCG_Sheet1.Cells(62, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceCG", Val(sprLTCG_Sheet1.Cells(63, Coln).Value))
        textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54")

        If sprDeduct6_Sheet1.NonEmptyRowCount <> 0 Then
            GenerateCGDeduction(sprDeduct6_Sheet1, textWriter, STRVAR)
        End If

        textWriter.WriteElementString(STRVAR & "ExemptionGrandTotal", Val(sprLTCG_Sheet1.Cells(64, Coln).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapgainonAssets", Val(sprLTCG_Sheet1.Cells(65, Coln).Value))
        textWriter.WriteEndElement()

        strVal = sprLTCG_Sheet1.Cells(66, Coln).Text
        ' Same mapping as the short-term flag. Any text other than "Yes", "NO" or "No", blank
        ' included, gives X.
        Select Case strVal
            Case "Yes"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "Y")
            Case "NO", "No"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "N")
            Case "NA"
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
            Case Else
                textWriter.WriteElementString(STRVAR & "UnutilizedLtcgFlag", "X")
        End Select

        ' No NonEmptyRowCount test comes first here. With no rows, the loop below runs zero times
        ' and only the empty UnutilizedCg element is written.
        If Val(sprDeduct7_Sheet1.Cells(0, 3).Value) > 0 Then
            textWriter.WriteStartElement(STRVAR & "UnutilizedCg")

            For strRow4 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                If sprDeduct7_Sheet1.Cells(strRow4, 0).Text = "2011-12" Then

                    textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtls")
                    textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct7_Sheet1.Cells(strRow4, 0).Text)
                    textWriter.WriteElementString(STRVAR & "SectionClmd", sprDeduct7_Sheet1.Cells(strRow4, 1).Text)
                    textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct7_Sheet1.Cells(strRow4, 2).Text, 4))
                    textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(strRow4, 3).Value))
                    textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(strRow4, 4).Value))
                    textWriter.WriteEndElement()
                End If
            Next

            textWriter.WriteEndElement()

            ' This check sits inside the 2011-12 gate above. 2012-13 rows are therefore written
            ' only when row 0 column 3 is also above zero, whatever row 1 holds. The short-term
            ' block tests the two rows separately.
            If Val(sprDeduct7_Sheet1.Cells(1, 3).Value) > 0 Then

                For strRow5 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                    If sprDeduct7_Sheet1.Cells(strRow5, 0).Text = "2012-13" Then
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgConst")
                        textWriter.WriteStartElement(STRVAR & "UnutilizedCgPrvYrDtlsConst")
                        textWriter.WriteElementString(STRVAR & "PrvYrInWhichAsstTrnsfrd", sprDeduct7_Sheet1.Cells(strRow5, 0).Text)
                        textWriter.WriteElementString(STRVAR & "SectionClmd", sprDeduct7_Sheet1.Cells(strRow5, 1).Text)
                        textWriter.WriteElementString(STRVAR & "YrInWhichAssetAcq", Strings.Left(sprDeduct7_Sheet1.Cells(strRow5, 2).Text, 4))
                        textWriter.WriteElementString(STRVAR & "AmtUtilized", Val(sprDeduct7_Sheet1.Cells(strRow5, 3).Value))
                        textWriter.WriteElementString(STRVAR & "AmtUnutilized", Val(sprDeduct7_Sheet1.Cells(strRow5, 4).Value))
                        textWriter.WriteEndElement()
                        textWriter.WriteEndElement()
                    End If
                Next

            End If
        End If

        textWriter.WriteElementString(STRVAR & "AmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(68, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalAmtDeemedLtcg", Val(sprLTCG_Sheet1.Cells(69, Coln).Value))

        ' As in the short-term part, the treaty group is left out when the grid has no rows.
        If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRICgDTAA")
            For strRow6 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtls")
                textWriter.WriteElementString(STRVAR & "CountryName", sprDeduct8_Sheet1.Cells(strRow6, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprDeduct8_Sheet1.Cells(strRow6, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprDeduct8_Sheet1.Cells(strRow6, 2).Text)
                ' Only the exact text "Yes" gives Y. Any other text, blank included, gives N.
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", If(sprDeduct8_Sheet1.Cells(strRow6, 3).Text = "Yes", "Y", "N"))
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprDeduct8_Sheet1.Cells(strRow6, 4).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprDeduct8_Sheet1.Cells(strRow6, 5).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAALtcg", Val(sprLTCG_Sheet1.Cells(70, Coln).Value))
        textWriter.WriteElementString(STRVAR & "TotalLTCG", Val(sprLTCG_Sheet1.Cells(71, Coln).Value))
        textWriter.WriteEndElement()

        ' The schedule total comes from the text box, not from the grids. Non-numeric or blank
        ' text gives 0.
        textWriter.WriteElementString(STRVAR & "TotScheduleCGFor23", Val(txtTotalCG.Text))


        ' DeducClaimInfo and TotDeductClaim are always written, even when there are no claim rows.
        textWriter.WriteStartElement(STRVAR & "DeducClaimInfo")
        If sprCGDeduct_Sheet1.NonEmptyRowCount > 0 Then
            For rowctr = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DeducClaimDtls")
                textWriter.WriteElementString(STRVAR & "DeductedSecCode", sprCGDeduct_Sheet1.Cells(rowctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "AmtDeducted", Val(sprCGDeduct_Sheet1.Cells(rowctr, 1).Value))
                textWriter.WriteElementString(STRVAR & "CostofAsset", Val(sprCGDeduct_Sheet1.Cells(rowctr, 2).Value))
                If sprCGDeduct_Sheet1.Cells(rowctr, 3).Text <> "" Then
                    ' The date cell is parsed by CDate under the current culture and written as
                    ' yyyy-MM-dd. For example, "15/06/2016" read day-first gives "2016-06-15".
                    ' Text CDate cannot parse throws, which leaves every element opened so far
                    ' unclosed. A blank cell leaves DateofAcquist out.
                    textWriter.WriteElementString(STRVAR & "DateofAcquist", Format(CDate(sprCGDeduct_Sheet1.Cells(rowctr, 3).Text), "yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "AmtDeposited", Val(sprCGDeduct_Sheet1.Cells(rowctr, 4).Value))
                textWriter.WriteEndElement()
            Next
        End If

        textWriter.WriteElementString(STRVAR & "TotDeductClaim", Val(txtTotalDeductClaim.Text))
        ' DeductPAN is omitted when the box is blank.
        If txtDeductPAN.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "DeductPAN", txtDeductPAN.Text)
        End If
        textWriter.WriteEndElement()


        ' The set-off grid rows are fixed positions. Row 0 is loss to be set off, rows 1 to 3 are
        ' short-term gains at 15%, 30% and applicable rate, rows 4 and 5 are long-term at 10% and
        ' 20%, row 6 is total set off and row 7 is loss remaining. Columns 3 to 7 hold the five
        ' loss kinds in that same order. Column 2 holds current-year income and column 8 the value
        ' written as CurrYrCapGain.
        textWriter.WriteStartElement(STRVAR & "CurrYrLosses")
        textWriter.WriteStartElement(STRVAR & "InLossSetOff")
        ' TypeOfCapGain is a fixed literal for each row and is never read from the grid.
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_TO_BE_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value))
        textWriter.WriteEndElement()
        ' Each gain row leaves out the loss column of its own kind. Row 1 skips column 3, row 2
        ' skips column 4, row 3 skips column 5, row 4 skips column 6 and row 5 skips column 7. The
        ' short-term rows also write no long-term loss columns.
        textWriter.WriteStartElement(STRVAR & "InStcg15Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_15")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcg30Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_30")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InStcgAppRate")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "STCG_PER_APP_RATE")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 4).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcg10Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_10")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InLtcg20Per")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LTCG_PER_20")
        textWriter.WriteElementString(STRVAR & "CurrYearIncome", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrYrCapGain", Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "TotLossSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "TOT_LOSS_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LossRemainSetOff")
        textWriter.WriteElementString(STRVAR & "TypeOfCapGain", "LOSS_REMAIN_SET_OFF")
        textWriter.WriteElementString(STRVAR & "StclSetoff15Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoff30Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value))
        textWriter.WriteElementString(STRVAR & "StclSetoffAppRate", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff10Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "LtclSetOff20Per", Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()


        Select Case strAY
            ' strAY is compared as a string. That orders correctly only while it keeps the
            ' four-digit "yyyy-yy" form. For example, "2018-19" and "2017-18" take this branch,
            ' but "2016-17" does not.
            Case Is >= "2017-18"
                ' From 2017-18 on, each category has five periods, starting with Upto15Of6. They
                ' are read from columns 1 to 5 of sprSetOffCY17.
                textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
                ' Rows 0 to 4 of the period grid are, in order, short-term 15%, short-term 30%,
                ' short-term applicable rate, long-term 10% and long-term 20%. Both branches use
                ' this row order.
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(0, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(0, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(0, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(0, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(0, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(1, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(1, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(1, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(1, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(1, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(2, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(2, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(2, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(2, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(2, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(3, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(3, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(3, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(3, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(3, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprSetOffCY17_Sheet1.Cells(4, 1).Value))
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY17_Sheet1.Cells(4, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY17_Sheet1.Cells(4, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY17_Sheet1.Cells(4, 4).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY17_Sheet1.Cells(4, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            ' Earlier years have four periods with no Upto15Of6, read from columns 1 to 4 of
            ' sprSetOffCY. The column offsets differ from the later grid by one.
            Case Else
                textWriter.WriteStartElement(STRVAR & "AccruOrRecOfCG")
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder15Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(0, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(0, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(0, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(0, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnder30Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(1, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(1, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(1, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(1, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "ShortTermUnderAppRate")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(2, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(2, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(2, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder10Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(3, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(3, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(3, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement(STRVAR & "LongTermUnder20Per")
                textWriter.WriteStartElement(STRVAR & "DateRange")
                textWriter.WriteElementString(STRVAR & "Upto15Of9", Val(sprSetOffCY_Sheet1.Cells(4, 1).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprSetOffCY_Sheet1.Cells(4, 2).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprSetOffCY_Sheet1.Cells(4, 3).Value))
                textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
        End Select

        ' Closes ScheduleCGFor23. This closes the right element only while every block above
        ' balances its own start and end calls.
        textWriter.WriteEndElement()


    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub HPAdvanceNext()
        ' The new column takes its width, font, cell type and formula from the column before it.
        ' At least one earlier column must exist.
        sprHouseProperty_Sheet1.ColumnCount += 1

        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width

        ' "1.ToString" binds first, so the text "1" is subtracted from ColumnCount as a number.
        ' The label is the new column's index; for example, growing to 4 columns gives the label
        ' "3".
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString

        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font

        ' Only rows up to NonEmptyRowCount get the copied font, type and formula. Rows past that
        ' keep the sheet defaults.
        For x As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 2).Font

            sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 2).CellType

            sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    ''' <summary>
    ''' Recomputes one property column, then rebuilds every total box from all columns. Example: ARV
    ''' 100000, taxes 10000 and interest 20000 give expense 30000 and balance 70000. Unscaled, the
    ''' share is 70000 and the 30% deduction is 21000; with 5000 in row 16, row 17 is 26000 and row
    ''' 18 is 44000.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblARV, dblTotalExp, dblTaxLA, dblBalAmt, dblIncomeHP, dblHPIncome As Double
        dblARV = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)        'ARV
        dblTaxLA = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)     'Taxes paid to local authorities
        dblIncomeHP = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)  'Interest on capital- borrowed
        dblTotalExp = dblTaxLA + dblIncomeHP            'Total expense =b+c
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblTotalExp       'Total expense
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblARV - dblTotalExp 'balance amount =a-total expense

        ' When row 4 holds "True", the balance is scaled by the share in row 5. Math.Round rounds
        ' halves to even, so a 0.5 share of 70001 gives 35000.5, stored as 35000.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))      'owned by each assess
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))     'owned by each assess
        End If
        ' The 30% deduction applies only to a positive share. A zero or negative share, where
        ' expenses exceed ARV, gets 0 and row 18 keeps the loss.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)  'ded @ 30%
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        ' Row 16 is read as entered and is not computed here; row 17 is the 30% deduction plus row
        ' 16.
        sprHouseProperty_Sheet1.Cells(17, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)  'Income from houseproperty

        sprHouseProperty_Sheet1.Cells(18, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Text) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Text)
        ' Totals are cleared and summed again from scratch, so rerunning after an edit never
        ' double-counts. Val of an empty box is 0.
        txtTotalAnnualLetableValue.Text = ""
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        txtTotalHPIncome.Text = ""
        txtTotalHousePropIncome.Text = ""

        ' Column 0 is skipped, and columns run up to the last non-empty one; blank columns in
        ' between add 0. The boxes take grid rows 9 to 18 in the order listed, and rows 14 and 18
        ' are rounded again as they are added.
        For i As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val((sprHouseProperty_Sheet1.Cells(9, i).Value))
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val((sprHouseProperty_Sheet1.Cells(10, i).Value))
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val((sprHouseProperty_Sheet1.Cells(11, i).Value))
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val((sprHouseProperty_Sheet1.Cells(12, i).Value))
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val((sprHouseProperty_Sheet1.Cells(13, i).Value))
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val((sprHouseProperty_Sheet1.Cells(14, i).Value)))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val((sprHouseProperty_Sheet1.Cells(15, i).Value))
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val((sprHouseProperty_Sheet1.Cells(16, i).Value))
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val((sprHouseProperty_Sheet1.Cells(17, i).Value))
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val((sprHouseProperty_Sheet1.Cells(18, i).Value)))
        Next
    End Sub

    ' From frmITR3 (frmITR3.18.vb).
    ''' <summary>
    ''' Fills the brought-forward loss grid from one schedule: rows 0 to 9 are the income heads, row
    ''' 10 holds the total set off and row 11 the income left after both set-offs. Cells with no
    ''' matching element keep their current values.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ChildNode As XmlNode, k As Integer, J As Integer
        Dim LoopCounter As Integer = 0
        ' The XPath searches the whole document and takes the first match. strVar is put before
        ' the root name here and removed from child names below, so it must be the prefix that
        ' nsmgr maps.
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no schedule in the file, the grid is left as it is.
        If N Is Nothing Then
            Exit Sub
        End If
        If N.HasChildNodes Then
            For k = 0 To N.ChildNodes.Count - 1
                ChildNode = N.ChildNodes(k)
                If ChildNode Is Nothing Then Continue For
                ' Names are compared after removing strVar, so the same case labels work whether
                ' the file uses a prefix or not.
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "Salary"
                        ' LoopCounter is not reset for each child. A child whose name is not
                        ' listed keeps the row chosen by the previous sibling.
                        LoopCounter = 0
                    Case "HP"
                        LoopCounter = 1
                    Case "BusProfExclSpecProf"
                        LoopCounter = 2
                    Case "STCG15Per"
                        LoopCounter = 3
                    Case "STCG30Per"
                        LoopCounter = 4
                    Case "STCGAppRate"
                        LoopCounter = 5
                    Case "LTCG10Per"
                        LoopCounter = 6
                    Case "LTCG20Per"
                        LoopCounter = 7
                    Case "OthSrcExclRaceHorse"
                        LoopCounter = 8
                    Case "OthSrcRaceHorse"
                        LoopCounter = 9
                    Case "TotalCurYr"
                    Case "TotalBFLossSetOff"
                        ' Totals are read from the first child's text. Val gives 0 for empty or
                        ' non-numeric text and keeps a leading number, so Val("1500x") = 1500.
                        sprSetoffBfLosses_Sheet1.Cells(10, 2).Value = Val(ChildNode.ChildNodes(0).InnerText)
                        ' -1 skips the per-head loop below, because total nodes have no head row.
                        LoopCounter = -1
                    Case "IncomeOfCurrYrAftCYLABFLA"
                        sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(ChildNode.ChildNodes(0).InnerText)
                        LoopCounter = -1
                End Select
                If LoopCounter >= 0 And LoopCounter <= 9 Then
                    If ChildNode.HasChildNodes Then
                        ' A head's fields sit under its first child element, not directly under
                        ' the head node.
                        For J = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                            If ChildNode.ChildNodes(0).ChildNodes(J) IsNot Nothing Then
                                Select Case ChildNode.ChildNodes(0).ChildNodes(J).Name.Replace(strVar, "")
                                    Case "IncOfCurYrUndHeadFromCYLA"
                                        sprSetoffBfLosses_Sheet1.Cells(LoopCounter, 1).Text = Val(ChildNode.ChildNodes(0).ChildNodes(J).InnerText)
                                    Case "BFlossPrevYrUndSameHeadSetoff"
                                        sprSetoffBfLosses_Sheet1.Cells(LoopCounter, 2).Text = Val(ChildNode.ChildNodes(0).ChildNodes(J).InnerText)
                                    Case "IncOfCurYrAfterSetOffBFLosses"
                                        sprSetoffBfLosses_Sheet1.Cells(LoopCounter, 3).Text = Val(ChildNode.ChildNodes(0).ChildNodes(J).InnerText)
                                End Select
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ' From frmITR3 (frmITR3.12.vb).
    ''' <summary>
    ''' Loads the capital gains schedule: the nested short- and long-term parts, the overall total,
    ''' the deduction claims, the current-year loss set-off and the gains by accrual period. Any
    ''' cell without a matching element keeps its previous content.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim TopNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TopNode Is Nothing Then Exit Sub
        If TopNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            For index = 0 To TopNode.ChildNodes.Count - 1
                ChildNode = TopNode.ChildNodes(index)
                If ChildNode IsNot Nothing Then
                    Dim childname As String = ChildNode.Name.Replace(strVar, "")
                    Select Case childname
                        Case "ShortTermCapGainFor23"
                            ' Both calls pass the whole document, not ChildNode, and search for
                            ' the name again from the root. They therefore load the first element
                            ' of that name anywhere in the document, whichever parent it sits
                            ' under.
                            ImportShortTermCapGainFor23(XmlDoc, strVar, "ShortTermCapGainFor23", nsmgr)
                        Case "LongTermCapGain23"
                            ImportLongTermCapGain23(XmlDoc, strVar, "LongTermCapGain23", nsmgr)

                        Case "TotScheduleCGFor23"
                            ' The total is taken as stored, not recomputed from the grids.
                            txtTotalCG.Text = ChildNode.InnerText

                        Case "DeducClaimInfo"
                            If ChildNode.HasChildNodes = True Then
                                Dim SubChildNode As XmlNode
                                For i = 0 To ChildNode.ChildNodes.Count - 1
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If Not SubChildNode Is Nothing Then
                                        Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sSubChild
                                            Case "DeducClaimDtls"
                                                If i < sprCGDeduct_Sheet1.RowCount - 1 Then
                                                    sprCGDeduct_Sheet1.RowCount += 1
                                                End If
                                                ' Row i is this element's position among all
                                                ' children of DeducClaimInfo, with TotDeductClaim
                                                ' and DeductPAN counted too. If three DeducClaimDtls
                                                ' come first, rows 0 to 2 are filled; if a total
                                                ' came first, the details would land in rows 1 to 3.
                                                ' Fields are read by position 0 to 4, not by name.
                                                ' Each DeducClaimDtls therefore needs at least five
                                                ' children in this order, or the missing one is
                                                ' Nothing and InnerText throws
                                                ' NullReferenceException.
                                                sprCGDeduct_Sheet1.Cells(i, 0).Text = SubChildNode.ChildNodes(0).InnerText
                                                sprCGDeduct_Sheet1.Cells(i, 1).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGDeduct_Sheet1.Cells(i, 2).Text = SubChildNode.ChildNodes(2).InnerText
                                                ' The fourth child must convert with CDate, which
                                                ' reads it in the current culture and throws
                                                ' InvalidCastException on text it cannot parse. In
                                                ' the "dd/MM/yyyy" pattern the "/" is replaced by
                                                ' the culture's date separator, so the shown text
                                                ' can differ from machine to machine.
                                                sprCGDeduct_Sheet1.Cells(i, 3).Text = Format(CDate(SubChildNode.ChildNodes(3).InnerText), "dd/MM/yyyy")
                                                sprCGDeduct_Sheet1.Cells(i, 4).Text = SubChildNode.ChildNodes(4).InnerText
                                            Case "TotDeductClaim"
                                                txtTotalDeductClaim.Text = SubChildNode.InnerText
                                            Case "DeductPAN"
                                                If SubChildNode.HasChildNodes = True Then
                                                    ' For an element holding only text, the first child
                                                    ' is its text node, so this reads the PAN itself. An
                                                    ' element with no content clears the box.
                                                    txtDeductPAN.Text = SubChildNode.ChildNodes(0).InnerText
                                                Else
                                                    txtDeductPAN.Text = ""
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' Rows 0 to 7 follow a fixed order: InLossSetOff, InStcg15Per,
                        ' InStcg30Per, InStcgAppRate, InLtcg10Per, InLtcg20Per, TotLossSetOff and
                        ' LossRemainSetOff. The element names select the row, but the values
                        ' inside each one are taken by position.
                        Case "CurrYrLosses"
                            If ChildNode.HasChildNodes = True Then
                                Dim SubChildNode As XmlNode
                                For i = 0 To ChildNode.ChildNodes.Count - 1
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If Not SubChildNode Is Nothing Then
                                        Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sSubChild
                                            Case "InLossSetOff"
                                                ' Child 0 is skipped here and in every row below, so
                                                ' values are taken from position 1 on. This row
                                                ' fills columns 3 to 7 only.
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                            Case "InStcg15Per"
                                                ' Only InStcg15Per and InStcg30Per check for
                                                ' children first. Every other element under
                                                ' CurrYrLosses must hold each position read, up to 5
                                                ' or 6, or the missing child is Nothing and
                                                ' InnerText throws.
                                                If SubChildNode.HasChildNodes = True Then
                                                    ' Each short-term row leaves one column unwritten,
                                                    ' and that column moves one step right per row. Row
                                                    ' 1 skips column 3, row 2 skips column 4 and row 3
                                                    ' skips column 5. Those cells keep whatever they
                                                    ' held before.
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = SubChildNode.ChildNodes(4).InnerText
                                                End If
                                            Case "InStcg30Per"
                                                If SubChildNode.HasChildNodes = True Then
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = SubChildNode.ChildNodes(4).InnerText
                                                End If
                                            Case "InStcgAppRate"
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = SubChildNode.ChildNodes(4).InnerText
                                            Case "InLtcg10Per"
                                                ' The long-term rows read six values each. Row 4
                                                ' skips column 6 and row 5 skips column 7, which
                                                ' continues the diagonal of blank cells from the
                                                ' rows above. Column 8 is written only for rows 1 to
                                                ' 5.
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = SubChildNode.ChildNodes(6).InnerText
                                            Case "InLtcg20Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = SubChildNode.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = SubChildNode.ChildNodes(6).InnerText
                                            Case "TotLossSetOff"
                                                ' The total and remaining rows are copied from the
                                                ' file into columns 3 to 7, not summed from the rows
                                                ' above. They show whatever the file holds even if
                                                ' it disagrees with those rows.
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                            Case "LossRemainSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "AccruOrRecOfCG"
                            If ChildNode.HasChildNodes = True Then
                                Dim SubChildNode As XmlNode
                                For i = 0 To ChildNode.ChildNodes.Count - 1
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If Not SubChildNode Is Nothing Then
                                        ' Assessment years are compared as text. With the fixed
                                        ' "yyyy-yy" form, text order matches year order: "2016-17"
                                        ' < "2017-18" <= "2018-19". So from 2017-18 on, the
                                        ' five-column grid sprSetOffCY17 is filled, and earlier
                                        ' years use the four-column sprSetOffCY. A value in any
                                        ' other form is compared character by character and can
                                        ' select the other grid.
                                        If strAY >= "2017-18" Then
                                            Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                            Select Case sSubChild
                                                Case "ShortTermUnder15Per"
                                                    ' Each period element wraps its amounts in a first
                                                    ' child, and the amounts are that child's children
                                                    ' read by position. This branch reads five of them
                                                    ' into columns 1 to 5, so each wrapper needs at
                                                    ' least five children.
                                                    sprSetOffCY17_Sheet1.Cells(0, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "ShortTermUnder30Per"
                                                    sprSetOffCY17_Sheet1.Cells(1, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "ShortTermUnderAppRate"
                                                    sprSetOffCY17_Sheet1.Cells(2, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "LongTermUnder10Per"
                                                    sprSetOffCY17_Sheet1.Cells(3, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "LongTermUnder20Per"
                                                    sprSetOffCY17_Sheet1.Cells(4, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            End Select
                                        Else
                                            Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                            Select Case sSubChild
                                                Case "ShortTermUnder15Per"
                                                    ' Before 2017-18 only positions 0 to 3 are read,
                                                    ' into columns 1 to 4, and any further value in the
                                                    ' file is ignored. Rows follow the same order as the
                                                    ' newer grid: ShortTermUnder15Per in row 0 through
                                                    ' LongTermUnder20Per in row 4.
                                                    sprSetOffCY_Sheet1.Cells(0, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "ShortTermUnder30Per"
                                                    sprSetOffCY_Sheet1.Cells(1, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "ShortTermUnderAppRate"
                                                    sprSetOffCY_Sheet1.Cells(2, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "LongTermUnder10Per"
                                                    sprSetOffCY_Sheet1.Cells(3, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "LongTermUnder20Per"
                                                    sprSetOffCY_Sheet1.Cells(4, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                            End Select
                                        End If
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If
    End Sub

    ' From frmITR3 (frmITR3.18.vb).
    ''' <summary>
    ''' Fills the current-year set-off grid. Row 0 holds the loss totals, rows 1 to 10 the heads
    ''' (one lower than in the grid above), row 11 the amounts set off and row 12 the balances.
    ''' Columns 2 to 4 are house property, business and other-source losses.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ChildNode As XmlNode, k As Integer, GNode As XmlNode, J As Integer
        Dim LoopCounter As Integer = 0, l As Integer
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If N Is Nothing Then
            Exit Sub
        End If
        If N.HasChildNodes Then
            For k = 0 To N.ChildNodes.Count - 1
                ChildNode = N.ChildNodes(k)
                If ChildNode Is Nothing Then Continue For
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "Salary"
                        LoopCounter = 1
                    Case "HP"
                        LoopCounter = 2
                    Case "BusProfExclSpecProf"
                        LoopCounter = 3
                    Case "STCG15Per"
                        LoopCounter = 4
                    Case "STCG30Per"
                        LoopCounter = 5
                    Case "STCGAppRate"
                        LoopCounter = 6
                    Case "LTCG10Per"
                        LoopCounter = 7
                    Case "LTCG20Per"
                        LoopCounter = 8
                    Case "OthSrcExclRaceHorse"
                        LoopCounter = 9
                    Case "OthSrcRaceHorse"
                        LoopCounter = 10
                    Case "TotalCurYr"
                        ' Totals are read straight from this node's children, with no wrapper
                        ' element, and -1 keeps the head loop from running.
                        LoopCounter = -1
                        If ChildNode.HasChildNodes Then
                            For l = 0 To ChildNode.ChildNodes.Count - 1
                                If ChildNode.ChildNodes(l) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "TotHPlossCurYr"
                                            sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotBusLoss"
                                            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotOthSrcLossNoRaceHorse"
                                            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    Case "TotalLossSetOff"
                        LoopCounter = -1
                        If ChildNode.HasChildNodes Then
                            For l = 0 To ChildNode.ChildNodes.Count - 1
                                If ChildNode.ChildNodes(l) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "TotHPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(11, 2).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotBusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(11, 3).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotOthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(11, 4).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    Case "LossRemAftSetOff"
                        LoopCounter = -1
                        If ChildNode.HasChildNodes Then
                            For l = 0 To ChildNode.ChildNodes.Count - 1
                                If ChildNode.ChildNodes(l) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "BalHPlossCurYrAftSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(12, 2).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "BalBusLossAftSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(12, 3).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(12, 4).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                End Select
                ' The range is 1 to 10 here because row 0 is taken by the current-year totals.
                If LoopCounter >= 1 And LoopCounter <= 10 Then
                    If ChildNode.HasChildNodes Then
                        For J = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                            GNode = ChildNode.ChildNodes(0).ChildNodes(J)
                            If GNode IsNot Nothing Then
                                Select Case GNode.Name.Replace(strVar, "")
                                    Case "IncOfCurYrUnderThatHead"
                                        ' A zero amount shows as an empty cell. Unlike Val, this
                                        ' comparison turns the text into a number, so the text
                                        ' must parse as one or the comparison throws.
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 1).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "HPlossCurYrSetoff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 2).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "BusLossSetoff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 3).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "OthSrcLossNoRaceHorseSetoff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 4).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "IncOfCurYrAfterSetOff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 5).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                End Select
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ' From frmITR3 (frmITR3.19.vb).
    ''' <summary>
    ''' Loads the "other sources" schedule under RootNodeName into the form's boxes and grids.
    ''' strVar is the element name prefix and is removed from each name before matching. If the node
    ''' is absent, nothing on the form changes.
    ''' </summary>
    Private Sub ImportScheduleOS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim RecCnt As Integer = 0
        Dim RecCnt1 As Short = 0
        Dim RootNodeList As XmlNode
        Dim maxValue As Integer
        ' Because of the leading "//", the first matching node anywhere in the document is used,
        ' not only one under a particular parent.
        RootNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If (RootNodeList Is Nothing) Then Exit Sub
        If RootNodeList.HasChildNodes Then
            Dim ChildRootNodeList As XmlNode
            maxValue = RootNodeList.ChildNodes.Count - 1
            ' VB reads the For end value once, when the loop starts. The inner loops that reassign
            ' maxValue therefore do not change how many children this loop visits.
            For j As Integer = 0 To maxValue
                ChildRootNodeList = RootNodeList.ChildNodes.Item(j)
                If Not ChildRootNodeList Is Nothing Then
                    ' Children whose names match no case, such as whitespace or comment nodes, are
                    ' ignored.
                    Select Case ChildRootNodeList.Name.Replace(strVar, "")
                        Case "IncOthThanOwnRaceHorse"
                            If ChildRootNodeList.HasChildNodes Then
                                Dim XmlNodeRecord As XmlNode
                                maxValue = ChildRootNodeList.ChildNodes.Count - 1
                                For i As Integer = 0 To maxValue
                                    XmlNodeRecord = ChildRootNodeList.ChildNodes.Item(i)

                                    If Not XmlNodeRecord Is Nothing Then
                                        Select Case XmlNodeRecord.Name.Replace(strVar, "")
                                            Case "DividendGross"
                                                txtDividendsIncome.Text = XmlNodeRecord.InnerText
                                            Case "InterestGross"
                                                txtInterestIncome.Text = XmlNodeRecord.InnerText
                                            Case "RentFromMachPlantBldgs"
                                                txtRentalIncome.Text = XmlNodeRecord.InnerText

                                            Case "OthersGrossDtls"
                                                ' strAY is compared as text, which works only
                                                ' because every year has the same "YYYY-YY" shape.
                                                ' For example, "2016-17" sorts below "2017-18", and
                                                ' "2018-19" sorts above it, so that year and later
                                                ' take the newer layout.
                                                If strAY >= "2017-18" Then
                                                    ' Each detail entry carries its code in the first
                                                    ' child and its amount in the second. Codes 68 to
                                                    ' 5BBE each go to a fixed row (0 to 6) of column 1.
                                                    ' 5BB and any other code are listed one per row in
                                                    ' sprOSOther instead.
                                                    Select Case XmlNodeRecord.ChildNodes(0).InnerText.ToString
                                                        Case "68"

                                                            ' Val reads only the leading number and gives 0 for
                                                            ' text that does not start with one. For example,
                                                            ' "12abc" becomes 12 and "abc" becomes 0.
                                                            sprOtherGross_Sheet1.Cells(0, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69"

                                                            sprOtherGross_Sheet1.Cells(1, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69A"

                                                            sprOtherGross_Sheet1.Cells(2, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69B"

                                                            sprOtherGross_Sheet1.Cells(3, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69C"

                                                            sprOtherGross_Sheet1.Cells(4, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "69D"

                                                            sprOtherGross_Sheet1.Cells(5, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "5BBE"

                                                            sprOtherGross_Sheet1.Cells(6, 1).Value = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                        Case "5BB"
                                                            ' A row is added whenever RecCnt reaches the last
                                                            ' row, so one empty row always follows the last row
                                                            ' filled. The older layout below adds a row only
                                                            ' when RecCnt reaches RowCount, so it leaves no
                                                            ' spare row.
                                                            If (RecCnt < sprOSOther_Sheet1.RowCount - 1) Then

                                                            Else
                                                                sprOSOther_Sheet1.RowCount += 1
                                                            End If

                                                            sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(RecCnt, 1).Text = Val(XmlNodeRecord.ChildNodes(1).InnerText)


                                                            ' RecCnt is shared by the 5BB lines, the other coded
                                                            ' lines and the older-layout branch. Rows fill in
                                                            ' the order the entries appear in the file, starting
                                                            ' at row 0 on every call and overwriting whatever
                                                            ' those rows held.
                                                            RecCnt += 1
                                                        Case Else
                                                            If (RecCnt < sprOSOther_Sheet1.RowCount - 1) Then

                                                            Else
                                                                sprOSOther_Sheet1.RowCount += 1
                                                            End If
                                                            ' In a three-child entry, the second child goes to
                                                            ' column 2 and the third to column 1, so column 1
                                                            ' always holds the last value. A two-child entry
                                                            ' puts its amount in column 1 through Val.
                                                            If XmlNodeRecord.ChildNodes.Count = 3 Then
                                                                sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RecCnt, 2).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                                sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(2).InnerText
                                                            Else
                                                                sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RecCnt, 1).Text = Val(XmlNodeRecord.ChildNodes(1).InnerText)
                                                            End If


                                                            RecCnt += 1
                                                    End Select

                                                Else


                                                    If (RecCnt < sprOSOther_Sheet1.RowCount) Then

                                                    Else
                                                        sprOSOther_Sheet1.RowCount += 1
                                                    End If

                                                    sprOSOther_Sheet1.Cells(RecCnt, 0).Text = IIf(XmlNodeRecord.ChildNodes(0) Is Nothing, "", GetOSText(XmlNodeRecord.ChildNodes(0).InnerText))

                                                    If XmlNodeRecord.ChildNodes.Count = 3 Then

                                                        sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                        sprOSOther_Sheet1.Cells(RecCnt, 2).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                        sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(2).InnerText
                                                        RecCnt += 1
                                                    Else
                                                        ' In the older layout a 5BB line is shown only when
                                                        ' its amount is above zero. The newer layout lists
                                                        ' 5BB lines even when they are zero.
                                                        If XmlNodeRecord.ChildNodes(0).InnerText = "5BB" Then
                                                            ' The text is converted to a number for this test. A
                                                            ' non-numeric amount raises a conversion error
                                                            ' instead of being skipped.
                                                            If XmlNodeRecord.ChildNodes(1).InnerText > 0 Then
                                                                sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                                sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                                RecCnt += 1
                                                            End If
                                                        Else
                                                            sprOSOther_Sheet1.Cells(RecCnt, 0).Text = GetOSText(XmlNodeRecord.ChildNodes(0).InnerText)
                                                            sprOSOther_Sheet1.Cells(RecCnt, 1).Text = XmlNodeRecord.ChildNodes(1).InnerText
                                                            RecCnt += 1
                                                        End If
                                                    End If


                                                End If
                                            ' This is the single total of other gross income. The
                                            ' detail lines behind it are read from
                                            ' OthersGrossDtls.
                                            Case "OthersGross"
                                                txtOtherGrossIncome.Text = XmlNodeRecord.InnerText
                                            Case "TotalOSGross"
                                                txtTotalOtherSourcesIncome.Text = XmlNodeRecord.InnerText

                                            ' Lotteries, other special-rate income, DTAA rows and
                                            ' the two totals are matched by name within this
                                            ' group, so their order in the file does not matter.
                                            Case "IncChargblSplRateOS"
                                                If XmlNodeRecord.HasChildNodes Then
                                                    Dim XmlNodeRecord1 As XmlNode
                                                    maxValue = XmlNodeRecord.ChildNodes.Count - 1
                                                    For k As Integer = 0 To maxValue
                                                        XmlNodeRecord1 = XmlNodeRecord.ChildNodes.Item(k)
                                                        If Not XmlNodeRecord1 Is Nothing Then
                                                            Select Case XmlNodeRecord1.Name.Replace(strVar, "")
                                                                Case "WinningFrmLotteries"
                                                                    txtWinningFromLotteries.Text = IIf(XmlNodeRecord1.ChildNodes(0) Is Nothing, 0, XmlNodeRecord1.ChildNodes(0).InnerText)

                                                                Case "SecXIIOth"
                                                                    txtOthIncomeUndXIIA.Text = XmlNodeRecord1.ChildNodes(0).InnerText
                                                                Case "NRIOsDTAA"

                                                                    If XmlNodeRecord1.HasChildNodes Then
                                                                        Dim XmlNodeRecord2 As XmlNode
                                                                        maxValue = XmlNodeRecord1.ChildNodes.Count - 1
                                                                        ' l and RecCnt1 are Short, so this grid can take at
                                                                        ' most 32,767 rows in one call.
                                                                        For l As Short = 0 To maxValue
                                                                            ' The same spare-row rule as sprOSOther applies
                                                                            ' here: the grid grows once RecCnt1 reaches its last
                                                                            ' row.
                                                                            If RecCnt1 < sprOS2_Sheet1.RowCount - 1 Then
                                                                            Else
                                                                                sprOS2_Sheet1.RowCount += 1
                                                                            End If

                                                                            XmlNodeRecord2 = XmlNodeRecord1.ChildNodes.Item(l)

                                                                            ' The first seven children of each DTAA record fill
                                                                            ' columns 0 to 6 in order. A missing child leaves
                                                                            ' the cell blank, except the last column, which
                                                                            ' shows 0.
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 0).Text = IIf(XmlNodeRecord2.ChildNodes(0) Is Nothing, "", XmlNodeRecord2.ChildNodes(0).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 1).Text = IIf(XmlNodeRecord2.ChildNodes(1) Is Nothing, "", XmlNodeRecord2.ChildNodes(1).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 2).Text = IIf(XmlNodeRecord2.ChildNodes(2) Is Nothing, "", XmlNodeRecord2.ChildNodes(2).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 3).Text = IIf(XmlNodeRecord2.ChildNodes(3) Is Nothing, "", XmlNodeRecord2.ChildNodes(3).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 4).Text = IIf(XmlNodeRecord2.ChildNodes(4) Is Nothing, "", XmlNodeRecord2.ChildNodes(4).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 5).Text = IIf(XmlNodeRecord2.ChildNodes(5) Is Nothing, "", XmlNodeRecord2.ChildNodes(5).InnerText)
                                                                            sprOS2_Sheet1.Cells(RecCnt1, 6).Text = IIf(XmlNodeRecord2.ChildNodes(6) Is Nothing, 0, XmlNodeRecord2.ChildNodes(6).InnerText)

                                                                            RecCnt1 += 1
                                                                        Next
                                                                    End If
                                                                Case "TotalAmtTaxUsDTAASchOs"
                                                                    ' Val turns an empty or non-numeric total into 0
                                                                    ' rather than failing.
                                                                    txtDTAA.Text = Val(XmlNodeRecord1.ChildNodes(0).InnerText)
                                                                Case "TotalOSGrossChargblSplRate"
                                                                    txtIncChrgAtSpecialRate.Text = Val(XmlNodeRecord1.ChildNodes(0).InnerText)
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' This is the amount taxed at normal rates, shown
                                            ' separately from the special-rate total above.
                                            Case "GrossAmtChargblNormalRate"
                                                txtBalanceOtherSources.Text = XmlNodeRecord.InnerText
                                            Case "Deductions"
                                                If XmlNodeRecord.HasChildNodes Then
                                                    ' Deductions are read by position: expenses first,
                                                    ' then depreciation, then their total. Element names
                                                    ' are not checked.
                                                    txtExpensesSec57.Text = IIf(XmlNodeRecord.ChildNodes(0) Is Nothing, 0, XmlNodeRecord.ChildNodes(0).InnerText)
                                                    txtDepreciationSec57.Text = IIf(XmlNodeRecord.ChildNodes(1) Is Nothing, 0, XmlNodeRecord.ChildNodes(1).InnerText)
                                                    txtTotalSec57.Text = IIf(XmlNodeRecord.ChildNodes(2) Is Nothing, 0, XmlNodeRecord.ChildNodes(2).InnerText)
                                                End If
                                            Case "BalanceNoRaceHorse"
                                                txtIncomeFrmOthSrc.Text = XmlNodeRecord.InnerText
                                        End Select

                                    End If
                                Next
                            End If

                        Case "TotOthSrcNoRaceHorse"
                            txtOtherIncomeOthSource.Text = ChildRootNodeList.InnerText
                        Case "IncFromOwnHorse"
                            ' Race-horse income is read by position: receipts, then the deduction,
                            ' then the balance. A missing child shows 0.
                            txtReceiptRaceHorse.Text = IIf(ChildRootNodeList.ChildNodes(0) Is Nothing, 0, ChildRootNodeList.ChildNodes(0).InnerText)
                            txtDeductionSec57RaceHorse.Text = IIf(ChildRootNodeList.ChildNodes(1) Is Nothing, 0, ChildRootNodeList.ChildNodes(1).InnerText)
                            txtBalanceRaceHorseIncome.Text = IIf(ChildRootNodeList.ChildNodes(2) Is Nothing, 0, ChildRootNodeList.ChildNodes(2).InnerText)
                        ' This is the chargeable income for the whole schedule, race-horse income
                        ' included.
                        Case "IncChargeable"
                            txtOtherSourceIncome.Text = ChildRootNodeList.InnerText
                    End Select

                End If

            Next
        End If

    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub PopulateNonERetAck()
        ' Any failing step, such as a missing report object or an empty dtAssesseeInfo, is skipped
        ' and the remaining fields are still filled.
        On Error Resume Next
        ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic3").ObjectFormat.EnableSuppress = False
        putValues(ReportToPreview, txtFirstName.Text, 26, "txtF", 1)
        putValues(ReportToPreview, txtMiddleName.Text, 20, "txtM", 1)
        putValues(ReportToPreview, txtLastName.Text, 31, "txtL", 1)
        putValues(ReportToPreview, txtPAN.Text, 10, "txtP", 1)
        If cboSex.Text = "Male" Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("PicMale").ObjectFormat.EnableSuppress = False
        ElseIf cboSex.Text = "Female" Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("PicFemale").ObjectFormat.EnableSuppress = False
        End If

        If IsDate(mskDOB.Text) Then
            ' Slashes are removed so the date fills the 8 boxes txtD1 to txtD8 as digits. Text
            ' that is not a date leaves them empty.
            putValues(ReportToPreview, mskDOB.Text.Replace("/", ""), 8, "txtD", 1)
        End If


        Call SetCrText(ReportToPreview, "txtIncTaxWardCirlce", txtAssDesignation.Text)

        putValues(ReportToPreview, txtAddress1.Text, 24, "txtA", 1)
        putValues(ReportToPreview, txtAddress2.Text, 22, "txtB", 1)
        putValues(ReportToPreview, txtAddress3.Text, 18, "txtC", 1)
        putValues(ReportToPreview, txtAddress4.Text, 32, "txtC", 19)
        putValues(ReportToPreview, txtCity.Text, 14, "txtE", 1)
        putValues(ReportToPreview, cboState.Text, 24, "txtG", 1)
        putValues(ReportToPreview, cboCountry.Text, 12, "txtz", 1)
        Call SetCrText(ReportToPreview, "txtRecWiThanks", txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' This needs at least one row in dtAssesseeInfo. With none, the file number is left unset.
        Call SetCrText(ReportToPreview, "txtFileNo", dtAssesseeInfo.Rows(0).Item("File_No").ToString())
        putValues(ReportToPreview, txtPIN.Text, 9, "txtH", 1)
        ' Each return code reveals one tick picture. Text that matches no case unsuppresses none
        ' of them.
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic8").ObjectFormat.EnableSuppress = False

            Case "12-After due date-139(4)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic9").ObjectFormat.EnableSuppress = False

            Case "13-In Response to Notice-u/s 142(1)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic16").ObjectFormat.EnableSuppress = False

            Case "14-In Response to Notice-u/s 148"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic11").ObjectFormat.EnableSuppress = False

            Case "16-Response to Notice-u/s 153C r/w153A"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic13").ObjectFormat.EnableSuppress = False

            Case "17-Revised Return-139(5)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic10").ObjectFormat.EnableSuppress = False


            Case "18-Response to Notice-u/s 139(9)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic12").ObjectFormat.EnableSuppress = False
            Case "19-Modified Return-92CD"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic81").ObjectFormat.EnableSuppress = False
            Case "20-u/s 119(2)(b)"
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtPic15").ObjectFormat.EnableSuppress = False

        End Select

        If Val(txtGrossTotalIncome.Text) >= 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign1").ObjectFormat.EnableSuppress = True
            ' The start slot right-aligns the digits in the 12 boxes. For example, "45000" has
            ' length 5, so it starts at 12 - 5 + 1 = 8 and fills boxes 8 to 12.
            putValues(ReportToPreview, Replace(Val(txtGrossTotalIncome.Text), "-", ""), 12, "txtI", 12 - (txtGrossTotalIncome.Text.Length) + 1)
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign1").ObjectFormat.EnableSuppress = False
            ' The text length here includes the minus sign that Replace strips, so +2 keeps the
            ' digits right-aligned. For example, "-45000" has length 6, so it starts at 12 - 6 + 2
            ' = 8, and txtSign1 shows the sign.
            putValues(ReportToPreview, Replace(Val(txtGrossTotalIncome.Text), "-", ""), 12, "txtI", 12 - (txtGrossTotalIncome.Text.Length) + 2)
        End If
        putValues(ReportToPreview, Val(txtDeductionChapVIA.Text), 12, "txtJ", 12 - (txtDeductionChapVIA.Text.Length) + 1)
        If Val(txtBalanceTotalIncome.Text) >= 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign2").ObjectFormat.EnableSuppress = True
            putValues(ReportToPreview, Replace(Val(txtBalanceTotalIncome.Text), "-", ""), 12, "txtK", 12 - (txtBalanceTotalIncome.Text.Length) + 1)
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign2").ObjectFormat.EnableSuppress = False
            putValues(ReportToPreview, Replace(Val(txtBalanceTotalIncome.Text), "-", ""), 12, "txtK", 12 - (txtBalanceTotalIncome.Text.Length) + 2)
        End If
        If Val(txtLossesOfCrYear.Text) >= 0 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign3").ObjectFormat.EnableSuppress = True
            putValues(ReportToPreview, Replace(Val(txtLossesOfCrYear.Text), "-", ""), 12, "txtN", 12 - (txtLossesOfCrYear.Text.Length) + 1)
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtSign3").ObjectFormat.EnableSuppress = False
            putValues(ReportToPreview, Replace(Val(txtLossesOfCrYear.Text), "-", ""), 12, "txtN", 12 - (txtLossesOfCrYear.Text.Length) + 2)
        End If

        putValues(ReportToPreview, Val(txtNetTaxLiability.Text), 12, "txtO", 12 - (txtNetTaxLiability.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTotalInterest.Text), 12, "txtQ", 12 - (txtTotalInterest.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtAggregateLiability.Text), 12, "txtR", 12 - (txtAggregateLiability.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtAdvTaxPaid.Text), 12, "txtS", 12 - (txtAdvTaxPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtSATaxPaid.Text), 12, "txtT", 12 - (txtSATaxPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTDSPaid.Text), 12, "txtU", 12 - (txtTDSPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTCSPaid.Text), 12, "txtV", 12 - (txtTCSPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTotalTaxesPaid.Text), 12, "txtW", 12 - (txtTotalTaxesPaid.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtTaxPayable.Text), 12, "txtX", 12 - (txtTaxPayable.Text.Length) + 1)
        putValues(ReportToPreview, Val(txtRefund.Text), 12, "txtY", 12 - (txtRefund.Text.Length) + 1)

        'Schedule EI

        putValues(ReportToPreview, Val(txtGrossAgri.Text), 12, "txAA", 12 - (txtGrossAgri.Text.Length) + 1)
        ' The start slot comes from the length of the computed difference, since there is no text
        ' box to measure. For example, a total of 150000 and agricultural income of 50000 gives
        ' 100000, length 6, so it starts at slot 7.
        putValues(ReportToPreview, Val(txtISchEITotal.Text) - Val(txtGrossAgri.Text), 12, "txAB", 12 - ((Val(txtISchEITotal.Text) - Val(txtGrossAgri.Text)).ToString().Length) + 1)
        putValues(ReportToPreview, Val(txtISchEITotal.Text), 12, "txAC", 12 - (txtISchEITotal.Text.Length) + 1)
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    ''' <summary>
    ''' Sums column 1 of every non-empty row of a detail grid into a button cell of sprLTCG at the
    ''' given row and column. A total of 0, including an empty grid, shows "Details" with value 0;
    ''' otherwise the button shows the total.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim totspr As New ButtonCellType
        Dim TotDed As Double = 0
        For r As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotDed = TotDed + Val(Spread.Cells(r, 1).Value)
        Next
        If TotDed = 0 Then
            totspr.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = totspr
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            totspr.Text = TotDed
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = totspr
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = TotDed
        End If
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    ''' <summary>
    ''' Also handles Button6. The deduction cell is written before CalculateTotalCG runs, so the
    ''' recalculation sees the new total.
    ''' </summary>
    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click, Button6.Click
        pnlLTCG1.Visible = False
        SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        pnlLTCG2.Visible = False
        SetTotalDeduction(sprDeduct2_Sheet1, 21, 4)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG31.Click
        pnlLTCG31.Visible = False
        SetTotalDeduction(sprDeduct31_Sheet1, 31, 4)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG32.Click
        pnlLTCG32.Visible = False
        ' Rows 31 and 46 each carry two deductions, in columns 4 and 5, fed by separate detail
        ' grids.
        SetTotalDeduction(sprDeduct32_Sheet1, 31, 5)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG4.Click
        pnlLTCG4.Visible = False
        SetTotalDeduction(sprDeduct4_Sheet1, 36, 4)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG51.Click
        pnlLTCG51.Visible = False
        SetTotalDeduction(sprDeduct51_Sheet1, 46, 4)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG52.Click
        pnlLTCG52.Visible = False
        SetTotalDeduction(sprDeduct52_Sheet1, 46, 5)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub btnLTCG6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG6.Click
        pnlLTCG6.Visible = False
        SetTotalDeduction(sprDeduct6_Sheet1, 64, 4)
        CalculateTotalCG()
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub spr80GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        ' Totals restart at 0 and are rebuilt from all non-empty rows, with the donation in column
        ' 6 and the eligible amount in column 7. Each assignment raises TextChanged, so the grand
        ' total is recomputed at every step and is final once the loop ends.
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For i As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For i As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For i As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For i As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub sprAdvanceTax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub sprCGDeduct_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        ' Starting blank leaves the total blank, not 0, when the sheet has no rows.
        txtTotalDeductClaim.Text = ""

        For x As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(x, 1).Value)
        Next

    End Sub

    ' From frmITR3 (frmITR3.33.vb).
    Private Sub sprHouseProperty_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' HPCalculation runs only for columns after the first.
        If e.Column > 0 Then HPCalculation(e.Column)
        ' When row 4 holds "False", row 5 is forced to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For r As Int32 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Tax is income times the fractional rate, rounded to a whole number. For example,
            ' 100000 Ã 0.15 = 15000. Math.Round rounds halves to even, so 2.5 becomes 2.
            sprIncChargebleIT3_Sheet1.Cells(r, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(r, 2).Value * sprIncChargebleIT3_Sheet1.Cells(r, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(r, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(r, 3).Value
        Next

    End Sub

    ' From frmITR3 (frmITR3.33.vb).
    ''' <summary>
    ''' All totals are rebuilt from scratch on every change. The boxes are blanked first so that Val
    ''' starts each sum at 0.
    ''' </summary>
    Private Sub sprOSOther_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim pstrRent As String

        txtOtherGrossIncome.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtWinningFromLotteries.Text = ""
        txtOS115BBDA.Text = ""
        txtOS115BBF.Text = ""
        ' Only rows up to the last non-empty row are summed.
        For RowCount As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            pstrRent = sprOSOther_Sheet1.Cells(RowCount, 0).Text
            ' Rows are matched on the exact label text. A row whose label differs in any character
            ' falls into Case Else.
            Select Case pstrRent
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    ' Val reads a number from the start of the text and returns 0 for empty or
                    ' non-numeric text, so a bad cell adds 0 and raises no error.
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBDA.Text = Val(txtOS115BBDA.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
                Case "115BBF -Tax on income from patent"
                    txtOS115BBF.Text = Val(txtOS115BBF.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
            End Select
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
        Next
        ' Cell (6,1) of the gross-income sheet is added once, after the loop, on top of the row
        ' total.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    ''' <summary>
    ''' Both totals are rebuilt over all non-empty rows on each change: column 2 feeds
    ''' txtIncChargableSal and column 3 feeds txtTotalTDS16.
    ''' </summary>
    Private Sub sprTDS16_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""
        For i As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ' From frmITR3 (frmITR3.8.vb).
    ''' <summary>
    ''' Writes one ExemptionOrDednUs54Dtls element per row; rows whose amount cell (column 1) is
    ''' blank are skipped even if a section code is filled in.
    ''' </summary>
    Private Sub GenerateCGDeduction(ByVal Spread As FarPoint.Win.Spread.SheetView, ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        Dim introw As Integer
        For introw = 0 To Spread.NonEmptyRowCount - 1
            If Spread.Cells(introw, 1).Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "ExemptionOrDednUs54Dtls")
                textWriter.WriteElementString(STRVAR & "ExemptionSecCode", Spread.Cells(introw, 0).Text)
                ' Val reads only the leading number, so a blank or non-numeric amount is written
                ' as 0.
                textWriter.WriteElementString(STRVAR & "ExemptionAmount", Val(Spread.Cells(introw, 1).Value))
                textWriter.WriteEndElement()
            End If
        Next
    End Sub

    ' From frmITR3 (frmITR3.8.Designer.vb).
    Friend WithEvents cbo94AYes As System.Windows.Forms.ComboBox

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents cboBenefitUs115HFlg As System.Windows.Forms.ComboBox

    ' From frmITR3 (frmITR3.11.Designer.vb).
    Friend WithEvents sprOtherGross_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents sprSetOffCY17_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents txtOS115BBDA As System.Windows.Forms.TextBox

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents txtOS115BBF As System.Windows.Forms.TextBox

    ' From frmITR3 (frmITR3.5.Designer.vb).
    Friend WithEvents txtTotalAdvanceTax As System.Windows.Forms.TextBox

    ' From frmITR3 (frmITR3.vb).
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox

End Class
