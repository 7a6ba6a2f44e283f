' Shows the deduction editor that matches the code in strDed and fills it, as one method in a
' partial form class. It reads strDed, strAY, strAssesseeStatus, strAssesseeName, intAssesseeNo,
' blnIsMySql, StrSql and the two connections, none of which are declared here. Most cases dock one
' group box or panel to fill the form, bring it to the front and call that section's loader. 80GGA
' hands off to a separate form, and 80D loads its saved rows inline. Every call, whichever case
' ran, ends by rewriting the 80D limits note for the assessment year.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient


Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Choose the section's layout first and load its data second, because some loaders rely on the
    ''' columns and rows being set up already. strAY comparisons here are ordinal string
    ''' comparisons, which work because every year has the form "YYYY-YY".
    ''' </summary>
    Private Sub DisplaySheet()
        ' Cases match the exact text in strDed, so an unknown or differently cased code falls
        ' through to Case Else and only the 80D note is updated.
        Select Case strDed
            Case "80E", "80EE", "80EEA", "80EEB"
                'Load buttons also ...As per the select case of the strdeductionName
                grbDeductionLoanDetails.Visible = True
                ' Docking with Fill makes the shown group take up the whole client area, so only
                ' the section just brought forward can be seen.
                grbDeductionLoanDetails.Dock = DockStyle.Fill
                ' Reset the optional controls to hidden for all four loan sections, then turn back
                ' on only the ones each section uses below.
                lbl80EEA.Visible = False
                txt80EEAStampValue.Visible = False
                btnFillFromHP.Visible = False
                ' Column 7 of the loan grid is hidden by default and shown again only for 80EEB,
                ' so it never stays visible after another loan section.
                sprDeductionLoanDetails_Sheet1.Columns(7).Visible = False
                If strDed = "80E" Then
                    grbDeductionLoanDetails.Text = "Section 80E-Interest on loan taken for higher education"
                ElseIf strDed = "80EE" Then
                    grbDeductionLoanDetails.Text = "Section 80EE-Interest on loan taken for residential house property"
                    ' The fill-from-house-property button is offered only for the two housing-loan
                    ' sections, 80EE and 80EEA.
                    btnFillFromHP.Visible = True
                ElseIf strDed = "80EEA" Then
                    grbDeductionLoanDetails.Text = "Section 80EEA-Deduction in respect of interest on loan taken for certain house property"
                    lbl80EEA.Visible = True
                    ' The stamp value box and its label are shown only for 80EEA.
                    txt80EEAStampValue.Visible = True
                    btnFillFromHP.Visible = True
                ElseIf strDed = "80EEB" Then
                    grbDeductionLoanDetails.Text = "Section 80EEB-Deduction in respect of interest Paid on purchase of electric vehicle"
                    sprDeductionLoanDetails_Sheet1.Columns(7).Visible = True
                End If
                ' Load80E runs after the caption and column visibility are set, so it sees the
                ' grid already shaped for this section.
                Call Load80EDeduction()
            ' These three keys share one panel; LoadSpouse runs once the panel is docked and in
            ' front.
            Case "SubStantial", "SpouseAdequate", "SONs_Wife"
                pnlOSSpouse.Visible = True
                pnlOSSpouse.Dock = DockStyle.Fill
                pnlOSSpouse.BringToFront()
                Call LoadSpouse()
            Case "10AA"

                grb10AA.Visible = True
                grb10AA.Dock = DockStyle.Fill
                grb10AA.BringToFront()
                Load10AA()
            Case "80M"
                pnl80M.Visible = True
                pnl80M.Dock = DockStyle.Fill
                pnl80M.BringToFront()
                Call Load80M()
            Case "80IC"
                grbSec80IC.Visible = True
                grbSec80IC.Dock = DockStyle.Fill
                grbSec80IC.BringToFront()
                Call LoadSec80IC()
                ' Focus the grid and put the cursor on row 0, column 1, so typing can start at
                ' once in the first editable cell.
                sprDeductionSec80IC.Focus()
                sprDeductionSec80IC_Sheet1.SetActiveCell(0, 1)
            Case "80IB"
                grbSec80IB.Dock = DockStyle.Fill
                grbSec80IB.Visible = True
                grbSec80IB.BringToFront()
                Call loadSec80IB()
                sprDeductionSec80IB.Focus()
                sprDeductionSec80IB_Sheet1.SetActiveCell(0, 1)
                ' "2022-23" or later compares as a string, so "2023-24" passes because '3' > '2'
                ' at the fourth character, while "2021-22" fails.
                If strAY >= "2022-23" Then
                    ' Each of the three status branches hides the same rows (0, 2, 3, 4, 5, 6, 9,
                    ' 12 and 13), so for these years the status does not change which 80IB rows
                    ' are shown.
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                        sprDeductionSec80IB_Sheet1.Rows(0).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(3).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(4).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(5).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(6).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(9).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(12).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(13).Visible = False
                    ElseIf strAssesseeStatus.Contains("Company") Then
                        sprDeductionSec80IB_Sheet1.Rows(0).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(3).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(4).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(5).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(6).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(9).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(12).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(13).Visible = False
                    Else
                        sprDeductionSec80IB_Sheet1.Rows(0).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(3).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(4).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(5).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(6).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(9).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(12).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(13).Visible = False
                    End If
                End If
            ' The 80IA rows to hide depend on the status, unlike 80IB.
            Case "80IA"

                grbSec80IA.Dock = DockStyle.Fill
                grbSec80IA.Visible = True
                grbSec80IA.BringToFront()
                Call LoadSec80IA()

                sprDeductionSec80IA.Focus()
                sprDeductionSec80IA_Sheet1.SetActiveCell(0, 1)
                ' For A.Y. 2022-23 onward, Individual/HUF hides rows 0, 1, 2, 4 and 5, a company
                ' hides rows 1 and 2, and any other status hides rows 1, 2 and 4; row 3 stays
                ' visible in every case.
                If strAY >= "2022-23" Then
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                        sprDeductionSec80IA_Sheet1.Rows(0).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(1).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(4).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(5).Visible = False
                    ElseIf strAssesseeStatus.Contains("Company") Then
                        sprDeductionSec80IA_Sheet1.Rows(1).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(2).Visible = False
                    Else
                        sprDeductionSec80IA_Sheet1.Rows(1).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(4).Visible = False
                    End If
                End If
            Case "80GGA"
                ' strDed on the default instance of frmDeduction80G must be set before Show, so
                ' that form opens in its 80GGA mode rather than in its own default.
                frmDeduction80G.strDed = "80GGA"
                frmDeduction80G.Show()
                frmDeduction80G.BringToFront()                      'Set focus the Screen Which is being opened
            Case "CG"
                grbCapitalGain.Dock = DockStyle.Fill
                grbCapitalGain.Visible = True
                grbCapitalGain.BringToFront()
                Call LoadCG()
                ' As with 80IB and 80IA, focus the grid and start the cursor at row 0, column 1.
                sprCapitalGains111A.Focus()
                sprCapitalGains111A_Sheet1.SetActiveCell(0, 1)
            Case "80CCE"
                ' Build the investment-type drop-down for column 0 from the items already defined
                ' on the column, plus every distinct col1 value saved under Description '80C' in
                ' the customize table.
                Call SetSpreadAlternatingRowColor(sprInvestment_Sheet1)
                Dim ctyptcombo As New ComboBoxCellType
                ' CType takes the column's existing ComboBoxCellType, so new entries are appended
                ' after its design-time items and the ComboBoxCellType made on the line above is
                ' not used.
                ctyptcombo = CType(sprInvestment_Sheet1.Columns(0).CellType, ComboBoxCellType)

                Dim DtInv As DataTable
                StrSql = "select distinct col1 from customize where Description='80C' order by col1"
                DtInv = GetTable(StrSql)

                Dim tarray As String()
                tarray = ctyptcombo.Items

                ' ReDim Preserve gives a larger array that keeps the current items. For example, 3
                ' existing items and 2 query rows give length 5, and the loop fills indexes 3 and
                ' 4 from rows 0 and 1. With no rows, the length is unchanged and the loop body
                ' never runs.
                ReDim Preserve tarray(tarray.Length + DtInv.Rows.Count - 1)
                For i As Integer = ctyptcombo.Items.Length To ctyptcombo.Items.Length + DtInv.Rows.Count - 1
                    tarray(i) = DtInv.Rows(i - ctyptcombo.Items.Length)(0).ToString
                Next

                ' The grown array takes effect only once it is assigned back to Items and the cell
                ' type is reassigned to the column. Each run of this case appends the query rows
                ' again to whatever items the column already holds.
                ctyptcombo.Items = tarray
                sprInvestment_Sheet1.Columns(0).CellType = CType(ctyptcombo, CellType.ICellType)
                grb80CCE.Dock = DockStyle.Fill
                grb80CCE.Visible = True
                ' The caption gives the year, assessee name and status, so the user can see whose
                ' 80CCE data is open.
                grb80CCE.Text = "TaxPro IT- 80CCE Investment Details -A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

                grb80CCE.BringToFront()
                Call Load80CCE()
                sprInvestment.Focus()
                ' NonEmptyRowCount is the index of the first row after the loaded data, so the
                ' cursor lands on the blank row for a new entry in column 0.
                sprInvestment_Sheet1.SetActiveCell(sprInvestment_Sheet1.NonEmptyRowCount, 0)

            Case "80D"
                ' For years before 2018-19, Exit Select leaves the outer Select Case, so no 80D
                ' panel is shown, but the note at the end is still written.
                If strAY < "2018-19" Then
                    Exit Select

                End If
                pnl80D.Visible = True
                pnl80D.Dock = DockStyle.Fill
                pnl80D.BringToFront()
                ' Case < "2020-21" is a string relational case, so 2018-19 and 2019-20 use the
                ' older three-line layout and later years use the detailed one.
                Select Case strAY
                    ' The older layout hides the detailed panel pnl80D20 and fills only the
                    ' health, medical and preventive combo and amount boxes.
                    Case < "2020-21"
                        pnl80D20.Visible = False
                        ' blnIsMySql picks the backend. Both branches run the same parameterised
                        ' query and map the rows the same way, with only the provider classes
                        ' differing.
                        If blnIsMySql = False Then
                            'SQLServer 
                            StrSql = "select * from Deduction80D where AssesseeNo=@AssesseeNo  and AY=@AY"
                            ' Open the shared connection only when it is not already open; it is
                            ' left open afterwards for later use.
                            If cnTPIT.State = ConnectionState.Open Then
                            Else
                                cnTPIT.Open()
                            End If
                            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
                            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                            ' Close the reader once the rows are read, because an open reader
                            ' keeps the shared connection busy for other commands.
                            Dim dtr As SqlDataReader = cmd.ExecuteReader
                            If dtr.HasRows Then
                                While dtr.Read
                                    ' Rows whose Desc80D matches none of the three texts are
                                    ' skipped, and a later row with the same text overwrites the
                                    ' boxes filled by an earlier one.
                                    Select Case dtr("Desc80D").ToString
                                        Case "Mediclaim Insurance Premium"
                                            cbo80DHealth.Text = dtr("PremiumDesc").ToString
                                            ' Val turns the stored amount into a number, giving 0
                                            ' for text with no leading digits, and that number is
                                            ' shown as the box's text.
                                            txt80DHealth.Text = Val(dtr("PremiumAmt").ToString)
                                        Case "Medical Expenditure"
                                            cbo80DMedical.Text = dtr("PremiumDesc").ToString
                                            txt80DMedical.Text = Val(dtr("PremiumAmt").ToString)
                                        Case "Preventive Health CheckUp"
                                            cbo80DPreventive.Text = dtr("PremiumDesc").ToString
                                            txt80DPreventive.Text = Val(dtr("PremiumAmt").ToString)
                                    End Select
                                End While
                            End If
                            dtr.Close()
                        Else
                            'MySQL 
                            StrSql = "select * from Deduction80D where AssesseeNo=@AssesseeNo  and AY=@AY"
                            ' This repeats the SQL Server steps through the MySQL connection and
                            ' command classes.
                            If cnTPITMysql.State = ConnectionState.Open Then
                            Else
                                cnTPITMysql.Open()
                            End If
                            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                            cmd.Parameters.AddWithValue("@AY", strAY.ToString)
                            Dim dtr As MySqlDataReader = cmd.ExecuteReader
                            If dtr.HasRows Then
                                While dtr.Read
                                    Select Case dtr("Desc80D").ToString
                                        Case "Mediclaim Insurance Premium"
                                            cbo80DHealth.Text = dtr("PremiumDesc").ToString
                                            txt80DHealth.Text = Val(dtr("PremiumAmt").ToString)
                                        Case "Medical Expenditure"
                                            cbo80DMedical.Text = dtr("PremiumDesc").ToString
                                            txt80DMedical.Text = Val(dtr("PremiumAmt").ToString)
                                        Case "Preventive Health CheckUp"
                                            cbo80DPreventive.Text = dtr("PremiumDesc").ToString
                                            txt80DPreventive.Text = Val(dtr("PremiumAmt").ToString)
                                    End Select
                                End While
                            End If
                            dtr.Close()
                        End If


                    ' From 2020-21 onward, the detailed panel and the print checkbox are shown,
                    ' and each Desc80D key fills its own box.
                    Case Else
                        pnl80D20.Visible = True
                        chkShow80D.Visible = True

                        ' This query builds the values into the SQL text directly and reads
                        ' through GetTable, unlike the parameterised query in the older branch.
                        StrSql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        Dim tblDeduction80D As DataTable = GetTable(StrSql)
                        Dim iRow As Integer = 0
                        If tblDeduction80D.Rows.Count > 0 Then
                            ' The print-in-statement flag is read only from the first returned row
                            ' and is taken as true only when its text is exactly "True".
                            If tblDeduction80D.Rows(0)("Show80DinSOI").ToString = "True" Then
                                chkShow80D.Checked = True
                            Else
                                chkShow80D.Checked = False
                            End If

                            For i As Int16 = 0 To tblDeduction80D.Rows.Count - 1
                                ' Desc80D acts as a key. Flag rows fill the two senior-citizen
                                ' combos, amount rows fill one text box each, and policy detail
                                ' rows fall to Case Else.
                                Select Case tblDeduction80D.Rows(i)("Desc80D")
                                    Case "SeniorCitizenFlag"
                                        cboSeniorCitizenFlag.Text = tblDeduction80D.Rows(i)("PremiumDesc")
                                    Case "ParentsSeniorCitizenFlag"
                                        cboParentsSeniorCitizenFlag.Text = tblDeduction80D.Rows(i)("PremiumDesc")
                                    Case "SelfAndFamily"
                                        txtSelfAndFamily.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "SelfFamilyHI"
                                        txtHealthInsPremSlfFam.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "SelfFamilyPHC"
                                        txtPrevHlthChckUpSlfFam.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "SelfFamilySen"
                                        txtSelfAndFamilySeniorCitizen.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "SelfFamilySenHI"
                                        txtHlthInsPremSlfFamSrCtzn.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "SelfFamilySenPHC"
                                        txtPrevHlthChckUpSlfFamSrCtzn.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "SelfFamilySenME"
                                        txtMedicalExpSlfFamSrCtzn.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "Perent"
                                        txtParents.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "PerentHI"
                                        txtHlthInsPremParents.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "PerentPHC"
                                        txtPrevHlthChckUpParents.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "PerentSen"
                                        txtParentsSeniorCitizen.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "PerentSenHI"
                                        txtHlthInsPremParentsSrCtzn.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "PerentSenPHC"
                                        txtPrevHlthChckUpParentsSrCtzn.Text = tblDeduction80D.Rows(i)("PremiumAmt")
                                    Case "PerentSenME"
                                        txtMedicalExpParentsSrCtzn.Text = tblDeduction80D.Rows(i)("PremiumAmt")


                                    Case Else
                                        ' Each of the four policy-detail keys adds one row to the
                                        ' insurance grid in the order returned. For example, with
                                        ' 2 grid rows and 3 detail records, the third record grows
                                        ' RowCount to 3 before writing.
                                        If tblDeduction80D.Rows(i)("Desc80D") = "SelfFamilyHIDetails" Or tblDeduction80D.Rows(i)("Desc80D") = "SelfFamilySenHIDetails" Or tblDeduction80D.Rows(i)("Desc80D") = "PerentHIDetails" Or tblDeduction80D.Rows(i)("Desc80D") = "PerentSenHIDetails" Then
                                            If iRow >= spr80DHealthIns_Sheet1.RowCount Then
                                                spr80DHealthIns_Sheet1.RowCount += 1
                                            End If
                                            spr80DHealthIns_Sheet1.Cells(iRow, 0).Value = tblDeduction80D.Rows(i)("Desc80D")
                                            spr80DHealthIns_Sheet1.Cells(iRow, 1).Value = tblDeduction80D.Rows(i)("InsurerName")
                                            spr80DHealthIns_Sheet1.Cells(iRow, 2).Value = tblDeduction80D.Rows(i)("PolicyNo")
                                            spr80DHealthIns_Sheet1.Cells(iRow, 3).Value = tblDeduction80D.Rows(i)("PremiumAmt")
                                            iRow += 1
                                        End If
                                End Select
                            Next
                        Else
                            ' With no saved 80D rows, both senior-citizen combos default to the
                            ' item at index 2.
                            cboSeniorCitizenFlag.SelectedIndex = 2
                            cboParentsSeniorCitizenFlag.SelectedIndex = 2
                        End If
                        ' The grid's change handler is called directly with Nothing for sender and
                        ' event args, after the grid is filled, so that handler's code must accept
                        ' null arguments.
                        spr80DHealthIns_Change(Nothing, Nothing)
                        ' The DataTable is disposed once all of its values have been copied into
                        ' the form's controls.
                        tblDeduction80D.Dispose()
                End Select

            ' These codes fit no case above, so they change no layout here and only get the note
            ' below.
            Case "80DD", "80DDB", "80TTA", "80U"
            Case Else
        End Select
        ' This note is written on every call, whatever section was chosen, so it is already
        ' correct whenever the 80D panel is shown. Years from 2019-20 get the higher limits text,
        ' and earlier years get the older one.
        If strAY >= "2019-20" Then
            lbl80DNote.Text = "Health Insurance Premium  :- " & vbNewLine & _
            "1. Self and Family Maximum upto Rs. 25,000." & vbNewLine & _
            "2. Self (Senior citizen) and Family Maximum upto Rs. 50,000." & vbNewLine & _
            "3. Parents Maximum upto Rs. 25,000." & vbNewLine & _
            "4. Parents (Senior citizen) Maximum upto Rs. 50,000." & vbNewLine & _
            "5. Self and Family including Parents Maximum upto Rs. 50,000." & vbNewLine & _
            "6. Self and Family including Senior Citizen Parents Maximum upto Rs. 75,000." & vbNewLine & _
            "7. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 1,00,000." & vbNewLine & _
       vbNewLine & "Medical Expenditure :-" & vbNewLine & vbNewLine & _
            "1. Self(Senior citizen) and family Maximum upto Rs. 50,000." & vbNewLine & _
            "2. Parents(Senior citizen) Maximum upto Rs. 50,000." & vbNewLine & _
            "3. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 1,00,000." & vbNewLine & _
            vbNewLine & "Preventive Health CheckUp :-" & vbNewLine & vbNewLine & _
            "1. Maximum upto Rs. 5000."

        Else
            ' The older limits text keeps a separate super senior citizen line that the 2019-20
            ' text leaves out.
            lbl80DNote.Text = "Health Insurance Premium  :- " & vbNewLine & _
                "1. Self and Family Maximum upto Rs. 25000." & vbNewLine & _
                "2. Self (Senior citizen) and Family Maximum upto Rs. 30000." & vbNewLine & _
                "3. Parents Maximum upto Rs. 25000." & vbNewLine & _
                "4. Parents (Senior citizen) Maximum upto Rs. 30000." & vbNewLine & _
                "5. Self and Family including Parents Maximum upto Rs. 50000." & vbNewLine & _
                "6. Self and Family including Senior Citizen Parents Maximum upto Rs. 55000." & vbNewLine & _
                "7. Super Senior citizen from A.Y. 2019-20 Maximum upto Rs. 50000." & vbNewLine & _
                "8. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 60000." & vbNewLine & _
            vbNewLine & "Medical Expenditure :-" & vbNewLine & vbNewLine & _
                "1. Self(Senior citizen) and family Maximum upto Rs. 30000." & vbNewLine & _
                "2. Parents(Senior citizen) Maximum upto Rs. 30000." & vbNewLine & _
                "3. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 60000." & vbNewLine & vbNewLine & _
                "Preventive Health CheckUp :-" & vbNewLine & vbNewLine & _
                "1. Maximum upto Rs. 5000."
        End If
    End Sub

End Class
