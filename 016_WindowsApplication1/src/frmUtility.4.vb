' Copies taxpayer profile details from the income-tax e-filing profile page shown in WebBrowser1
' into the text boxes of frmAssesseeDetails, then closes this form. It also merges one return
' record, held as a list of strings, into the return-details sheet on frmAssesseeIndex. It either
' updates the row with the same key or appends a new row. Both methods write straight into the
' default instances of those other forms. UpdateAssessee reads the page only once its URL is the
' profile page.
Option Strict Off
Option Explicit On


Imports BriteRex
Imports Newtonsoft.Json
Imports RestSharp
Imports System.Drawing.Printing
Imports MySqlX.XDevAPI
Imports Microsoft.Office.Interop
Imports Syncfusion.Pdf.Parsing
Imports Microsoft.Office.Interop.Excel
Imports excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class frmUtility
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies fields only when the browser is on the profile page, but the form closes in every
    ''' case.
    ''' </summary>
    Private Sub UpdateAssessee()
        If WebBrowser1.Url.ToString.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/myProfile.html") = True Then
            Dim skp As Integer = 1
            Dim fullname As String = ""
            ' Profile values are picked out by their position among all td cells on the page, not
            ' by any label.
            Dim elems As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("td")

            ' Chooses the branch by the fourth character of the PAN on the form: "P" takes the
            ' name-splitting branch, any other value takes the single last-name branch.
            If UCase(Mid(frmAssesseeDetails.txtPAN.Text, 4, 1)) = "P" Then
                For Each el As HtmlElement In elems
                    ' The counter stops rising once it passes 10, so every td element after that
                    ' is skipped.
                    If Not skp > 10 Then
                        ' Only even counter values are used. Because skp starts at 1 here, skp 2,
                        ' 4, 6 and 8 land on the 2nd, 4th, 6th and 8th cells, which fill PAN,
                        ' name, date of birth and sex.
                        If skp Mod 2 = 0 Then
                            If skp / 2 = 1 Then
                                frmAssesseeDetails.txtPAN.Text = Trim(el.InnerText)
                            End If

                            If skp / 2 = 2 Then
                                fullname = Trim(el.InnerText)
                                ' The name is split on spaces. "A B C" gives first A, middle B and
                                ' last C, and "A B" gives first A and last B. A single word sets
                                ' only the first name, and any words past the third are dropped.
                                frmAssesseeDetails.txtFirstName.Text = fullname.Split(" ")(0)
                                If fullname.Split(" ").Length > 2 Then
                                    frmAssesseeDetails.txtMiddleName.Text = fullname.Split(" ")(1)
                                    frmAssesseeDetails.txtLastName.Text = fullname.Split(" ")(2)
                                ElseIf fullname.Split(" ").Length = 2 Then
                                    frmAssesseeDetails.txtLastName.Text = fullname.Split(" ")(1)
                                End If
                            End If

                            If skp / 2 = 3 Then
                                frmAssesseeDetails.txtDOB.Text = Trim(el.InnerText)
                            End If

                            If skp / 2 = 4 Then
                                ' Only exact "Female" or "Male" changes the combo, so any other
                                ' text leaves its selection as it was.
                                If Trim(el.InnerText) = "Female" Then
                                    frmAssesseeDetails.cboSex.SelectedIndex = 1
                                ElseIf Trim(el.InnerText) = "Male" Then
                                    frmAssesseeDetails.cboSex.SelectedIndex = 0
                                End If
                            End If
                        End If
                        skp = skp + 1
                    End If
                Next
            Else
                ' Starting at 0 instead of 1 moves each lookup one cell later: skp 2 reads the 3rd
                ' td, so PAN, last name, date of birth and sex come from the 3rd, 5th, 7th and 9th
                ' cells.
                skp = 0
                For Each el As HtmlElement In elems
                    If Not skp > 10 Then
                        If skp Mod 2 = 0 Then
                            If skp / 2 = 1 Then
                                frmAssesseeDetails.txtPAN.Text = Trim(el.InnerText)
                            End If

                            If skp / 2 = 2 Then
                                frmAssesseeDetails.txtLastName.Text = Trim(el.InnerText)
                            End If

                            If skp / 2 = 3 Then
                                frmAssesseeDetails.txtDOB.Text = Trim(el.InnerText)
                            End If

                            If skp / 2 = 4 Then
                                If Trim(el.InnerText) = "Female" Then
                                    frmAssesseeDetails.cboSex.SelectedIndex = 1
                                ElseIf Trim(el.InnerText) = "Male" Then
                                    frmAssesseeDetails.cboSex.SelectedIndex = 0
                                End If
                            End If
                        End If
                        skp = skp + 1
                    End If
                Next
            End If

            Dim el1 As HtmlElement = WebBrowser1.Document.GetElementById("doorNumber")
            ' Each address and contact field is copied only when the element found by id also has
            ' the expected name attribute.
            If el1.GetAttribute("name") = "currentAddress.userAddress.doorNumber" Then
                frmAssesseeDetails.txtFlat.Text = el1.GetAttribute("value")
            End If

            Dim el2 As HtmlElement = WebBrowser1.Document.GetElementById("streetName")
            If el2.GetAttribute("name") = "currentAddress.userAddress.streetName" Then
                frmAssesseeDetails.txtRoad.Text = el2.GetAttribute("value")
            End If

            Dim el3 As HtmlElement = WebBrowser1.Document.GetElementById("locality")
            If el3.GetAttribute("name") = "currentAddress.userAddress.locality" Then
                frmAssesseeDetails.cboArea.Text = el3.GetAttribute("value")
            End If

            Dim el4 As HtmlElement = WebBrowser1.Document.GetElementById("city")
            If el4.GetAttribute("name") = "currentAddress.userAddress.city" Then
                frmAssesseeDetails.cboTown.Text = el4.GetAttribute("value")
            End If

            Dim el5 As HtmlElement = WebBrowser1.Document.GetElementById("pinCode")
            If el5.GetAttribute("name") = "currentAddress.userAddress.pinCode" Then
                frmAssesseeDetails.cboPin.Text = el5.GetAttribute("value")
            End If

            Dim el6 As HtmlElement = WebBrowser1.Document.GetElementById("UpdateCurrentAddress_disp_currentAddress_state")
            If el6.GetAttribute("name") = "disp.currentAddress.state" Then
                frmAssesseeDetails.cboState.Text = el6.GetAttribute("value")
            End If

            Dim el7 As HtmlElement = WebBrowser1.Document.GetElementById("mobileNo")
            If el7.GetAttribute("name") = "contact.mobileNo" Then
                frmAssesseeDetails.txtMobileNo.Text = el7.GetAttribute("value")
            End If

            Dim el8 As HtmlElement = WebBrowser1.Document.GetElementById("emailId")
            If el8.GetAttribute("name") = "contact.emailId" Then
                frmAssesseeDetails.txteMail.Text = el8.GetAttribute("value")
            End If
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Expects list to hold at least eight items, because indices 2 to 7 are read. Items 2 and 5
    ''' form the row key in columns 0 and 3.
    ''' </summary>
    Private Sub PopulateReturnDetails(ByVal list As List(Of String))
        Dim isexist As Boolean = False

        ' Scans only the non-empty rows, so on an empty sheet the loop does nothing and the record
        ' goes to the append step.
        For i As Integer = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            If Trim(list(2)) = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 0).Text And Trim(list(5)) = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 3).Text Then
                frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 0).Text = Trim(list(2))
                ' Column 1 takes item 4 and column 2 takes item 3, so the two are stored in the
                ' reverse of list order.
                frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 1).Text = Trim(list(4))
                frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 2).Text = Trim(list(3))
                frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 3).Text = Trim(list(5))
                frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 4).Text = Trim(list(6))
                frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 5).Text = Trim(list(7))
                isexist = True
                ' Only the first matching row is updated.
                Exit For
            End If
        Next

        ' A record with a blank item 2 is never appended, though it can still update a row whose
        ' column 0 is empty.
        If isexist = False And Not Trim(list(2)) = "" Then
            ' The new row goes at index NonEmptyRowCount. With 3 filled rows, j ends at 3 and
            ' RowCount grows by one to make room.
            Dim j As Integer = frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            j = j + 1
            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(j, 0).Text = Trim(list(2))
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(j, 1).Text = Trim(list(4))
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(j, 2).Text = Trim(list(3))
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(j, 3).Text = Trim(list(5))
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(j, 4).Text = Trim(list(6))
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(j, 5).Text = Trim(list(7))
        End If
    End Sub

End Class
