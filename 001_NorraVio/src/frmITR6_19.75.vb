' Code-behind for one data-entry form, built on spreadsheet grids and text boxes. It turns short
' codes into display text and keeps running totals whenever grid cells or surcharge boxes change.
' Grids that gain focus are enlarged and then restored when focus leaves, and MouseDown handlers
' record the last grid clicked in the shared activeSpread variable. Combo picks of the form "code
' - name" are split across two adjacent columns. Other handlers pass the form's PAN, name,
' password and file path to a browser form or to a clsLogin upload.
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports Microsoft.Office
Imports ElvaTec
Imports MySql.Data.MySqlClient


Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a short code to its display text by exact string match. For example "L" gives "Listed"
    ''' and "DB" gives "Debentures". An unlisted code, an empty string or a differently cased code
    ''' falls through to Return Nothing, so callers must handle a Nothing result. Some codes share a
    ''' label, for example "OT" and "O" both give "Others".
    ''' </summary>
    Private Function ConvertSH_Al(strRS As String) As String
        Select Case strRS
            Case "RES"
                Return "Resident"
            Case "NRI"
                Return "Non Resident"
            Case "RS"
                Return "Right Shares "
            Case "ES"
                Return "Equity Shares"
            Case "NOR"
                Return "Resident but not Ordinarily resident"
            Case "PS"
                Return "Preference Shares"
            Case "SS"
                Return "Sweat Equity Shares"
            Case "BS"
                Return "Bonus Shares"
            Case "OT"
                Return "Others"
            Case "VCP"
                Return " venture capital company"
            Case "VCF"
                Return "venture capital fund"
            Case "SPC"
                Return "specified company"
            Case "OTH"
                Return "any other person"
            Case "GH"
                Return "Guest House"
            Case "DQ"
                Return " Director Quarter"
            Case "DU"
                Return "Director Use"
            Case "SQ"
                Return "Staff Quarters"
            Case "OO"
                Return "Own Office"
            Case "RE"
                Return "Renting"
            Case "LE"
                Return "Leasing"
            Case "ST"
                Return "Stock in trade"
            Case "FA"
                Return "Factory"
            Case "WH"
                Return "Warehouse"
            Case "GD"
                Return "Godown"
            Case "L"
                Return "Listed"
            Case "U"
                Return "Unlisted"
            Case "M"
                Return "Motor Vehicle"
            Case "A"
                Return "Aircraft"
            Case "O"
                Return "Others"
            Case "OU"
                Return "Own Business Use"
            Case "EU"
                Return "Employees Use"
            Case "IN"
                Return "Investment"
            Case "GJ"
                Return "Gold Jewellery"
            Case "SJ"
                Return "Silver Jewellery"
            Case "PJ"
                Return "Platinum Jewellery"
            Case "DJ"
                Return "Diamond Jewellery"
            Case "OMJ"
                Return "Other precious metal Jewellery"
            Case "OSJ"
                Return "Other precious stone Jewellery"
            Case "AC"
                Return "Archaeological Collections"
            Case "DR"
                Return "Drawings"
            Case "PA"
                Return "Paintings"
            Case "SC"
                Return "Sculptures"
            Case "WA"
                Return "Work of Art"
            Case "BN"
                Return "Bullion"
            Case "Y"
                Return "Yes"
            Case "N"
                Return "NO"
            Case "DB"
                Return "Debentures"
            Case "DE"
                Return "Derivatives"
            Case "WA "
                Return "Work of Art"
            Case "TS"
                Return "Transfer/Sale"
            Case "RR"
                Return "Relinquishment of rights"

            Case "B"
                Return "Bonds"
            Case "D"
                Return "Debentures"
            Case "E"
                Return "Derivatives"
            Case "P"
                Return "Preference Shares"

        End Select
        Return Nothing
    End Function

    Private Sub Label363_Click(sender As Object, e As EventArgs) Handles Label363.Click
        ' Opens the fixed document address with whatever the system has registered for it.
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-6/ITR6_Rules_AY_2018-19_V1.0.pdf")
    End Sub
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        ' The browser form reads its inputs from these labels, so they must be filled before Show
        ' is called.
        frmWebBrowser.lblDOB.Text = mskDOB.Text 'PAN card date of birth
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = Me.txtPAN.Text
        frmWebBrowser.lblName.Text = txtAssesseeName.Text

        ' lblAudited is written only when the combo reads exactly "Yes"; any other text leaves the
        ' label's current value unchanged.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    Private Sub sprAuditReport_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAuditReport.Advance
        ' Pressing past the last cell appends a blank row, so the user can keep typing entries
        ' without a separate add-row step.
        If e.AdvanceNext = True Then
            sprAuditReport_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchICDS_Change(sender As Object, e As ChangeEventArgs) Handles sprSchICDS.Change
        ' Both result boxes are zeroed first, so only one of them holds a non-zero value after the
        ' recalculation.
        txtSchICDSTotalNegative.Text = 0
        txtSchICDSTotal.Text = 0
        Dim dblICDSTotal As Double = 0
        ' Sums column 1 over the rows up to the last non-empty one. Val reads blank or non-numeric
        ' cells as 0.
        For i As Int16 = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1

            dblICDSTotal = dblICDSTotal + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next
        ' The sign decides which box gets the total. For example 500 plus -800 gives -300, so the
        ' negative box shows 300 and the total box stays 0.
        If dblICDSTotal < 0 Then
            txtSchICDSTotalNegative.Text = -dblICDSTotal
        Else
            txtSchICDSTotal.Text = dblICDSTotal
        End If
        ' Copies both results into column 4 of sprOI, rows 2 and 3, via Val, so those cells always
        ' receive numbers.
        sprOI_Sheet1.Cells(2, 4).Text = Val(txtSchICDSTotal.Text)
        sprOI_Sheet1.Cells(3, 4).Text = Val(txtSchICDSTotalNegative.Text)

    End Sub

    Private Sub sprSchICDS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext = True Then
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprPTI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext = True Then
            ' Inserts the new row straight after the last non-empty row rather than at the end of
            ' the sheet.
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If

    End Sub

    Private Sub sprPTI_Change(sender As Object, e As ChangeEventArgs) Handles sprPTI.Change
        ' Resets both totals, then sums column 4 (income) and column 5 (TDS) over each filled row.
        ' The running value is kept in the text boxes and read back with Val on every pass.
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For Rowcnt As Int16 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1

            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(Rowcnt, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(Rowcnt, 5).Value)
        Next

    End Sub

    Private Sub sprPTI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPTI.MouseDown
        ' Records this grid as the last one clicked so other code can act on it through
        ' activeSpread.
        activeSpread = sprPTI
    End Sub

    Private Sub lblChrome_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bwDitLogin_DoWork(sender As Object, e As DoWorkEventArgs)
        ' Fills a clsLogin with the assessee number, year, PAN, password and return file, plus
        ' fixed browser, form and task strings, then starts the upload. The property values must
        ' be set before DIT_Upload_Return is called.
        Dim Login As New clsLogin

        Login.intAssesseeNo = intAssesseeNo
        Login.strAY = strAY
        Login.strPAN = txtPAN.Text
        Login.strPWD = strefilingPwd
        Login.strXMLFile = strITRFile
        Login.strWebBrowser = "Chrome"
        Login.strITR = "ITR-6"
        Login.strTask = "Upload"
        Login.DIT_Upload_Return()

    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)

    End Sub

    ''' <summary>
    ''' Triples the control's height and brings it to the front so it overlaps neighbouring
    ''' controls. MinimisedSprad divides by 3 to undo this, so each call must be paired with one
    ''' restore. For example a height of 100 becomes 300 on Enter and 100 again on Leave.
    ''' </summary>
    Private Sub MaximiseSpread(sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        sprActiveCintrol.BringToFront()
    End Sub

    Private Sub MinimisedSprad(sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

    Private Sub sprKeyPersons_Enter(sender As Object, e As EventArgs) Handles sprKeyPersons.Enter
        MaximiseSpread(Me.sprKeyPersons)
    End Sub
    Private Sub sprKeyPersons_Leave(sender As Object, e As EventArgs) Handles sprKeyPersons.Leave
        MinimisedSprad(Me.sprKeyPersons)
    End Sub

    Private Sub sprAdvanceTax_Enter(sender As Object, e As EventArgs) Handles sprAdvanceTax.Enter
        MaximiseSpread(Me.sprAdvanceTax)
    End Sub
    Private Sub sprAdvanceTax_Leave(sender As Object, e As EventArgs) Handles sprAdvanceTax.Leave
        MinimisedSprad(Me.sprAdvanceTax)
    End Sub

    Private Sub sprTDS16A_Enter(sender As Object, e As EventArgs) Handles sprTDS16A.Enter
        MaximiseSpread(Me.sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(sender As Object, e As EventArgs) Handles sprTDS16A.Leave
        MinimisedSprad(Me.sprTDS16A)
    End Sub

    Private Sub sprOL_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprOL.ButtonClicked
        ' Moves the details group box onto TabPage27 and shows it, then keeps the clicked row's
        ' column 1 tag in ITRDetailsTag before ITRDetailsSheet runs.
        TabPage27.Controls.Add(Me.grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprOL_Sheet1.Cells(e.Row, 1).Tag
        ITRDetailsSheet()
    End Sub

    Private Sub sprOL_Change(sender As Object, e As ChangeEventArgs) Handles sprOL.Change
        ' Recomputes the subtotal rows in column 2: row 3 is rows 1 and 2, row 10 is rows 5 to 9,
        ' and row 11 is rows 3 and 10. Row 18 is rows 13 to 17, row 22 is rows 20 and 21, and row
        ' 23 is rows 18 and 22. The order matters because rows 11 and 23 read subtotals written
        ' just above them.
        sprOL_Sheet1.Cells(3, 2).Value = Val(sprOL_Sheet1.Cells(1, 2).Value) + Val(sprOL_Sheet1.Cells(2, 2).Value)
        sprOL_Sheet1.Cells(10, 2).Value = Val(sprOL_Sheet1.Cells(5, 2).Value) + Val(sprOL_Sheet1.Cells(6, 2).Value) + Val(sprOL_Sheet1.Cells(7, 2).Value) + Val(sprOL_Sheet1.Cells(8, 2).Value) + Val(sprOL_Sheet1.Cells(9, 2).Value)
        sprOL_Sheet1.Cells(11, 2).Value = Val(sprOL_Sheet1.Cells(3, 2).Value) + Val(sprOL_Sheet1.Cells(10, 2).Value)
        sprOL_Sheet1.Cells(18, 2).Value = Val(sprOL_Sheet1.Cells(13, 2).Value) + Val(sprOL_Sheet1.Cells(14, 2).Value) + Val(sprOL_Sheet1.Cells(15, 2).Value) + Val(sprOL_Sheet1.Cells(16, 2).Value) + Val(sprOL_Sheet1.Cells(17, 2).Value)
        sprOL_Sheet1.Cells(22, 2).Value = Val(sprOL_Sheet1.Cells(20, 2).Value) + Val(sprOL_Sheet1.Cells(21, 2).Value)
        sprOL_Sheet1.Cells(23, 2).Value = Val(sprOL_Sheet1.Cells(18, 2).Value) + Val(sprOL_Sheet1.Cells(22, 2).Value)

    End Sub

    ''' <summary>
    ''' One handler serves both boxes, so editing either one refreshes the total. For example 100
    ''' and 50 give 150.
    ''' </summary>
    Private Sub txtSur25_TextChanged(sender As Object, e As EventArgs) Handles txtSur25.TextChanged, txtSurcharge.TextChanged
        txtTotalSur.Text = Val(txtSur25.Text) + Val(txtSurcharge.Text)
    End Sub

    Private Sub sprBankForeign_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    Private Sub sprKeyPersons_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprKeyPersons.ComboCloseUp
        ' A picked entry such as "12 - Name" is split on the hyphen into code "12" in column 8 and
        ' "Name" in column 9, with spaces trimmed. Only the first two parts are kept, and text
        ' without a hyphen is left as picked.
        If Me.sprKeyPersons_Sheet1.Cells(e.Row, 8).Text.Contains("-") Then
            Dim state As String = Me.sprKeyPersons_Sheet1.Cells(e.Row, 8).Text
            Me.sprKeyPersons_Sheet1.Cells(e.Row, 8).Text = Trim(Split(state, "-")(0))
            Me.sprKeyPersons_Sheet1.Cells(e.Row, 9).Text = Trim(Split(state, "-")(1))
        End If
    End Sub


    Private Sub sprShareHolder_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprShareHolder.ComboCloseUp
        ' Same split as for key persons, but it uses columns 7 and 8.
        If Me.sprShareHolder_Sheet1.Cells(e.Row, 7).Text.Contains("-") Then
            Dim state As String = Me.sprShareHolder_Sheet1.Cells(e.Row, 7).Text
            Me.sprShareHolder_Sheet1.Cells(e.Row, 7).Text = Trim(Split(state, "-")(0))
            Me.sprShareHolder_Sheet1.Cells(e.Row, 8).Text = Trim(Split(state, "-")(1))
        End If
    End Sub

    Private Sub sprOwnership_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprOwnership.ComboCloseUp
        ' Same split again, on columns 7 and 8 of the ownership grid.
        If Me.sprOwnership_Sheet1.Cells(e.Row, 7).Text.Contains("-") Then
            Dim state As String = Me.sprOwnership_Sheet1.Cells(e.Row, 7).Text
            Me.sprOwnership_Sheet1.Cells(e.Row, 7).Text = Trim(Split(state, "-")(0))
            Me.sprOwnership_Sheet1.Cells(e.Row, 8).Text = Trim(Split(state, "-")(1))
        End If
    End Sub


End Class
