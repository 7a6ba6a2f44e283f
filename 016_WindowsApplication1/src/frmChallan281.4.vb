' Windows Forms form behind a tax payment challan: it fills bank and branch lists from the Master
' table, prints or previews the filled-in challan through a Crystal Reports template, deletes a
' saved challan and opens online payment pages. Choosing a town fills the bank list, choosing a
' bank fills the branch list, and choosing a branch fills the BSR code, so each step clears the
' level below it. PopulateData is the one place that copies form values into report fields, and
' both print and preview load the same .rpt file before calling it. Several values are shared with
' other forms through module-level state: StrSql, ReportToPreview, strFormToPrint and
' strChallanAY.
Imports System
Imports System.IO.File
Imports Microsoft.Office.Interop
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.WebUtility
Imports WindowsApplication1.ExcelUtility
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports Newtonsoft.Json
Imports OpenQA.Selenium.Chrome
Imports WindowsApplication1.EmailUtility

Imports OpenQA.Selenium.Edge
Imports System.Web.UI.WebControls
Imports OpenQA.Selenium.Internal
Imports OpenQA.Selenium.Interactions
Imports HtmlAgilityPack
Imports System.Threading.Thread
Imports OpenQA.Selenium.Support
Imports System.Web.UI
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.IO.Compression
Imports System.Net.NetworkInformation
Imports TaxProUpdate
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports PrideTor
Imports System.Collections.ObjectModel ' This contains the readonly() list
Imports OpenQA.Selenium.PhantomJS.PhantomJSDriverService
Imports System.Windows.Forms.Control
Imports DocManager


Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Second step of the cascade: lists the branches from Master rows tagged 'Bank' that match
    ''' both the chosen bank and the current town. Single quotes are doubled so names such as
    ''' O'Brien stay inside the SQL literal. The branch text is cleared first so a branch from the
    ''' previous bank is not left showing.
    ''' </summary>
    Private Sub cboBankName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBankName.SelectedIndexChanged
        ' Each failure here, such as a failed query, jumps to L1, which logs the error, reports it
        ' and resumes at L0 to leave the handler.
        On Error GoTo L1
        cboBranch.Text = ""
        cboBranch.Items.Clear()
        StrSql = "Select col2 From Master where Description='Bank' and col1='" & cboBankName.Text.Replace("'", "''") & "' AND col3='" & cboTown.Text.Replace("'", "''") & "'"
        Dim dtTable As New DataTable
        dtTable = GetTable(StrSql)
        For lnI As Integer = 0 To dtTable.Rows.Count - 1
            cboBranch.Items.Add(dtTable.Rows(lnI).Item(0).ToString)
        Next
L0:
        Exit Sub
L1:
        LogError("frmChallan281 - cboBankName_SelectedIndexChanged")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Last step of the cascade: looks up the BSR code (col4) for the exact bank, branch and town.
    ''' The code box is blanked first so a failed lookup does not leave the previous branch's code
    ''' on screen.
    ''' </summary>
    Private Sub cboBranch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBranch.SelectedIndexChanged
        On Error GoTo L1
        Dim strBSR As String
        txtBSRCode.Text = ""
        StrSql = "Select col4 From Master where Description='Bank' and col1='" & cboBankName.Text.Replace("'", "''") & "' AND col2='" & cboBranch.Text.Replace("'", "''") & "' AND col3='" & cboTown.Text.Replace("'", "''") & "'"
        strBSR = GetSqlvalue(StrSql, Nothing)

        txtBSRCode.Text = strBSR.ToString
L0:
        Exit Sub
L1:
        LogError("frmChallan281 - cboBranch_SelectedIndexChanged")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' First step of the cascade: lists each distinct col1 value found in Master rows whose col3
    ''' matches the town. Clearing the bank list also leaves the branch list holding entries for the
    ''' old bank until a new bank is picked.
    ''' </summary>
    Private Sub cboTown_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTown.SelectedIndexChanged
        On Error GoTo L1
        cboBankName.Text = ""
        cboBankName.Items.Clear()
        StrSql = "Select DISTINCT(col1) From Master where col3='" & cboTown.Text.Replace("'", "''") & "'"
        Dim dtTable As New DataTable
        dtTable = GetTable(StrSql)
        For lnI As Integer = 0 To dtTable.Rows.Count - 1
            cboBankName.Items.Add(dtTable.Rows(lnI).Item(0).ToString)
        Next
L0:
        Exit Sub
