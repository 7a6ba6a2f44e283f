' Part of the frm6B form that fills three stock grids from XML item nodes, switches detail grids
' on and off from combo-box answers, checks PAN entries as the user leaves a field or cell, and
' runs the save, schema validation and preview actions. Each Load method is handed one item node
' and a row index, and copies that node's child elements into fixed columns of that row. The Load
' methods also write the form-level strElements field as a scratch value. The combo handlers
' enable a grid only for one chosen answer, and for any other answer they disable it and clear its
' filled rows, so a grid keeps no data when the answer rules it out.
Imports FarPoint.Win.Spread.CellType


Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

#Region "Declaration Of Global Variables"

    ''' <summary>
    ''' Walks each child of root and writes its inner text into row a of the raw-material sheet,
    ''' using ten fixed columns 0 to 9. Element names not listed are skipped, and a column whose
    ''' element is missing keeps its old text. Unit text goes through PopulateUnit before it is
    ''' stored.
    ''' </summary>
    Sub LoadRawMaterial(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)

        Dim c As Integer

        For c = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(c).Name


            Select Case strElements
                Case "ItemName"
                    spr4raw_Sheet1.Cells(a, 0).Text = root.ChildNodes(c).InnerText
                Case "Unit"
                    spr4raw_Sheet1.Cells(a, 1).Text = PopulateUnit(root.ChildNodes(c).InnerText)
                Case "OpeningStock"
                    spr4raw_Sheet1.Cells(a, 2).Text = root.ChildNodes(c).InnerText
                Case "PurchasesDuringYear"
                    spr4raw_Sheet1.Cells(a, 3).Text = root.ChildNodes(c).InnerText
                Case "ConsumptionDuringYear"
                    spr4raw_Sheet1.Cells(a, 4).Text = root.ChildNodes(c).InnerText
                Case "SalesDuringYear"
                    spr4raw_Sheet1.Cells(a, 5).Text = root.ChildNodes(c).InnerText
                Case "ClosingStock"
                    spr4raw_Sheet1.Cells(a, 6).Text = root.ChildNodes(c).InnerText
                Case "YieldOfFinishedProducts"
                    spr4raw_Sheet1.Cells(a, 7).Text = root.ChildNodes(c).InnerText
                Case "PctOfYield"
                    spr4raw_Sheet1.Cells(a, 8).Text = root.ChildNodes(c).InnerText
                Case "Shortage"
                    spr4raw_Sheet1.Cells(a, 9).Text = root.ChildNodes(c).InnerText
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Fills row a of the finished-product sheet in the same way as LoadRawMaterial, but with nine
    ''' columns 0 to 8. QuantityManufactured and Percentage take the places held there by
    ''' consumption and yield, and Shortage moves to column 7.
    ''' </summary>
    Sub LoadFinishedProduct(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)

        Dim c As Integer

        For c = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(c).Name


            Select Case strElements
                Case "ItemName"
                    spr4finished_Sheet1.Cells(a, 0).Text = root.ChildNodes(c).InnerText
                Case "Unit"
                    spr4finished_Sheet1.Cells(a, 1).Text = PopulateUnit(root.ChildNodes(c).InnerText)
                Case "OpeningStock"
                    spr4finished_Sheet1.Cells(a, 2).Text = root.ChildNodes(c).InnerText
                Case "PurchasesDuringYear"
                    spr4finished_Sheet1.Cells(a, 3).Text = root.ChildNodes(c).InnerText
                Case "QuantityManufactured"
                    spr4finished_Sheet1.Cells(a, 4).Text = root.ChildNodes(c).InnerText
                Case "SalesDuringYear"
                    spr4finished_Sheet1.Cells(a, 5).Text = root.ChildNodes(c).InnerText
                Case "ClosingStock"
                    spr4finished_Sheet1.Cells(a, 6).Text = root.ChildNodes(c).InnerText
                Case "Shortage"
                    spr4finished_Sheet1.Cells(a, 7).Text = root.ChildNodes(c).InnerText
                Case "Percentage"
                    spr4finished_Sheet1.Cells(a, 8).Text = root.ChildNodes(c).InnerText

            End Select
        Next
    End Sub
    ''' <summary>
    ''' Uses the same element-to-column map as LoadFinishedProduct, and writes into the by-product
    ''' sheet instead.
    ''' </summary>
    Sub LoadByProduct(ByRef document As XmlDocument, ByRef root As XmlNode, ByVal a As Integer)

        Dim c As Integer

        For c = 0 To root.ChildNodes.Count - 1
            strElements = root.ChildNodes(c).Name


            Select Case strElements
                Case "ItemName"
                    spr4by_Sheet1.Cells(a, 0).Text = root.ChildNodes(c).InnerText
                Case "Unit"
                    spr4by_Sheet1.Cells(a, 1).Text = PopulateUnit(root.ChildNodes(c).InnerText)
                Case "OpeningStock"
                    spr4by_Sheet1.Cells(a, 2).Text = root.ChildNodes(c).InnerText
                Case "PurchasesDuringYear"
                    spr4by_Sheet1.Cells(a, 3).Text = root.ChildNodes(c).InnerText
                Case "QuantityManufactured"
                    spr4by_Sheet1.Cells(a, 4).Text = root.ChildNodes(c).InnerText
                Case "SalesDuringYear"
                    spr4by_Sheet1.Cells(a, 5).Text = root.ChildNodes(c).InnerText
                Case "ClosingStock"
                    spr4by_Sheet1.Cells(a, 6).Text = root.ChildNodes(c).InnerText
                Case "Shortage"
                    spr4by_Sheet1.Cells(a, 7).Text = root.ChildNodes(c).InnerText
                Case "Percentage"
                    spr4by_Sheet1.Cells(a, 8).Text = root.ChildNodes(c).InnerText

            End Select
        Next
    End Sub
#End Region

#Region "ComboBox Events"
    Private Sub cbo8_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo8.SelectedIndexChanged
        ' Answers 0 and 2 disable both sub-combos and answer 1 enables them; any other index, such
        ' as -1 when nothing is selected, leaves them as they are. Unlike the grid handlers below,
        ' this one clears nothing.
        If cbo8.SelectedIndex = 0 Or cbo8.SelectedIndex = 2 Then
            cbo8i.Enabled = False
            cbo8ii.Enabled = False
        End If
        If cbo8.SelectedIndex = 1 Then
            cbo8i.Enabled = True
            cbo8ii.Enabled = True
        End If
    End Sub
    Private Sub btnValidate_Click(sender As System.Object, e As System.EventArgs) Handles btnValidate.Click
        Dim FilePath As String = "AuditReportSchema\FORM6B\Form6B.xsd"
        ' Shell starts the validator with the schema path and returns at once, so this handler
        ' never sees the validation result.
        ' The exe's name holds spaces: it is quoted so that the whole path names the program, and joined with the
        ' system's separator so that the started program finds its own folder and .config under Mono.
        Shell("""" & IO.Path.Combine(Application.StartupPath, "TaxPro XML Validator.exe") & """ " & FilePath, AppWinStyle.MaximizedFocus)

    End Sub
    ''' <summary>
    ''' Disables every optional detail grid in one call but leaves their contents in place; the
    ''' combo handlers below are what clear them.
    ''' </summary>
    Sub lockSpread()
        spr7.Enabled = False
        spr8i.Enabled = False
        spr8ii.Enabled = False
        spr10.Enabled = False
        spr12.Enabled = False
        spr13.Enabled = False
        spr14i.Enabled = False
        spr14ii.Enabled = False
        spr14iii.Enabled = False
        spr14iv.Enabled = False
    End Sub
    Private Sub cbo7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo7.SelectedIndexChanged
        ' Only answer 1 opens the grid. Any other answer disables it and clears from row 0 over
        ' NonEmptyRowCount rows and every column, which removes all rows that hold data.
        If cbo7.SelectedIndex = 1 Then
            spr7.Enabled = True
        Else
            spr7.Enabled = False
            spr7_Sheet1.ClearRange(0, 0, spr7_Sheet1.NonEmptyRowCount, spr7_Sheet1.ColumnCount, True)
        End If
    End Sub
    Private Sub cbo8i_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo8i.SelectedIndexChanged
        If cbo8i.SelectedIndex = 1 Then
            spr8i.Enabled = True
        Else
            spr8i.Enabled = False
            spr8i_Sheet1.ClearRange(0, 0, spr8i_Sheet1.NonEmptyRowCount, spr8i_Sheet1.ColumnCount, True)
        End If
    End Sub
    Private Sub cbo8ii_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo8ii.SelectedIndexChanged
        If cbo8ii.SelectedIndex = 1 Then
            spr8ii.Enabled = True
        Else
            spr8ii.Enabled = False
            spr8ii_Sheet1.ClearRange(0, 0, spr8ii_Sheet1.NonEmptyRowCount, spr8ii_Sheet1.ColumnCount, True)
        End If
    End Sub
    Private Sub cbo10_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo10.SelectedIndexChanged
        If cbo10.SelectedIndex = 1 Then
            spr10.Enabled = True
        Else
            spr10.Enabled = False
            spr10_Sheet1.ClearRange(0, 0, spr10_Sheet1.NonEmptyRowCount, spr10_Sheet1.ColumnCount, True)
        End If
    End Sub
    Private Sub cbo12_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo12.SelectedIndexChanged
        If cbo12.SelectedIndex = 1 Then
            spr12.Enabled = True
        Else
            spr12.Enabled = False
            spr12_Sheet1.ClearRange(0, 0, spr12_Sheet1.NonEmptyRowCount, spr12_Sheet1.ColumnCount, True)
        End If
    End Sub
    Private Sub cbo13_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo13.SelectedIndexChanged
        If cbo13.SelectedIndex = 1 Then
            spr13.Enabled = True
        Else
            spr13.Enabled = False
            spr13_Sheet1.ClearRange(0, 0, spr13_Sheet1.NonEmptyRowCount, spr13_Sheet1.ColumnCount, True)
        End If
    End Sub
    Private Sub cbo14_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo14.SelectedIndexChanged
        ' This question opens its four grids on answer 2 rather than 1, and any other answer
        ' disables and clears all four together.
        If cbo14.SelectedIndex = 2 Then
            spr14i.Enabled = True
            spr14ii.Enabled = True
            spr14iii.Enabled = True
            spr14iv.Enabled = True
        Else
            spr14i.Enabled = False
            spr14ii.Enabled = False
            spr14iii.Enabled = False
            spr14iv.Enabled = False
            spr14i_Sheet1.ClearRange(0, 0, spr14i_Sheet1.NonEmptyRowCount, spr14i_Sheet1.ColumnCount, True)
            spr14ii_Sheet1.ClearRange(0, 0, spr14ii_Sheet1.NonEmptyRowCount, spr14ii_Sheet1.ColumnCount, True)
            spr14iii_Sheet1.ClearRange(0, 0, spr14iii_Sheet1.NonEmptyRowCount, spr14iii_Sheet1.ColumnCount, True)
            spr14iv_Sheet1.ClearRange(0, 0, spr14iv_Sheet1.NonEmptyRowCount, spr14iv_Sheet1.ColumnCount, True)

        End If
    End Sub
#End Region

#Region "Leave Cell & Control"
    ''' <summary>
    ''' A blank PAN counts as valid, so the field may be left empty. Otherwise it must have 10
    ''' characters, none of the first five numeric, characters 6 to 9 numeric as a block, and the
    ''' last one not numeric. For example "ABCDE1234F" passes, while "ABCD51234F" fails because
    ''' position 5 is a digit.
    ''' </summary>
    Public Function ValidatePAN(ByVal strPan As String) As Boolean
        Dim blnFlag As Boolean

        blnFlag = False

        If strPan = "" Then
            blnFlag = True
        Else
            If Len(strPan) <> 10 Then
                blnFlag = False
            Else
                Dim blnLetters As Boolean = True
                ' Each of the first five characters is tested on its own, and the first digit
                ' found ends the loop.
                For intloop = 1 To Strings.Left(strPan, 5).Length
                    If IsNumeric(Mid(Strings.Left(strPan, 5), intloop, 1)) Then
                        blnLetters = False
                        Exit For
                    End If
                Next

                If blnLetters Then
                    If IsNumeric(Mid(strPan, 6, 4)) = True And IsNumeric(Strings.Right(strPan, 1)) = False Then
                        blnFlag = True
                    End If
                End If
            End If
        End If

        ' Every failure shows the message here, so callers only need to pass the text in. The
        ' handlers below ignore the returned value.
        If blnFlag = False Then
            MsgBox("Invalid Pan")
        End If

        Return blnFlag

    End Function

    Private Sub txtPAN_Leave(sender As System.Object, e As System.EventArgs) Handles txtPAN.Leave
        ' Runs when focus leaves the PAN box; a bad value is reported but focus is not held back.
        ValidatePAN(txtPAN.Text)
    End Sub
    Private Sub spr14i_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spr14i.LeaveCell
        ' e.Row and e.Column name the cell being left, so only column 1 of this grid is checked as
        ' a PAN.
        If e.Column = 1 Then
            ValidatePAN(spr14i_Sheet1.Cells(e.Row, e.Column).Text)
        End If
    End Sub

    Private Sub spr14ii_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spr14ii.LeaveCell
        If e.Column = 1 Then
            ValidatePAN(spr14ii_Sheet1.Cells(e.Row, e.Column).Text)
        End If
    End Sub

    Private Sub spr14iii_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spr14iii.LeaveCell
        If e.Column = 1 Then
            ValidatePAN(spr14iii_Sheet1.Cells(e.Row, e.Column).Text)
        End If
    End Sub

    Private Sub spr14iv_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spr14iv.LeaveCell
        If e.Column = 1 Then
            ValidatePAN(spr14iv_Sheet1.Cells(e.Row, e.Column).Text)
        End If
    End Sub


    Private Sub spr12_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr12.ComboCloseUp
        ' Sends a Tab key once the drop-down list closes, so the selection moves on to the next
        ' cell.
        Windows.Forms.SendKeys.Send("{TAB}")
    End Sub
    Private Sub spr12_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spr12.LeaveCell
        ' In this grid the PAN sits in column 2 rather than column 1.
        If e.Column = 2 Then
            ValidatePAN(spr12_Sheet1.Cells(e.Row, e.Column).Text)
        End If
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' blnSave is set before the PAN check, so it stays True even when the save stops for a
        ' missing PAN.
        blnSave = True
        If txtPAN.Text = "" Then
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If

        ' The XML file is generated before the UDIN details are saved, and the last argument to
        ' SaveUDIN is passed as an empty string.
        GenerateXMLFile()
        Connect.SaveUDIN(txtUdin3CB.Text, txtPAN.Text, txtCAName.Text, txtMembership.Text, "")
    End Sub

    Private Sub sprDeleteRow_Click(sender As System.Object, e As System.EventArgs) Handles sprDeleteRow.Click
        ' Acts on whichever control has focus when clicked, so the user must be in the target grid
        ' first. InsertRows below follows the same rule.
        DeleteRows(Me.ActiveControl)
    End Sub

    Private Sub sprAddRow_Click(sender As System.Object, e As System.EventArgs) Handles sprAddRow.Click
        InsertRows(Me.ActiveControl)
    End Sub

    Private Sub sprPreviewsheet_Click(sender As System.Object, e As System.EventArgs) Handles sprPreviewsheet.Click

    End Sub

    Private Sub spr11b_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr11b.ComboCloseUp
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub spr11b_LeaveCell(sender As System.Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles spr11b.LeaveCell
        ' On Error Resume Next makes any failing step be skipped, so a bad entry leaves the cell
        ' as typed.
        On Error Resume Next
        If e.Column = 3 Then
            ' Only text of exactly four characters is expanded. For example "2023" gives Val 2023
            ' + 1 = 2024, "2024".Substring(2, 2) = "24", and the cell becomes "2023-24". Text such
            ' as "abcd" gives Val 0 + 1 = "1", Substring throws, and the cell is left unchanged.
            If spr11b_Sheet1.Cells(e.Row, 3).Text.Length < 5 And spr11b_Sheet1.Cells(e.Row, 3).Text.Length > 3 Then
                spr11b_Sheet1.Cells(e.Row, 3).Text = spr11b_Sheet1.Cells(e.Row, 3).Text & "-" & CStr(Val(spr11b_Sheet1.Cells(e.Row, 3).Text) + 1).ToString.Substring(2, 2).ToString
            End If
        End If
    End Sub
#End Region

    Private Sub TabControl1_TabIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.TabIndexChanged

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Selecting the tab at index 8 runs validate() each time that tab is opened.
        If TabControl1.SelectedIndex = 8 Then
            validate()
        End If
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' The wait cursor is shown while preview6B runs and is reset once it returns.
        Cursor = Cursors.WaitCursor
        preview6B()
        Cursor = Cursors.Default
    End Sub
End Class
