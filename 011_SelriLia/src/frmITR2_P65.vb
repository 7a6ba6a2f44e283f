' Fills the ITR2 form's personal-information and filing-status controls from an imported XML
' return, and builds a Word copy of the return from a template. It also links each foreign-asset
' grid's Enter and Leave events to the routines that enlarge and shrink it, and copies the total
' allowable deduction into the Chapter VI-A box. ImportPartA_GEN1 finds one root element by XPath,
' walks its children by nesting depth, removes the prefix strVar from each element name and writes
' each recognised value straight into a control. WordPrint copies a template chosen by assessment
' year to a file named after the PAN and opens it in Word. It sets find options on the selection,
' calls a fixed chain of PopulateWord routines, saves, and sends any runtime error to ClsError.
Imports System.IO
Imports System.Xml
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

Partial Public Class frmITR2

    ''' <summary>
    ''' Reads the general Part A section of an XML return into the form, handling only PersonalInfo
    ''' and FilingStatus children of the root and ignoring any other element. Controls whose
    ''' elements are absent keep their current values. The whole import touches controls only and
    ''' returns nothing.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, _
                                          ByVal strVar As String, _
                                          ByVal RootNodeName As String, _
                                          ByRef nsmgr As XmlNamespaceManager)

        Dim xnode As XmlNode
        Dim xNodeRoot As XmlNode
        Dim intindex As Integer

        Dim StrListItem As String

        ' The XPath is "//" plus the prefix plus the root name, so strVar "x:" and RootNodeName
        ' "PartA_GEN1" give "//x:PartA_GEN1". That finds the first such element anywhere in the
        ' document, and nsmgr must map the prefix for the query to resolve.
        xNodeRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' With no matching root the method returns at once and the form is left exactly as it was.
        If xNodeRoot Is Nothing Then
            Exit Sub
        End If

        If xNodeRoot.HasChildNodes Then
            For intindex = 0 To xNodeRoot.ChildNodes.Count - 1
                xnode = xNodeRoot.ChildNodes(intindex)

                If xnode Is Nothing = False Then


                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one, so matching is against the bare local name such as "PersonalInfo".
                    Select Case xnode.Name.Replace(strVar, "")
                        Case "PersonalInfo"
                            If xnode.HasChildNodes Then
                                ' Each child of PersonalInfo is checked by name, so the order of
                                ' elements in the XML does not matter. A repeated element
                                ' overwrites its control with the later value.
                                For intChildIndex As Integer = 0 To xnode.ChildNodes.Count - 1
                                    Dim xNodeChild As XmlNode
                                    xNodeChild = xnode.ChildNodes(intChildIndex)
                                    If xNodeChild Is Nothing = False Then
                                        Select Case xNodeChild.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                If xNodeChild.HasChildNodes Then
                                                    For intInnerChildIndex As Integer = 0 To xNodeChild.ChildNodes.Count - 1
                                                        ' AssesseeName holds up to three parts, each routed
                                                        ' to its own name text box.
                                                        Select Case xNodeChild.ChildNodes(intInnerChildIndex).Name.Replace(strVar, "")
                                                            Case "FirstName"
                                                                txtFirstName.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                            Case "MiddleName"
                                                                txtMiddleName.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                            Case "SurNameOrOrgName"
                                                                txtLastName.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = xNodeChild.InnerText
                                            Case "Address"
                                                If xNodeChild.HasChildNodes Then
                                                    For intInnerChildIndex As Integer = 0 To xNodeChild.ChildNodes.Count - 1
                                                        ' Address children map one-to-one onto address,
                                                        ' city, PIN, contact and e-mail controls. State and
                                                        ' country arrive as codes and are turned into
                                                        ' display names first.
                                                        If xNodeChild.ChildNodes(intInnerChildIndex) Is Nothing = False Then
                                                            Select Case xNodeChild.ChildNodes(intInnerChildIndex).Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "StateCode"
                                                                    ' DecodeState and GetCountryName turn the stored
                                                                    ' codes into the names the combo boxes show, and
                                                                    ' their result is assigned as the combo text.
                                                                    cboState.Text = DecodeState(xNodeChild.ChildNodes(intInnerChildIndex).InnerText)
                                                                Case "CountryCode"
                                                                    cboCountry.Text = GetCountryName(xNodeChild.ChildNodes(intInnerChildIndex).InnerText)
                                                                Case "PinCode"
                                                                    txtPIN.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "Phone"
                                                                    If xNodeChild.ChildNodes(intInnerChildIndex).HasChildNodes Then
                                                                        ' Phone is one level deeper than the other address
                                                                        ' fields: its own children carry the STD code and
                                                                        ' the number, each copied to its own box.
                                                                        For intPhoneNoChildIdx As Integer = 0 To xNodeChild.ChildNodes(intInnerChildIndex).ChildNodes.Count - 1
                                                                            If xNodeChild.ChildNodes(intInnerChildIndex).ChildNodes(intPhoneNoChildIdx) Is Nothing = False Then
                                                                                Select Case xNodeChild.ChildNodes(intInnerChildIndex).ChildNodes(intPhoneNoChildIdx).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = xNodeChild.ChildNodes(intInnerChildIndex).ChildNodes(intPhoneNoChildIdx).InnerText
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = xNodeChild.ChildNodes(intInnerChildIndex).ChildNodes(intPhoneNoChildIdx).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next intPhoneNoChildIdx

                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DOB"
                                                ' CDate parses the XML date using the current
                                                ' culture, and Format rewrites it for the mask, so
                                                ' "2016-07-31" becomes "31/07/2016". Text that
                                                ' cannot be parsed raises an exception out of this
                                                ' method, because it has no handler.
                                                mskDOB.Text = Format(CDate(xNodeChild.InnerText), "dd/MM/yyyy")
                                            Case "EmployerCategory"
                                                ' Codes are turned into combo entries: GOV gives
                                                ' "Government", OTH gives "Others", and PSU or NA
                                                ' pass through unchanged. For any other code
                                                ' StrListItem keeps whatever it held before, which
                                                ' is Nothing unless an earlier EmployerCategory in
                                                ' this call set it.
                                                Select Case xNodeChild.InnerText
                                                    Case "GOV"
                                                        StrListItem = "Government"
                                                    Case "OTH"
                                                        StrListItem = "Others"
                                                    Case "PSU", "NA"
                                                        StrListItem = xNodeChild.InnerText
                                                End Select
                                                cboEmployerCategory.Text = StrListItem
                                            Case "Gender"
                                                ' Only "M" and "F" are recognised; any other value
                                                ' leaves the gender combo unchanged.
                                                If xNodeChild.InnerText = "M" Then
                                                    cboSex.Text = "Male"
                                                ElseIf xNodeChild.InnerText = "F" Then
                                                    cboSex.Text = "Female"
                                                End If
                                            Case "Status"
                                                ' Status is two-way: "I" shows Individual and every
                                                ' other value, empty included, shows HUF.
                                                If xNodeChild.InnerText = "I" Then
                                                    cboStatus.Text = "Individual"
                                                Else
                                                    cboStatus.Text = "HUF"
                                                End If
                                            Case "AadhaarCardFlg"
                                                ' The Aadhaar flag is copied as raw text, so the
                                                ' combo must carry the same codes the XML uses.
                                                cboAadhar.Text = xNodeChild.InnerText
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = xNodeChild.InnerText
                                            Case "PassportNo"
                                                txtPassport.Text = xNodeChild.InnerText
                                        End Select
                                    End If
                                Next intChildIndex
                            End If
                        Case "FilingStatus"
                            If xnode.HasChildNodes Then
                                For intChildIndex As Integer = 0 To xnode.ChildNodes.Count - 1
                                    Dim xNodeChild As XmlNode
                                    xNodeChild = xnode.ChildNodes(intChildIndex)
                                    If xNodeChild Is Nothing = False Then
                                        Select Case xNodeChild.Name.Replace(strVar, "")
                                            ' FilingStatus children fill the designation, return
                                            ' section, notice, receipt, residential status,
                                            ' representative and civil-code controls.
                                            Case "DesigOfficerWardorCircle"
                                                txtAssDesignation.Text = xNodeChild.InnerText
                                            Case "ReturnFileSec"
                                                ' The return section is matched on the first two
                                                ' characters of each combo item. The loop does not
                                                ' stop at a match, so the last item whose prefix
                                                ' matches wins. Text "11" selects an item that
                                                ' starts with "11".
                                                For ctr As Integer = 0 To cboReturnCode.Items.Count - 1
                                                    If xNodeChild.InnerText.StartsWith(cboReturnCode.Items(ctr).ToString.Substring(0, 2)) Then
                                                        cboReturnCode.Text = cboReturnCode.Items(ctr).ToString
                                                    End If
                                                Next
                                            Case "NoticeNo"
                                                txtNoticeNo.Text = xNodeChild.InnerText
                                            Case "NoticeDate"
                                                ' NoticeDate is copied unformatted, while
                                                ' NoticeDateUnderSec below is reformatted. Both
                                                ' write mskNoticeDate, so whichever element comes
                                                ' later in the XML decides the final text.
                                                mskNoticeDate.Text = xNodeChild.InnerText
                                            Case "ReturnType"
                                                ' Only "O" and "R" are mapped; any other return type
                                                ' leaves the combo as it was.
                                                If xNodeChild.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf xNodeChild.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = xNodeChild.InnerText
                                            Case "OrigRetFiledDate"
                                                mskRetDate.Text = Format(CDate(xNodeChild.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                Dim StrResStatus As String
                                                ' Residential codes become combo text; NOR shows as
                                                ' "R-NOR", and any unknown or empty code falls back
                                                ' to "Resident".
                                                Select Case xNodeChild.InnerText
                                                    Case "RES"
                                                        StrResStatus = "Resident"
                                                    Case "NRI"
                                                        StrResStatus = "Non-Resident"
                                                    Case "NOR"
                                                        StrResStatus = "R-NOR"
                                                    Case Else
                                                        StrResStatus = "Resident"
                                                End Select
                                                cboResStatus.Text = StrResStatus
                                            Case "AsseseeRepFlg"
                                                ' Only "Y" selects the Yes option; any other value,
                                                ' empty included, selects No.
                                                If xNodeChild.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' The representative's name, address and PAN come
                                                ' from child elements, and the PAN goes into a
                                                ' masked box.
                                                If xNodeChild.HasChildNodes Then
                                                    For intInnerChildIndex As Integer = 0 To xNodeChild.ChildNodes.Count - 1
                                                        If xNodeChild.ChildNodes(intInnerChildIndex) Is Nothing = False Then
                                                            Select Case xNodeChild.ChildNodes(intInnerChildIndex).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText
                                                                Case "RepPAN"
                                                                    mskReprPAN.Text = xNodeChild.ChildNodes(intInnerChildIndex).InnerText

                                                            End Select
                                                        End If
                                                    Next intInnerChildIndex
                                                End If
                                            Case "PortugeseCC5A"
                                                ' Portuguese civil code: "Y" and "N" map to Yes and
                                                ' No, and anything else leaves the combo untouched.
                                                If xNodeChild.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                ElseIf xNodeChild.InnerText = "N" Then
                                                    cboCivilCode.Text = "No"
                                                End If
                                            Case "NoticeDateUnderSec"
                                                mskNoticeDate.Text = Format(CDate(xNodeChild.InnerText), "dd/MM/yyyy")
                                        End Select
                                    End If
                                Next intChildIndex
                            End If
                    End Select

                End If
            Next intindex

        End If
    End Sub

    ''' <summary>
    ''' Empty click handler: clicks on this grid trigger no action in this file.
    ''' </summary>
    Private Sub sprSchBA_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSchBA.CellClick

    End Sub

    Private Sub PicUploadReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click

        ' Upload starts with a login that uses the PAN and date of birth as currently shown on the
        ' form, plus the stored e-filing password in strefilingPwd.
        Call DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)

    End Sub

    ''' <summary>
    ''' Each foreign-asset grid has a Leave/Enter pair. MaximiseSpread enlarges a grid while it has
    ''' focus, and MinimisedSprad shrinks it again when focus moves away.
    ''' </summary>
    Private Sub sprSchITR2FAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Leave
        Call MinimisedSprad(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Enter
        Call MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprITR2SchFAB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Enter
        Call MaximiseSpread(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Leave
        Call MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Enter
        Call MaximiseSpread(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Leave
        Call MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Enter
        Call MaximiseSpread(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Leave
        Call MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Enter
        Call MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Leave
        Call MinimisedSprad(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAG_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Enter
        Call MaximiseSpread(sprITR2SchFAG)
    End Sub

    Private Sub sprITR2SchFAG_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Leave
        Call MinimisedSprad(sprITR2SchFAG)
    End Sub

    ''' <summary>
    ''' Empty click handlers for the TR schedule and capital-gains deduction grids.
    ''' </summary>
    Private Sub sprITR2SchdTR_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprITR2SchdTR.CellClick
    End Sub

    Private Sub sprCGDeduct_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCGDeduct.CellClick

    End Sub

    Private Sub txtTotalDeductionAllowable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged
        ' Each edit to the total allowable deduction copies its text into the Chapter VI-A box, as
        ' text only, with no parsing or checking.
        txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
    End Sub

    ''' <summary>
    ''' Builds a Word version of the return for the current PAN and leaves it open and visible in
    ''' Word. Returns early with a message if the PAN box is empty.
    ''' </summary>
    Private Sub WordPrint()

        ' Any runtime error from here on jumps to PrintErr, which logs and reports it before
        ' cleaning up.
        On Error GoTo PrintErr

        '---------------------------------------------
        If txtPAN.Text = "" Then
            ' The PAN is required because it names the output file.
            MsgBox("Enter PAN after that click here.")
            Exit Sub
        End If

        '---------------------------------------------
        Dim ObjWord As Word.Application

        ' The wait cursor is set back to the default at PrintExit.
        Me.Cursor = Cursors.WaitCursor
        Dim DocFileName As Object
        Dim SourceDocFileName As Object

        '------------------------------------------
        If strAY < "2016-17" Then
            ' Assessment years are compared as strings, which works because they share the fixed
            ' "yyyy-yy" form: "2015-16" sorts before "2016-17" and gets the ITR2-15 template, and
            ' "2016-17" or later gets ITR2-16.
            SourceDocFileName = Application.StartupPath & "\Report\ITR2-15"
        Else
            SourceDocFileName = Application.StartupPath & "\Report\ITR2-16"
        End If
        ' The output goes to ITRWord\<PAN>.docx under the start-up folder. Any earlier copy is
        ' deleted first because File.Copy without an overwrite flag throws when the target exists.
        DocFileName = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"

        If File.Exists(DocFileName) Then
            ' If that file is still open in Word, the delete fails with an in-use error, which
            ' PrintErr handles separately.
            File.Delete(DocFileName)
        End If
        'Copy Blank ITR Word Doc & Rename with PAN
        File.Copy(SourceDocFileName, DocFileName)

        'Create Application & Open ITR Word Doc
        ObjWord = New Word.Application
        ' The copy is opened editable and visible, and stored in ITRDoc, which is read again after
        ' the fill routines to save and display it.
        ITRDoc = ObjWord.Documents.Open(DocFileName, ReadOnly:=False, Visible:=True)
        ITRDoc.Activate()

        '-------Start PartA Populating
        With ObjWord.ActiveWindow.Selection.Find
            ' These find settings are set once on the active selection before any fill routine
            ' runs. Formatting is cleared so matching is by text alone, the search goes forward,
            ' and wdFindContinue wraps from the current position so the whole document is covered.
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindContinue

        End With
        '------------Fill the Personal Information
        Call PopulateWordPI()
        '------------Fill the Bank Schedule
        Call PopulateWordBankSchedule()
        '------------Fill the TDS
        Call PopulateWordTDS()
        '------------Fill the Other Sources Schedule
        Call PopulateWordOS()
        '------------Fill the Schedule 5A
        Call PopulateWord5A()
        '------------Fill the Schedule EI
        Call PopulateWordEI()
        '------------Fill the Schedule SPI
        Call PopulateWordSPI()
        '------------Fill the Schedule SI
        Call PopulateWordSI()
        '------------Fill the Schedule 80GA
        Call PopulateWord80GA()
        '------------Fill the Schedule 80GB
        Call PopulateWord80GB()
        '------------Fill the Schedule 80GC
        Call PopulateWord80GC()
        '------------Fill the Schedule 80GD
        Call PopulateWord80GD()
        '-----Fill the Losses Schedule
        Call PopulateWordLossese()
        '------------Fill the Schedule VIA
        Call PopulateWordVIA()
        '------------Fill the Schedule HP
        Call PopulateWordSchHP()
        '------------Fill the Schedule Salary
        Call PopulateWordSalary()
        '-------------Fill the Schedule FA
        Call PopulateWordFA()
        '----------Fill the Schedule TR-PTR
        Call PopulateWordTRPTR()
        '------------Fill the Schedule FSI
        Call PopulateWordFSI()
        '--------------Fill the Schedule CG
        Call PopulateWordCG()
        '----------------------------

        ITRDoc.Save()

        ' After saving, the selection moves to the first section and the document map is opened,
        ' so the user starts at the top of the filled return.
        ITRDoc.ActiveWindow.Selection.GoTo(What:=Word.WdGoToItem.wdGoToSection, Which:=Word.WdGoToDirection.wdGoToFirst)
        ObjWord.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True

        ObjWord.Activate()

' PrintExit is reached both on normal completion and via Resume after an error. ObjWord is still
' Nothing if the failure came before Word was started, so the show-and-activate step is skipped in
' that case.
PrintExit:
        If ObjWord IsNot Nothing Then
            ObjWord.Visible = True
            ITRDoc.ActiveWindow.DocumentMap = True
            ObjWord.Activate()
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

PrintErr:
        Dim StrModule As String
        ' This module label is what ClsError records with the logged error.
        StrModule = "frmITR2 - PicPreview_Click"
        Call ClsError.LogError(StrModule)
        Call ClsError.ReportErrors()
        ' An in-use error, typically from a locked output file, returns straight after reporting,
        ' without passing through PrintExit.
        If Err.Description.Contains("because it is being used by another process.") = True Then
            Exit Sub
        End If
        ' Resume clears the error and continues at PrintExit, which shows Word if it was created
        ' and restores the cursor.
        Resume PrintExit


    End Sub

End Class
