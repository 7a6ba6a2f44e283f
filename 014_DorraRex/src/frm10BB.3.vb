' Fills the frm10BB form's text boxes, combo boxes and spread cells from a saved file in one of
' two JSON layouts or an XML layout. Import22Json reads the text and, if it contains "Form10bb",
' hands the file to ImportJson, which reads a wrapper whose Form10bb property holds the fields;
' otherwise it deserializes a flat object with the same field names. Both JSON paths write dates
' as dd/MM/yyyy, pick Indian or foreign address fields by the resolved country text, and map flag
' letters to combo indexes. ImportXML dispatches root sections by name to LoadDeclaration and
' LoadAnnexture. Nothing is cleared first, so any field the file leaves out keeps its current
' value.
Imports FarPoint.Win.Spread
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Net.Mail
Imports BriteRex.API21

Partial Public Class frm10BB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a flat JSON object and copies its fields onto the form; a file in the wrapped layout
    ''' is redirected to ImportJson before any parsing here.
    ''' </summary>
    Private Sub Import22Json(ByVal FileName As String)
        Dim tJson As String = File.ReadAllText(FileName)
        ' This is a plain substring test on the whole text, so the word appearing anywhere, even
        ' inside a value, routes the file to ImportJson; Exit Sub stops the flat parse from
        ' running on it as well.
        If tJson.Contains("Form10bb") Then
            ImportJson(FileName)
            Exit Sub
        End If
        Dim obj As BriteRex.API21.Form10BB22MainJson
        obj = New BriteRex.API21.Form10BB22MainJson
        ' The object built just above is replaced by the deserialized one, so only the file's
        ' contents reach the controls.
        obj = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.Form10BB22MainJson)(tJson)

        cbo11.Text = obj.salut1
        txtName.Text = obj.assesseName
        txtPAN.Text = obj.pan
        txt21.Text = obj.salut2
        txtHeadOfficeLocation.Text = obj.headOfficePlace
        txtNoOfBranches.Text = obj.branchTxt
        txt3a1.Text = obj.salut3
        txt3a2.Text = obj.salut4
        txt3b1.Text = obj.salut5
        txt3b2.Text = obj.salut6
        txt3c1.Text = obj.salut7
        txt3c2.Text = obj.salut8
        txt3c3.Text = obj.salut9
        txtComments.Text = obj.negRptRsnTxt
        CboCAName.Text = obj.caName
        txtmembership.Text = obj.caRegNum
        ' IsDate guards CDate: an empty or unparseable date leaves the box unchanged, while a
        ' value such as 2022-03-31 is written as 31/03/2022.
        If IsDate(obj.auditDt) Then auditDt.Text = Format(CDate(obj.auditDt), "dd/MM/yyyy")
        txtCAaddr.Text = obj.address2
        txtPlace.Text = obj.caPlace
        If IsDate(obj.caSignDt) Then txtdate.Text = Format(CDate(obj.caSignDt), "dd/MM/yyyy")
        ' The address block is optional; without it every address control keeps its prior text.
        If Not IsNothing(obj.form10bbAddress) Then
            ' The code from the file passes through GetC_Code_N, and the text that results, not
            ' the raw code, chooses the branch below, so only an exact "INDIA-91" takes the Indian
            ' fields.
            cbocountry.Text = GetC_Code_N(obj.form10bbAddress.country)
            txtAnnexAAdd1.Text = obj.form10bbAddress.addrLine1
            txtAnnexAAdd2.Text = obj.form10bbAddress.addrLine2
            If cbocountry.Text = "INDIA-91" Then
                txtAnnexAAdd6.Text = obj.form10bbAddress.pincode
                txtAnnexAAdd3.Text = obj.form10bbAddress.postOffice
                txtAnnexAAdd4.Text = obj.form10bbAddress.locality
                txtAnnexAAdd5.Text = obj.form10bbAddress.district
                cboState.Text = DorraRex.DecodeState(obj.form10bbAddress.state)
            Else
                ' Foreign values reuse the same boxes as the Indian ones: zipcode goes into the
                ' pincode box, and foreign post office, locality and district fill the matching
                ' boxes.
                txtAnnexAAdd6.Text = obj.form10bbAddress.zipcode
                txtAnnexAAdd3.Text = obj.form10bbAddress.foreignPostOffice
                txtAnnexAAdd4.Text = obj.form10bbAddress.foreignLocality
                cboState.Text = DorraRex.DecodeState(obj.form10bbAddress.foreignState)
                txtAnnexAAdd5.Text = obj.form10bbAddress.foreignDistrict
            End If
        End If

        cboAY.Text = obj.assmentYear
        cboPoint5.Text = obj.subClause
        ' Only the first row of the notification sheet is filled: number in column 0 and date in
        ' column 1.
        sprPoint6_Sheet1.Cells(0, 0).Text = obj.notfNum
        If IsDate(obj.notfDt) Then sprPoint6_Sheet1.Cells(0, 1).Text = Format(CDate(obj.notfDt), "dd/MM/yyyy")
        txtPoint7.Text = obj.actvtyNatr
        txtPoint8.Text = obj.totPrevIncmAmt
        txtPoint9.Text = obj.prevIncmAppAmt
        txtPoint10.Text = obj.prevIncmAccAmt
        txtPoint11.Text = obj.prevIncmExcAmt
        ' Only this combo first receives the raw flag as text; a Y or N then overrides it by
        ' index, and any other value stays as typed text.
        cboPoint12a.Text = obj.incmNotExcAppFlag
        ' Y selects index 1 and loads the explanation, N selects index 2 and leaves the
        ' explanation box untouched, and any other value changes neither.
        If obj.incmNotExcAppFlag = "Y" Then
            cboPoint12a.SelectedIndex = 1
            txtPoint12b.Text = obj.incmNotExcAppTxt
        Else
            If obj.incmNotExcAppFlag = "N" Then
                cboPoint12a.SelectedIndex = 2
            End If
        End If

        If obj.incmExcAppFlag = "Y" Then
            cboPoint13a.SelectedIndex = 1
            txtPoint13b.Text = obj.incmExcAppTxt
        Else
            If obj.incmExcAppFlag = "N" Then
                cboPoint13a.SelectedIndex = 2
            End If
        End If

        If obj.incmExcNonUtlFlag = "Y" Then
            cboPoint14a.SelectedIndex = 1
            txtPoint14b.Text = obj.incmExcNonUtlTxt
        Else
            If obj.incmExcNonUtlFlag = "N" Then
                cboPoint14a.SelectedIndex = 2
            End If
        End If

        If obj.othInvstFlag = "Y" Then
            cboPoint15a.SelectedIndex = 1
        Else
            If obj.othInvstFlag = "N" Then
                cboPoint15a.SelectedIndex = 2
            End If
        End If

        ' J is the next sheet row to write; a row is added whenever J reaches the last row, so one
        ' empty row is kept after the data. With RowCount 3 and three records, J = 2 raises
        ' RowCount to 4, fills rows 0 to 2 and leaves row 3 blank.
        Dim J As Short = 0
        If Not IsNothing(obj.form10bbOthInvestDetails) Then
            For Each rec In obj.form10bbOthInvestDetails
                If J >= sprPoint15b_Sheet1.RowCount - 1 Then sprPoint15b_Sheet1.RowCount += 1
                sprPoint15b_Sheet1.Cells(J, 0).Text = rec.invstNatr
                sprPoint15b_Sheet1.Cells(J, 1).Text = rec.invstAmt
                sprPoint15b_Sheet1.Cells(J, 2).Text = rec.invstPrd
                J += 1
            Next
        End If

        ' This flag has a third letter X, mapped to index 3 beside Y to 1 and N to 2; other values
        ' leave the selection as it was.
        If obj.bussObjFlag = "Y" Then
            cboPoint16a.SelectedIndex = 1
        Else
            If obj.bussObjFlag = "N" Then
                cboPoint16a.SelectedIndex = 2
            Else
                If obj.bussObjFlag = "X" Then
                    cboPoint16a.SelectedIndex = 3
                End If
            End If
        End If

        If obj.sepBoaFlag = "Y" Then
            cboPoint16b.SelectedIndex = 1
        Else
            If obj.sepBoaFlag = "N" Then
                cboPoint16b.SelectedIndex = 2
            Else
                If obj.sepBoaFlag = "X" Then
                    cboPoint16b.SelectedIndex = 3
                End If
            End If
        End If

        txtPoint16c.Text = obj.incmAmt

        If obj.prevIncmPaidFlag = "Y" Then
            cboPoint17a.SelectedIndex = 1
            txtPoint17b.Text = obj.prevIncmPaidTxt
        Else
            If obj.prevIncmPaidFlag = "N" Then
                cboPoint17a.SelectedIndex = 2
            End If
        End If

        If obj.volContriFlag = "Y" Then
            cboPoint18a.SelectedIndex = 1
            txtPoint18b.Text = obj.volContriTxt
        Else
            If obj.volContriFlag = "N" Then
                cboPoint18a.SelectedIndex = 2
            End If
        End If

        ' For this flag a Y also loads the donation amount into the box beside it.
        If obj.anonDonFlag = "Y" Then
            cboPoint19a.SelectedIndex = 1
            txtPoint19b.Text = obj.donAmt
        Else
            If obj.anonDonFlag = "N" Then
                cboPoint19a.SelectedIndex = 2
            End If
        End If


    End Sub
    ''' <summary>
    ''' Reads the wrapped JSON layout, where all fields sit under a Form10bb property, and fills the
    ''' same controls as Import22Json plus the firm registration number.
    ''' </summary>
    Private Sub ImportJson(ByVal FileName As String)
        Dim obj As BriteRex.API21.Form10BBMainJson
        obj = New BriteRex.API21.Form10BBMainJson
        Dim tJson As String = File.ReadAllText(FileName)
        obj = Newtonsoft.Json.JsonConvert.DeserializeObject(Of BriteRex.API21.Form10BBMainJson)(tJson)
        ' A file without the wrapper property returns at once and leaves every control as it was.
        If obj.Form10bb Is Nothing Then Exit Sub

        cbo11.Text = obj.Form10bb.salut1
        txtName.Text = obj.Form10bb.assesseName
        txtPAN.Text = obj.Form10bb.pan
        txt21.Text = obj.Form10bb.salut2
        txtHeadOfficeLocation.Text = obj.Form10bb.headOfficePlace
        txtNoOfBranches.Text = obj.Form10bb.branchTxt
        txt3a1.Text = obj.Form10bb.salut3
        txt3a2.Text = obj.Form10bb.salut4
        txt3b1.Text = obj.Form10bb.salut5
        txt3b2.Text = obj.Form10bb.salut6
        txt3c1.Text = obj.Form10bb.salut7
        txt3c2.Text = obj.Form10bb.salut8
        txt3c3.Text = obj.Form10bb.salut9
        txtComments.Text = obj.Form10bb.negRptRsnTxt
        CboCAName.Text = obj.Form10bb.caName
        txtmembership.Text = obj.Form10bb.caRegNum
        txtFirmRegNo.Text = obj.Form10bb.firmRegNum
        ' Same date rule as the flat layout: only a value IsDate accepts is reformatted to
        ' dd/MM/yyyy and written.
        If IsDate(obj.Form10bb.auditDt) Then auditDt.Text = Format(CDate(obj.Form10bb.auditDt), "dd/MM/yyyy")
        txtCAaddr.Text = obj.Form10bb.address2
        txtPlace.Text = obj.Form10bb.caPlace
        If IsDate(obj.Form10bb.caSignDt) Then txtdate.Text = Format(CDate(obj.Form10bb.caSignDt), "dd/MM/yyyy")
        If Not IsNothing(obj.Form10bb.form10bbAddress) Then
            cbocountry.Text = GetC_Code_N(obj.Form10bb.form10bbAddress.country)
            txtAnnexAAdd1.Text = obj.Form10bb.form10bbAddress.addrLine1
            txtAnnexAAdd2.Text = obj.Form10bb.form10bbAddress.addrLine2
            ' The branch is chosen by the combo's text after GetC_Code_N, so a code that resolves
            ' to anything other than "INDIA-91" fills the foreign fields.
            If cbocountry.Text = "INDIA-91" Then
                txtAnnexAAdd6.Text = obj.Form10bb.form10bbAddress.pincode
                txtAnnexAAdd3.Text = obj.Form10bb.form10bbAddress.postOffice
                txtAnnexAAdd4.Text = obj.Form10bb.form10bbAddress.locality
                txtAnnexAAdd5.Text = obj.Form10bb.form10bbAddress.district
                cboState.Text = DorraRex.DecodeState(obj.Form10bb.form10bbAddress.state)
            Else
                txtAnnexAAdd6.Text = obj.Form10bb.form10bbAddress.zipcode
                txtAnnexAAdd3.Text = obj.Form10bb.form10bbAddress.foreignPostOffice
                txtAnnexAAdd4.Text = obj.Form10bb.form10bbAddress.foreignLocality
                cboState.Text = DorraRex.DecodeState(obj.Form10bb.form10bbAddress.foreignState)
                txtAnnexAAdd5.Text = obj.Form10bb.form10bbAddress.foreignDistrict
            End If
        End If

        cboAY.Text = obj.Form10bb.assmentYear
        cboPoint5.Text = obj.Form10bb.subClause
        sprPoint6_Sheet1.Cells(0, 0).Text = obj.Form10bb.notfNum
        If IsDate(obj.Form10bb.notfDt) Then sprPoint6_Sheet1.Cells(0, 1).Text = Format(CDate(obj.Form10bb.notfDt), "dd/MM/yyyy")
        txtPoint7.Text = obj.Form10bb.actvtyNatr
        txtPoint8.Text = obj.Form10bb.totPrevIncmAmt
        txtPoint9.Text = obj.Form10bb.prevIncmAppAmt
        txtPoint10.Text = obj.Form10bb.prevIncmAccAmt
        txtPoint11.Text = obj.Form10bb.prevIncmExcAmt
        ' The raw flag is written as text before the index is set, so a value other than Y or N
        ' stays visible as text.
        cboPoint12a.Text = obj.Form10bb.incmNotExcAppFlag
        If obj.Form10bb.incmNotExcAppFlag = "Y" Then
            cboPoint12a.SelectedIndex = 1
            txtPoint12b.Text = obj.Form10bb.incmNotExcAppTxt
        Else
            If obj.Form10bb.incmNotExcAppFlag = "N" Then
                cboPoint12a.SelectedIndex = 2
            End If
        End If

        If obj.Form10bb.incmExcAppFlag = "Y" Then
            cboPoint13a.SelectedIndex = 1
            txtPoint13b.Text = obj.Form10bb.incmExcAppTxt
        Else
            If obj.Form10bb.incmExcAppFlag = "N" Then
                cboPoint13a.SelectedIndex = 2
            End If
        End If

        If obj.Form10bb.incmExcNonUtlFlag = "Y" Then
            cboPoint14a.SelectedIndex = 1
            txtPoint14b.Text = obj.Form10bb.incmExcNonUtlTxt
        Else
            If obj.Form10bb.incmExcNonUtlFlag = "N" Then
                cboPoint14a.SelectedIndex = 2
            End If
        End If

        If obj.Form10bb.othInvstFlag = "Y" Then
            cboPoint15a.SelectedIndex = 1
        Else
            If obj.Form10bb.othInvstFlag = "N" Then
                cboPoint15a.SelectedIndex = 2
            End If
        End If

        ' Rows grow as in the flat layout, keeping one blank row after the last record written.
        Dim J As Short = 0
        If Not IsNothing(obj.Form10bb.form10bbOthInvestDetails) Then
            For Each rec In obj.Form10bb.form10bbOthInvestDetails
                If J >= sprPoint15b_Sheet1.RowCount - 1 Then sprPoint15b_Sheet1.RowCount += 1
                sprPoint15b_Sheet1.Cells(J, 0).Text = rec.invstNatr
                sprPoint15b_Sheet1.Cells(J, 1).Text = rec.invstAmt
                sprPoint15b_Sheet1.Cells(J, 2).Text = rec.invstPrd
                J += 1
            Next
        End If

        ' Three-letter flag: Y, N and X select indexes 1, 2 and 3.
        If obj.Form10bb.bussObjFlag = "Y" Then
            cboPoint16a.SelectedIndex = 1
        Else
            If obj.Form10bb.bussObjFlag = "N" Then
                cboPoint16a.SelectedIndex = 2
            Else
                If obj.Form10bb.bussObjFlag = "X" Then
                    cboPoint16a.SelectedIndex = 3
                End If
            End If
        End If

        If obj.Form10bb.sepBoaFlag = "Y" Then
            cboPoint16b.SelectedIndex = 1
        Else
            If obj.Form10bb.sepBoaFlag = "N" Then
                cboPoint16b.SelectedIndex = 2
            Else
                If obj.Form10bb.sepBoaFlag = "X" Then
                    cboPoint16b.SelectedIndex = 3
                End If
            End If
        End If

        txtPoint16c.Text = obj.Form10bb.incmAmt

        If obj.Form10bb.prevIncmPaidFlag = "Y" Then
            cboPoint17a.SelectedIndex = 1
            txtPoint17b.Text = obj.Form10bb.prevIncmPaidTxt
        Else
            If obj.Form10bb.prevIncmPaidFlag = "N" Then
                cboPoint17a.SelectedIndex = 2
            End If
        End If

        If obj.Form10bb.volContriFlag = "Y" Then
            cboPoint18a.SelectedIndex = 1
            txtPoint18b.Text = obj.Form10bb.volContriTxt
        Else
            If obj.Form10bb.volContriFlag = "N" Then
                cboPoint18a.SelectedIndex = 2
            End If
        End If

        ' A Y here also copies the donation amount.
        If obj.Form10bb.anonDonFlag = "Y" Then
            cboPoint19a.SelectedIndex = 1
            txtPoint19b.Text = obj.Form10bb.donAmt
        Else
            If obj.Form10bb.anonDonFlag = "N" Then
                cboPoint19a.SelectedIndex = 2
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads an XML file and passes each recognised root section to its loader; On Error Resume
    ''' Next means errors are not raised to the caller, and a failing statement is skipped while
    ''' execution continues with the next one.
    ''' </summary>
    Private Sub ImportXML(ByVal FileName As String)
        Dim i As Integer, j As Integer
        On Error Resume Next
        Dim xmlDoc As New Xml.XmlDocument
        Dim section As Xml.XmlNode, secName As String

        xmlDoc.Load(FileName)
        ' Walks the root element's direct children in document order, so the sections load in the
        ' order they appear in the file.
        For i = 0 To xmlDoc.DocumentElement.ChildNodes.Count - 1
            section = xmlDoc.DocumentElement.ChildNodes(i)
            If section.Equals(Nothing) Then Exit Sub
            ' j is not assigned anywhere in this method, so it stays 0 and this tests the
            ' section's first child: a section whose first child has no child nodes is skipped.
            If xmlDoc.DocumentElement.ChildNodes(i).ChildNodes(j).ChildNodes.Count = 0 Then
                Continue For
            End If
            ' A four-character namespace prefix is removed before matching, so "ns2:Declaration"
            ' and "ns3:Declaration" both become "Declaration"; other prefixes are kept and will
            ' not match.
            If section.Name.StartsWith("ns2:") Or section.Name.StartsWith("ns3:") Then secName = section.Name.Substring(4, section.Name.Length - 4) Else secName = section.Name
            ' CreationInfo and Form_Details are recognised but load nothing, and names not listed
            ' here are ignored.
            If secName = "CreationInfo" Then
            ElseIf secName = "Form_Details" Then
            ElseIf secName = "Declaration" Then
                ' The whole document is passed along with the section node, so the loaders can
                ' reach nodes outside their own section.
                LoadDeclaration(xmlDoc, section)
            ElseIf secName = "Annexture" Then
                LoadAnnexture(xmlDoc, section)
            End If
        Next
    End Sub
End Class
