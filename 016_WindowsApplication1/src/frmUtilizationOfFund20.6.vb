' Backs a tax-return form for trusts that fills its grids and fields from an XML file or from a
' previous assessment year's database row, and keeps totals in step as cells and text boxes are
' edited. ImportXML reads project nodes into the project grid and uses GetProjectCode and
' GetProjectSectionName to turn short codes into display labels. The return-furnished combo feeds
' ListExemptionClaimed, which rebuilds the exemption-section choices. The other handlers resize
' grids, show or hide panels and recompute sums. Option Strict Off lets numbers be assigned to
' Text properties and Points to Size properties without explicit conversions.
Option Strict Off
Imports System.Diagnostics.Process
Imports System.Xml
Imports System.IO
Imports System.Data.OleDb
Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    Private Sub ImportXML()
        ' Any runtime error, such as a file that fails to load or a node with fewer children than
        ' are read, is ignored and execution carries on with the next statement.
        On Error Resume Next
        Dim fdlg As OpenFileDialog = New OpenFileDialog
        Dim xmlFilePath As String
        Dim vars As XmlNode

        Dim oXML As XmlDocument = New XmlDocument
        Dim xmlRoot As XmlNodeList
        ' Next grid row to write; it goes up by one for each imported node, so rows fill in
        ' document order from row 0.
        Dim intrw As Integer = 0
        fdlg.Filter = "XML File (*.xml)|*.XML"
        fdlg.FilterIndex = 0

        If (fdlg.ShowDialog() = DialogResult.Cancel) Then
            'Cancel PRESSED
        Else
            xmlFilePath = fdlg.FileName
            ' Guards against an OK result that still returned no file name.
            If xmlFilePath.ToString = "" Then
                MsgBox("Please check whether you have given correct xml file folder path", vbInformation)
                Exit Sub
            End If
            oXML.Load(xmlFilePath)
            ' Matches elements by qualified name, so the prefix must appear exactly as "ITRForm"
            ' in the file.
            xmlRoot = oXML.GetElementsByTagName("ITRForm:ProjectOrInstDtls")
            Dim intCount As Integer
            For Each vars In xmlRoot
                ' The child count decides the column layout: five children skip grid column 2, and
                ' any other count is read as six children across columns 0 to 5.
                intCount = vars.ChildNodes.Count

                ' Keeps a spare empty row below the one being written. For example, with RowCount
                ' 1 and intrw 0, 0 >= 0 grows the grid to 2 rows before row 0 is filled.
                If intrw >= sprProjectDetails_Sheet1.RowCount - 1 Then
                    sprProjectDetails_Sheet1.RowCount += 1
                End If
                ' Five-child layout: children 0 to 3 go to columns 0, 1, 3 and 4, and column 2
                ' keeps whatever it already held.
                If intCount = 5 Then

                    If vars.ChildNodes(0).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 0).Text = vars.ChildNodes(0).InnerText
                    End If
                    If vars.ChildNodes(1).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 1).Text = vars.ChildNodes(1).InnerText
                    End If
                    If vars.ChildNodes(2).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 3).Text = vars.ChildNodes(2).InnerText
                    End If
                    If vars.ChildNodes(3).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 4).Text = vars.ChildNodes(3).InnerText
                    End If
                    If vars.ChildNodes(4).InnerText Is Nothing = False Then
                        ' The last child is a roman-numeral code translated to its section label;
                        ' an unknown code yields Nothing.
                        sprProjectDetails_Sheet1.Cells(intrw, 5).Text = GetProjectSectionName(vars.ChildNodes(4).InnerText)
                    End If
                    intrw = intrw + 1

                Else
                    ' Six-child layout: child 2 is a purpose code shown through GetProjectCode,
                    ' and child 5 is a section code shown through GetProjectSectionName.
                    If vars.ChildNodes(0).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 0).Text = vars.ChildNodes(0).InnerText
                    End If
                    If vars.ChildNodes(1).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 1).Text = vars.ChildNodes(1).InnerText
                    End If
                    If vars.ChildNodes(2).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 2).Text = GetProjectCode(vars.ChildNodes(2).InnerText)
                    End If
                    If vars.ChildNodes(3).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 3).Text = vars.ChildNodes(3).InnerText
                    End If
                    If vars.ChildNodes(4).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 4).Text = vars.ChildNodes(4).InnerText
                    End If
                    If vars.ChildNodes(5).InnerText Is Nothing = False Then
                        sprProjectDetails_Sheet1.Cells(intrw, 5).Text = GetProjectSectionName(vars.ChildNodes(5).InnerText)
                    End If
                    intrw = intrw + 1
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Maps the roman-numeral codes "I" to "XIX" to section labels by exact, case-sensitive
    ''' comparison. Any other input, including an empty string, leaves the function's return value
    ''' unassigned, so it returns Nothing.
    ''' </summary>
    Private Function GetProjectSectionName(ByVal strCode As String) As String
        If strCode = "I" Then
            GetProjectSectionName = "Section 10(21) read with section 35"
        ElseIf strCode = "II" Then
            GetProjectSectionName = "Section 10(22B)"
        ElseIf strCode = "III" Then
            GetProjectSectionName = "Section 10(23A)"
        ElseIf strCode = "IV" Then
            GetProjectSectionName = "Section 10(23B)"
        ElseIf strCode = "V" Then
            GetProjectSectionName = "Section 10(23C)(iiiad)"
        ElseIf strCode = "VI" Then
            GetProjectSectionName = "Section 10(23C)(iiiae)"
        ElseIf strCode = "VII" Then
            GetProjectSectionName = "Section 10(23C)(iv)"
        ElseIf strCode = "VIII" Then
            GetProjectSectionName = "Section 10(23C)(v)"
        ElseIf strCode = "IX" Then
            GetProjectSectionName = "Section 10(23C)(vi)"
        ElseIf strCode = "X" Then
            GetProjectSectionName = "Section 10(23C)(via)"
        ElseIf strCode = "XI" Then
            ' This label's parenthesis form differs from its neighbours, so the text shown for
            ' "XI" is exactly as written here.
            GetProjectSectionName = "Section(10(23D))"
        ElseIf strCode = "XII" Then
            GetProjectSectionName = "Section 10(23DA)"
        ElseIf strCode = "XIII" Then
            GetProjectSectionName = "Section 10(23FB)"
        ElseIf strCode = "XIV" Then
            GetProjectSectionName = "Section 10(24)"
        ElseIf strCode = "XV" Then
            GetProjectSectionName = "Section 10(46)"
        ElseIf strCode = "XVI" Then
            GetProjectSectionName = "Section 10(47)"
        ElseIf strCode = "XVII" Then
            GetProjectSectionName = "Section 11"
        ElseIf strCode = "XVIII" Then
            GetProjectSectionName = "Section 13A"
        ElseIf strCode = "XIX" Then
            GetProjectSectionName = "Section 13B"
        End If

    End Function
    ''' <summary>
    ''' Maps purpose codes to a description that ends with "-" and the code itself, so "iB" yields
    ''' "Education-iB". Matching is exact and case-sensitive, and an unmatched code returns Nothing.
    ''' </summary>
    Private Function GetProjectCode(ByVal strCode As String) As String
        If strCode = "iA" Then
            GetProjectCode = "Relief of the poor-iA"
        ElseIf strCode = "iB" Then
            GetProjectCode = "Education-iB"
        ElseIf strCode = "iC" Then
            GetProjectCode = "Medical Relief-iC"
        ElseIf strCode = "iD" Then
            GetProjectCode = "Preservation of environment including watersheds, forests and  wildlife-iD"
        ElseIf strCode = "iE" Then
            GetProjectCode = "Preservation of monuments or places or objects of artistic or historic interest-iE"
        ElseIf strCode = "iF" Then
            GetProjectCode = "Object of general public utility-iF"
        ElseIf strCode = "iG" Then
            GetProjectCode = "Development of khadi or village industries-iG"
        ElseIf strCode = "RELIGIOUS" Then
            GetProjectCode = "Religious-RELIGIOUS"
        ElseIf strCode = "iiiA" Then
            GetProjectCode = "Scientific Research-iiiA"
        ElseIf strCode = "iiiB" Then
            GetProjectCode = "Social Research-iiiB"
        ElseIf strCode = "iiiC" Then
            GetProjectCode = "Statistical research-iiiC"
        ElseIf strCode = "iiiD" Then
            GetProjectCode = "Any other research-iiiD"
        ElseIf strCode = "NEWSAGENCY" Then
            GetProjectCode = "News Agency-NEWSAGENCY"
        ElseIf strCode = "vA" Then
            GetProjectCode = "Law-vA"

        ElseIf strCode = "vB" Then
            GetProjectCode = "Medicine-vB"

        ElseIf strCode = "vC" Then
            GetProjectCode = "Accountancy-vC"

        ElseIf strCode = "vD" Then
            GetProjectCode = "Engineering-vD"

        ElseIf strCode = "vE" Then
            GetProjectCode = "Architecture-vE"

        ElseIf strCode = "vF" Then
            GetProjectCode = "Company secretaries-vF"

        ElseIf strCode = "vG" Then
            GetProjectCode = "Chemistry-vG"

        ElseIf strCode = "vH" Then
            GetProjectCode = "Materials management-vH"

        ElseIf strCode = "vI" Then
            GetProjectCode = "Town planning-vI"

        ElseIf strCode = "vJ" Then
            GetProjectCode = "Any other profession-vJ"

        ElseIf strCode = "TRADEUNION" Then
            GetProjectCode = "Trade union-TRADEUNION"

        ElseIf strCode = "POLITICAL_PARTY" Then
            GetProjectCode = "Political party-POLITICAL_PARTY"

        ElseIf strCode = "ELECTORALTRUST" Then
            GetProjectCode = "Electoral trust-ELECTORALTRUST"

        ElseIf strCode = "ixA" Then
            GetProjectCode = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA"

        ElseIf strCode = "ixB" Then
            GetProjectCode = "Infrastructure Debt fund u/s 1047-ixB"

        ElseIf strCode = "ixC" Then
            GetProjectCode = "Any other-ixC"

        End If
    End Function


    ''' <summary>
    ''' Copies the saved trust details for this assessee and the previous assessment year into the
    ''' form's controls, then reloads project details for that year. The SQL is built from the
    ''' shared fields intAssesseeNo and strPrevAY, and only the first matching row is used.
    ''' </summary>
    Private Sub btnImportXML_Click(sender As Object, e As EventArgs)
        strSQL = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        Dim Rs As DataTable
        ' When no row matches, every control keeps its current value, but the project reload and
        ' the success message still run.
        Rs = GetTable(strSQL)
        If Rs.Rows.Count > 0 Then
            ' The return-furnished combo is set before the exemption combo. A selection change on
            ' it runs ListExemptionClaimed, which clears the exemption list, so setting it later
            ' could undo the exemption value.
            cboReturnFurnished.Text = Rs.Rows(0).Item("ReturnFurnished").ToString
            cboSecExemptionClaimed.Text = Rs.Rows(0).Item("Us10ExemptDesc1").ToString
            cboYesno.Text = Rs.Rows(0).Item("cboYesNo").ToString

            txtApprovalNo.Text = Rs.Rows(0).Item("ApprovalNumber").ToString

            mskApprovalDate.Text = Rs.Rows(0).Item("ApprovalDate").ToString

            cboIsBooksMaintainedYes.Text = Rs.Rows(0).Item("IsBooksMaintained").ToString

            cboIsRecordExcessYes.Text = Rs.Rows(0).Item("IsRecordExcess").ToString

            cboIsAuditedYes.Text = Rs.Rows(0).Item("IsAudited").ToString

            cboIsReportSubmittedYes.Text = Rs.Rows(0).Item("IsReportSubmitted").ToString

            mskAuditDate.Text = Rs.Rows(0).Item("AuditDate").ToString

            cboCharitable.Text = Rs.Rows(0).Item("IsCharitable").ToString

            cboCommercialUs215.Text = Rs.Rows(0).Item("IsCommercialUs215").ToString

            cboAggregate.Text = Rs.Rows(0).Item("IsAggregate").ToString
            mskAuditDate.Text = Rs.Rows(0).Item("AuditDate").ToString

            ' Val keeps only the leading numeric part and gives 0 for blank or non-numeric text,
            ' so "1500abc" becomes 1500 and an empty column becomes 0.
            txtIncomeHeldUnderTrust.Text = Val(Rs.Rows(0).Item("IncomeHeldUnderTrust").ToString)
            txtNonCorpusFund.Text = Val(Rs.Rows(0).Item("NonCorpusFund").ToString)
            txtCorpusFund.Text = Val(Rs.Rows(0).Item("CorpusFund").ToString)
            ' This amount is stored in the shared field dblTrustBP rather than shown in a control.
            dblTrustBP = Val(Rs.Rows(0).Item("TrustBP").ToString)

            cboCharitable.Text = Rs.Rows(0).Item("IsCharitable").ToString

            cboCommercialUs215.Text = Rs.Rows(0).Item("IsCommercialUs215").ToString

            txtPercntNatOfTrade.Text = Rs.Rows(0).Item("IsCommercialUs215Per").ToString

            txtPercntAnyTrade.Text = Rs.Rows(0).Item("IsAggregatePer").ToString

            cboAggregate.Text = Rs.Rows(0).Item("IsAggregate").ToString
            cboApprovalUs80G.Text = Rs.Rows(0).Item("IsApprovalUs80G").ToString

            txt80GApprovalNo.Text = Rs.Rows(0).Item("ApprNoUS80G").ToString

            mskDateOfApproval.Text = Rs.Rows(0).Item("DateUs80G").ToString

            cboChangeInActivitiesDuringYr.Text = Rs.Rows(0).Item("IsChange").ToString

            mskDateOfChange.Text = Rs.Rows(0).Item("IsChangeDate").ToString

            cboFreshRegSec12A.Text = Rs.Rows(0).Item("FreshReg").ToString

            cboFreshRegGrantedUs12AA.Text = Rs.Rows(0).Item("FreshReg12A").ToString

            mskDateOfFreshReg.Text = Rs.Rows(0).Item("FreshRegDate").ToString

            cboRegUnForeignContribution.Text = Rs.Rows(0).Item("FCRA").ToString

            txtRegistrationNo.Text = Rs.Rows(0).Item("RegistrationNo").ToString

            mskDateOfRegistration.Text = Rs.Rows(0).Item("DateOfRege").ToString

            txtAmtReceivedFromOutSideIndia.Text = Rs.Rows(0).Item("TotalAmt").ToString

            txtPurposeOfReceivedAmt.Text = Rs.Rows(0).Item("purpose").ToString

            cboMarginalRateUs164.Text = Rs.Rows(0).Item("LiabletoTaxUS164").ToString

            cboFirstReturnFlag.Text = Rs.Rows(0).Item("FirstReturn").ToString
        End If

        ' Runs whether or not the details row was found.
        LoadProjectDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub

    ''' <summary>
    ''' Passes the hovered button to the shared hover routine. The cast fails if the handler is
    ''' attached to anything other than a Button.
    ''' </summary>
    Private Sub btnImportXML_MouseHover(sender As Object, e As EventArgs)
        Dim btnHelp As Button = CType(sender, Button)
        MouseHoverEvent(btnHelp)
    End Sub

    Private Sub btnImportXML_MouseLeave(sender As Object, e As EventArgs)
        Dim btnHelp As Button = CType(sender, Button)
        MouseLeaveEvent(btnHelp)
    End Sub

    ''' <summary>
    ''' Recomputes column 6 of the edited row as column 1 minus columns 3 and 5, with a floor of
    ''' zero. For example, 1000 - 300 - 200 gives 500, while 100 - 300 - 0 gives -200, which is
    ''' stored as 0.
    ''' </summary>
    Private Sub sprAccumulated_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        sprAccumulated_Sheet1.Cells(e.Row, 6).Value = CDbl(Val(sprAccumulated_Sheet1.Cells(e.Row, 1).Value) - Val(sprAccumulated_Sheet1.Cells(e.Row, 3).Value) - Val(sprAccumulated_Sheet1.Cells(e.Row, 5).Value))
        If Val(sprAccumulated_Sheet1.Cells(e.Row, 6).Value) < 0.0 Then
            sprAccumulated_Sheet1.Cells(e.Row, 6).Value = 0
        End If
        ' Column 7 is not computed here; a negative value typed into it is simply reset to 0.
        If Val(sprAccumulated_Sheet1.Cells(e.Row, 7).Value) < 0.0 Then
            sprAccumulated_Sheet1.Cells(e.Row, 7).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Copies only the trustee details from the previous assessment year.
    ''' </summary>
    Private Sub btnCopyPartC_Click(sender As Object, e As EventArgs)


        LoadTrusteeDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub

    ''' <summary>
    ''' Rebuilds the exemption total from column 1 of every row up to NonEmptyRowCount. For example,
    ''' rows holding 500, blank and 250 give 750, because Val reads a blank cell as 0.
    ''' </summary>
    Private Sub sprIncUS10_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        ' The total is reset before summing, because the loop adds each row onto the text box's
        ' current value.
        txtUs10ExemptAmtTotal.Text = 0
        For Rw As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(Rw, 1).Value)
        Next
    End Sub




    ''' <summary>
    ''' Runs the same sum while a cell is still being edited, so the total follows each change
    ''' before the edit is committed.
    ''' </summary>
    Private Sub sprIncUS10_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        txtUs10ExemptAmtTotal.Text = 0
        For Rw As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(Rw, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' When the user moves forward past a cell, a row is appended so there is always room for
    ''' another entry.
    ''' </summary>
    Private Sub spr115TDDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            spr115TDDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the exemption-section list to match the chosen return type.
    ''' </summary>
    Private Sub cboReturnFurnished_SelectedIndexChanged(sender As Object, e As EventArgs)
        ListExemptionClaimed(cboReturnFurnished.Text)
    End Sub

    Private Sub txtSchAIRec_TextChanged(sender As Object, e As EventArgs)
        ' Adds the nine income boxes and writes the sum to the total, then copies the total into
        ' the previous-year aggregate. For example, 1000 received plus 200 rent with the rest
        ' blank gives 1200 in both boxes.
        txtSchAITot.Text = Val(txtSchAIRec.Text) + Val(txtSchAIIncidental.Text) + Val(txtSchAIRent.Text) + Val(txtSchAIComm.Text) + Val(txtSchAIDivident.Text) +
                                 Val(txtSchAIOtherInc.Text) + Val(txtSchAIAgri.Text) + Val(txtSchAIInterest.Text) + Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)
        txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
    End Sub

    Private Sub btnEC_Click(sender As Object, e As EventArgs)
        ' Shows the group as an overlay at a fixed position and size; BringToFront places it above
        ' the other controls.
        grbEC19.Visible = True
        grbEC19.Location = New Point(16, 60)
        grbEC19.Size = New Point(970, 600)
        grbEC19.BringToFront()
    End Sub

    Private Sub btnSchI_Click(sender As Object, e As EventArgs)
        pnlDetails.Visible = True
        pnlDetails.Location = New Point(16, 60)
        pnlDetails.Size = New Point(1000, 500)
        pnlDetails.BringToFront()
    End Sub

    Private Sub btnAI_Click(sender As Object, e As EventArgs)
        grbAI.Visible = True
        grbAI.Location = New Point(16, 100)
        grbAI.Size = New Point(970, 600)
        grbAI.BringToFront()
    End Sub

    ''' <summary>
    ''' Closing the details panel also carries the deemed amount over to the chargeable-income box,
    ''' with Val turning blank text into 0.
    ''' </summary>
    Private Sub btnIclose_Click(sender As Object, e As EventArgs)
        pnlDetails.Visible = False
        txtIncomeChargeable113.Text = Val(txtAmtDeemedSec113.Text)
    End Sub

    ''' <summary>
    ''' Appends a row when the user advances past a cell, the same as the other grids.
    ''' </summary>
    Private Sub sprRegApprUnderOthITADtls_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRegApprUnderITADtls_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprRegApprUnderITADtls_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub txtSchECCapitalWork19_TextChanged(sender As Object, e As EventArgs)
        ' Totals the four capital-expenditure boxes; blank or non-numeric boxes count as 0.
        txtECTotofOthCapExp.Text = Val(txtSchECCapitalWork19.Text) + Val(txtECAcqtFixAsst.Text) + Val(txtECExetnus111A.Text) + Val(txtECOtherCapitalExp.Text)
    End Sub

    ''' <summary>
    ''' Clears the exemption combo and fills it with the "code:label" entries allowed for the given
    ''' return type. An unrecognised type, including an empty one, leaves the combo with no items.
    ''' </summary>
    Private Sub ListExemptionClaimed(ByVal strSection As String)
        ' Clearing first stops entries for an earlier return type from staying in the list when
        ' the type changes.
        cboSecExemptionClaimed.Items.Clear()
        Select Case strSection
            Case "139-4A"
                cboSecExemptionClaimed.Items.Add("11:Section 11")
            Case "139-4B"
                cboSecExemptionClaimed.Items.Add("13A:Section 13A")
                cboSecExemptionClaimed.Items.Add("13B:Section 13B")
            Case "139-4C"
                cboSecExemptionClaimed.Items.Add("21:Section(10(21))")
                cboSecExemptionClaimed.Items.Add("22B:Section 10(22B)")
                cboSecExemptionClaimed.Items.Add("23A:Section 10(23A)")
                cboSecExemptionClaimed.Items.Add("23B:Section 10(23B)")
                cboSecExemptionClaimed.Items.Add("23CIIIAB:Section 10(23C)(iiiab)")
                cboSecExemptionClaimed.Items.Add("23CIIIAC:Section 10(23C)(iiiac)")
                cboSecExemptionClaimed.Items.Add("23CIIIAD:Section 10(23C)(iiiad)")
                cboSecExemptionClaimed.Items.Add("23CIIIAE:Section 10(23C)(iiiae)")
                cboSecExemptionClaimed.Items.Add("23CIV:Section 10(23C)(iv)")
                cboSecExemptionClaimed.Items.Add("23CV:Section 10(23C)(v)")
                cboSecExemptionClaimed.Items.Add("23CVI:Section 10(23C)(vi)")
                cboSecExemptionClaimed.Items.Add("23CVIA:Section 10(23C)(via)")
                cboSecExemptionClaimed.Items.Add("23D:Section 10(23D)")
                cboSecExemptionClaimed.Items.Add("23DA:Section 10(23DA)")
                cboSecExemptionClaimed.Items.Add("23FB:Section 10(23FB)")
                cboSecExemptionClaimed.Items.Add("24:Section(10(24))")
                cboSecExemptionClaimed.Items.Add("46:Section(10(46))")
                cboSecExemptionClaimed.Items.Add("47:Section(10(47))")
                cboSecExemptionClaimed.Items.Add("23AAA:Section 10((23AAA)")
                cboSecExemptionClaimed.Items.Add("23EC:Section 10(23EC)")
                cboSecExemptionClaimed.Items.Add("23ED:Section 10(23ED)")
                cboSecExemptionClaimed.Items.Add("23EE:Section 10(23EE)")
                cboSecExemptionClaimed.Items.Add("29A:Section 10(29A)")
            Case "139-4D"
                cboSecExemptionClaimed.Items.Add("2135I:Section 10(21) read with section 35(1)")
            Case "OTH"
                cboSecExemptionClaimed.Items.Add("20:Section(10(20))")
                cboSecExemptionClaimed.Items.Add("23AA:Section 10(23AA)")
                cboSecExemptionClaimed.Items.Add("23AAB:Section 10(23AAB)")
                cboSecExemptionClaimed.Items.Add("23BB:Section 10(23BB)")
                cboSecExemptionClaimed.Items.Add("23BBA:Section 10(23BBA)")
                cboSecExemptionClaimed.Items.Add("23BBC:Section 10(23BBC)")
                cboSecExemptionClaimed.Items.Add("23BBE:Section 10(23BBE)")
                cboSecExemptionClaimed.Items.Add("23BBG:Section 10(23BBG)")
                cboSecExemptionClaimed.Items.Add("23BBH:Section 10(23BBH)")
                cboSecExemptionClaimed.Items.Add("23CI:Section 10(23C)(i)")
                cboSecExemptionClaimed.Items.Add("23CII:Section 10(23C)(ii)")
                cboSecExemptionClaimed.Items.Add("23CIII:Section 10(23C)(iii)")
                cboSecExemptionClaimed.Items.Add("23CIIIA:Section 10(23C)(iiia)")
                cboSecExemptionClaimed.Items.Add("23CIIIAA:Section 10(23C)(iiiaa)")
                cboSecExemptionClaimed.Items.Add("23CIIIAAA:Section 10(23C)(iiiaaa)")
                cboSecExemptionClaimed.Items.Add("25I:Section 10(25)(i)")
                cboSecExemptionClaimed.Items.Add("25II:Section 10(25)(ii)")
                cboSecExemptionClaimed.Items.Add("25III:Section 10(25)(iii)")
                cboSecExemptionClaimed.Items.Add("25IV:Section 10(25)(iv)")
                cboSecExemptionClaimed.Items.Add("25:Section(10(25)(v))")
                cboSecExemptionClaimed.Items.Add("25A:Section 10(25A)")
                cboSecExemptionClaimed.Items.Add("26AAB:Section 10(26AAB)")
                cboSecExemptionClaimed.Items.Add("26B:Section 10(26B)")
                cboSecExemptionClaimed.Items.Add("26BB:Section 10(26BB)")
                cboSecExemptionClaimed.Items.Add("26BBB:Section 10(26BBB)")
                cboSecExemptionClaimed.Items.Add("44:Section(10(44))")
        End Select

    End Sub

    Private Sub lblInstruction_Click(sender As Object, e As EventArgs)
        ' Start is the imported Process.Start, so the instructions document opens in the system's
        ' default handler.
        Start("https://help.example/temp/Instructions_ITR_7_AY_2019-20.pdf")
    End Sub

    Private Sub Label90_Click(sender As Object, e As EventArgs)
        ' Opens the checklist document the same way.
        Start("https://help.example/temp/ITR7_Checklist.pdf")

    End Sub

    Private Sub cboReturnFurnished_MouseHover(sender As Object, e As EventArgs)
        ' Shows a large help label over the form while the pointer is on the return-type combo;
        ' leaving the combo hides it again.
        Label91.Visible = True
        Label91.Size = New Point(920, 229)
        Label91.Location = New Point(12, 34)
    End Sub

    Private Sub cboReturnFurnished_MouseLeave(sender As Object, e As EventArgs)
        Label91.Visible = False
    End Sub
End Class
