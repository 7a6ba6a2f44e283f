' Validates edits to the business income grid, opens a detail dialog for the chosen row, and
' reloads partner details into the partner grid. BusinessSpreadChange works on one changed cell.
' For column 4 it checks the books-of-account status, may show a one-time warning, and reads
' 44AD/44ADA totals from BookAccountDetails, caching them in column 5's Tag. For column 5 it
' checks the row, then lays out and shows frmBussAddLess as a modal dialog; the groups shown
' depend on the column 5 button caption, the books status and strAY. btnFullScreen_Click copies
' previous-year partners for business 1 into sprPartnersDetails_Sheet1.
Option Explicit On
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only columns 4 and 5 have their own branches. The Not-Maintained check at the end also runs
    ''' for edits in any other column, and after any branch that does not exit early. The shared
    ''' fields blnDeleteRow, intBookChk and intBussSrNo are read and changed here.
    ''' </summary>
    Private Sub BusinessSpreadChange(ByVal Row As Integer, ByVal Col As Integer)
        Select Case Col
            Case 4
                ' Column 2 holds the books status, and an amount is not accepted without it.
                ' blnDeleteRow is raised, the amount is cleared and focus moves to the status
                ' cell.
                If sprBusiness_Sheet1.Cells(Row, 2).Text = "" Then
                    blnDeleteRow = True
                    MsgBox("The 'Books of Account' Status must be select first", MsgBoxStyle.Critical)
                    sprBusiness_Sheet1.Cells(Row, Col).Text = ""
                    sprBusiness_Sheet1.SetActiveCell(Row, 2)
                    Exit Sub
                ElseIf (sprBusiness_Sheet1.Cells(Row, 1).Tag = "Other Profession (Specify)" Or lstProfessionList.BinarySearch(sprBusiness_Sheet1.Cells(Row, 1).Text) > 0) And sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" And intBookChk = 0 And CType(sprBusiness_Sheet1.Cells(Row, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "Add/Less" And Val(sprBusiness_Sheet1.Cells(Row, 4).Value) > 120001 Then
                    MsgBox("It is obligatory to Maintain Books of Accounts u/s 44AA(2) for non - Specified Profession or Business if the Income is likely to exceed Rs. 1,20,000  and " & vbNewLine & "It is obligatory to Maintain Books of Accounts u/s 44AA(2) for Specified Profession if the Gross Receipt is likely to exceed Rs. 1,50,000", MsgBoxStyle.Information)
                    ' While intBookChk stays non-zero, the first clause fails and this warning is
                    ' not shown again on later edits.
                    intBookChk = intBookChk + 1
                ElseIf CType(sprBusiness_Sheet1.Cells(Row, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44AD Details" And Val(sprBusiness_Sheet1.Cells(Row, 5).Tag) = 0 Then
                    StrSql = "SELECT Account6per+TotaLTurnover FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
                    ' Val turns the scalar's text into a Double, and non-numeric text gives 0. A
                    ' result of 0 is also written to the Tag, so the query runs again on the next
                    ' edit.
                    Dim intAccntAmnt As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    sprBusiness_Sheet1.Cells(Row, 5).Tag = intAccntAmnt
                    ' A zero total means the 44AD details have not been entered yet. The edit
                    ' stops here, but the amount already typed stays in the cell.
                    If intAccntAmnt = 0 Then
                        MsgBox("Please Provide Details of 44AD after that enter Amount here.")
                        Exit Sub
                    End If
                Else
                    ' This branch matches the 44AD lookup, but only TotaLTurnover is fetched for
                    ' 44ADA rows.
                    If CType(sprBusiness_Sheet1.Cells(Row, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = "44ADA Details" And Val(sprBusiness_Sheet1.Cells(Row, 5).Tag) = 0 Then
                        StrSql = "SELECT TotaLTurnover FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
                        Dim intAccntAmnt As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
                        sprBusiness_Sheet1.Cells(Row, 5).Tag = intAccntAmnt
                        If intAccntAmnt = 0 Then
                            MsgBox("Please Provide Details of 44ADA after that enter Amount here.")
                            Exit Sub
                        End If
                    End If
                End If
            Case 5
                ' Sheet rows start at 0 and business serial numbers start at 1, so row 0 becomes
                ' business 1. The number is used in the dialog title and in the column 4 lookups.
                intBussSrNo = Row + 1
                ' Column 1 holds the business type and must be filled first. Focus goes back to it
                ' without a message.
                If sprBusiness_Sheet1.Cells(Row, 1).Text = "" Then
                    blnDeleteRow = True
                    sprBusiness_Sheet1.SetActiveCell(Row, 1)
                    Exit Sub
                End If
                If sprBusiness_Sheet1.Cells(Row, 2).Text = "" Then
                    blnDeleteRow = True
                    MsgBox("The 'Books of Account' status must be selected first", MsgBoxStyle.Critical)
                    sprBusiness_Sheet1.Cells(Row, Col).Text = ""
                    sprBusiness_Sheet1.SetActiveCell(Row, 2)
                    Exit Sub
                End If
                ' Without a button cell there is no caption to choose a dialog layout from. The
                ' check also keeps the CType cast below from failing on Nothing.
                If sprBusiness_Sheet1.Cells(Row, 5).CellType Is Nothing Then Exit Sub
                Dim strGrossNetVal As String = CType(sprBusiness_Sheet1.Cells(Row, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text
                ' The Add/Less layout works on the net profit, so column 4 must be filled before
                ' the dialog opens.
                If sprBusiness_Sheet1.Cells(Row, 4).Text = "" And strGrossNetVal = "Add/Less" Then
                    ShowMessage("Please enter the Net Profit / Loss")
                    sprBusiness_Sheet1.SetActiveCell(Row, 4)
                    Exit Sub
                End If

                ' The dialog is closed before any group is configured, so a copy left open earlier
                ' is shut first. Every case then starts from a height of 730; only Add/Less
                ' shrinks it to 600.
                My.Forms.frmBussAddLess.Close()
                My.Forms.frmBussAddLess.Size = New Point(985, 730)
                ' The column 5 button caption picks the layout. Each case ends with ShowDialog,
                ' which blocks until the user closes the dialog.
                Select Case strGrossNetVal
                    Case "44AE Details"
                        My.Forms.frmBussAddLess.Text = "Business-" & intBussSrNo.ToString & " " & sprBusiness_Sheet1.Cells(Row, 0).Text
                        ' Years are compared as "YYYY-YY" text, which sorts in year order. For
                        ' example, "2020-21" <= "2021-22" is true and "2022-23" <= "2021-22" is
                        ' false.
                        If strAY <= "2021-22" Then
                            My.Forms.frmBussAddLess.grpAddLess.Visible = True
                            My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 425)
                            My.Forms.frmBussAddLess.grpAddLess.Size = New Point(880, 205)
                        End If
                        ' The groups are stacked top to bottom: goods carriage at y 3 with height
                        ' 170, books-not-maintained at 175, and add/less at 425 (175 + 250).
                        My.Forms.frmBussAddLess.grbGoodsCarriage.Visible = True
                        My.Forms.frmBussAddLess.grbGoodsCarriage.Location = New Point(12, 3)
                        My.Forms.frmBussAddLess.grbGoodsCarriage.Size = New Point(880, 170)
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
                            My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                            My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(13, 175)
                            My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 250)
                        End If
                        My.Forms.frmBussAddLess.ShowDialog()
                        My.Forms.frmBussAddLess.BringToFront()
                    Case "44ADA Details"
                        My.Forms.frmBussAddLess.Text = "Business Sr No. - " & intBussSrNo.ToString & " " & sprBusiness_Sheet1.Cells(Row, 0).Text

                        ' Only visibility and size are set here. The add/less location is chosen
                        ' further down, depending on the books status.
                        If strAY <= "2021-22" Then
                            My.Forms.frmBussAddLess.grpAddLess.Visible = True
                            My.Forms.frmBussAddLess.grpAddLess.Size = New Point(880, 205)
                        End If
                        ' From 2024-25 the 44ADA group is 250 tall instead of 128. For that reason
                        ' the books-not-maintained group below moves from y 140 to y 240.
                        If strAY >= "2024-25" Then
                            My.Forms.frmBussAddLess.grp44ADA.Visible = True
                            My.Forms.frmBussAddLess.grp44ADA.Location = New Point(12, 3)
                            My.Forms.frmBussAddLess.grp44ADA.Size = New Point(880, 250)
                        Else
                            My.Forms.frmBussAddLess.grp44ADA.Visible = True
                            My.Forms.frmBussAddLess.grp44ADA.Location = New Point(12, 3)
                            My.Forms.frmBussAddLess.grp44ADA.Size = New Point(880, 128)
                        End If
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
                            If strAY >= "2024-25" Then
                                My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                                My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(13, 240)
                                My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 254)
                                My.Forms.frmBussAddLess.grpAddLess.Location = New Point(15, 450)
                            Else
                                My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                                My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(13, 140)
                                My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 254)
                                My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 450)
                            End If
                        Else
                            ' When books are maintained, the books-not-maintained group is not
                            ' placed, and add/less sits at y 200 below the 44ADA group.
                            My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 200)
                        End If
                        My.Forms.frmBussAddLess.ShowDialog()
                        My.Forms.frmBussAddLess.BringToFront()
                    Case "44AD Details"
                        My.Forms.frmBussAddLess.Text = "Business Sr No. - " & intBussSrNo.ToString & " " & sprBusiness_Sheet1.Cells(Row, 0).Text

                        ' Add/less is made visible only up to 2021-22, but its location and size
                        ' are still set below for every year.
                        If strAY <= "2021-22" Then My.Forms.frmBussAddLess.grpAddLess.Visible = True
                        ' Civil construction contractors get their own group at the top in place
                        ' of grp44AD. Its 176 height is why the books-not-maintained group for
                        ' them starts at y 180.
                        Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                            Case "Civil Construction (Contractor)"
                                My.Forms.frmBussAddLess.grbCivilConstruction.Visible = True
                                My.Forms.frmBussAddLess.grbCivilConstruction.Location = New Point(12, 2)
                                My.Forms.frmBussAddLess.grbCivilConstruction.Size = New Point(880, 176)
                            Case Else
                                ' From 2024-25 grp44AD is 235 tall, so the books-not-maintained
                                ' group below starts at y 240. For earlier years the group is 135
                                ' tall and that group starts at 140.
                                If strAY >= "2024-25" Then
                                    My.Forms.frmBussAddLess.grp44AD.Visible = True
                                    My.Forms.frmBussAddLess.grp44AD.Location = New Point(12, 3)
                                    My.Forms.frmBussAddLess.grp44AD.Size = New Point(880, 235)
                                Else
                                    My.Forms.frmBussAddLess.grp44AD.Visible = True
                                    My.Forms.frmBussAddLess.grp44AD.Location = New Point(12, 3)
                                    My.Forms.frmBussAddLess.grp44AD.Size = New Point(880, 135)
                                End If
                        End Select
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
                            Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                                Case "Civil Construction (Contractor)"
                                    My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                                    My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(12, 180)
                                    My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 254)
                                Case Else
                                    If strAY >= "2024-25" Then
                                        My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                                        My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(12, 240)
                                        My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 254)
                                    Else
                                        My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                                        My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(12, 140)
                                        My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 254)
                                    End If
                            End Select
                            My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 400)
                            My.Forms.frmBussAddLess.grpAddLess.Size = New Point(880, 205)
                        Else
                            My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 200)
                            My.Forms.frmBussAddLess.grpAddLess.Size = New Point(880, 205)
                        End If
                        My.Forms.frmBussAddLess.ShowDialog()
                        My.Forms.frmBussAddLess.BringToFront()
                    Case "Add/Less"
                        My.Forms.frmBussAddLess.Text = "Business-" & intBussSrNo.ToString & " " & sprBusiness_Sheet1.Cells(Row, 0).Text
                        ' For Not-Maintained rows the books group takes the top of the dialog.
                        ' Add/less is shown beneath it at y 300 only up to 2021-22, and the dialog
                        ' height drops to 600.
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
                            My.Forms.frmBussAddLess.grpBooksNotMaintained.Visible = True
                            My.Forms.frmBussAddLess.grpBooksNotMaintained.Location = New Point(13, 10)
                            My.Forms.frmBussAddLess.grpBooksNotMaintained.Size = New Point(880, 254)
                            If strAY <= "2021-22" Then
                                My.Forms.frmBussAddLess.grpAddLess.Visible = True
                                My.Forms.frmBussAddLess.grpAddLess.Location = New Point(12, 300)
                                My.Forms.frmBussAddLess.grpAddLess.Size = New Point(880, 218)
                            End If
                            My.Forms.frmBussAddLess.Size = New Point(985, 600)
                        Else
                            My.Forms.frmBussAddLess.grpAddLess.Visible = True
                            My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 50)
                            My.Forms.frmBussAddLess.grpAddLess.Size = New Point(880, 205)
                            My.Forms.frmBussAddLess.Size = New Point(985, 600)
                        End If
                        ' The ICDS group sits 10 pixels below add/less. An Audited row takes the
                        ' Else branch above, so it lands at 50 + 205 + 10 = 265.
                        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Audited" Then
                            My.Forms.frmBussAddLess.grpICDS.Visible = True
                            My.Forms.frmBussAddLess.grpICDS.Location = New Point(13, My.Forms.frmBussAddLess.grpAddLess.Size.Height + My.Forms.frmBussAddLess.grpAddLess.Location.Y + 10)
                            My.Forms.frmBussAddLess.grpICDS.Size = New Point(839, 205)
                        End If
                        My.Forms.frmBussAddLess.ShowDialog()
                        My.Forms.frmBussAddLess.BringToFront()
                    ' Only AOP/BOI and Firm/LLP incomes get groups arranged here. Any other
                    ' business type opens the dialog with only the button made visible.
                    Case "Int. And Salary"
                        My.Forms.frmBussAddLess.Text = "Business-" & intBussSrNo.ToString & " " & sprBusiness_Sheet1.Cells(Row, 0).Text
                        My.Forms.frmBussAddLess.btnBookNotMaintained.Visible = True
                        ' In both layouts add/less starts just below the first group: 8 + 180
                        ' gives y 192 for AOP/BOI, and 8 + 160 gives y 170 for a firm or LLP.
                        Select Case sprBusiness_Sheet1.Cells(Row, 1).Text
                            Case "Income from AOP/BOI"
                                My.Forms.frmBussAddLess.grpInterestAndSalary.Visible = True
                                My.Forms.frmBussAddLess.grpInterestAndSalary.Location = New Point(12, 8)
                                My.Forms.frmBussAddLess.grpInterestAndSalary.Size = New Point(837, 180)
                                My.Forms.frmBussAddLess.grpAddLess.Visible = True
                                My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 192)
                                My.Forms.frmBussAddLess.grpAddLess.Size = New Point(843, 218)
                            Case "Income from Firm", "Income from LLP"
                                My.Forms.frmBussAddLess.grpIncomeFromFirm.Visible = True
                                My.Forms.frmBussAddLess.grpIncomeFromFirm.Location = New Point(14, 8)
                                My.Forms.frmBussAddLess.grpIncomeFromFirm.Size = New Point(840, 160)
                                My.Forms.frmBussAddLess.grpAddLess.Visible = True
                                My.Forms.frmBussAddLess.grpAddLess.Location = New Point(13, 170)
                                My.Forms.frmBussAddLess.grpAddLess.Size = New Point(843, 218)
                        End Select
                        My.Forms.frmBussAddLess.ShowDialog()
                        My.Forms.frmBussAddLess.BringToFront()
                    ' This is the only case that calls LoadAddLessDetails before ShowDialog. The
                    ' call is made after the groups are placed and made visible.
                    Case "Comm. Details"
                        My.Forms.frmBussAddLess.Text = "Business-" & intBussSrNo.ToString & " " & sprBusiness_Sheet1.Cells(Row, 0).Text
                        My.Forms.frmBussAddLess.grpLIC.Visible = True
                        My.Forms.frmBussAddLess.grpLIC.Location = New Point(12, 12)
                        My.Forms.frmBussAddLess.grpLIC.Size = New Point(841, 120)
                        My.Forms.frmBussAddLess.grpLIC.BringToFront()
                        My.Forms.frmBussAddLess.grpAddLess.Visible = True
                        My.Forms.frmBussAddLess.grpAddLess.Location = New Point(12, 140)
                        My.Forms.frmBussAddLess.grpAddLess.Size = New Point(843, 218)
                        My.Forms.frmBussAddLess.LoadAddLessDetails()
                        My.Forms.frmBussAddLess.btnBookNotMaintained.Visible = True
                        My.Forms.frmBussAddLess.ShowDialog()
                        My.Forms.frmBussAddLess.BringToFront()

                End Select
        End Select
        ' This runs after any dialog above has returned, and also for edits outside columns 4 and
        ' 5. For Not-Maintained rows it shows the button and hides add/less on the same dialog
        ' instance.
        If sprBusiness_Sheet1.Cells(Row, 2).Text = "Not-Maintained" Then
            My.Forms.frmBussAddLess.btnBookNotMaintained.Visible = True
            My.Forms.frmBussAddLess.grpAddLess.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Partners are read from the previous assessment year (strPrevAY) and only for business serial
    ''' 1. Nothing is loaded when strAY is earlier than "2016-17".
    ''' </summary>
    Private Sub btnFullScreen_Click(sender As Object, e As EventArgs) Handles btnFullScreen.Click
        Dim dtPartner As New DataTable
        Dim strPartnerRatio As String = 0

        If strAY >= "2016-17" Then

            StrSql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strPrevAY & "' AND BussSrNo = 1"
            dtPartner = GetTable(StrSql)

            ' The whole partner sheet is cleared before copying, so no partner from an earlier
            ' load stays behind. This also holds when the query returns no rows.
            sprPartnersDetails_Sheet1.ClearRange(0, 0, sprPartnersDetails_Sheet1.RowCount, sprPartnersDetails_Sheet1.ColumnCount, False)

            If dtPartner.Rows.Count > 0 Then
                For i As Integer = 0 To dtPartner.Rows.Count - 1
                    ' Sheet row i always matches table row i. A row with an empty PartnerName is
                    ' skipped and leaves its sheet row blank.
                    If dtPartner.Rows(i)("PartnerName").ToString <> "" Then
                        ' The sheet grows one row at a time once the table index reaches the
                        ' current row count.
                        If i >= sprPartnersDetails_Sheet1.RowCount Then sprPartnersDetails_Sheet1.RowCount += 1

                        sprPartnersDetails_Sheet1.Cells(i, 0).Text = dtPartner.Rows(i)("PartnerName").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 1).Text = dtPartner.Rows(i)("PartnerPAN").ToString
                        ' The profit and salary ratios are written through Value rather than Text.
                        ' The other fields are copied as the text of their columns.
                        sprPartnersDetails_Sheet1.Cells(i, 2).Value = dtPartner.Rows(i)("ProfitRatio").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 4).Value = dtPartner.Rows(i)("SalRatio").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 9).Text = dtPartner.Rows(i)("CapitalIntRate").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 10).Text = dtPartner.Rows(i)("PartnerAddress")
                        sprPartnersDetails_Sheet1.Cells(i, 11).Text = dtPartner.Rows(i)("PartnerCity").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 12).Text = dtPartner.Rows(i)("PartnerState").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 13).Text = dtPartner.Rows(i)("PartnerPIN").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 14).Text = dtPartner.Rows(i)("PartnerPANstatus").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 15).Text = dtPartner.Rows(i)("LLPINo").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 16).Text = dtPartner.Rows(i)("Admitted").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 17).Text = dtPartner.Rows(i)("DateofAdmission").ToString
                        sprPartnersDetails_Sheet1.Cells(i, 18).Text = dtPartner.Rows(i)("AadharNo").ToString
                        ' AutoCalcFlag is compared as text, which matches a Boolean column's
                        ' "True". The check box is set for each non-empty partner, so it ends up
                        ' showing the last such partner's flag.
                        If dtPartner.Rows(i)("AutoCalcFlag").ToString = "True" Then
                            chkAutoCalcPartnerDetail.Checked = True
                        Else
                            chkAutoCalcPartnerDetail.Checked = False
                        End If
                    End If
                Next
            End If
        Else
        End If
    End Sub

End Class
