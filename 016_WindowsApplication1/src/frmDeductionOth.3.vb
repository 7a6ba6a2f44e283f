' Hosts the "other deductions" form logic: DisplaySheet reads the deduction code in strDed, docks
' and raises the matching panel or group box, and calls that section's loader, while the menu
' handler deletes rows from whichever spread BriteRexMain reports as active and then refreshes the
' totals that depend on it. Load10AA fills spr10A from BussAdjDetails and puts each record's ID in
' column 0, and the delete path later uses that column to remove the stored record. Data comes in
' through GetTable or through parameterised SqlClient/MySql readers on the shared connections,
' depending on blnIsMySql. Errors in DisplaySheet go to an On Error label that logs them and
' exits.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click


        Dim intRows As Integer
        ' The branch is chosen by the Name of BriteRexMain.activeSpread, so each spread needs its
        ' own follow-up work after rows are removed; any spread not named here only has its rows
        ' deleted, at the end.
        If BriteRexMain.activeSpread.Name = "sprInvestment" Then
            ' Rows are removed first, and then the 80C total is rebuilt from scratch over the
            ' remaining non-empty rows, adding Val of column 1. For example, amounts 1500 and 2500
            ' left after the delete give a total of 4000, and a blank or non-numeric cell adds 0.
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            txtInvestment80CAmtTotal.Text = 0
            For intRows = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(intRows, 1).Value)

            Next
            Exit Sub
        ElseIf BriteRexMain.activeSpread.Name = "spr10A" Then
            ' The stored BussAdjDetails record is deleted before the grid rows. It is matched on
            ' the assessee number, the year (with single quotes doubled so the literal stays
            ' valid) and the ID held in column 0 of spr10A, which Load10AA fills from the table's
            ' ID column.
            BriteRexMain.StrSql = "Delete from BussAdjDetails where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY.ToString.Replace("'", "''") & "' and ID=" & Val(spr10A_Sheet1.Cells(intRows, 0).Value).ToString & ""
            Connect.RunSql(BriteRexMain.StrSql)

            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)


            Exit Sub
        ElseIf BriteRexMain.activeSpread.Name = "sprSpouse" Then

            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            ' The spouse change handler is called with Nothing for both arguments, so it
            ' recalculates from the sheet without using sender or e, and dependent values stay
            ' consistent after the delete.
            Call sprSpouse_Change(Nothing, Nothing)

            Exit Sub
        End If
        BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
    End Sub

    Private Sub DisplaySheet()

        On Error GoTo lblerr
        ' strDed selects the section to show. Each case docks its container to Fill and brings it
        ' to the front so it covers the other section containers on the form before the loader
        ' fills it.
        Select Case strDed
            ' Three different codes share the same spouse panel and loader.
            Case "SubStantial", "SpouseAdequate", "SONs_Wife"

                pnlOSSpouse.Visible = True
                pnlOSSpouse.Dock = DockStyle.Fill
                pnlOSSpouse.BringToFront()
                LoadSpouse()
            Case "10AA"

                grb10AA.Visible = True
                grb10AA.Dock = DockStyle.Fill
                grb10AA.BringToFront()
                Call Load10AA()
            Case "80M"

                pnl80M.Visible = True
                pnl80M.Dock = DockStyle.Fill
                pnl80M.BringToFront()
                Load80M()
            Case "80IC"

                grbSec80IC.Visible = True
                grbSec80IC.Dock = DockStyle.Fill
                grbSec80IC.BringToFront()

                LoadSec80IC()
                ' Focus goes to the spread and the cursor is placed on row 0, column 1, so typing
                ' can begin in the first editable cell straight after loading.
                Me.sprDeductionSec80IC.Focus()
                sprDeductionSec80IC_Sheet1.SetActiveCell(0, 1)

            Case "80IB"

                grbSec80IB.Dock = DockStyle.Fill
                grbSec80IB.Visible = True
                grbSec80IB.BringToFront()
                Call loadSec80IB()
                Me.sprDeductionSec80IB.Focus()
                sprDeductionSec80IB_Sheet1.SetActiveCell(0, 1)
                ' strAY is compared as text. This orders assessment years correctly only while
                ' every value keeps the same fixed "YYYY-YY" shape, so earlier years leave every
                ' row visible.
                If BriteRexMain.strAY < "2022-23" Then
                    Exit Select
                Else
                    ' For later years, row visibility depends on the assessee status.
                    ' Contains("Company") matches any status that includes that word. In this
                    ' section all three branches hide the same row indexes.
                    If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then
                        sprDeductionSec80IB_Sheet1.Rows(0).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(3).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(4).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(5).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(6).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(9).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(12).Visible = False
                        sprDeductionSec80IB_Sheet1.Rows(13).Visible = False
                    ElseIf BriteRexMain.strAssesseeStatus.Contains("Company") Then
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
            Case "80IA"

                grbSec80IA.Dock = DockStyle.Fill
                grbSec80IA.Visible = True
                grbSec80IA.BringToFront()
                LoadSec80IA()
                Me.sprDeductionSec80IA.Focus()
                sprDeductionSec80IA_Sheet1.SetActiveCell(0, 1)
                ' The same year test as for 80IB applies here. Below the threshold no rows are
                ' hidden.
                If BriteRexMain.strAY < "2022-23" Then
                    Exit Select
                Else
                    ' Unlike 80IB, the hidden rows here differ by status: individuals and HUF lose
                    ' five rows, any company status loses two, and every other status loses three.
                    If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then
                        sprDeductionSec80IA_Sheet1.Rows(0).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(1).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(4).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(5).Visible = False
                    ElseIf BriteRexMain.strAssesseeStatus.Contains("Company") Then
                        sprDeductionSec80IA_Sheet1.Rows(1).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(2).Visible = False
                    Else
                        sprDeductionSec80IA_Sheet1.Rows(1).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(2).Visible = False
                        sprDeductionSec80IA_Sheet1.Rows(4).Visible = False
                    End If
                End If
            Case "80GGA"

                ' strDed is set on the other form before Show so that form can choose its 80GGA
                ' view. This form shows no panel of its own for this code.
                frmDeduction80G.strDed = "80GGA"
                frmDeduction80G.Show()
                frmDeduction80G.BringToFront()

            Case "CG"

                grbCapitalGain.Dock = DockStyle.Fill
                grbCapitalGain.Visible = True
                grbCapitalGain.BringToFront()
                Call LoadCG()
                Me.sprCapitalGains111A.Focus()
                sprCapitalGains111A_Sheet1.SetActiveCell(0, 1)
            ' The column 0 combo of the investment grid is extended with the distinct col1 values
            ' that the customize table holds for Description '80C'. These are added after the
            ' items the cell type already has. If the column's cell type is not a combo, CType
            ' throws and control passes to lblerr.
            Case "80CCE"
                SetSpreadAlternatingRowColor(sprInvestment_Sheet1)
                Dim objViewCombo As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                objViewCombo = CType(sprInvestment_Sheet1.Columns(0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)

                StrSql = "select distinct col1 from customize where Description='80C' order by col1"
                Dim dtCmbVal As DataTable = GetTable(StrSql)
                Dim strItems() As String
                strItems = objViewCombo.Items
                ' The new upper bound is the old length plus the row count minus one. With 3
                ' existing items and 2 rows, the bound becomes 4, giving 5 slots. With no rows,
                ' the bound stays at length minus one, so the array keeps its size and the loop
                ' below does not run.
                ReDim Preserve strItems((strItems.Length) + (dtCmbVal.Rows.Count - 1))
                ' The loop walks the new slots only. Subtracting the original item count turns
                ' each slot index back into a row index: with 3 items, slots 3 and 4 read rows 0
                ' and 1.
                For index As Integer = objViewCombo.Items.Length To (objViewCombo.Items.Length) + (dtCmbVal.Rows.Count - 1)
                    strItems(index) = dtCmbVal.Rows(index - (objViewCombo.Items.Length)).Item(0).ToString
                Next
                ' The cell type is assigned back to the column after its items change, so the grid
                ' picks up the extended list.
                objViewCombo.Items = strItems
                sprInvestment_Sheet1.Columns(0).CellType = objViewCombo

                grb80CCE.Dock = DockStyle.Fill
                grb80CCE.Visible = True
                grb80CCE.Text = "TaxPro IT- 80CCE Investment Details -A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
                grb80CCE.BringToFront()
                Call Load80CCE()

                Me.sprInvestment.Focus()

                ' After loading, the cursor goes to the first empty row, the one just past the
                ' non-empty rows, in the description column, ready for a new entry.
                sprInvestment_Sheet1.SetActiveCell(sprInvestment_Sheet1.NonEmptyRowCount, 0)
            Case "80D"
                ' The 80D panel is shown only from the threshold year onward. The inner Select
                ' then chooses between the detailed layout (pnl80D20) and the older three-line
                ' layout for the years before it.
                If BriteRexMain.strAY >= "2018-19" Then
                    pnl80D.Visible = True
                    pnl80D.Dock = DockStyle.Fill
                    pnl80D.BringToFront()

                    Select Case strAY
                        Case Is >= "2020-21"
                            pnl80D20.Visible = True

                            ' For the detailed layout, each saved row's Desc80D key is routed to
                            ' its own control. Flag keys fill the two senior-citizen combos from
                            ' PremiumDesc, and amount keys fill text boxes from PremiumAmt. Keys
                            ' that are not listed are ignored.
                            StrSql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
                            Dim RsDetails As DataTable = GetTable(StrSql)

                            If RsDetails.Rows.Count > 0 Then
                                Dim I As Int16
                                For I = 0 To RsDetails.Rows.Count - 1
                                    Select Case RsDetails.Rows(I)!Desc80D
                                        Case "SeniorCitizenFlag"
                                            cboSeniorCitizenFlag.Text = RsDetails.Rows(I)!PremiumDesc
                                        Case "ParentsSeniorCitizenFlag"
                                            cboParentsSeniorCitizenFlag.Text = RsDetails.Rows(I)!PremiumDesc
                                        Case "SelfAndFamily"
                                            txtSelfAndFamily.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "SelfFamilyHI"
                                            txtHealthInsPremSlfFam.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "SelfFamilyPHC"
                                            txtPrevHlthChckUpSlfFam.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "SelfFamilySen"
                                            txtSelfAndFamilySeniorCitizen.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "SelfFamilySenHI"
                                            txtHlthInsPremSlfFamSrCtzn.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "SelfFamilySenPHC"
                                            txtPrevHlthChckUpSlfFamSrCtzn.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "SelfFamilySenME"
                                            txtMedicalExpSlfFamSrCtzn.Text = RsDetails.Rows(I)!PremiumAmt

                                        Case "Perent"
                                            txtParents.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "PerentHI"
                                            txtHlthInsPremParents.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "PerentPHC"
                                            txtPrevHlthChckUpParents.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "PerentSen"
                                            txtParentsSeniorCitizen.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "PerentSenHI"
                                            txtHlthInsPremParentsSrCtzn.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "PerentSenPHC"
                                            txtPrevHlthChckUpParentsSrCtzn.Text = RsDetails.Rows(I)!PremiumAmt
                                        Case "PerentSenME"
                                            txtMedicalExpParentsSrCtzn.Text = RsDetails.Rows(I)!PremiumAmt

                                    End Select
                                Next I
                            Else
                                ' With no saved rows for this assessee and year, both
                                ' senior-citizen combos default to item index 2.
                                cboSeniorCitizenFlag.SelectedIndex = 2
                                cboParentsSeniorCitizenFlag.SelectedIndex = 2
                            End If
                            RsDetails.Dispose()

                        Case Else
                            pnl80D20.Visible = False

                            ' blnIsMySql picks between the SqlClient and MySql providers. Both
                            ' paths run the same parameterised query and map the same three
                            ' descriptions onto the combo and amount pairs.
                            If Not blnIsMySql Then
                                StrSql = "select * from Deduction80D where AssesseeNo=@AssesseeNo and AY=@AY"

                                ' The shared connection is opened only when it is not already
                                ' open, because opening a connection that is already open throws.
                                If cnTPIT.State = ConnectionState.Open Then
                                Else
                                    cnTPIT.Open()
                                End If
                                Dim cmdAsse As New SqlClient.SqlCommand(StrSql, cnTPIT)
                                cmdAsse.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                                cmdAsse.Parameters.AddWithValue("@AY", strAY.ToString)

                                Dim dAsse As SqlClient.SqlDataReader = cmdAsse.ExecuteReader
                                If dAsse.HasRows = True Then
                                    Do While dAsse.Read
                                        Select Case dAsse.Item("Desc80D").ToString
                                            Case "Mediclaim Insurance Premium"
                                                cbo80DHealth.Text = dAsse.Item("PremiumDesc").ToString
                                                ' Val turns the stored amount text into a number, so
                                                ' "1200.50" shows as 1200.5 and non-numeric text
                                                ' shows as 0.
                                                txt80DHealth.Text = Val(dAsse.Item("PremiumAmt").ToString)
                                            Case "Medical Expenditure"
                                                cbo80DMedical.Text = dAsse.Item("PremiumDesc").ToString
                                                txt80DMedical.Text = Val(dAsse.Item("PremiumAmt").ToString)
                                            Case "Preventive Health CheckUp"
                                                cbo80DPreventive.Text = dAsse.Item("PremiumDesc").ToString
                                                txt80DPreventive.Text = Val(dAsse.Item("PremiumAmt").ToString)
                                        End Select
                                    Loop
                                End If
                                ' Closing the reader frees the shared connection, so later
                                ' commands can run on it.
                                dAsse.Close()
                            Else
                                StrSql = "select * from Deduction80D where AssesseeNo=@AssesseeNo and AY=@AY"

                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                Dim cmdAsse As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
                                cmdAsse.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                                cmdAsse.Parameters.AddWithValue("@AY", strAY.ToString)
                                Dim dAsse As MySqlDataReader
                                dAsse = cmdAsse.ExecuteReader

                                If dAsse.HasRows = True Then
                                    Do While dAsse.Read()
                                        Select Case dAsse("Desc80D").ToString
                                            Case "Mediclaim Insurance Premium"
                                                cbo80DHealth.Text = dAsse("PremiumDesc").ToString
                                                txt80DHealth.Text = Val(dAsse("PremiumAmt").ToString)
                                            Case "Medical Expenditure"
                                                cbo80DMedical.Text = dAsse("PremiumDesc").ToString
                                                txt80DMedical.Text = Val(dAsse("PremiumAmt").ToString)
                                            Case "Preventive Health CheckUp"
                                                cbo80DPreventive.Text = dAsse("PremiumDesc").ToString
                                                txt80DPreventive.Text = Val(dAsse("PremiumAmt").ToString)
                                        End Select

                                    Loop
                                End If
                                dAsse.Close()
                            End If
                    End Select
                End If
                ' The note text is chosen by the same textual year comparison, so the limits shown
                ' in the label match the selected assessment year, independent of which 80D layout
                ' was loaded.
                If BriteRexMain.strAY < "2019-20" Then
                    lbl80DNote.Text = "Health Insurance Premium  :- " & vbCrLf & "1. Self and Family Maximum upto Rs. 25000." & vbCrLf & _
                                  "2. Self (Senior citizen) and Family Maximum upto Rs. 30000." & vbCrLf & _
                                  "3. Parents Maximum upto Rs. 25000." & vbCrLf & _
                                  "4. Parents (Senior citizen) Maximum upto Rs. 30000." & vbCrLf & _
                                  "5. Self and Family including Parents Maximum upto Rs. 50000." & vbCrLf & _
                                  "6. Self and Family including Senior Citizen Parents Maximum upto Rs. 55000." & vbCrLf & _
                                  "7. Super Senior citizen from A.Y. 2019-20 Maximum upto Rs. 50000." & vbCrLf & _
                                  "8. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 60000." & vbCrLf & vbCrLf & _
                                  "Medical Expenditure :-" & vbCrLf & vbCrLf & "1. Self(Senior citizen) and family Maximum upto Rs. 30000." & vbCrLf & _
                                  "2. Parents(Senior citizen) Maximum upto Rs. 30000." & vbCrLf & _
                                  "3. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 60000." & vbCrLf & vbCrLf & _
                                  "Preventive Health CheckUp :-" & vbCrLf & vbCrLf & "1. Maximum upto Rs. 5000."
                Else
                    lbl80DNote.Text = "Health Insurance Premium  :- " & vbCrLf & "1. Self and Family Maximum upto Rs. 25,000." & vbCrLf & _
                                  "2. Self (Senior citizen) and Family Maximum upto Rs. 50,000." & vbCrLf & _
                                  "3. Parents Maximum upto Rs. 25,000." & vbCrLf & _
                                  "4. Parents (Senior citizen) Maximum upto Rs. 50,000." & vbCrLf & _
                                  "5. Self and Family including Parents Maximum upto Rs. 50,000." & vbCrLf & _
                                  "6. Self and Family including Senior Citizen Parents Maximum upto Rs. 75,000." & vbCrLf & _
                                  "7. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 1,00,000." & vbCrLf & vbCrLf & _
                                  "Medical Expenditure :-" & vbCrLf & vbCrLf & "1. Self(Senior citizen) and family Maximum upto Rs. 50,000." & vbCrLf & _
                                  "2. Parents(Senior citizen) Maximum upto Rs. 50,000." & vbCrLf & _
                                  "3. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 1,00,000." & vbCrLf & vbCrLf & _
                                  "Preventive Health CheckUp :-" & vbCrLf & vbCrLf & "1. Maximum upto Rs. 5000."
                End If
            Case "80DD"
            Case "80DDB"
            Case "80TTA"
            Case "80U"

        End Select
lblExit:
        Exit Sub
lblerr:
        ' Any runtime error in the Select is logged under this fixed label and reported. Resume
        ' lblExit then clears the error state and leaves the method normally, so the caller never
        ' sees an exception.
        ClsError.LogError("frmDeduction - sprDeduction_ButtonClicked")
        ClsError.ReportErrors()
        Resume lblExit

    End Sub

    Private Sub Load10AA()
        ' Only records for sections 10A and 10AA are read, ordered by ID, so grid rows follow ID
        ' order. The delete in the menu handler relies on the ID kept in column 0.
        StrSql = "select * from BussAdjDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' and SectionName in ('10A','10AA') order by ID"
        Dim RsDetails As DataTable = GetTable(StrSql)

        Dim intCount As Int16
        For intCount = 0 To RsDetails.Rows.Count - 1

            ' The sheet grows just before the last row would be filled, so one blank row always
            ' follows the data. With RowCount 5, filling index 4 raises it to 6.
            If intCount >= spr10A_Sheet1.RowCount - 1 Then
                spr10A_Sheet1.RowCount += 1
            End If
            spr10A_Sheet1.Cells(intCount, 0).Text = RsDetails.Rows(intCount).Item("ID").ToString
            spr10A_Sheet1.Cells(intCount, 1).Value = RsDetails.Rows(intCount).Item("SectionName").ToString

            ' A description holding "|" is split into column 2 and column 4. For example,
            ' "abc|xyz" gives column 2 "abc" and column 4 "xyz". Any text after a second pipe is
            ' dropped, and a description without a pipe goes entirely into column 2.
            If RsDetails.Rows(intCount).Item("Description").ToString.Contains("|") Then
                spr10A_Sheet1.Cells(intCount, 2).Value = RsDetails.Rows(intCount).Item("Description").ToString.Split("|")(0)
                spr10A_Sheet1.Cells(intCount, 4).Value = RsDetails.Rows(intCount).Item("Description").ToString.Split("|")(1)
            Else
                spr10A_Sheet1.Cells(intCount, 2).Value = RsDetails.Rows(intCount).Item("Description").ToString
            End If

            ' The amount goes in through Val, so a null or non-numeric Amount becomes 0 rather
            ' than raising an error.
            spr10A_Sheet1.Cells(intCount, 3).Value = Val(RsDetails.Rows(intCount).Item("Amount").ToString)

        Next
        ' The change handler is called with Nothing arguments once all rows are loaded, so totals
        ' derived from the sheet are recalculated from the loaded data.
        Call spr10A_Change(Nothing, Nothing)
    End Sub
End Class
