' Runs an income tax return entry form whose grids hold donation, TDS, TCS, deduction and schedule
' rows, alongside text boxes for salary and house property figures. Each grid's Change handler
' rebuilds its column totals into text boxes, and the donation grids also fill a per-row total in
' EditChange so those sums include it. MouseDown handlers store the clicked grid in the shared
' activeSpread field. The preview and print menu handlers read that field to pick a footer total
' and call PrintSpreadSheet, so a grid must be clicked before either menu is used. Other handlers
' step between tabs, open related forms, pass login details to a browser form, or start a
' background upload through clsLogin.
Imports System.Xml.Serialization
Imports ElvaTec
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Math
Imports mshtml
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Data.Odbc
Imports OpenQA.Selenium
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Chrome
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Threading.Timer
Imports OpenQA.Selenium.Support
Imports OpenQA.Selenium.Support.UI

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the four donation totals for block A from every filled row. Columns are read as 6 =
    ''' cash, 7 = other, 8 = row total and 9 = eligible amount.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        ' The totals are cleared first because the loop adds onto the current box values. Without
        ' the reset, every change would add the whole sheet again on top of the old totals.
        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0
        ' NonEmptyRowCount runs up to the last filled row, so an empty sheet skips the loop and
        ' all four boxes stay at 0.
        For r As Int16 = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Val reads the running total back out of the text box, so each pass adds one row's
            ' cell to the number built so far.
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(r, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(r, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(r, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(r, 9).Value
        Next
    End Sub

    ''' <summary>
    ''' Fills the row total in column 8 as cash plus other while the user edits, so the Change
    ''' totals see it. For example, cash 500 and other 1500 give 2000. Val turns blank or
    ''' non-numeric text into 0.
    ''' </summary>
    Private Sub spr80GA_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GA.EditChange
        spr80GA_Sheet1.Cells(e.Row, 8).Value = (Val(spr80GA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GA_Sheet1.Cells(e.Row, 7).Value))
    End Sub

    ''' <summary>
    ''' The print and preview menus act on whichever grid last received a mouse press, so every
    ''' printable grid records itself here.
    ''' </summary>
    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    ''' <summary>
    ''' Builds a page header and a total footer for the grid stored in activeSpread, then hands them
    ''' to PrintSpreadSheet. If no grid has been clicked yet, it shows a message and prints nothing.
    ''' </summary>
    Private Sub mnuPreview_Click(sender As Object, e As EventArgs)
        Dim strFooter As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
        Else
            ' The slash sequences are the spread control's print codes: /n starts a new line. The
            ' Tag of the focused control is added as the page title.
            Dim strHeader As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + strAY + "/n /n Return of Income : ITR-1 /n /n" + Me.ActiveControl.Tag + "/n"
            ' Grids are matched by their control Name string, so renaming a grid means changing
            ' its Case here. An active grid that matches no Case prints nothing.
            Select Case activeSpread.Name
                Case "sprTDS16AB"
                    ' In the footer, /fz"9" sets the font size, /fb1 turns on bold and /r
                    ' right-aligns the total taken from the matching summary box.
                    strFooter = "/fz""9""/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "sprTxPayment"
                    strFooter = "/fz""9""/fb1/rTotal: " + txtTotAdvTxAmt.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "sprTDS16A"
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotAmtClaimed.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "spr80GA"
                    strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationA.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "spr80GB"
                    ' Blocks B, C and D print only when their eligible total is above zero, so an
                    ' empty or all-zero block produces no page.
                    If Val(txtELgAmtDonationB.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationB.Text + ""
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If
                Case "spr80GC"
                    If Val(txtELgAmtDonationC.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationC.Text + ""
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If

                Case "spr80GD"
                    If Val(txtELgAmtDonationD.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationD.Text + ""
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If
                Case "sprSchBA"

                    ' Schedule BA prints only when at least one of its rows holds data.
                    If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If
            End Select
        End If
    End Sub

    Private Sub sprSchDI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprSchDI
    End Sub

    ''' <summary>
    ''' Builds the same header and uses the same per-grid cases and guards as mnuPreview_Click, so
    ''' any change to one menu's cases has to be copied to the other.
    ''' </summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs)
        Dim strFooter As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        Else
            Dim strHeader As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + strAY + "/n /n Return of Income : ITR-1 /n /n" + Me.ActiveControl.Tag + "/n"
            Select Case activeSpread.Name
                Case "sprTDS16AB"
                    strFooter = "/fz""9""/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "sprTxPayment"
                    strFooter = "/fz""9""/fb1/rTotal: " + txtTotAdvTxAmt.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "sprTDS16A"
                    strFooter = "/fz""9""/fb1/rTotal:" + txtTotAmtClaimed.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "spr80GA"
                    strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationA.Text + ""
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                Case "spr80GB"
                    If Val(txtELgAmtDonationB.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationB.Text + ""
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If
                Case "spr80GC"
                    If Val(txtELgAmtDonationC.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationC.Text + ""
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If

                Case "spr80GD"
                    If Val(txtELgAmtDonationD.Text) > 0 Then
                        strFooter = "/fz""9""/fb1/rTotal:" + txtELgAmtDonationD.Text + ""
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If
                Case "sprSchBA"

                    If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                        PrintSpreadSheet(activeSpread, strHeader, strFooter)
                    End If

            End Select
        End If
    End Sub

    Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS16AB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16AB.MouseDown
        activeSpread = sprTDS16AB
    End Sub

    Private Sub mnuPreview_MouseDown(sender As Object, e As MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Works the same way as the block A totals, but for block B's grid and text boxes, with the
    ''' same column layout (6 cash, 7 other, 8 total, 9 eligible).
    ''' </summary>
    Private Sub spr80GB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0
        For r As Int32 = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(r, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(r, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(r, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(r, 9).Value
        Next
    End Sub

    ''' <summary>
    ''' Sets block B's row total to cash plus other, the same as block A.
    ''' </summary>
    Private Sub spr80GB_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GB.EditChange
        spr80GB_Sheet1.Cells(e.Row, 8).Value = (Val(spr80GB_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GB_Sheet1.Cells(e.Row, 7).Value))
    End Sub
    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    ''' <summary>
    ''' Rebuilds block C's four totals from its filled rows, using the same column layout as blocks
    ''' A and B.
    ''' </summary>
    Private Sub spr80GC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0
        For r As Int32 = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(r, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(r, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(r, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(r, 9).Value
        Next
    End Sub
    ''' <summary>
    ''' Sets block C's row total in column 8 from columns 6 and 7.
    ''' </summary>
    Private Sub spr80GC_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GC.EditChange
        spr80GC_Sheet1.Cells(e.Row, 8).Value = (Val(spr80GC_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GC_Sheet1.Cells(e.Row, 7).Value))
    End Sub
    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub
    ''' <summary>
    ''' Rebuilds block D's four totals; the cash total goes to the box named txtCashDonationd.
    ''' </summary>
    Private Sub spr80GD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0
        For r As Int32 = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(r, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(r, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(r, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(r, 9).Value
        Next
    End Sub
    ''' <summary>
    ''' Sets block D's row total in column 8 from columns 6 and 7.
    ''' </summary>
    Private Sub spr80GD_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GD.EditChange
        spr80GD_Sheet1.Cells(e.Row, 8).Value = (Val(spr80GD_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GD_Sheet1.Cells(e.Row, 7).Value))
    End Sub
    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub


    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprTDS16A_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTDS16A.CellClick


    End Sub


    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprTxPayment_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTxPayment.CellClick

    End Sub

    Private Sub sprTxPayment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTxPayment.MouseDown
        activeSpread = sprTxPayment

    End Sub

    Private Sub Label92_Click(sender As Object, e As EventArgs)
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-1/ITR_1_Rules_AY_2019-20_V1.4.pdf")
    End Sub


    Private Sub btnPrev_Click(sender As Object, e As EventArgs)
        ' This bound keeps the first tab from stepping to index -1.
        If ITRTab.SelectedIndex > 0 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs)
        ' The last tab is TabCount - 1, so Next does nothing once the last tab is shown.
        If ITRTab.SelectedIndex < ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If
    End Sub

    Private Sub PicDSC_Click(sender As Object, e As EventArgs)
        ' Uses the form's default instance, so repeated clicks bring the same window forward
        ' instead of opening a new one.
        frmITR80C.Show()
        frmITR80C.BringToFront()

    End Sub
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs)
        ' Copies date of birth, return number, stored password, PAN as the user id and the full
        ' name into labels on frmWebBrowser before showing it.
        frmWebBrowser.lblDOB.Text = Me.mskDOB.Text
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = Me.txtPAN.Text
        ' Trim removes only outer spaces, so an empty middle name leaves two spaces inside, as in
        ' "A  B".
        frmWebBrowser.lblName.Text = Trim(Me.txtFirstName.Text & " " & Me.txtMiddleName.Text & " " & Me.txtLastName.Text)
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs the upload on a BackgroundWorker so the form stays responsive while clsLogin works.
    ''' </summary>
    Private Sub lblChrome_Click(sender As Object, e As EventArgs)
        Dim bw As BackgroundWorker = New BackgroundWorker
        AddHandler bw.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bw.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bw.RunWorkerAsync()

    End Sub


    ''' <summary>
    ''' Fills every clsLogin setting (assessee number, year, PAN, password, return file, browser,
    ''' return type and task) before DIT_Upload_Return runs, since that call works from these
    ''' fields.
    ''' </summary>
    Private Sub bwDitLogin_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objDit As New clsLogin
        objDit.intAssesseeNo = intAssesseeNo
        objDit.strAY = strAY
        objDit.strPAN = txtPAN.Text
        objDit.strPWD = strefilingPwd
        objDit.strXMLFile = strITRFile
        objDit.strWebBrowser = "Chrome"
        objDit.strITR = "ITR-1"
        objDit.strTask = "Upload"
        objDit.DIT_Upload_Return()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
    End Sub
    Private Sub sprExemptIncome_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        ' When the user moves forward past the last cell, a new row is added so entry can go on.
        If e.AdvanceNext = True Then
            sprExemptIncome_Sheet1.RowCount += 1
        Else
        End If
    End Sub

    Private Sub sprExemptIncome_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprExemptIncome
    End Sub

    Private Sub txtSal_TextChanged(sender As Object, e As EventArgs)
        ' Net salary is salary plus the two added amounts minus the allowance amount. For example,
        ' 500000 + 20000 + 0 - 10000 = 510000.
        txtSalNet.Text = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) - Val(txtSalAllow.Text)
    End Sub

    Private Sub txtSalNet_TextChanged(sender As Object, e As EventArgs)
        ' Taxable salary is net salary less the three deduction boxes. For example, 510000 - 50000
        ' - 0 - 0 = 460000.
        txtSalIncome.Text = Val(txtSalNet.Text) - Val(txtSal16iaDed.Text) - Val(txtSal16iiDed.Text) - Val(txtSal16iiiDed.Text)
    End Sub

    Private Sub txtHPRent_TextChanged(sender As Object, e As EventArgs)
        ' Annual value is rent less the municipal amount. For example, 120000 - 20000 = 100000.
        txtHPAnnu.Text = Val(txtHPRent.Text) - Val(txtHPMuncipal.Text)
    End Sub

    Private Sub txtHPAnnu_TextChanged(sender As Object, e As EventArgs)
        ' The thirty percent figure is rounded to a whole number with Math.Round. Its default
        ' rounding sends halves to the even neighbour, so 30001.5 becomes 30002.
        txtHP30.Text = Math.Round(Val(txtHPAnnu.Text) * (30 / 100))
        ' This line reads txtHP30, so txtHP30 has to be set on the line above first. For example,
        ' 100000 - 30000 - 50000 + 0 = 20000.
        txtHouseIncome.Text = Val(txtHPAnnu.Text) - Val(txtHP30.Text) - Val(txtHpInterest.Text) + Val(txtHPUnrealiseRent.Text)
    End Sub
    Private Sub sprTCS_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then
            ' The new row is inserted right after the last filled row. With three filled rows it
            ' goes in at index 3.
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTCS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        ' TCS is re-summed from column 5 of each filled row; Val counts blank or non-numeric cells
        ' as 0.
        txtTotalTCS.Text = 0
        For I As Int16 = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(I, 5).Value)
        Next
        ' The summed total is also copied into the TCS paid box.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub sprTCS_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

    Private Sub txtTotalTCS_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalTCS.TextChanged
        ' Keeps the TCS paid box equal to the TCS total whenever that total's text changes.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs)
        AcknowledgementPreviewU()
    End Sub


    ''' <summary>
    ''' Sums column 6 of the 26QC grid, then rebuilds the overall TDS paid figure.
    ''' </summary>
    Private Sub sprTDS26QC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QC.Change
        txtTDS26QC.Text = 0
        For r As Int16 = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            txtTDS26QC.Text = Val(txtTDS26QC.Text) + Val(sprTDS26QC_Sheet1.Cells(r, 6).Value)
        Next
        ' TDS paid is salary TDS plus other TDS plus the 26QC total. For example, 12000 + 3000 +
        ' 500 = 15500.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub
    Private Sub sprTDS26QC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QC.MouseDown
        activeSpread = sprTDS26QC
    End Sub
    Private Sub sprTDS26QC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QC.Advance
        If e.AdvanceNext = True Then
            ' Like the TCS grid, this inserts one row directly after the last filled row.
            sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
End Class
