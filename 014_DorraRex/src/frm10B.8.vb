' Fills, saves and totals a Form 10B screen for one assessee and assessment year, using a
' declaration XML, the spread grids and the TablePrint table. LoadDeclaration copies values from
' an XML tree into the text boxes and combos, and cboYearEndedAY.Text becomes the AY key that
' SavePrintDetails later uses alongside intAssesseeNo. SavePrintDetails rebuilds that key's
' TablePrint rows from the grids. It deletes first, then selects an empty table with the right
' schema, fills it and passes it on. Each grid's Change handler rebuilds its total box, and each
' Advance handler appends a row so entry can continue. The button handlers pass Save, Preview,
' Print and validation on to shared helpers.
Imports System.data.OleDb
Imports System.Xml
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread

Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks only the direct children of root and handles only the one named Point1, whose own
    ''' children are matched by name to form controls; any other child, and any unmatched
    ''' grandchild, is ignored. A prefix of exactly four characters is removed when it is ns2: or
    ''' ns3:, so "ns2:TrustName" (length 13) becomes Substring(4, 9), which is "TrustName". Other
    ''' prefixes are kept and so match no case.
    ''' </summary>
    Private Sub LoadDeclaration(ByRef document As XmlDocument, ByRef root As XmlNode)
        If root.HasChildNodes Then
            Dim intCnt As Integer
            Dim intCnt2 As Integer
            Dim strNodeName As String
            Dim strNodeName2 As String

            For intcnt = 0 To root.ChildNodes.Count - 1
                ' Or evaluates both StartsWith calls, which is harmless here because neither has
                ' side effects.
                If root.ChildNodes(intCnt).Name.StartsWith("ns2:") Or root.ChildNodes(intCnt).Name.StartsWith("ns3:") Then
                    strNodeName = root.ChildNodes(intCnt).Name.Substring(4, root.ChildNodes(intCnt).Name.Length - 4)
                Else
                    strNodeName = root.ChildNodes(intCnt).Name
                End If

                Select Case strNodeName
                    Case "Point1"
                        ' A Point1 element with no children leaves every control unchanged.
                        If root.ChildNodes(intCnt).HasChildNodes Then
                            For intCnt2 = 0 To root.ChildNodes(intCnt).ChildNodes.Count - 1
                                If root.ChildNodes(intCnt).ChildNodes(intCnt2).Name.StartsWith("ns2:") Or root.ChildNodes(intCnt).ChildNodes(intCnt2).Name.StartsWith("ns3:") Then
                                    strNodeName2 = root.ChildNodes(intCnt).ChildNodes(intCnt2).Name.Substring(4, root.ChildNodes(intCnt).ChildNodes(intCnt2).Name.Length - 4)
                                Else
                                    strNodeName2 = root.ChildNodes(intCnt).ChildNodes(intCnt2).Name
                                End If
                                Select Case strNodeName2
                                    Case "IWe1"
                                        ' InnerText is a string assigned to an Integer property,
                                        ' so it is converted implicitly; text that is not a whole
                                        ' number throws, and an index outside the combo's items is
                                        ' rejected by the control.
                                        cboI.SelectedIndex = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "TrustName"
                                        txtName.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "TrustPAN"
                                        txtPAN.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "BSPLDate"
                                        ' CDate parses the text using the current culture, and
                                        ' Format then rewrites it, so "2023-03-31" becomes
                                        ' "31/03/2023". Text that is not a date throws. This combo
                                        ' text is also the AY key that SavePrintDetails writes to
                                        ' TablePrint.
                                        cboYearEndedAY.Text = Format(CDate(root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText), "dd/MM/yyyy")
                                    Case "TrustInstType"
                                        cbotrustInst9Flag.SelectedIndex = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "Comments"
                                        txtComments.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "PlaceofSign"
                                        txtPlace.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "DateOfSign"
                                        txtdate.Text = Format(CDate(root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText), "dd/MM/yyyy")
                                    ' Setting this text raises CboCAName_TextChanged, which may
                                    ' fill membership and address from Master. MembershipNo and
                                    ' Address nodes that come later in the XML then overwrite
                                    ' those values.
                                    Case "Name"
                                        CboCAName.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "MembershipNo"
                                        txtmembership.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                    Case "Address"
                                        txtCAaddr.Text = root.ChildNodes(intCnt).ChildNodes(intCnt2).InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Passes the form code "10B" and an empty second argument to the shared validator.
    ''' </summary>
    Private Sub btnCheckWithValidator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckWithValidator.Click
        Dim j As New JsonValidationSW
        j.ITRSelection("10B", "")
    End Sub
    ''' <summary>
    ''' Replaces every TablePrint row for this assessee and AY with the current grid contents.
    ''' Deleting first means a second save does not duplicate rows. Each grid row is written with a
    ''' Description tag that names its grid, so the tag tells which grid the row came from.
    ''' </summary>
    Private Sub SavePrintDetails()
        Dim dtCurrent As New DataTable
        Dim dRow As DataRow

        ' Single quotes in the AY text are doubled so the SQL literal stays intact; the assessee
        ' number is numeric and is appended as is.
        StrSql = "Delete From TablePrint where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + cboYearEndedAY.Text.Replace("'", "''") + "'"
        RunSql(StrSql)

        ' Run after the delete, this Select returns no rows but gives the table's columns, so
        ' NewRow creates rows of the right shape. StrSql must still hold this Select when
        ' UpdateDataSet runs at the end.
        StrSql = "Select * From TablePrint where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + cboYearEndedAY.Text.Replace("'", "''") + "'"
        dtCurrent = GetTable(StrSql)

        'Point4 ***************************************************** sprPoint4
        Dim intCnt As Int16
        ' NonEmptyRowCount covers rows up to the last non-empty one, so blank rows in between are
        ' visited and then skipped by the first-column test. The counter is Int16, so a count
        ' above 32767 would overflow.
        For intCnt = 0 To sprPoint4_Sheet1.NonEmptyRowCount - 1
            If sprPoint4_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                ' The assessee number is stored as text, and the DataTable converts it to the
                ' column's type.
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Point4"
                dRow.Item("Col1") = sprPoint4_Sheet1.Cells(intCnt, 0).Text
                ' Val turns the amount into a number. A blank cell gives 0, and if the cell holds
                ' text such as "1,200", Val stops at the comma and gives 1.
                dRow.Item("Col2") = Val(sprPoint4_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part21 ******************************************** sprPart21
        For intCnt = 0 To sprPart21_Sheet1.NonEmptyRowCount - 1
            ' Part21 rows keep four columns: text in column 0, the numeric amount in column 1, and
            ' two more text columns.
            If sprPart21_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part21"
                dRow.Item("Col1") = sprPart21_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart21_Sheet1.Cells(intCnt, 1).Value)
                dRow.Item("Col3") = sprPart21_Sheet1.Cells(intCnt, 2).Text
                dRow.Item("Col4") = sprPart21_Sheet1.Cells(intCnt, 3).Text
                dtCurrent.Rows.Add(dRow)
            End If
        Next


        'Part22******************************************************sprPart22
        For intCnt = 0 To sprPart22_Sheet1.NonEmptyRowCount - 1
            ' Part22 to Part28 share the same two-column layout: a description and a numeric
            ' amount.
            If sprPart22_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part22"
                dRow.Item("Col1") = sprPart22_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart22_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part23******************************************************sprPart23
        For intCnt = 0 To sprPart23_Sheet1.NonEmptyRowCount - 1
            If sprPart23_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part23"
                dRow.Item("Col1") = sprPart23_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart23_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part24******************************************************sprPart24
        For intCnt = 0 To sprPart24_Sheet1.NonEmptyRowCount - 1
            If sprPart24_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part24"
                dRow.Item("Col1") = sprPart24_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart24_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part25******************************************************sprPart25
        For intCnt = 0 To sprPart25_Sheet1.NonEmptyRowCount - 1
            If sprPart25_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part25"
                dRow.Item("Col1") = sprPart25_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart25_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part26******************************************************sprPart26
        For intCnt = 0 To sprPart26_Sheet1.NonEmptyRowCount - 1
            If sprPart26_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part26"
                dRow.Item("Col1") = sprPart26_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart26_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part27******************************************************sprPart27
        For intCnt = 0 To sprPart27_Sheet1.NonEmptyRowCount - 1
            If sprPart27_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part27"
                dRow.Item("Col1") = sprPart27_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart27_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part28******************************************************sprPart28
        For intCnt = 0 To sprPart28_Sheet1.NonEmptyRowCount - 1
            If sprPart28_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part28"
                dRow.Item("Col1") = sprPart28_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = Val(sprPart28_Sheet1.Cells(intCnt, 1).Value)
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        'Part3******************************************************sprPart3
        For intCnt = 0 To sprPart3_Sheet1.NonEmptyRowCount - 1
            ' Part3 has five columns, and only the fourth (index 3) is stored as a number; the
            ' rest are stored as text.
            If sprPart3_Sheet1.Cells(intCnt, 0).Text <> "" Then
                dRow = dtCurrent.NewRow
                dRow.Item("AssesseeNo") = intAssesseeNo.ToString
                dRow.Item("AY") = cboYearEndedAY.Text
                dRow.Item("Description") = "Part3"
                dRow.Item("Col1") = sprPart3_Sheet1.Cells(intCnt, 0).Text
                dRow.Item("Col2") = sprPart3_Sheet1.Cells(intCnt, 1).Text
                dRow.Item("Col3") = sprPart3_Sheet1.Cells(intCnt, 2).Text
                dRow.Item("Col4") = Val(sprPart3_Sheet1.Cells(intCnt, 3).Value)
                dRow.Item("Col5") = sprPart3_Sheet1.Cells(intCnt, 4).Text
                dtCurrent.Rows.Add(dRow)
            End If
        Next

        ' Receives the Select text and the table, which now holds the newly added rows for this
        ' assessee and AY.
        UpdateDataSet(StrSql, dtCurrent)

    End Sub
    ''' <summary>
    ''' Saving goes ahead only when the PAN box is non-empty; the PAN is not compared with any other
    ''' value here. It then writes the JSON file, stores the UDIN with the CA name and membership
    ''' number, and confirms.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtPAN.Text <> "" Then
            ' The flag is set before GeneratejsonFile, so it is already true while the file is
            ' written.
            blnSave = True
            GeneratejsonFile(strSavedFile)
            SaveUDIN(txtUdin3CB.Text, txtPAN.Text, CboCAName.Text, txtmembership.Text, "")
            MsgBox("Data Saved", MsgBoxStyle.Information)
        Else
            MsgBox("To save the Details, PAN on Assessee Index and on Form 10B should be same.", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Fills the membership number and address when a CA name is picked from the list. Text typed
    ''' by hand leaves SelectedIndex at -1, so the handler leaves the boxes untouched.
    ''' </summary>
    Private Sub CboCAName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboCAName.TextChanged

        If CboCAName.SelectedIndex = -1 Then Exit Sub
        Dim str As String
        ' dt is a form-level field, so this lookup replaces whatever table it held before.
        dt = New DataTable
        ' Looks up the CA by name in Master column col17, with quotes doubled; only the first
        ' matching row is used.
        str = "SELECT * from Master Where col17  = '" & CboCAName.Text.Replace("'", "''") & "'"
        dt = GetTable(str)
        If dt.Rows.Count <> 0 Then
            txtmembership.Text = dt.Rows(0).Item("col11").ToString
            ' The address joins col6 to col9 with single spaces, so empty parts leave extra
            ' spaces, as in "12 Main  Pune ".
            txtCAaddr.Text = dt.Rows(0).Item("col6").ToString + " " + dt.Rows(0).Item("col7").ToString + " " + dt.Rows(0).Item("col8").ToString + " " + dt.Rows(0).Item("col9").ToString
            txtmembership.Text = dt.Rows(0).Item("col11").ToString
        Else
            ' With no matching Master row, both dependent boxes are cleared, so stale values from
            ' a previous pick do not remain.
            txtmembership.Text = ""
            txtCAaddr.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the total from scratch on every cell change, not by adding the change. Clearing the
    ''' box first makes Val return 0 for the starting sum, so values 100 and 250.5 in column 1 give
    ''' 350.5.
    ''' </summary>
    Private Sub sprPoint4_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPoint4.Change

        txtPart1Total4.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPoint4_Sheet1.NonEmptyRowCount - 1
            ' Each pass reads the running total back from the text box with Val and writes the new
            ' sum as text.
            txtPart1Total4.Text = Val(txtPart1Total4.Text) + Val(sprPoint4_Sheet1.Cells(intCnt, 1).Value)
        Next

    End Sub
    ''' <summary>
    ''' Sums the Value of column 0 of every row up to the last non-empty one into txtPart2Total1.
    ''' </summary>
    Private Sub sprPart21_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart21.Change

        txtPart2Total1.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart21_Sheet1.NonEmptyRowCount - 1
            txtPart2Total1.Text = Val(txtPart2Total1.Text) + Val(sprPart21_Sheet1.Cells(intCnt, 0).Value)
        Next

    End Sub

    ''' <summary>
    ''' Sums the displayed text of column 1, not its Value, so a formatted cell such as "1,000" adds
    ''' only 1.
    ''' </summary>
    Private Sub sprPart22_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart22.Change

        txtPart2Total2.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart22_Sheet1.NonEmptyRowCount - 1
            txtPart2Total2.Text = Val(txtPart2Total2.Text) + Val(sprPart22_Sheet1.Cells(intCnt, 1).Text)
        Next

    End Sub

    ''' <summary>
    ''' Same text-based total for sprPart23, written to txtPart2Total3.
    ''' </summary>
    Private Sub sprPart23_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart23.Change

        txtPart2Total3.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart23_Sheet1.NonEmptyRowCount - 1
            txtPart2Total3.Text = Val(txtPart2Total3.Text) + Val(sprPart23_Sheet1.Cells(intCnt, 1).Text)
        Next

    End Sub

    ''' <summary>
    ''' Same text-based total for sprPart24, written to txtPart2Total4.
    ''' </summary>
    Private Sub sprPart24_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart24.Change

        txtPart2Total4.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart24_Sheet1.NonEmptyRowCount - 1
            txtPart2Total4.Text = Val(txtPart2Total4.Text) + Val(sprPart24_Sheet1.Cells(intCnt, 1).Text)
        Next


    End Sub

    ''' <summary>
    ''' Same text-based total for sprPart25, written to txtPart2Total5.
    ''' </summary>
    Private Sub sprPart25_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart25.Change

        txtPart2Total5.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart25_Sheet1.NonEmptyRowCount - 1
            txtPart2Total5.Text = Val(txtPart2Total5.Text) + Val(sprPart25_Sheet1.Cells(intCnt, 1).Text)
        Next

    End Sub

    ''' <summary>
    ''' Same text-based total for sprPart26, written to txtPart2Total6.
    ''' </summary>
    Private Sub sprPart26_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart26.Change

        txtPart2Total6.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart26_Sheet1.NonEmptyRowCount - 1
            txtPart2Total6.Text = Val(txtPart2Total6.Text) + Val(sprPart26_Sheet1.Cells(intCnt, 1).Text)
        Next

    End Sub

    ''' <summary>
    ''' Same text-based total for sprPart27, written to txtPart2Total7.
    ''' </summary>
    Private Sub sprPart27_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart27.Change

        txtPart2Total7.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart27_Sheet1.NonEmptyRowCount - 1
            txtPart2Total7.Text = Val(txtPart2Total7.Text) + Val(sprPart27_Sheet1.Cells(intCnt, 1).Text)
        Next

    End Sub

    ''' <summary>
    ''' Same text-based total for sprPart28, written to txtPart2Total8.
    ''' </summary>
    Private Sub sprPart28_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPart28.Change

        txtPart2Total8.Text = ""
        Dim intCnt As Int32
        For intCnt = 0 To sprPart28_Sheet1.NonEmptyRowCount - 1
            txtPart2Total8.Text = Val(txtPart2Total8.Text) + Val(sprPart28_Sheet1.Cells(intCnt, 1).Text)
        Next

    End Sub

    ''' <summary>
    ''' On a forward advance, one row is inserted at index Rows.Count, which appends it, so a grid
    ''' of 5 rows grows to 6 and entry goes on. A backward advance adds nothing.
    ''' </summary>
    Private Sub sprPart21_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart21.Advance
        If e.AdvanceNext Then
            sprPart21_Sheet1.Rows.Add(sprPart21_Sheet1.Rows.Count, 1)
        End If
    End Sub

    ''' <summary>
    ''' Appends one row to sprPart22 on a forward advance, as for sprPart21.
    ''' </summary>
    Private Sub sprPart22_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart22.Advance
        If e.AdvanceNext Then
            sprPart22_Sheet1.Rows.Add(sprPart22_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub sprPart23_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart23.Advance
        If e.AdvanceNext Then
            sprPart23_Sheet1.Rows.Add(sprPart23_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub sprPart24_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart24.Advance
        If e.AdvanceNext Then
            sprPart24_Sheet1.Rows.Add(sprPart24_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub sprPart25_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart25.Advance
        If e.AdvanceNext Then
            sprPart25_Sheet1.Rows.Add(sprPart25_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub sprPart26_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart26.Advance
        If e.AdvanceNext Then
            sprPart26_Sheet1.Rows.Add(sprPart26_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub sprPart27_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart27.Advance
        If e.AdvanceNext Then
            sprPart27_Sheet1.Rows.Add(sprPart27_Sheet1.Rows.Count, 1)
        End If
    End Sub
    Private Sub sprPart28_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart28.Advance
        If e.AdvanceNext Then
            sprPart28_Sheet1.Rows.Add(sprPart28_Sheet1.Rows.Count, 1)
        End If
    End Sub
    ''' <summary>
    ''' The Part3 grid grows the same way, one row for each forward advance.
    ''' </summary>
    Private Sub sprPart3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPart3.Advance
        If e.AdvanceNext Then
            sprPart3_Sheet1.Rows.Add(sprPart3_Sheet1.Rows.Count, 1)
        End If
    End Sub
    ''' <summary>
    ''' Shows the wait cursor while Preview10B runs. If Preview10B throws, the reset below is
    ''' skipped and the wait cursor stays.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Cursor = Cursors.WaitCursor
        Preview10B()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The Print button calls the same Preview10B routine as Preview, inside the same wait-cursor
    ''' bracket.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor = Cursors.WaitCursor
        Preview10B()
        Cursor = Cursors.Default
    End Sub

End Class
