' Fills this form's controls from a saved XML return, through two loaders: one for the annexure
' sections partA, partB and partC, and one for the declaration sections Point1, Point2 and Point3.
' Each loader walks child elements in document order, strips an "ns2:" or "ns3:" prefix, and
' matches the remaining local name against fixed names; elements with any other name are ignored.
' Repeating elements append rows to two spread grids through row counters, "Y" flags become combo
' indices 1 or 2, and stored dates are rewritten as day/month/year. A combo handler enables or
' clears the contribution grid, and it also runs when the annexure loader sets that combo.
Imports FarPoint.Win.Spread
Imports System.Xml

Partial Public Class frm10BB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Populates the annexure controls from the children of root, which is expected to be the
    ''' element that holds partA, partB and partC. Nothing is cleared first, so controls whose
    ''' elements are absent keep their current values. For single-value controls, a later duplicate
    ''' element overwrites an earlier one.
    ''' </summary>
    Private Sub LoadAnnexture(ByRef document As XmlDocument, ByRef root As XmlNode)

        If root.HasChildNodes = True Then
            ' _RowSNo counts Notification rows in sprPoint6 and _RowSNo1 counts contribution rows
            ' in sprPoint15b. Both are declared once per call, so rows keep accumulating if the
            ' XML holds more than one partA or partC element.
            Dim _Length, _ChildLength, _RowSNo, _RowSNo1 As Integer
            _RowSNo = 0
            _RowSNo1 = 0
            ' A holds the section name. B is reused for both the second-level and the third-level
            ' element names.
            Dim A, B As String
            For _Length = 0 To root.ChildNodes.Count - 1
                ' Only these two exact prefixes are stripped, so "ns2:partB" becomes "partB". An
                ' element with any other prefix, such as "ns1:partB", keeps its full name, matches
                ' no Case, and is silently skipped.
                If root.ChildNodes(_Length).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).Name.StartsWith("ns3:")) Then
                    ' Substring(4, Length - 4) drops exactly the first four characters, which is
                    ' the length of both accepted prefixes.
                    A = root.ChildNodes(_Length).Name.Substring(4, root.ChildNodes(_Length).Name.Length - 4)
                Else
                    A = root.ChildNodes(_Length).Name
                End If

                ' Any name not listed in a Case falls through with no action, which makes unknown
                ' or misspelled sections harmless but also invisible.
                Select Case A
                    Case "partA"
                        If root.ChildNodes(_Length).HasChildNodes = True Then
                            ' The child count is read once before the loop. The HasChildNodes
                            ' guard means d is at least 0 here.
                            Dim d As Integer = root.ChildNodes(_Length).ChildNodes.Count - 1
                            _ChildLength = 0
                            While _ChildLength <= d
                                If root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.StartsWith("ns3:")) Then
                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.Substring(4, root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.Length - 4)
                                Else
                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).Name
                                End If
                                ' Within partA, Address and Notification carry nested children,
                                ' while AssYear and SubClause are leaf values read from InnerText.
                                Select Case B
                                    Case "Address"
                                        ' B is overwritten by the inner loop. This does not
                                        ' disturb the outer Select Case, because that evaluated B
                                        ' once before entering this branch.
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).HasChildNodes = True Then
                                            Dim k As Integer = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes.Count - 1
                                            Dim _ChildAddrLength As Integer = 0
                                            While _ChildAddrLength <= k
                                                If root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.StartsWith("ns3:")) Then
                                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.Substring(4, root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.Length - 4)
                                                Else
                                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name
                                                End If
                                                Select Case B
                                                    ' Each Address sub-element is matched by name, so
                                                    ' their order in the XML does not matter. The
                                                    ' sub-elements fill six text boxes and the state
                                                    ' combo.
                                                    Case "FlatDoorBuildng"
                                                        txtAnnexAAdd1.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "Premises"
                                                        txtAnnexAAdd2.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "Street"
                                                        txtAnnexAAdd3.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "Area"
                                                        txtAnnexAAdd4.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "Town"
                                                        txtAnnexAAdd5.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "State"
                                                        ' InnerText is assigned straight to SelectedIndex,
                                                        ' so it is converted implicitly to Integer. The
                                                        ' stored value must be a numeric position such as
                                                        ' "3". Non-numeric text, or an index outside the
                                                        ' combo's item range, raises an exception that ends
                                                        ' the whole load.
                                                        cboState.SelectedIndex = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "Pincode"
                                                        txtAnnexAAdd6.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                End Select
                                                _ChildAddrLength = _ChildAddrLength + 1
                                            End While
                                        End If

                                    Case "AssYear"
                                        ' The assessment year is set through Text, so it is
                                        ' matched by its string rather than by its position,
                                        ' unlike SubClause below.
                                        cboAY.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "SubClause"
                                        ' The same numeric-index rule as State applies: the stored
                                        ' text must convert to a valid item position.
                                        cboPoint5.SelectedIndex = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "Notification"
                                        ' The grid is grown before writing so that one spare row
                                        ' stays after the row being filled. For example, with
                                        ' RowCount 3 and _RowSNo 2, the test 2 >= 2 holds and
                                        ' RowCount becomes 4, leaving row 3 empty. With _RowSNo 0
                                        ' and RowCount 3, no row is added.
                                        If _RowSNo >= sprPoint6_Sheet1.RowCount - 1 Then
                                            sprPoint6_Sheet1.RowCount = sprPoint6_Sheet1.RowCount + 1
                                        End If
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).HasChildNodes = True Then
                                            Dim k As Integer = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes.Count - 1
                                            Dim _ChildAddrLength As Integer = 0
                                            While _ChildAddrLength <= k
                                                If root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.StartsWith("ns3:")) Then
                                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.Substring(4, root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.Length - 4)
                                                Else
                                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name
                                                End If
                                                Select Case B
                                                    Case "NoOfApprval"
                                                        ' Column 0 receives the approval number and column 1
                                                        ' the approval date, both on the row selected by
                                                        ' _RowSNo.
                                                        sprPoint6_Sheet1.Cells(_RowSNo, 0).Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "DateOfApprval"
                                                        ' CDate parses the stored text using the current
                                                        ' culture, and Format rewrites it as dd/MM/yyyy. An
                                                        ' empty or unparseable value throws and stops the
                                                        ' load.
                                                        sprPoint6_Sheet1.Cells(_RowSNo, 1).Text = Format(CDate(root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText), "dd/MM/yyyy")
                                                End Select
                                                _ChildAddrLength = _ChildAddrLength + 1
                                            End While
                                        End If
                                        ' The row index advances once per Notification element,
                                        ' even when that element has no children. An empty element
                                        ' therefore leaves a blank row in the grid.
                                        _RowSNo = _RowSNo + 1
                                End Select
                                _ChildLength = _ChildLength + 1
                            End While
                        End If

                    ' partB holds only leaf elements. Amounts are copied into text boxes as raw
                    ' strings, with no numeric check.
                    Case "partB"
                        If root.ChildNodes(_Length).HasChildNodes = True Then
                            Dim d As Integer = root.ChildNodes(_Length).ChildNodes.Count - 1
                            _ChildLength = 0
                            While _ChildLength <= d
                                If root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.StartsWith("ns3:")) Then
                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.Substring(4, root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.Length - 4)
                                Else
                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).Name
                                End If
                                Select Case B
                                    Case "TrustNature"
                                        txtPoint7.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "TotalIncome"
                                        txtPoint8.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "IncomePreviousYear"
                                        txtPoint9.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "IncomePYNot15percnt"
                                        txtPoint10.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "IncomePYExceeds15percnt"
                                        txtPoint11.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "NotExc15Percnt"
                                        ' Yes/no flags are stored as "Y". Exactly "Y" selects
                                        ' index 1, and any other text, including "N" or an empty
                                        ' element, selects index 2. Index 0 is never chosen by the
                                        ' loader.
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint12a.SelectedIndex = 1
                                        Else
                                            cboPoint12a.SelectedIndex = 2
                                        End If
                                    Case "NotExc15PercntDtl"
                                        txtPoint12b.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "Exceed15Percnt"
                                        ' The same "Y" to index 1, otherwise index 2 mapping
                                        ' applies here.
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint13a.SelectedIndex = 1
                                        Else
                                            cboPoint13a.SelectedIndex = 2
                                        End If
                                    Case "Exceed15PercntDtl"
                                        txtPoint13b.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "Accumltd1023C"
                                        ' The same flag mapping applies, and the detail text that
                                        ' follows is filled regardless of which index was chosen.
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint14a.SelectedIndex = 1
                                        Else
                                            cboPoint14a.SelectedIndex = 2
                                        End If
                                    Case "Accumltd1023CDtl"
                                        txtPoint14b.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                End Select
                                _ChildLength = _ChildLength + 1
                            End While
                        End If

                    ' partC mixes yes/no flags, free text, the repeating contribution table, and
                    ' the signing date and place.
                    Case "partC"
                        If root.ChildNodes(_Length).HasChildNodes = True Then
                            Dim d As Integer = root.ChildNodes(_Length).ChildNodes.Count - 1
                            _ChildLength = 0
                            While _ChildLength <= d
                                If root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.StartsWith("ns3:")) Then
                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.Substring(4, root.ChildNodes(_Length).ChildNodes(_ChildLength).Name.Length - 4)
                                Else
                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).Name
                                End If
                                Select Case B
                                    Case "OthervoluntryContribn"
                                        ' Setting cboPoint15a raises cboPoint15a_TextChanged
                                        ' whenever its text changes. If the chosen item does not
                                        ' read "Yes", that handler clears and disables
                                        ' sprPoint15b. Any contribution rows read earlier in the
                                        ' XML would then be wiped, while rows read later are still
                                        ' written into the disabled grid.
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint15a.SelectedIndex = 1
                                        Else
                                            cboPoint15a.SelectedIndex = 2
                                        End If
                                    Case "OthervoluntryContribnDtl"
                                        ' This uses the same spare-row growth as the Notification
                                        ' grid, driven by _RowSNo1, so with RowCount 2 and
                                        ' _RowSNo1 1 the grid grows to 3 rows.
                                        If _RowSNo1 >= sprPoint15b_Sheet1.RowCount - 1 Then
                                            sprPoint15b_Sheet1.RowCount = sprPoint15b_Sheet1.RowCount + 1
                                        End If
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).HasChildNodes = True Then
                                            Dim k As Integer = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes.Count - 1
                                            Dim _ChildAddrLength As Integer = 0
                                            While _ChildAddrLength <= k
                                                If root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.StartsWith("ns2:") Or (root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.StartsWith("ns3:")) Then
                                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.Substring(4, root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name.Length - 4)
                                                Else
                                                    B = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).Name
                                                End If
                                                Select Case B
                                                    Case "NatureInvestmnt"
                                                        ' The three columns take nature, amount and period
                                                        ' in that order, each matched by name rather than by
                                                        ' position inside the element.
                                                        sprPoint15b_Sheet1.Cells(_RowSNo1, 0).Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "AmountInvstd"
                                                        sprPoint15b_Sheet1.Cells(_RowSNo1, 1).Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                    Case "PeriodInvstmnt"
                                                        sprPoint15b_Sheet1.Cells(_RowSNo1, 2).Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).ChildNodes(_ChildAddrLength).InnerText
                                                End Select
                                                _ChildAddrLength = _ChildAddrLength + 1
                                            End While
                                        End If
                                        ' The row index advances per contribution element, even if
                                        ' the element was empty, so each element occupies its own
                                        ' row.
                                        _RowSNo1 = _RowSNo1 + 1
                                    Case "Incidental"
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            ' The same "Y" to index 1, otherwise index 2 mapping
                                            ' applies to the incidental flag.
                                            cboPoint16a.SelectedIndex = 1
                                        Else
                                            cboPoint16a.SelectedIndex = 2
                                        End If
                                    Case "BooksForAccnt"
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint16b.SelectedIndex = 1
                                        Else
                                            cboPoint16b.SelectedIndex = 2
                                        End If
                                    Case "AmountIncBook"
                                        ' The income amount from the books goes in as text without
                                        ' conversion.
                                        txtPoint16c.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "UnderSection12AA"
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint17a.SelectedIndex = 1
                                        Else
                                            cboPoint17a.SelectedIndex = 2
                                        End If
                                    Case "IncomePaidOrCredit"
                                        ' This detail is filled whatever the cboPoint17a flag was
                                        ' set to.
                                        txtPoint17b.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "OtherVoluntary"
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint18a.SelectedIndex = 1
                                        Else
                                            cboPoint18a.SelectedIndex = 2
                                        End If
                                    Case "OtherVoluntaryDtl"
                                        txtPoint18b.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "Anonymous"
                                        If root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText = "Y" Then
                                            cboPoint19a.SelectedIndex = 1
                                        Else
                                            cboPoint19a.SelectedIndex = 2
                                        End If
                                    Case "AnonymousDtl"
                                        txtPoint19b.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                    Case "dateofSign"
                                        ' The signing date goes through the same CDate and Format
                                        ' conversion, so an empty dateofSign element throws here.
                                        txtPartCDate.Text = Format(CDate(root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText), "dd/MM/yyyy")
                                    Case "placeofSign"
                                        txtPartCPlace.Text = root.ChildNodes(_Length).ChildNodes(_ChildLength).InnerText
                                End Select
                                _ChildLength = _ChildLength + 1
                            End While
                        End If

                End Select
            Next

        End If

    End Sub

    ''' <summary>
    ''' Populates the declaration controls from the Point1, Point2 and Point3 children of root,
    ''' using the same prefix stripping as LoadAnnexture. Unknown elements are ignored, and controls
    ''' without a matching element keep their current values. The document parameter is not read.
    ''' </summary>
    Private Sub LoadDeclaration(ByRef document As XmlDocument, ByRef root As XmlNode)

        If root.HasChildNodes = True Then
            ' A is the loop index here, whereas in LoadAnnexture A holds a name. Here B holds the
            ' section name and C the field name.
            For A = 0 To root.ChildNodes.Count - 1
                Dim B As String
                Dim C As String
                ' Only "ns2:" and "ns3:" are removed. Any other prefix leaves a name that matches
                ' no Case.
                If root.ChildNodes(A).Name.StartsWith("ns2:") Or (root.ChildNodes(A).Name.StartsWith("ns3:")) Then
                    B = root.ChildNodes(A).Name.Substring(4, root.ChildNodes(A).Name.Length - 4)
                Else
                    B = root.ChildNodes(A).Name
                End If

                Select Case B
                    Case "Point1"
                        If root.ChildNodes(A).HasChildNodes = True Then
                            Dim D As Integer = root.ChildNodes(A).ChildNodes.Count - 1
                            Dim _ChildLength As Integer = 0
                            While _ChildLength <= D
                                If root.ChildNodes(A).ChildNodes(_ChildLength).Name.StartsWith("ns2:") Or (root.ChildNodes(A).ChildNodes(_ChildLength).Name.StartsWith("ns3:")) Then
                                    C = root.ChildNodes(A).ChildNodes(_ChildLength).Name.Substring(4, root.ChildNodes(A).ChildNodes(_ChildLength).Name.Length - 4)
                                Else
                                    C = root.ChildNodes(A).ChildNodes(_ChildLength).Name
                                End If

                                Select Case C
                                    Case "IWe1"
                                        ' InnerText is converted implicitly to an integer index
                                        ' for cbo11, so a non-numeric value or an out-of-range
                                        ' position throws.
                                        cbo11.SelectedIndex = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "AcctPrepr"
                                        ' This date is parsed with the current culture and
                                        ' reformatted as day/month/year; an empty or unparseable
                                        ' value ends the load. AcctPrepr here and AcctPrep under
                                        ' Point3 are distinct names, each matched exactly and sent
                                        ' to a different control.
                                        txt12.Text = Format(CDate(root.ChildNodes(A).ChildNodes(_ChildLength).InnerText), "dd/MM/yyyy")
                                    Case "TrustName"
                                        txtName.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "TrustPAN"
                                        txtPAN.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                End Select
                                _ChildLength = _ChildLength + 1
                            End While
                        End If

                    Case "Point2"
                        If root.ChildNodes(A).HasChildNodes = True Then
                            Dim D As Integer = root.ChildNodes(A).ChildNodes.Count - 1
                            Dim _ChildLength As Integer = 0
                            While _ChildLength <= D
                                If root.ChildNodes(A).ChildNodes(_ChildLength).Name.StartsWith("ns2:") Or (root.ChildNodes(A).ChildNodes(_ChildLength).Name.StartsWith("ns3:")) Then
                                    C = root.ChildNodes(A).ChildNodes(_ChildLength).Name.Substring(4, root.ChildNodes(A).ChildNodes(_ChildLength).Name.Length - 4)
                                Else
                                    C = root.ChildNodes(A).ChildNodes(_ChildLength).Name
                                End If

                                ' Point2 carries two leaf values, each copied as text.
                                Select Case C
                                    Case "HeadOfficeLocation"
                                        txtHeadOfficeLocation.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "BranchLocation"
                                        txtNoOfBranches.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                End Select
                                _ChildLength = _ChildLength + 1
                            End While
                        End If

                    Case "Point3"
                        If root.ChildNodes(A).HasChildNodes = True Then
                            Dim D As Integer = root.ChildNodes(A).ChildNodes.Count - 1
                            Dim _ChildLength As Integer = 0
                            While _ChildLength <= D
                                If root.ChildNodes(A).ChildNodes(_ChildLength).Name.StartsWith("ns2:") Or (root.ChildNodes(A).ChildNodes(_ChildLength).Name.StartsWith("ns3:")) Then
                                    C = root.ChildNodes(A).ChildNodes(_ChildLength).Name.Substring(4, root.ChildNodes(A).ChildNodes(_ChildLength).Name.Length - 4)
                                Else
                                    C = root.ChildNodes(A).ChildNodes(_ChildLength).Name
                                End If

                                ' Point3 holds the signing and accountant details. Its two dates
                                ' go through the same CDate and Format conversion as elsewhere, so
                                ' an unparseable value throws.
                                Select Case C
                                    Case "AcctPrep"
                                        txt3c1Date.Text = Format(CDate(root.ChildNodes(A).ChildNodes(_ChildLength).InnerText), "dd/MM/yyyy")
                                    Case "placeofSign"
                                        txtPlace.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "dateofSign"
                                        txtdate.Text = Format(CDate(root.ChildNodes(A).ChildNodes(_ChildLength).InnerText), "dd/MM/yyyy")
                                    Case "MemberShpNo"
                                        txtmembership.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "CAAddress"
                                        txtCAaddr.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "Comments"
                                        txtComments.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "Name"
                                        ' The name is placed through Text, so it is matched by
                                        ' string rather than by item position.
                                        CboCAName.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                    Case "FirmRegNum"
                                        txtFirmRegNo.Text = root.ChildNodes(A).ChildNodes(_ChildLength).InnerText
                                End Select
                                _ChildLength = _ChildLength + 1
                            End While
                        End If

                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Keeps the contribution grid usable only while the combo text is exactly "Yes". Any other
    ''' text, including an empty one, clears the grid data and disables it. The handler runs both
    ''' for user edits and when LoadAnnexture sets cboPoint15a.SelectedIndex, so the order of
    ''' elements in partC decides whether loaded rows survive.
    ''' </summary>
    Private Sub cboPoint15a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint15a.TextChanged

        If cboPoint15a.Text = "Yes" Then
            sprPoint15b.Enabled = True
        Else
            ' ClearRange starts at cell (0, 0) and spans NonEmptyRowCount rows and every column.
            ' With dataOnly set to True, it removes cell contents but keeps cell formatting. For
            ' example, three filled rows clear rows 0 to 2. RowCount itself is not reduced, so
            ' rows added while loading remain as empty rows.
            sprPoint15b_Sheet1.ClearRange(0, 0, sprPoint15b_Sheet1.NonEmptyRowCount, sprPoint15b_Sheet1.ColumnCount, True)
            sprPoint15b.Enabled = False
        End If

    End Sub

End Class
