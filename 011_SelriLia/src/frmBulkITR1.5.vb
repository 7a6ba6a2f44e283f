' Turns each filled row of the sprITR_Sheet1 grid into its own ITR-1 return XML file, written to a
' folder the user picks. The click handler walks the rows from the top. For each row it opens an
' XmlTextWriter and writes the nested sections in a fixed order: creation info, form details,
' personal info, filing status, income and deductions, tax computation, taxes paid, refund, exempt
' interest and verification. It then closes the file and passes its path to ConvertXmlToString.
' Cells are read by fixed column index, text fields through Text and amounts through Val on Value,
' so moving a grid column changes what lands in each element; the year comes from strAY and state
' names go through EncodeState.
Imports System.Text
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Partial Public Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The loop has no per-row error handling, so an exception on any row ends the handler at that
    ''' point, and files already written for earlier rows stay on disk.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click

        Dim ResidenceStatus As String = Nothing
        Dim TaxStatus As String = Nothing
        Dim intRow As Integer
        ' Prefix for the master-namespace element names. The writer emits names exactly as given,
        ' so this prefix must match the xmlns:ITRForm declaration written on the root element.
        Dim strTaxonomy As String = "ITRForm:"
        Dim strVersion As String
        Dim strFilePath As String
        Dim strFileName As String
        Dim OFD As New FolderBrowserDialog()

        strVersion = Application.ProductVersion.ToString
        ' Cancelling the folder dialog returns before any file is created.
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFilePath = OFD.SelectedPath
        Else
            Return
        End If

        Dim EmployerCategory As String
        ' Rows are zero-based and the bound is NonEmptyRowCount - 1, so only that many rows from
        ' the top are visited, and an empty grid runs no iterations and writes nothing.
        For intRow = 0 To sprITR_Sheet1.NonEmptyRowCount - 1

            ' One file per row, named from the column 5 cell, the fixed text 1O and the first four
            ' characters of strAY. For example, folder C:\Out, cell ABCDE1234F and strAY 2016-17
            ' give C:\Out\ABCDE1234F1O2016.xml.
            strFileName = strFilePath & "\" & sprITR_Sheet1.Cells(intRow, 5).Text & "1O" & Microsoft.VisualBasic.Left(strAY, 4) & ".xml"

            ' The writer creates the file or overwrites an existing one with the same name; the
            ' False argument keeps a byte-order mark out of the UTF-8 output.
            Dim MyXmlTextWriter As New XmlTextWriter(strFileName, New System.Text.UTF8Encoding(False))
            MyXmlTextWriter.Formatting = Formatting.Indented
            MyXmlTextWriter.WriteStartDocument()
            ' Root element. The xmlns attributes written next declare the ITRETURN, ITR1FORM,
            ' ITRForm and xsi prefixes that are baked into element names, so any new element must
            ' use one of these prefixes.
            MyXmlTextWriter.WriteStartElement("ITRETURN:ITR")
            MyXmlTextWriter.WriteAttributeString("xsi:schemaLocation", "http://incometaxindiaefiling.gov.in/main ITRMain16.xsd")
            MyXmlTextWriter.WriteAttributeString("xmlns:ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")
            MyXmlTextWriter.WriteAttributeString("xmlns:ITRETURN", "http://incometaxindiaefiling.gov.in/main")
            MyXmlTextWriter.WriteAttributeString("xmlns:ITRForm", "http://incometaxindiaefiling.gov.in/master")
            MyXmlTextWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

            ' Every section from here on sits inside this element. The last two WriteEndElement
            ' calls in the loop close it and then the root, so start and end calls must stay
            ' balanced whenever a section is added or removed.
            MyXmlTextWriter.WriteStartElement("ITR1FORM:ITR1")

            'Form 
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "CreationInfo")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "SWVersionNo", Application.ProductVersion.ToString)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "SWCreatedBy", "SW00000000")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "XMLCreatedBy", "SW00000000")
            ' Stamped with the current date each time a file is written, not with a date taken
            ' from the grid.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "XMLCreationDate", Format(Now, "yyyy-MM-dd"))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IntermediaryCity", "")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Digest", "-")
            MyXmlTextWriter.WriteEndElement()

            MyXmlTextWriter.WriteStartElement(strTaxonomy & "Form_ITR1")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "FormName", "ITR-1")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Description", "For Indls having Income from Salary, Pension, family pension and Interest")
            ' Uses the same first four characters of strAY as the file name, so the year in the
            ' file name and in AssessmentYear always agree.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "AssessmentYear", Mid(strAY, 1, 4))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "SchemaVer", "Ver1.0")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "FormVer", "Ver1.0")
            MyXmlTextWriter.WriteEndElement()

            ' Personal Information
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "PersonalInfo")
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "AssesseeName")
            ' First name and middle name are written only when their cells are non-empty. The
            ' surname from column 4 is always written, even when blank.
            If sprITR_Sheet1.Cells(intRow, 2).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "FirstName", sprITR_Sheet1.Cells(intRow, 2).Text) '(Optional)
            End If
            If sprITR_Sheet1.Cells(intRow, 3).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "MiddleName", sprITR_Sheet1.Cells(intRow, 3).Text) '(Optional)
            End If
            MyXmlTextWriter.WriteElementString(strTaxonomy & "SurNameOrOrgName", sprITR_Sheet1.Cells(intRow, 4).Text)
            MyXmlTextWriter.WriteEndElement()
            ' Column 5 is read here, in the file name and again in the verification block, so all
            ' three always carry the same value.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "PAN", sprITR_Sheet1.Cells(intRow, 5).Text)
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "Address")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "ResidenceNo", sprITR_Sheet1.Cells(intRow, 9).Text)
            If sprITR_Sheet1.Cells(intRow, 10).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "ResidenceName", sprITR_Sheet1.Cells(intRow, 10).Text) '(Optional)
            End If
            If sprITR_Sheet1.Cells(intRow, 11).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "RoadOrStreet", sprITR_Sheet1.Cells(intRow, 11).Text) '(Optional)
            End If
            MyXmlTextWriter.WriteElementString(strTaxonomy & "LocalityOrArea", sprITR_Sheet1.Cells(intRow, 12).Text)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "CityOrTownOrDistrict", sprITR_Sheet1.Cells(intRow, 13).Text)
            ' The state cell text goes through EncodeState, and its result is written unchanged.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "StateCode", EncodeState(sprITR_Sheet1.Cells(intRow, 14).Text))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "CountryCode", "91")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "PinCode", sprITR_Sheet1.Cells(intRow, 15).Text)
            ' The phone block appears only when both the STD code and the number are filled. Val
            ' converts each to a number, which drops leading zeros, so 022 is written as 22.
            If sprITR_Sheet1.Cells(intRow, 17).Text <> "" And sprITR_Sheet1.Cells(intRow, 18).Text <> "" Then
                MyXmlTextWriter.WriteStartElement(strTaxonomy & "Phone")
                MyXmlTextWriter.WriteElementString(strTaxonomy & "STDcode", Val(sprITR_Sheet1.Cells(intRow, 17).Text)) '(Optional)
                MyXmlTextWriter.WriteElementString(strTaxonomy & "PhoneNo", Val(sprITR_Sheet1.Cells(intRow, 18).Text)) '(Optional)
                MyXmlTextWriter.WriteEndElement()
            End If

            ' MobileNo is always written and comes from the cell Value, while the secondary mobile
            ' and the other text fields use Text and are sometimes skipped when empty.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "MobileNo", (sprITR_Sheet1.Cells(intRow, 19).Value)) '(Optional)
            If sprITR_Sheet1.Cells(intRow, 20).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "MobileNoSec", sprITR_Sheet1.Cells(intRow, 20).Text) '(Optional)
            End If
            MyXmlTextWriter.WriteElementString(strTaxonomy & "EmailAddress", sprITR_Sheet1.Cells(intRow, 16).Text) '(Optional)
            ' Closes Address, so DOB and the elements after it are siblings of Address inside
            ' PersonalInfo.
            MyXmlTextWriter.WriteEndElement()
            ' DOB is left out when IsDate rejects the cell. Otherwise CDate parses it under the
            ' current culture and it is rewritten as yyyy-MM-dd; under a day-first culture,
            ' 15/08/1980 becomes 1980-08-15.
            If IsDate(sprITR_Sheet1.Cells(intRow, 7).Text) = True Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "DOB", Format(CDate(sprITR_Sheet1.Cells(intRow, 7).Text), "yyyy-MM-dd"))
            End If

            ' Government maps to GOV, PSU and NA pass through as typed, and anything else,
            ' including an empty cell, becomes OTH.
            Select Case sprITR_Sheet1.Cells(intRow, 22).Text
                Case "Government"
                    EmployerCategory = "GOV"
                Case "PSU", "NA"
                    EmployerCategory = sprITR_Sheet1.Cells(intRow, 22).Text
                Case Else
                    EmployerCategory = "OTH"
            End Select

            MyXmlTextWriter.WriteElementString(strTaxonomy & "EmployerCategory", EmployerCategory)

            ' Only the exact texts Female and Male produce F and M; any other text writes an empty
            ' Gender element.
            If sprITR_Sheet1.Cells(intRow, 6).Text = "Female" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "Gender", "F")
            ElseIf sprITR_Sheet1.Cells(intRow, 6).Text = "Male" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "Gender", "M")
            Else
                MyXmlTextWriter.WriteElementString(strTaxonomy & "Gender", "")
            End If

            MyXmlTextWriter.WriteElementString(strTaxonomy & "Status", "I")

            ' A filled column 21 writes the flag Y plus the number. An empty cell writes only the
            ' flag N, with no AadhaarCardNo element.
            If sprITR_Sheet1.Cells(intRow, 21).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "AadhaarCardFlg", "Y")
                MyXmlTextWriter.WriteElementString(strTaxonomy & "AadhaarCardNo", sprITR_Sheet1.Cells(intRow, 21).Text)
            Else
                MyXmlTextWriter.WriteElementString(strTaxonomy & "AadhaarCardFlg", "N")
            End If


            MyXmlTextWriter.WriteEndElement()
            ' Personal Information

            ' Filing Status
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "FilingStatus")
            ' The officer ward or circle element is included only when column 8 has text.
            If sprITR_Sheet1.Cells(intRow, 8).Text <> "" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "DesigOfficerWardorCircle", sprITR_Sheet1.Cells(intRow, 8).Text)
            End If
            ' Only the text before the first hyphen in column 23 is kept, so A-B gives A. An empty
            ' cell splits into one empty string, so ar(0) still exists and an empty ReturnFileSec
            ' is written.
            Dim ar() As String = Split(sprITR_Sheet1.Cells(intRow, 23).Text, "-")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "ReturnFileSec", ar(0))
            ' ReturnType is written only for exactly Original or Revised; any other text leaves
            ' the element out.
            If sprITR_Sheet1.Cells(intRow, 24).Text = "Original" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "ReturnType", "O")
            ElseIf sprITR_Sheet1.Cells(intRow, 24).Text = "Revised" Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "ReturnType", "R")
            End If


            ' Maps the three residence texts in column 25 to RES, NRI and NOR, matching the whole
            ' cell text exactly.
            Select Case sprITR_Sheet1.Cells(intRow, 25).Text
                Case "Resident"
                    ResidenceStatus = "RES"
                Case "Non-Resident"
                    ResidenceStatus = "NRI"
                Case "R-NOR"
                    ResidenceStatus = "NOR"
            End Select

            MyXmlTextWriter.WriteElementString(strTaxonomy & "ResidentialStatus", ResidenceStatus)

            ' Maps the three tax status texts in column 26 to TR, TP and NT, again matching the
            ' whole cell text exactly.
            Select Case sprITR_Sheet1.Cells(intRow, 26).Text
                Case "Tax Refundable"
                    TaxStatus = "TR"
                Case "Tax Payable"
                    TaxStatus = "TP"
                Case "Nil Return"
                    TaxStatus = "NT"
            End Select

            MyXmlTextWriter.WriteElementString(strTaxonomy & "TaxStatus", TaxStatus)

            ' PortugeseCC5A is fixed at N for every row.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "PortugeseCC5A", "N")

            MyXmlTextWriter.WriteEndElement()
            ' Filing Status

            'Other Details

            MyXmlTextWriter.WriteStartElement(strTaxonomy & "ITR1_IncomeDeductions")
            ' Val reads the leading number and stops at the first character it cannot use, so
            ' 1,500 gives 1 and an empty cell gives 0. Amount cells therefore need plain digits
            ' for the full figure to come through.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IncomeFromSal", Val(sprITR_Sheet1.Cells(intRow, 27).Value))
            ' TypeOfHP is emitted, as S, only when column 28 is non-zero. TotalIncomeOfHP on the
            ' next line is always written and shows 0 for an empty cell.
            If Val(sprITR_Sheet1.Cells(intRow, 28).Value) <> 0 Then

                MyXmlTextWriter.WriteElementString(strTaxonomy & "TypeOfHP", "S")

            End If

            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalIncomeOfHP", Val(sprITR_Sheet1.Cells(intRow, 28).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IncomeOthSrc", Val(sprITR_Sheet1.Cells(intRow, 29).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "GrossTotIncome", Val(sprITR_Sheet1.Cells(intRow, 30).Value))
            ' User-entered Chapter VIA deductions, read in order from columns 31 to 48, with the
            ' total from column 49 as entered rather than summed here.
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "UsrDeductUndChapVIA")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80C", Val(sprITR_Sheet1.Cells(intRow, 31).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCC", Val(sprITR_Sheet1.Cells(intRow, 32).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCDEmployeeOrSE", Val(sprITR_Sheet1.Cells(intRow, 33).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCD1B", Val(sprITR_Sheet1.Cells(intRow, 34).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCDEmployer", Val(sprITR_Sheet1.Cells(intRow, 35).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80D", Val(sprITR_Sheet1.Cells(intRow, 36).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80DD", Val(sprITR_Sheet1.Cells(intRow, 37).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80DDB", Val(sprITR_Sheet1.Cells(intRow, 38).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80E", Val(sprITR_Sheet1.Cells(intRow, 39).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80G", Val(sprITR_Sheet1.Cells(intRow, 40).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80GG", Val(sprITR_Sheet1.Cells(intRow, 41).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80GGA", Val(sprITR_Sheet1.Cells(intRow, 42).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80GGC", Val(sprITR_Sheet1.Cells(intRow, 43).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80U", Val(sprITR_Sheet1.Cells(intRow, 44).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80RRB", Val(sprITR_Sheet1.Cells(intRow, 45).Value))

            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80QQB", Val(sprITR_Sheet1.Cells(intRow, 46).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCG", Val(sprITR_Sheet1.Cells(intRow, 47).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80TTA", Val(sprITR_Sheet1.Cells(intRow, 48).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalChapVIADeductions", Val(sprITR_Sheet1.Cells(intRow, 49).Value))
            MyXmlTextWriter.WriteEndElement()
            ' This block reads exactly the same columns as the one above, so both always carry
            ' identical figures; any change to a column mapping must be made in both places.
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "DeductUndChapVIA")


            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80C", Val(sprITR_Sheet1.Cells(intRow, 31).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCC", Val(sprITR_Sheet1.Cells(intRow, 32).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCDEmployeeOrSE", Val(sprITR_Sheet1.Cells(intRow, 33).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCD1B", Val(sprITR_Sheet1.Cells(intRow, 34).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCDEmployer", Val(sprITR_Sheet1.Cells(intRow, 35).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80D", Val(sprITR_Sheet1.Cells(intRow, 36).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80DD", Val(sprITR_Sheet1.Cells(intRow, 37).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80DDB", Val(sprITR_Sheet1.Cells(intRow, 38).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80E", Val(sprITR_Sheet1.Cells(intRow, 39).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80G", Val(sprITR_Sheet1.Cells(intRow, 40).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80GG", Val(sprITR_Sheet1.Cells(intRow, 41).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80GGA", Val(sprITR_Sheet1.Cells(intRow, 42).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80GGC", Val(sprITR_Sheet1.Cells(intRow, 43).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80U", Val(sprITR_Sheet1.Cells(intRow, 44).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80RRB", Val(sprITR_Sheet1.Cells(intRow, 45).Value))

            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80QQB", Val(sprITR_Sheet1.Cells(intRow, 46).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80CCG", Val(sprITR_Sheet1.Cells(intRow, 47).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section80TTA", Val(sprITR_Sheet1.Cells(intRow, 48).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalChapVIADeductions", Val(sprITR_Sheet1.Cells(intRow, 49).Value))
            MyXmlTextWriter.WriteEndElement()
            ' TotalIncome from column 50 comes after the deduction block closes. It is still
            ' inside ITR1_IncomeDeductions, which the next line closes.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalIncome", Val(sprITR_Sheet1.Cells(intRow, 50).Value))
            MyXmlTextWriter.WriteEndElement()

            'Other Details

            MyXmlTextWriter.WriteStartElement(strTaxonomy & "ITR1_TaxComputation")
            ' Tax computation figures from columns 51 to 58 are copied as they stand in the grid.
            ' Nothing here checks that they add up.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalTaxPayable", Val(sprITR_Sheet1.Cells(intRow, 51).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Rebate87A", Val(sprITR_Sheet1.Cells(intRow, 52).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TaxPayableOnRebate", Val(sprITR_Sheet1.Cells(intRow, 53).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "SurchargeOnAboveCrore", Val(sprITR_Sheet1.Cells(intRow, 54).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "EducationCess", Val(sprITR_Sheet1.Cells(intRow, 55).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "GrossTaxLiability", Val(sprITR_Sheet1.Cells(intRow, 56).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Section89", Val(sprITR_Sheet1.Cells(intRow, 57).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "NetTaxLiability", Val(sprITR_Sheet1.Cells(intRow, 58).Value))
            ' The total is the sum of columns 59, 60 and 61, and the same three columns are
            ' written individually just below, so the total always equals its parts; 100, 50 and
            ' 25 give 175.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalIntrstPay", Val(sprITR_Sheet1.Cells(intRow, 59).Value) + Val(sprITR_Sheet1.Cells(intRow, 60).Value) + Val(sprITR_Sheet1.Cells(intRow, 61).Value))
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "IntrstPay")
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IntrstPayUs234A", Val(sprITR_Sheet1.Cells(intRow, 59).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IntrstPayUs234B", Val(sprITR_Sheet1.Cells(intRow, 60).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IntrstPayUs234C", Val(sprITR_Sheet1.Cells(intRow, 61).Value))
            MyXmlTextWriter.WriteEndElement()
            ' The tax-plus-interest figure comes from column 62 as entered, not from adding the
            ' values written above.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotTaxPlusIntrstPay", Val(sprITR_Sheet1.Cells(intRow, 62).Value))
            MyXmlTextWriter.WriteEndElement()

            MyXmlTextWriter.WriteStartElement(strTaxonomy & "TaxPaid")
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "TaxesPaid")
            ' Advance tax, TCS and self-assessment tax are fixed at 0. TDS and TotalTaxesPaid both
            ' read column 63, so the total always equals TDS.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "AdvanceTax", 0)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TDS", Val(sprITR_Sheet1.Cells(intRow, 63).Value))
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TCS", 0)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "SelfAssessmentTax", 0)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "TotalTaxesPaid", Val(sprITR_Sheet1.Cells(intRow, 63).Value))
            MyXmlTextWriter.WriteEndElement()
            ' Written after TaxesPaid closes, so BalTaxPayable is a sibling of TaxesPaid inside
            ' TaxPaid.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "BalTaxPayable", Val(sprITR_Sheet1.Cells(intRow, 64).Value))
            MyXmlTextWriter.WriteEndElement()
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "Refund")
            ' RefundDue from column 65 is always written, whatever the tax status text says.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "RefundDue", Val(sprITR_Sheet1.Cells(intRow, 65).Value))
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "BankAccountDtls")
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "PriBankDetails")
            ' The bank cells are read out of column order: IFSC from 75, bank name from 74 and
            ' account number from 76. The account type SAV and the count of 1 are fixed, so each
            ' file carries exactly one primary account.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "IFSCCode", sprITR_Sheet1.Cells(intRow, 75).Text)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "BankName", sprITR_Sheet1.Cells(intRow, 74).Text)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "BankAccountNo", sprITR_Sheet1.Cells(intRow, 76).Text)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "BankAccountType", "SAV")
            MyXmlTextWriter.WriteEndElement()
            MyXmlTextWriter.WriteElementString(strTaxonomy & "BankAccounts", 1)
            MyXmlTextWriter.WriteEndElement()
            MyXmlTextWriter.WriteEndElement()
            ' Uses the ITR1FORM prefix rather than strTaxonomy, so this element is in the ITR1
            ' namespace. It sits directly inside ITR1, after the Refund block closes.
            MyXmlTextWriter.WriteElementString("ITR1FORM:TaxExmpIntInc", Val(sprITR_Sheet1.Cells(intRow, 69).Value))

            MyXmlTextWriter.WriteStartElement(strTaxonomy & "Verification")
            MyXmlTextWriter.WriteStartElement(strTaxonomy & "Declaration")
            ' The verifying name and father's name, from columns 70 and 71, are written even when
            ' their cells are empty.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "AssesseeVerName", sprITR_Sheet1.Cells(intRow, 70).Text) '(Optional)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "FatherName", sprITR_Sheet1.Cells(intRow, 71).Text) '(Optional)
            MyXmlTextWriter.WriteElementString(strTaxonomy & "AssesseeVerPAN", sprITR_Sheet1.Cells(intRow, 5).Text)
            MyXmlTextWriter.WriteEndElement()
            ' Place is always written. The verification Date follows the same IsDate and CDate
            ' rule as DOB and is left out when the cell does not parse.
            MyXmlTextWriter.WriteElementString(strTaxonomy & "Place", sprITR_Sheet1.Cells(intRow, 72).Text)
            If IsDate(sprITR_Sheet1.Cells(intRow, 73).Text) = True Then
                MyXmlTextWriter.WriteElementString(strTaxonomy & "Date", Format(CDate(sprITR_Sheet1.Cells(intRow, 73).Text), "yyyy-MM-dd"))
            End If
            MyXmlTextWriter.WriteEndElement()


            ' Closes ITR1; the next end call closes the root ITRETURN element.
            MyXmlTextWriter.WriteEndElement()


            MyXmlTextWriter.WriteEndElement()
            MyXmlTextWriter.WriteEndDocument()
            ' Close flushes the writer and releases the file before its path is handed on.
            MyXmlTextWriter.Close()

            ' Called once per row with the full path of the file just completed, before the loop
            ' moves to the next row.
            ConvertXmlToString(strFileName)
        Next

    End Sub

End Class
