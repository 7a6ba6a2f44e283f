' Handles clicks on the trial-balance spread: a click in column 5 or 6 shows or hides a floating
' tree panel and points tvBalanceSheet at the group the clicked row falls under. The handler walks
' up the sheet from the clicked row to the nearest row with "P" in column 1. It reads that row's
' group name from column 2 and decides whether the group belongs under top node 1 (the listed
' profit-and-loss names) or top node 0. The field intPANStatusType picks which name-to-child-index
' table is used, and only status 2 then expands and highlights the matching tree node.
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 5 drives grbTreeView and column 6 drives grbTreeViewPL; clicks in any other column do
    ''' nothing. Both branches read the same two sheet columns and update the same tree,
    ''' tvBalanceSheet.
    ''' </summary>
    Private Sub sprTB_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTB.CellClick
        ' GroupID picks a top-level node of tvBalanceSheet and GroupIDSub a child under it; both
        ' are used directly as node indexes.
        Dim GroupID, GroupIDSub As Int16
        Dim GroupName, GroupNameSub As String

        If e.Column = 5 Then
            ' Each click flips the panel's visibility, and the lookup below runs whether the panel
            ' has just been shown or hidden.
            If grbTreeView.Visible = True Then
                grbTreeView.Visible = False
            Else
                grbTreeView.Visible = True
                ' The panel gets a fixed position and is brought to the front so it floats over
                ' the spread.
                grbTreeView.Location = New Point(490, 41)

                grbTreeView.Size = New Point(400, 585)
                grbTreeView.BringToFront()
            End If

            ' Defaults are top node 0, child 1 and an empty name. If no "P" row lies at or above
            ' the click, or the name matches no case below, child index 1 is what remains.
            GroupID = 0
            GroupIDSub = 1
            GroupName = ""

            Dim intROWSz0 As Int16 = e.Row

            ' Before highlighting, the first top node is collapsed and its children lose their
            ' colour, so the previous click's yellow-green marker under that node does not linger.
            tvBalanceSheet.Nodes(0).Collapse()
            For Each GroupX As TreeNode In tvBalanceSheet.Nodes(0).Nodes
                GroupX.BackColor = Nothing
            Next

            ' Scans upward from the clicked row, including that row itself. The first row with "P"
            ' in column 1 is taken as the group header and ends the scan either way. Rows without
            ' "P" are skipped as line items.
            For i As Int16 = intROWSz0 To 0 Step -1
                GroupID = 0
                ' GroupID becomes 1 only when the header's trimmed name is one of these seven and
                ' its flag is "P"; otherwise it stays 0.
                If (Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Sales Accounts" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Purchase Accounts" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Indirect Incomes" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Indirect Expenses" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Direct Expenses" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Profit & Loss A/c" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Closing Stock") And Trim(sprTB_Sheet1.Cells(i, 1).Text) = "P" Then
                    GroupID = 1
                    Exit For
                End If
                If Trim(sprTB_Sheet1.Cells(i, 1).Text) = "P" Then Exit For
            Next
            ' A second upward scan finds the same nearest "P" row and keeps its trimmed column 2
            ' text as the group name matched by the tables below.
            For j As Int16 = intROWSz0 To 0 Step -1
                If Trim(sprTB_Sheet1.Cells(j, 1).Text) = "P" Then
                    GroupName = Trim(sprTB_Sheet1.Cells(j, 2).Text)
                    Exit For
                End If
            Next

            ' intPANStatusType selects the layout of child nodes under each top node. Statuses 0
            ' and 2 have their own tables, status 1 does nothing, and any other value hides the
            ' panel.
            Select Case intPANStatusType
                Case 0
                    ' For status 0, balance-sheet names map to children of top node 0 and
                    ' profit-and-loss names to children of top node 1. Several names share one
                    ' child; for example, cash, bank, debtors and stock all map to 7.
                    Select Case GroupID
                        Case 0
                            Select Case GroupName
                                Case "Capital Account"
                                    GroupIDSub = 0
                                Case "Reserves & Surplus"
                                    GroupIDSub = 1
                                Case "Secured Loans"
                                    GroupIDSub = 2
                                Case "Unsecured Loans"
                                    GroupIDSub = 2
                                Case "Current Liabilities"
                                    GroupIDSub = 9
                                Case "Duties & Taxes"
                                    GroupIDSub = 9
                                Case "Provisions"
                                    GroupIDSub = 10
                                Case "Sundry Creditors"
                                    GroupIDSub = 9
                                Case "Fixed Assets"
                                    GroupIDSub = 4
                                Case "Investments"
                                    GroupIDSub = 6
                                Case "Current Assets"
                                    GroupIDSub = 7
                                Case "Deposits (Asset)"
                                    GroupIDSub = 8
                                Case "Cash-in-hand"
                                    GroupIDSub = 7
                                Case "Opening Stock"
                                    GroupIDSub = 7
                                Case "Bank Accounts"
                                    GroupIDSub = 7
                                Case "Sundry Debtors"
                                    GroupIDSub = 7
                                Case "Branch / Divisions"
                                    GroupIDSub = 0
                                Case "Loans & Advances (Asset)"
                                    GroupIDSub = 8
                            End Select
                        Case 1
                            Select Case GroupName
                                Case "Sales Accounts"
                                    GroupIDSub = 0
                                Case "Duties, Taxes and Cess on Sales"
                                    GroupIDSub = 1
                                Case "Indirect Incomes"
                                    GroupIDSub = 2

                                Case "Closing Stock"
                                    GroupIDSub = 3
                                Case "Opening Stock"
                                    GroupIDSub = 4
                                Case "Purchase Accounts"
                                    GroupIDSub = 5
                                Case "Duties and Taxes, Paid or Payable"
                                    GroupIDSub = 6
                                Case "Indirect Expenses"
                                    GroupIDSub = 7
                                Case "Direct Expenses"
                                    GroupIDSub = 7
                            End Select
                    End Select
                ' Status 1 leaves the tree and the panel exactly as the toggle above left them.
                Case 1
                Case 2
                    ' In the status 2 table most balance-sheet indexes sit one higher than in
                    ' status 0. For example, "Fixed Assets" is 5 here and 4 there, and "Current
                    ' Liabilities" is 10 here and 9 there.
                    Select Case GroupID
                        Case 0
                            Select Case GroupName
                                Case "Capital Account"
                                    GroupIDSub = 0
                                Case "Reserves & Surplus"
                                    GroupIDSub = 1
                                Case "Secured Loans"
                                    GroupIDSub = 2
                                Case "Unsecured Loans"
                                    GroupIDSub = 2
                                Case "Deferred Tax Liability "
                                    GroupIDSub = 3
                                Case "Current Liabilities"
                                    GroupIDSub = 10
                                Case "Duties & Taxes"
                                    GroupIDSub = 10
                                Case "Provisions"
                                    GroupIDSub = 11
                                Case "Sundry Creditors"
                                    GroupIDSub = 10
                                Case "Fixed Assets"
                                    GroupIDSub = 5
                                Case "Investments"
                                    GroupIDSub = 7
                                Case "Current Assets"
                                    GroupIDSub = 8
                                Case "Deposits (Asset)"
                                    GroupIDSub = 9
                                Case "Cash-in-hand"
                                    GroupIDSub = 8
                                Case "Opening Stock"
                                    GroupIDSub = 8
                                Case "Bank Accounts"
                                    GroupIDSub = 8
                                Case "Sundry Debtors"
                                    GroupIDSub = 8
                                Case "Branch / Divisions"
                                    GroupIDSub = 0
                                Case "Loans & Advances (Asset)"
                                    GroupIDSub = 8
                            End Select
                        Case 1
                            Select Case GroupName
                                Case "Sales Accounts"
                                    GroupIDSub = 0
                                Case "Duties, Taxes and Cess on Sales"
                                    GroupIDSub = 1
                                Case "Indirect Incomes"
                                    GroupIDSub = 2

                                Case "Closing Stock"
                                    GroupIDSub = 3
                                Case "Opening Stock"
                                    GroupIDSub = 4
                                Case "Purchase Accounts"
                                    GroupIDSub = 5
                                Case "Duties and Taxes, Paid or Payable"
                                    GroupIDSub = 6
                                Case "Indirect Expenses"
                                    GroupIDSub = 7
                                Case "Direct Expenses"
                                    GroupIDSub = 7
                            End Select
                    End Select
                    ' Worked example: the click is on row 10 and row 7 is the nearest "P" row,
                    ' holding "Sundry Debtors". GroupID stays 0 and GroupIDSub becomes 8, so
                    ' Nodes(0) and its child 8 are expanded and that child turns yellow-green. The
                    ' child index must exist under that top node, or the collection indexer
                    ' throws.
                    tvBalanceSheet.Nodes(GroupID).Expand()
                    tvBalanceSheet.Nodes(GroupID).Nodes(GroupIDSub).Expand()
                    tvBalanceSheet.Nodes(GroupID).Nodes(GroupIDSub).BackColor = Color.YellowGreen
                ' Any status other than 0, 1 or 2 hides the panel, even if the toggle above has
                ' just shown it.
                Case Else
                    grbTreeView.Visible = False
            End Select
        ElseIf e.Column = 6 Then
            If grbTreeViewPL.Visible = True Then
                grbTreeViewPL.Visible = False
            Else
                grbTreeViewPL.Visible = True
                grbTreeViewPL.Location = New Point(490, 41)

                grbTreeViewPL.Size = New Point(400, 585)
                grbTreeViewPL.BringToFront()
            End If

            GroupID = 0
            GroupIDSub = 1
            GroupName = ""

            Dim intROWSz0 As Int16 = e.Row

            tvBalanceSheet.Nodes(0).Collapse()
            For Each GroupX As TreeNode In tvBalanceSheet.Nodes(0).Nodes
                GroupX.BackColor = Nothing
            Next

            ' This is the same header scan as for column 5. Here GroupID only chooses which top
            ' node status 2 expands, while GroupIDSub always comes from the profit-and-loss table.
            For i As Int16 = intROWSz0 To 0 Step -1
                GroupID = 0
                If (Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Sales Accounts" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Purchase Accounts" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Indirect Incomes" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Indirect Expenses" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Direct Expenses" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Profit & Loss A/c" Or Trim(sprTB_Sheet1.Cells(i, 2).Text) = "Closing Stock") And Trim(sprTB_Sheet1.Cells(i, 1).Text) = "P" Then
                    GroupID = 1
                    Exit For
                End If
                If Trim(sprTB_Sheet1.Cells(i, 1).Text) = "P" Then Exit For
            Next
            For j As Int16 = intROWSz0 To 0 Step -1
                If Trim(sprTB_Sheet1.Cells(j, 1).Text) = "P" Then
                    GroupName = Trim(sprTB_Sheet1.Cells(j, 2).Text)
                    Exit For
                End If
            Next

            ' Statuses 0 and 2 share one profit-and-loss table here, and only status 2 touches the
            ' tree. For example, header "Indirect Expenses" gives child 7, and with GroupID 1 the
            ' child 7 of node 1 is highlighted.
            Select Case intPANStatusType
                Case 0
                    Select Case GroupName
                        Case "Sales Accounts"
                            GroupIDSub = 0
                        Case "Duties, Taxes and Cess on Sales"
                            GroupIDSub = 1
                        Case "Indirect Incomes"
                            GroupIDSub = 2

                        Case "Closing Stock"
                            GroupIDSub = 3
                        Case "Opening Stock"
                            GroupIDSub = 4
                        Case "Purchase Accounts"
                            GroupIDSub = 5
                        Case "Duties and Taxes, Paid or Payable"
                            GroupIDSub = 6
                        Case "Indirect Expenses"
                            GroupIDSub = 7
                        Case "Direct Expenses"
                            GroupIDSub = 7
                    End Select
                Case 1
                Case 2

                    Select Case GroupName
                        Case "Sales Accounts"
                            GroupIDSub = 0
                        Case "Duties, Taxes and Cess on Sales"
                            GroupIDSub = 1
                        Case "Indirect Incomes"
                            GroupIDSub = 2

                        Case "Closing Stock"
                            GroupIDSub = 3
                        Case "Opening Stock"
                            GroupIDSub = 4
                        Case "Purchase Accounts"
                            GroupIDSub = 5
                        Case "Duties and Taxes, Paid or Payable"
                            GroupIDSub = 6
                        Case "Indirect Expenses"
                            GroupIDSub = 7
                        Case "Direct Expenses"
                            GroupIDSub = 7
                    End Select
                    ' A balance-sheet header leaves GroupID at 0. Unless its name is also in this
                    ' table, as "Opening Stock" is (giving 4), child 1 of top node 0 is the one
                    ' expanded and highlighted.
                    tvBalanceSheet.Nodes(GroupID).Expand()
                    tvBalanceSheet.Nodes(GroupID).Nodes(GroupIDSub).Expand()
                    tvBalanceSheet.Nodes(GroupID).Nodes(GroupIDSub).BackColor = Color.YellowGreen
                ' Other status values hide the profit-and-loss panel whatever the toggle above
                ' did.
                Case Else
                    grbTreeViewPL.Visible = False
            End Select
        End If
    End Sub


End Class
