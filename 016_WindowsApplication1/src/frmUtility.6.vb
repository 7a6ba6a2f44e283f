' Automates a browser session on the tax e-filing portal from data held in other forms of the
' program. Helpers copy values from frmQuickLinks, frmDitProfile and the first row of
' BriteRexMain.dtAssessee into named page fields by id or name, turning combo indexes and state
' names into the option values the page expects. btnUpdate_Click reads the other way: it scrapes
' refund rows from page tables into the row intY of frmReportRefundRegister's sheet. The flags
' blnRegPan, blnForm10E and blnCheckRefundLoop choose which page is being filled and whether the
' form closes after scraping.
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Partial Public Class frmUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a one-letter status code to a two-digit code string, for example "C" gives "31" and "G"
    ''' gives "51". Matching is exact and case-sensitive, so "c" matches nothing. Any code not
    ''' listed falls out of the Select and the function returns Nothing.
    ''' </summary>
    Private Function GetStatusValue(ByVal strStatus As String) As String
        Select Case strStatus
            Case "P"
                Return "11"
            Case "H"
                Return "12"
            Case "C"
                Return "31"
            Case "B"
                Return "32"
            Case "F"
                Return "34"
            Case "L"
                Return "33"
            Case "T"
                Return "35"
            Case "A"
                Return "36"
            Case "J"
                Return "37"
            Case "G"
                Return "51"
        End Select
    End Function

    ''' <summary>
    ''' Sends the portal's logout request with the current session id in strID before closing the
    ''' form. If the close ran first, the WebBrowser1 that issues the request would be torn down
    ''' with the form.
    ''' </summary>
    Public Sub lblClose_Click(sender As Object, e As System.EventArgs) Handles lblClose.Click

        WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html?ID=" + strID)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sends a page's request for a new window into frmWebbrowser instead of a separate browser.
    ''' Handing that form's ActiveX instance back through ppDisp makes the popup load inside its
    ''' control, and the form is then shown maximized. No Handles clause is present, so this runs
    ''' only if it is attached to the ActiveX NewWindow2 event somewhere.
    ''' </summary>
    Private Sub WebBrowser_ActiveX_NewWindow2(ByRef ppDisp As Object, ByRef Cancel As Boolean)
        ppDisp = frmWebbrowser.WebBrowser1.ActiveXInstance
        frmWebbrowser.Visible = True
        frmWebbrowser.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        ' The progress text set here is always replaced by one of the two branches below.
        Me.Label1.Text = "Page load Progress " + e.CurrentProgress.ToString() + " / " + e.MaximumProgress.ToString()
        ' Once progress reaches its maximum the label is cleared. At any other point it shows the
        ' fixed text instead of the counts.
        If e.CurrentProgress = e.MaximumProgress Then
            Me.Label1.Text = ""
        Else
            Me.Label1.Text = "Page DownLoaded"
        End If
    End Sub


    ''' <summary>
    ''' Fills the primary security question and answer from frmQuickLinks. Combo indexes 1 to 15 are
    ''' mapped by hand to the page's option values, which follow a different order (index 1 sets 15,
    ''' index 9 sets 1). An index of 0, or -1 when nothing is selected, matches no branch, so the
    ''' question select is left as the page had it while the answer is still written.
    ''' </summary>
    Private Sub GetPrimaryQA()
        Dim objElement3 As HtmlElement
        ' Found through Document.All by the field's name or id. The answer field below is looked
        ' up by id only.
        objElement3 = WebBrowser1.Document.All("userProfile.userMiscDetails.secretQuestionPri")
        If frmQuickLinks.cboq1.SelectedIndex = 1 Then
            objElement3.SetAttribute("value", 15)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 2 Then
            objElement3.SetAttribute("value", 13)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 3 Then
            objElement3.SetAttribute("value", 14)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 4 Then
            objElement3.SetAttribute("value", 11)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 5 Then
            objElement3.SetAttribute("value", 12)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 6 Then
            objElement3.SetAttribute("value", 3)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 7 Then
            objElement3.SetAttribute("value", 2)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 8 Then
            objElement3.SetAttribute("value", 10)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 9 Then
            objElement3.SetAttribute("value", 1)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 10 Then
            objElement3.SetAttribute("value", 7)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 11 Then
            objElement3.SetAttribute("value", 6)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 12 Then
            objElement3.SetAttribute("value", 5)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 13 Then
            objElement3.SetAttribute("value", 4)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 14 Then
            objElement3.SetAttribute("value", 9)
        ElseIf frmQuickLinks.cboq1.SelectedIndex = 15 Then
            objElement3.SetAttribute("value", 8)
        End If

        ' Writing InnerText on the input element sets the text shown in the answer box.
        Me.WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.secretAnswerPri").InnerText = frmQuickLinks.txtAns1.Text
    End Sub

    ''' <summary>
    ''' Same mapping as GetPrimaryQA, applied to cboq2 and the secondary question and answer fields.
    ''' Changing one table without the other makes the two questions disagree with their combo
    ''' lists.
    ''' </summary>
    Private Sub GetSecondaryQA()
        Dim objElement3 As HtmlElement
        objElement3 = WebBrowser1.Document.All("userProfile.userMiscDetails.secretQuestionSec")
        If frmQuickLinks.cboq2.SelectedIndex = 1 Then
            objElement3.SetAttribute("value", 15)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 2 Then
            objElement3.SetAttribute("value", 13)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 3 Then
            objElement3.SetAttribute("value", 14)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 4 Then
            objElement3.SetAttribute("value", 11)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 5 Then
            objElement3.SetAttribute("value", 12)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 6 Then
            objElement3.SetAttribute("value", 3)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 7 Then
            objElement3.SetAttribute("value", 2)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 8 Then
            objElement3.SetAttribute("value", 10)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 9 Then
            objElement3.SetAttribute("value", 1)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 10 Then
            objElement3.SetAttribute("value", 7)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 11 Then
            objElement3.SetAttribute("value", 6)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 12 Then
            objElement3.SetAttribute("value", 5)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 13 Then
            objElement3.SetAttribute("value", 4)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 14 Then
            objElement3.SetAttribute("value", 9)
        ElseIf frmQuickLinks.cboq2.SelectedIndex = 15 Then
            objElement3.SetAttribute("value", 8)
        End If

        Me.WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.secretAnswerSec").InnerText = frmQuickLinks.txtAns2.Text
    End Sub

    ''' <summary>
    ''' Sets the state select on whichever page is open. blnRegPan picks the registration address
    ''' field and blnForm10E picks the Form 10E address field. One of the two flags must be set
    ''' before the call, or objElement5 stays Nothing when the value is assigned.
    ''' </summary>
    Private Sub GetState()
        Dim objElement5 As HtmlElement
        If blnRegPan Then
            objElement5 = WebBrowser1.Document.All("userAddressDtls.userAddress.state")
        ElseIf blnForm10E Then
            objElement5 = WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.state")
        End If

        ' Each branch compares the PAState text of the first assessee row exactly, including its
        ' spelling and case, with a fixed state name. For example "Delhi" sets option 9 and
        ' "Telangana" sets 36. A name with any other spelling matches nothing and leaves the
        ' select unchanged. The table must hold at least one row.
        If BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Andmaan And Nicobar Island" Then
            objElement5.SetAttribute("value", 1)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Andhra Pradesh" Then
            objElement5.SetAttribute("value", 2)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Arunachal Pradesh" Then
            objElement5.SetAttribute("value", 3)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Assam" Then
            objElement5.SetAttribute("value", 4)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Bihar" Then
            objElement5.SetAttribute("value", 5)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Chandigarh" Then
            objElement5.SetAttribute("value", 6)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Dadra And Nagar Haveli" Then
            objElement5.SetAttribute("value", 7)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Daman And Diu" Then
            objElement5.SetAttribute("value", 8)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Delhi" Then
            objElement5.SetAttribute("value", 9)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Goa" Then
            objElement5.SetAttribute("value", 10)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Gujarat" Then
            objElement5.SetAttribute("value", 11)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Haryana" Then
            objElement5.SetAttribute("value", 12)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Himachal Pradesh" Then
            objElement5.SetAttribute("value", 13)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Jammu and Kashmir" Then
            objElement5.SetAttribute("value", 14)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Karnataka" Then
            objElement5.SetAttribute("value", 15)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Kerala" Then
            objElement5.SetAttribute("value", 16)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Lakshwadeep" Then
            objElement5.SetAttribute("value", 17)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Madhya Pradesh" Then
            objElement5.SetAttribute("value", 18)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Maharashtra" Then
            objElement5.SetAttribute("value", 19)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Manipur" Then
            objElement5.SetAttribute("value", 20)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Meghalaya" Then
            objElement5.SetAttribute("value", 21)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Mizoram" Then
            objElement5.SetAttribute("value", 22)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Nagaland" Then
            objElement5.SetAttribute("value", 23)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Odisha" Then
            objElement5.SetAttribute("value", 24)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Pondicherry" Then
            objElement5.SetAttribute("value", 25)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Punjab" Then
            objElement5.SetAttribute("value", 26)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Rajasthan" Then
            objElement5.SetAttribute("value", 27)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Sikkim" Then
            objElement5.SetAttribute("value", 28)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "TamilNadu" Then
            objElement5.SetAttribute("value", 29)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Tripura" Then
            objElement5.SetAttribute("value", 30)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Uttar Pradesh" Then
            objElement5.SetAttribute("value", 31)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "West Bengal" Then
            objElement5.SetAttribute("value", 32)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Chhatisgarh" Then
            objElement5.SetAttribute("value", 33)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Uttarachal" Then
            objElement5.SetAttribute("value", 34)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Jharkhand" Then
            objElement5.SetAttribute("value", 35)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "Telangana" Then
            objElement5.SetAttribute("value", 36)

        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString = "State outside India" Then
            ' This entry falls outside the 1 to 36 run used by the Indian states above.
            objElement5.SetAttribute("value", 99)
        End If


    End Sub

    ''' <summary>
    ''' Copies refund details from the tables on the loaded page into row intY of the refund
    ''' register sheet. When the form is not driven by the refund loop, it then closes.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click
        Dim objElement1 As HtmlElementCollection
        Dim objElement2 As HtmlElement
        Dim objElement3 As HtmlElement
        Dim objElement4 As HtmlElement

        ' When the refund loop is not running, the target row is whatever row the user has
        ' selected in the register. When it is running, intY is left as the loop set it.
        If blnCheckRefundLoop = False Then
            intY = frmReportRefundRegister.sprTaxRefundRegister_Sheet1.ActiveRowIndex

        End If

        If WebBrowser1.Document.GetElementsByTagName("Table").Count > 0 Then
            ' Goes on only if a second table, at index 1, exists. The scan below still walks every
            ' table, including the first.
            If WebBrowser1.Document.GetElementsByTagName("Table")(1) Is Nothing = False Then
                objElement1 = WebBrowser1.Document.GetElementsByTagName("Table")
                For Each objElement2 In objElement1
                    ' Three nested loops go from each table to every descendant and then to each
                    ' of that descendant's descendants. Because All is recursive, the same row can
                    ' be reached more than once.
                    For Each objElement3 In objElement2.All
                        For Each objElement4 In objElement3.All
                            ' Skips any block whose text contains the "Mode of Payment" column
                            ' heading, so header cells are not copied as data.
                            If objElement3.InnerText.Contains("Mode of Payment") = False Then
                                ' Any element with at least five children is treated as a data
                                ' row: children 0 to 3 fill columns 8 to 11, and child 4 fills
                                ' column 12. All matches write to the same row intY, so the last
                                ' qualifying element on the page decides the values left in the
                                ' sheet.
                                If objElement4.Children.Count >= 5 Then

                                    frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intY, 8).Text = objElement4.Children(0).InnerText
                                    frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intY, 9).Text = objElement4.Children(1).InnerText
                                    frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intY, 10).Text = objElement4.Children(2).InnerText
                                    frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intY, 11).Text = objElement4.Children(3).InnerText

                                    ' Column 12 is written only when the text parses as a date,
                                    ' and it is then reformatted to the system short date. Text
                                    ' that does not parse leaves the cell with its earlier value.
                                    If IsDate(objElement4.Children(4).InnerText) Then
                                        frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intY, 12).Text = FormatDateTime(CDate(objElement4.Children(4).InnerText), DateFormat.ShortDate)

                                    End If


                                End If
                            End If
                        Next
                    Next
                Next


            End If

        End If

        ' During the refund loop the form stays open so the loop can load the next record into the
        ' same browser.
        If blnCheckRefundLoop Then

        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnPANDOB_Click(sender As System.Object, e As System.EventArgs) Handles btnPANDOB.Click

    End Sub

    ''' <summary>
    ''' Fills the contact, address and bank account page from the values typed into frmDitProfile.
    ''' It ticks two radio buttons first, then writes the text fields and select indexes by element
    ''' id. Every id used must be present on the loaded page.
    ''' </summary>
    Private Sub FillProfile()
        Dim objElement1 As HtmlElementCollection
        Dim objElement2 As HtmlElement
        Dim intR As Int16

        objElement1 = WebBrowser1.Document.GetElementsByTagName("input")
        ' Scans the inputs for two radio options, NRI flag "N" and Indian bank account flag "Y",
        ' and checks each one. The counter stops the scan once both have been ticked. With
        ' duplicates, the first two matches found end it.
        For Each objElement2 In objElement1
            If intR >= 2 Then
                Exit For
            End If
            If objElement2.GetAttribute("name") = "contact.nriFlag" And objElement2.GetAttribute("value") = "N" Then
                objElement2.SetAttribute("checked", "true")
                intR = intR + 1
            ElseIf objElement2.GetAttribute("name") = "refundDetail.indBankAccFlag" And objElement2.GetAttribute("value") = "Y" Then
                objElement2.SetAttribute("checked", "true")
                intR = intR + 1
            End If
        Next

        Me.WebBrowser1.Document.GetElementById("contactMobNo").InnerText = frmDitProfile.txtMobPri.Text
        ' The page's select index is the combo index plus one, so combo index 0 selects page
        ' option 1. A combo with nothing selected (-1) selects option 0.
        Me.WebBrowser1.Document.GetElementById("AuthUpdateAddressDetailsAction_contact_mobNumBlgsTo").SetAttribute("selectedIndex", frmDitProfile.cboMobPri.SelectedIndex + 1)
        Me.WebBrowser1.Document.GetElementById("altMobileNo").InnerText = frmDitProfile.txtMobSec.Text
        Me.WebBrowser1.Document.GetElementById("AuthUpdateAddressDetailsAction_contact_secMobNumBlgsTo").SetAttribute("selectedIndex", frmDitProfile.cboMobSec.SelectedIndex + 1)
        Me.WebBrowser1.Document.GetElementById("emailId").InnerText = frmDitProfile.txteMailPri.Text
        Me.WebBrowser1.Document.GetElementById("AuthUpdateAddressDetailsAction_contact_emailIdBlgsTo").SetAttribute("selectedIndex", frmDitProfile.cboeMailPri.SelectedIndex + 1)
        Me.WebBrowser1.Document.GetElementById("secondaryEmailId").InnerText = frmDitProfile.txteMailSec.Text
        Me.WebBrowser1.Document.GetElementById("AuthUpdateAddressDetailsAction_contact_secEmailIdBlgsTo").SetAttribute("selectedIndex", frmDitProfile.cboeMailSec.SelectedIndex + 1)

        ' The country select is always forced to a fixed option index, whatever the profile holds.
        Me.WebBrowser1.Document.GetElementById("cur_country").SetAttribute("selectedIndex", 103)

        Me.WebBrowser1.Document.GetElementById("pinCode").InnerText = frmDitProfile.txtPin.Text
        ' Setting InnerText does not fire the page's change handler, so onchange is raised by hand
        ' to let the page run its own logic for the new PIN code.
        Me.WebBrowser1.Document.GetElementById("pinCode").RaiseEvent("onchange")
        Me.WebBrowser1.Document.GetElementById("locality").InnerText = frmDitProfile.txtArea.Text
        Me.WebBrowser1.Document.GetElementById("streetName").InnerText = frmDitProfile.txtRoad.Text
        Me.WebBrowser1.Document.GetElementById("doorNumber").InnerText = frmDitProfile.txtFlatDoor.Text
        Me.WebBrowser1.Document.GetElementById("bankAccountNo").InnerText = frmDitProfile.txtAccount.Text
        Me.WebBrowser1.Document.GetElementById("accHolderName").InnerText = frmDitProfile.txtAccHolder.Text
        ' Account types whose text starts with "C" select option 2, and every other text, empty
        ' included, selects option 1.
        If frmDitProfile.cboAccountType.Text.StartsWith("C") Then
            Me.WebBrowser1.Document.GetElementById("accountTypeRes").SetAttribute("selectedIndex", 2)
        Else
            Me.WebBrowser1.Document.GetElementById("accountTypeRes").SetAttribute("selectedIndex", 1)

        End If
        ' The alternate mobile field was filled from txtMobSec above, and this line overwrites it
        ' with txtLinkMob, so the linked mobile is the value left on the page.
        Me.WebBrowser1.Document.GetElementById("altMobileNo").InnerText = frmDitProfile.txtLinkMob.Text
        Me.WebBrowser1.Document.GetElementById("ifscCode").InnerText = frmDitProfile.txtIFS.Text
        Me.WebBrowser1.Document.GetElementById("bankName").InnerText = frmDitProfile.cboBank.Text
        Me.WebBrowser1.Document.GetElementById("bankBranch").InnerText = frmDitProfile.cboBranch.Text
        ' The city select is set to its first option after index 0, not to a value taken from the
        ' profile.
        Me.WebBrowser1.Document.GetElementById("city").SetAttribute("selectedIndex", "1")

    End Sub

End Class