L1:
        LogError("frmChallan281 - cboTown_SelectedIndexChanged")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' These hover and leave handlers all pass the button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent routines, so every button on the form reacts the same way.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDelete_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDelete_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnePayment_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnePayment_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnNew_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnNew_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Sets the shared ReportToPreview and strFormToPrint before frmPrint is shown, so both values
    ''' are in place when that form opens. The report is filled by the same PopulateData used for
    ''' preview.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        ReportToPreview = New ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Challan281.rpt"
        ReportToPreview.Load(Application.StartupPath & "\Report\Challan281.rpt")
        PopulateData(ReportToPreview)
        strFormToPrint = "Challan281"
        frmPrint.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Saves the top and left offsets under the keys "Challan281Top" and "Challan281Left" so they
    ''' persist, then loads its own report instance for the preview window.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        AddUpdateApplicationSetting("Challan281" + "Top", updwnTop.Value)
        AddUpdateApplicationSetting("Challan281" + "Left", updwnLeft.Value)
        Dim lpReport As New ReportClass
        lpReport.FileName = Application.StartupPath & "\Report\Challan281.rpt"
        lpReport.Load(Application.StartupPath & "\Report\Challan281.rpt")
        PopulateData(lpReport)
        frmReportPreview.CrystalReportViewer1.ReportSource = lpReport
        Dim otResp As PageMargins
        ' The up-down values are multiplied by 56.7 and passed to Crystal Reports as page margins,
        ' which the library takes in twips. A left value of 10 becomes 567.
        otResp.leftMargin = Val(updwnLeft.Value) * 56.7
        otResp.topMargin = Val(updwnTop.Value) * 56.7
        lpReport.PrintOptions.ApplyPageMargins(otResp)
        frmReportPreview.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies form values into the named text objects of the challan report. On Error Resume Next
    ''' means any single failure, such as a missing report field or a short nature-of-payment text,
    ''' skips that one assignment and carries on.
    ''' </summary>
    Private Sub PopulateData(ByRef ReportToPreview As ReportClass)
        On Error Resume Next
        Dim lpAddress As String, lpAmtWords As String
        SetCrText(ReportToPreview, "txtFileNo", frmAssesseeIndex.txtFileNo.Text)
        SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)
        ' The two radio buttons each set their own tick field and the payer-on-account caption, so
        ' the report shows which one is checked.
        If Me.rdoCompany.Checked = True Then
            SetCrText(ReportToPreview, "txtCompanies", "ü")
            SetCrText(ReportToPreview, "txtPayerOnAccount", "Company Deductees")
        End If
        If Me.rdoNonComp.Checked = True Then
            SetCrText(ReportToPreview, "txtNonCompanies", "ü")
            SetCrText(ReportToPreview, "txtPayerOnAccount", "Non-Company Deductees")
        End If
        SetCrText(ReportToPreview, "txtTAN", txtTAN.Text)
        SetCrText(ReportToPreview, "txtAssYear", cboAY.Text)

        SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)
        SetCrText(ReportToPreview, "txtName", txtName.Text)
        lpAddress = txtAddress1.Text & " " & txtAddress2.Text & " " & txtAddress3.Text & " " & txtAddress4.Text & " " & txtAddress5.Text & " " & cboState.Text & " " & txtPIN.Text
        SetCrText(ReportToPreview, "txtAddress1", lpAddress)
        SetCrText(ReportToPreview, "txtTelNo", txtMobileNo.Text)

        ' The first three characters of the nature-of-payment text become the code. Text shorter
        ' than three characters makes Substring throw, and the error handler skips the assignment.
        If cboPaymentNature.Text <> "" Then
            SetCrText(ReportToPreview, "txtCode", cboPaymentNature.Text.Substring(0, 3))
        End If
        SetCrText(ReportToPreview, "txtTANBarCode", txtTAN.Text)
        SetCrText(ReportToPreview, "txtBCTAN", txtTAN.Text)

        If Me.rdoTDS1.Checked = True Then
            SetCrText(ReportToPreview, "txttds200", "ü")
        End If
        If Me.rdoTDS2.Checked = True Then
            SetCrText(ReportToPreview, "txttds400", "ü")
        End If

        SetCrText(ReportToPreview, "txtIncomeTax", txtIncomeTax.Text)
        SetCrText(ReportToPreview, "txtFees", txtFeeUs234E.Text)
        SetCrText(ReportToPreview, "txtSC", txtSurcharge.Text)
        SetCrText(ReportToPreview, "txtEduCess", txtEducationCess.Text)
        SetCrText(ReportToPreview, "txtInterest", txtInterest.Text)
        SetCrText(ReportToPreview, "txtPenalty", txtPenalty.Text)
        SetCrText(ReportToPreview, "txtOthers", txtOther.Text)
        SetCrText(ReportToPreview, "txtTotal", txtTotal.Text)

        ' Breaks the total into Indian place groups, and each group's words go into its own box.
        ' For example, 123456789 gives crores 12, lacs 34, thousands 56, hundreds 7, tens 8 and
        ' units 9. Because lpAmt is a Long, any fractional part of the total is rounded away
        ' first.
        If Val(txtTotal.Text) > 0 Then
            Dim lpAmt As Long
            lpAmt = Val(txtTotal.Text)
            Dim lnCrores As Long = Int(lpAmt / 10000000)
            ' A zero crore part writes nothing, while the other zero groups below are filled with
            ' "--".
            If lnCrores > 0 Then
                Dim strTemp As String = AmtPartToWords(lnCrores)
                ' When the words for a group contain a space, the text before the first space goes
                ' into box 1 and the rest into box 2; otherwise it all goes into box 1.
                Dim lnSpacePointer As Integer = InStr(1, strTemp, " ", CompareMethod.Text)
                If lnSpacePointer <> 0 Then
                    SetCrText(ReportToPreview, "txtCrores1", Strings.Left(strTemp, lnSpacePointer - 1))
                    SetCrText(ReportToPreview, "txtCrores2", Mid(strTemp, lnSpacePointer + 1))
                Else
                    SetCrText(ReportToPreview, "txtCrores1", strTemp)
                End If
            End If
            lpAmt = lpAmt - (lnCrores * 10000000)
            Dim lnLacs As Long = Int(lpAmt / 100000)
            If lnLacs > 0 Then
                Dim strTemp As String = AmtPartToWords(lnLacs)
                Dim lnSpacePointer As Integer = InStr(1, strTemp, " ", CompareMethod.Text)
                If lnSpacePointer <> 0 Then
                    SetCrText(ReportToPreview, "txtLacs1", Strings.Left(strTemp, lnSpacePointer - 1))
                    SetCrText(ReportToPreview, "txtLacs2", Mid(strTemp, lnSpacePointer + 1))
                Else
                    SetCrText(ReportToPreview, "txtLacs1", strTemp)
                End If
            Else
                SetCrText(ReportToPreview, "txtLacs1", "--")
            End If
            lpAmt = lpAmt - (lnLacs * 100000)
            Dim lnThousand As Long = Int(lpAmt / 1000)
            If lnThousand > 0 Then
                Dim strTemp As String = AmtPartToWords(lnThousand)
                Dim lnSpacePointer As Integer = InStr(1, strTemp, " ", CompareMethod.Text)
                If lnSpacePointer <> 0 Then
                    SetCrText(ReportToPreview, "txtThousand1", Strings.Left(strTemp, lnSpacePointer - 1))
                    SetCrText(ReportToPreview, "txtThousand2", Mid(strTemp, lnSpacePointer + 1))
                Else
                    SetCrText(ReportToPreview, "txtThousand1", strTemp)
                End If
            Else
                SetCrText(ReportToPreview, "txtThousand1", "--")
            End If
            lpAmt = lpAmt - (lnThousand * 1000)
            Dim lnHundred As Long = Int(lpAmt / 100)
            If lnHundred > 0 Then
                SetCrText(ReportToPreview, "txthundred", AmtPartToWords(lnHundred))
            Else
                SetCrText(ReportToPreview, "txthundred", "--")
            End If
            lpAmt = lpAmt - (lnHundred * 100)
            ' Only the tens digit is passed to AmtPartToWords here: for 789 this is 8, not 80.
            Dim lnTens As Long = Int(lpAmt / 10)
            If lnTens > 0 Then
                SetCrText(ReportToPreview, "txtTen", AmtPartToWords(lnTens))
            Else
                SetCrText(ReportToPreview, "txtTen", "--")
            End If
            lpAmt = lpAmt - (lnTens * 10)
            If lpAmt > 0 Then
                SetCrText(ReportToPreview, "txtUnit", AmtPartToWords(lpAmt))
            Else
                SetCrText(ReportToPreview, "txtUnit", "--")
            End If
        End If

        SetCrText(ReportToPreview, "txtChequeNo", txtcheque.Text)
        ' An empty masked date still shows its mask "__/__/____", so that exact text is printed as
        ' blank.
        SetCrText(ReportToPreview, "txtChqDate", IIf(Me.mskChqDate.Text <> "__/__/____", mskChqDate.Text, ""))
        SetCrText(ReportToPreview, "txtDrawnOn", cboDrawn.Text)

        SetCrText(ReportToPreview, "txtChallanDate", txtDate.Text)

        ' When the total box is empty, lpAmtWords is never assigned and txtPayerInWords receives
        ' Nothing.
        If txtTotal.Text <> "" Then lpAmtWords = AmtToWords(Val(txtTotal.Text)) & " only"
        SetCrText(ReportToPreview, "txtPayerTAN", txtTAN.Text)
        SetCrText(ReportToPreview, "txtPayerName", txtName.Text)
        SetCrText(ReportToPreview, "txtPayerChequeNo", txtcheque.Text)
        SetCrText(ReportToPreview, "txtPayerRs", txtTotal.Text)
        SetCrText(ReportToPreview, "txtPayerInWords", lpAmtWords)
        SetCrText(ReportToPreview, "txtPayerBankName", cboDrawn.Text)
        SetCrText(ReportToPreview, "txtPayerAY", cboAY.Text)

        If cboPaymentNature.Text <> "" Then
            SetCrText(ReportToPreview, "txtPayerCode", cboPaymentNature.Text.Substring(0, 3))
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the challan row whose ChallanID is lnChallanId, clears the
    ''' payment detail fields and refills the assessee list so the deleted entry no longer appears.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If MsgBox("Are you sure want to delete Challan .", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            StrSql = "Delete From Challan Where ChallanID='" & lnChallanId.ToString & "'"
            RunSql(StrSql)
            txtSurcharge.Text = ""
            txtInterest.Text = ""
            txtPenalty.Text = ""
            txtOther.Text = ""
            txtTotal.Text = ""
            txtcheque.Text = ""
            cboDrawn.Text = ""
            cboAssessList.Text = ""
            FillCboAssesseeList()
        End If
    End Sub

    ''' <summary>
    ''' Loads the payment page in the shared browser form and waits by pumping messages with
    ''' DoEvents until it stops being busy and reports Complete. It then runs the page's
    ''' sendRequest(281) script and waits the same way. Running the script before the first load
    ''' finishes would act on an empty document.
    ''' </summary>
    Private Sub btnWebBrowser_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        Dim URL As String = "https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp"
        frmWebbrowser.WebBrowser1.ScriptErrorsSuppressed = True
        frmWebbrowser.lblChallan.Text = "281"

        frmWebbrowser.WebBrowser1.Navigate(URL)
        While frmWebbrowser.WebBrowser1.IsBusy = True
            Application.DoEvents()
        End While
        While frmWebbrowser.WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        frmWebbrowser.WebBrowser1.Navigate("javascript:sendRequest(281)")
        While frmWebbrowser.WebBrowser1.IsBusy = True
            Application.DoEvents()
        End While
        While frmWebbrowser.WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        frmWebbrowser.Show()
        frmWebbrowser.BringToFront()
    End Sub

    ''' <summary>
    ''' Stores the chosen assessment year in the shared strChallanAY before refilling the assessee
    ''' list, so the refill can use the new year.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        strChallanAY = cboAY.Text
        FillCboAssesseeList()
    End Sub

    ''' <summary>
    ''' When chkNSDL is unchecked, it opens the quick link for challan 281 in Chrome using the PAN
    ''' and e-filing password from the first row of dtAssessee, so dtAssessee must hold at least one
    ''' row. When it is checked, EPayment handles the payment instead.
    ''' </summary>
    Private Sub picIE_Click(sender As Object, e As EventArgs) Handles picIE.Click
        If chkNSDL.Checked = False Then
            Dim objQuick As New QuickLinkUtility
            objQuick.Quicklinks("281", "Chrome", dtAssessee.Rows(0).Item("PAN").ToString, dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Else
            EPayment()
        End If
    End Sub


    ''' <summary>
    ''' Opens the published list of banks that accept tax payments with the system's default handler
    ''' for the link.
    ''' </summary>
    Private Sub lblSec139_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSec139.LinkClicked
        Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2022-11/List%20of%20banks%20for%20tax%20payments.pdf")
    End Sub

End Class
