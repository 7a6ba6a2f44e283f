' Keeps the assessee index form in step with the selected assessee and assessment year (AY), using
' the fields intAssesseeNo, strAY, strPrevAY, strAssesseeStatus and strSharedFolderPath.
' LoadIncomeHead reads the IncomeHeads row, sets the ITR-U flag when ITR-U tax has been paid,
' ticks the head checkboxes and highlights their panels. When no head is marked, it calls
' CheckPreviousYearNewTaxRegime, which offers to carry last year's tax-regime choice into
' dtNewTaxRegime and chkNewTaxRegime. CheckAckANDIntimations checks the shared folder for saved
' acknowledgement and intimation PDFs. It switches each related button or label between a Save
' caption and an Open caption, with the file path as its tooltip.
Imports System
Imports System.IO
Imports System.Data.OleDb
Imports System.Data
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports DocManager
Imports MySql.Data.MySqlClient
Imports RestSharp
Imports System.Net.Mail

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AY values are compared as text, which orders them correctly because they share the fixed
    ''' "YYYY-YY" shape; for example "2024-25" &gt;= "2025-26" is False, so that year falls to the
    ''' second branch. The branches are tried from newest to oldest, so only the first matching one
    ''' runs.
    ''' </summary>
    Private Sub CheckPreviousYearNewTaxRegime()
        If strAY >= "2025-26" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person") Then
            ' From 2025-26 the carried-forward choice is the old regime, which is stored as a row
            ' with an empty TaxRegimeApp for the previous AY.
            If dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strPrevAY & "' And TaxRegimeApp=''").Length > 0 Then
                If ShowDialogMSG("Opted OLD Regime in previous year, Do you want to continue in this year also.") = Windows.Forms.DialogResult.Yes Then
                    ' The handler is detached so that setting Checked below does not run
                    ' chkNewTaxRegime_CheckedChanged; it is attached again at the end of the
                    ' block.
                    RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf Me.chkNewTaxRegime_CheckedChanged
                    Dim drs() As DataRow = dtNewTaxRegime.Select("AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY + "'")
                    ' The previous year's old regime is copied only when exactly one row already
                    ' exists for the current AY; with zero or several rows the copy is skipped,
                    ' but the checkbox is still cleared below.
                    If drs.Length = 1 Then
                        SetOldTaxRegimeFromPreviousYear()
                        Dim dr As DataRow = dtNewTaxRegime.NewRow
                        dr.Item("TaxRegimeApp") = ""
                        dr.Item("AssesseeNo") = intAssesseeNo.ToString
                        dr.Item("AY") = strAY
                        dtNewTaxRegime.Rows.Add(dr)
                    End If
                    ' The checkbox and blnNewTaxRegime are set together so the UI and the flag
                    ' agree, whether or not a row was added.
                    chkNewTaxRegime.Checked = False
                    blnNewTaxRegime = False
                    AddHandler chkNewTaxRegime.CheckedChanged, AddressOf Me.chkNewTaxRegime_CheckedChanged
                End If
            End If
        ElseIf strAY >= "2024-25" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank") Then
            If dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strPrevAY & "' And TaxRegimeApp='NewRegime'").Length > 0 Then
                If ShowDialogMSG("Opted New Regime in previous year, Do you want to continue in this year also.") = Windows.Forms.DialogResult.Yes Then
                    RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf Me.chkNewTaxRegime_CheckedChanged
                    Dim drnew() As DataRow = dtNewTaxRegime.Select("AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY + "'")
                    ' A row is inserted only when the current AY has none, so running this again
                    ' for the same year adds no duplicate.
                    If drnew.Length = 0 Then
                        SetNewTaxRegimeFromPreviousYear()
                        Dim dr As DataRow = dtNewTaxRegime.NewRow
                        dr.Item("TaxRegimeApp") = "NewRegime"
                        dr.Item("AssesseeNo") = intAssesseeNo.ToString
                        dr.Item("AY") = strAY
                        dtNewTaxRegime.Rows.Add(dr)
                    End If
                    chkNewTaxRegime.Checked = True
                    blnNewTaxRegime = True
                    AddHandler chkNewTaxRegime.CheckedChanged, AddressOf Me.chkNewTaxRegime_CheckedChanged
                End If
            End If
        ElseIf strAY >= "2022-23" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank") Then
            If dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strPrevAY & "' And TaxRegimeApp='NewRegime'").Length > 0 Then
                If ShowDialogMSG("Opted New Regime in previous year, Do you want to continue in this year also.") = Windows.Forms.DialogResult.Yes Then
                    RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf Me.chkNewTaxRegime_CheckedChanged
                    Dim drnew() As DataRow = dtNewTaxRegime.Select("AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY + "'")
                    If drnew.Length = 0 Then
                        SetNewTaxRegimeFromPreviousYear()
                        Dim dr As DataRow = dtNewTaxRegime.NewRow
                        dr.Item("TaxRegimeApp") = "NewRegime"
                        dr.Item("AssesseeNo") = intAssesseeNo.ToString
                        dr.Item("AY") = strAY
                        dtNewTaxRegime.Rows.Add(dr)
                    End If
                    chkNewTaxRegime.Checked = True
                    blnNewTaxRegime = True
                    AddHandler chkNewTaxRegime.CheckedChanged, AddressOf Me.chkNewTaxRegime_CheckedChanged
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' When the shared folder is missing, the method returns at once and every caption keeps
    ''' whatever it showed for the previous selection.
    ''' </summary>
    Public Sub CheckAckANDIntimations()
        If Directory.Exists(strSharedFolderPath) = False Then Exit Sub
        ' The original ack is looked up first as "<AssesseeNo> <AY> <FileNo>.pdf" and then without
        ' the file number. For example, assessee 12, AY 2023-24 and file no 7 try "12 2023-24
        ' 7.pdf" and then "12 2023-24.pdf". Trim covers only the part before the extension, so a
        ' blank file number also yields "12 2023-24.pdf".
        If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf") Then
            Label19.ForeColor = Color.BlueViolet
            Label19.Text = "Open Ack (O)"
            ToolTip1.SetToolTip(btnSaveAckO, strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & ".pdf")
        ElseIf File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString) & ".pdf") Then
            Label19.ForeColor = Color.BlueViolet
            Label19.Text = "Open Ack (O)"
            ToolTip1.SetToolTip(btnSaveAckO, strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & ".pdf")
        Else
            Label19.ForeColor = Color.Black
            Label19.Text = "Save Ack (O)"
            ToolTip1.SetToolTip(btnSaveAckO, "Download Original eFiling Acknowledgement for selected Assessee and A.Y.")
        End If
        ' The revised ack is looked up only under the file-number name, with " Revised" added
        ' before the extension.
        If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf") Then
            Label20.ForeColor = Color.BlueViolet
            Label20.Text = "Open Ack (R)"
            ToolTip1.SetToolTip(btnSaveAckR, strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & " Revised.pdf")
        Else
            Label20.ForeColor = Color.Black
            Label20.Text = "Save Ack (R)"
            ToolTip1.SetToolTip(btnSaveAckR, "Download Revised eFiling Acknowledgement for selected Assessee and A.Y.")
        End If
        ' When the 143 intimation is found by name, GoTo skips the register lookup and goes
        ' straight to the 154 check.
        If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 143Intimation.pdf") Then
            Label22.ForeColor = Color.BlueViolet
            Label22.Text = "Open 143 Inti"
            ToolTip1.SetToolTip(btnSaveIntimation, strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & " 143Intimation.pdf")
            GoTo Sec154
        End If
        ' The path returned by the register is kept in the strIntimationFile field; File.Exists
        ' returns False for an empty or null path, so in that case the caption falls back to the
        ' Save state.
        strIntimationFile = GetIntimationFromRegister()
        If File.Exists(strIntimationFile) Then
            Label22.ForeColor = Color.BlueViolet
            Label22.Text = "Open 143 Inti"
            ToolTip1.SetToolTip(btnSaveIntimation, strIntimationFile)
        Else
            Label22.ForeColor = Color.Black
            Label22.Text = "Save 143 Inti"
            ToolTip1.SetToolTip(btnSaveIntimation, "Save 143 Intimation for selected Assessee and A.Y.")
        End If
' The 154 intimation is tried under the current file number and then under a literal file number
' of "1".
Sec154: If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 154Intimation.pdf") Then
            btnSave154.ForeColor = Color.BlueViolet
            btnSave154.Text = "Open 154 Inti"
            ToolTip1.SetToolTip(btnSave154, strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & " 154Intimation.pdf")
        ElseIf File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " 1 154Intimation.pdf")) Then
            btnSave154.ForeColor = Color.BlueViolet
            btnSave154.Text = "Open 154 Inti"
            ToolTip1.SetToolTip(btnSave154, strSharedFolderPath + "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " 1 154Intimation.pdf")
        Else
            btnSave154.ForeColor = Color.Black
            btnSave154.Text = "Save 154 Inti"
            ToolTip1.SetToolTip(btnSave154, "Save 154 Intimation for selected Assessee and A.Y.")
        End If
        ' The AIS file is keyed by PAN and AY rather than assessee number, and the button it
        ' updates belongs to frmImportAISFiles, although the tooltip comes from this form's
        ' ToolTip1.
        If File.Exists(Trim(strSharedFolderPath + "\AIS\" & txtPAN.Text.ToString & "_" & strAY.ToString) & "_AIS.pdf") Then
            frmImportAISFiles.btnSaveAIS.ForeColor = Color.Red
            frmImportAISFiles.btnSaveAIS.Text = "Open AIS Pdf File"
            ToolTip1.SetToolTip(frmImportAISFiles.btnSaveAIS, strSharedFolderPath + "\AIS\" & txtPAN.Text.ToString & "_" & strAY.ToString & "_AIS.pdf")
        Else
            frmImportAISFiles.btnSaveAIS.ForeColor = Color.Black
            frmImportAISFiles.btnSaveAIS.Text = "Save AIS Pdf File"
            ToolTip1.SetToolTip(frmImportAISFiles.btnSaveAIS, "Save AIS Pdf File for selected Assessee and A.Y.")
        End If
        ' The audit, 10IEA and ITR-U acks share the "<PAN>_<AY>_<suffix>.pdf" naming under the
        ' e-Return Ack folder.
        If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString) & "_Audit.pdf") Then
            btnSaveAuditAck.ForeColor = Color.BlueViolet
            btnSaveAuditAck.Text = "Open Audit Form Ack"
            ToolTip1.SetToolTip(btnSaveAuditAck, strSharedFolderPath + "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString & "_Audit.pdf")
        Else
            btnSaveAuditAck.ForeColor = Color.Black
            btnSaveAuditAck.Text = "Save Audit Form Ack"
            ToolTip1.SetToolTip(btnSaveAuditAck, "Download Audit form ack for selected Assessee and A.Y.")
        End If
        If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString) & "_10IEA.pdf") Then
            ' The 10IEA entry is a link label, so its state is shown through LinkColor instead of
            ' ForeColor.
            frm10IEAReport.linkSave10IEAAck.LinkColor = Color.DarkGreen
            frm10IEAReport.linkSave10IEAAck.Text = "Open Form 10IEA Ack"
            ToolTip1.SetToolTip(frm10IEAReport.linkSave10IEAAck, strSharedFolderPath + "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString & "_10IEA.pdf")
        Else
            frm10IEAReport.linkSave10IEAAck.LinkColor = Color.Blue
            frm10IEAReport.linkSave10IEAAck.Text = "Save Form 10IEA Ack"
            ToolTip1.SetToolTip(frm10IEAReport.linkSave10IEAAck, "Download form 10IEA ack for selected Assessee and A.Y.")
        End If
        If File.Exists(Trim(strSharedFolderPath + "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString) & "_ITR-U.pdf") Then
            btnSaveITRUAck.ForeColor = Color.BlueViolet
            btnSaveITRUAck.Text = "Open ITR-U Ack"
            ToolTip1.SetToolTip(btnSaveITRUAck, strSharedFolderPath + "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString & "_ITR-U.pdf")
        Else
            btnSaveITRUAck.ForeColor = Color.Black
            btnSaveITRUAck.Text = "Save ITR-U Ack"
            ToolTip1.SetToolTip(btnSaveITRUAck, "Download ITR-U ack for selected Assessee and A.Y.")
        End If
    End Sub
    Private Sub LoadIncomeHead()
        ' This becomes True as soon as any of the five income-head flags is 1; it decides below
        ' whether the regime prompt is offered.
        Dim blnIncomeInHead As Boolean = False
        btnCopyData.Enabled = True
        btnCopyData.ForeColor = Color.Black
        dtIncomeHead = New DataTable
        StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtIncomeHead = GetTable(StrSql)
        StrSql = "Select Taxpaid from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Val turns a missing ITRU row or a null result into 0, so no update is made unless tax
        ' was actually paid.
        Dim dblTaxPaid As Double = Val(GetSqlvalue(StrSql, Nothing))
        If dtIncomeHead.Rows.Count > 0 Then
            ' If ITR-U tax is paid but the flag is not yet set, the flag is written and the table
            ' reloaded, so the ITRU check further down sees the stored value. Only the first row
            ' is examined.
            If dblTaxPaid > 0 And Val(dtIncomeHead.Rows(0)("ITRU").ToString) <> 1 Then
                StrSql = "Update IncomeHeads set ITRU='1' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                RunSql(StrSql)
                StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dtIncomeHead = GetTable(StrSql)
            End If
        End If
        ' Every head checkbox and panel highlight is cleared first so that nothing from the
        ' previously shown assessee remains; chkITRU is set in both branches below instead.
        frmIncomeHead.Visible = False
        frmIncomeHead.chkBP.Checked = False
        frmIncomeHead.chkCG.Checked = False
        frmIncomeHead.chkHP.Checked = False
        frmIncomeHead.chkOS.Checked = False
        frmIncomeHead.chkSalary.Checked = False
        pnl1.BackgroundImage = Nothing
        pnl2.BackgroundImage = Nothing
        pnl3.BackgroundImage = Nothing
        pnl4.BackgroundImage = Nothing
        pnl5.BackgroundImage = Nothing
        pnl6.BackgroundImage = Nothing
        ' Each flag equal to 1 ticks its checkbox and highlights its panel (Sal to pnl1, HP to
        ' pnl2, BP to pnl3, CG to pnl4, OS to pnl5). Any one of them disables Copy Data and
        ' colours it violet.
        If dtIncomeHead.Rows.Count > 0 Then
            If Val(dtIncomeHead.Rows(0)("Sal").ToString) = 1 Then
                frmIncomeHead.chkSalary.Checked = True
                IncomeHeadBackground(pnl1)
                btnCopyData.Enabled = False : btnCopyData.ForeColor = Color.Violet : blnIncomeInHead = True
            End If
            If Val(dtIncomeHead.Rows(0)("HP").ToString) = 1 Then
                frmIncomeHead.chkHP.Checked = True
                IncomeHeadBackground(pnl2)
                btnCopyData.Enabled = False : btnCopyData.ForeColor = Color.Violet : blnIncomeInHead = True
            End If
            If Val(dtIncomeHead.Rows(0)("BP").ToString) = 1 Then
                frmIncomeHead.chkBP.Checked = True
                IncomeHeadBackground(pnl3)
                btnCopyData.Enabled = False : btnCopyData.ForeColor = Color.Violet : blnIncomeInHead = True
            End If
            If Val(dtIncomeHead.Rows(0)("CG").ToString) = 1 Then
                frmIncomeHead.chkCG.Checked = True
                IncomeHeadBackground(pnl4)
                btnCopyData.Enabled = False : btnCopyData.ForeColor = Color.Violet : blnIncomeInHead = True
            End If
            If Val(dtIncomeHead.Rows(0)("OS").ToString) = 1 Then
                frmIncomeHead.chkOS.Checked = True
                IncomeHeadBackground(pnl5)
                btnCopyData.Enabled = False : btnCopyData.ForeColor = Color.Violet : blnIncomeInHead = True
            End If
            ' When the ITR-U flag is 1, the ChkITRU box on this form is shown ticked in red and
            ' the matching box on frmIncomeHead is ticked; otherwise both are cleared and ChkITRU
            ' is hidden.
            If Val(dtIncomeHead.Rows(0)("ITRU").ToString) = 1 Then
                frmIncomeHead.chkITRU.Checked = True
                ChkITRU.Visible = True
                ChkITRU.Checked = True
                ChkITRU.ForeColor = Color.Red
            Else
                frmIncomeHead.chkITRU.Checked = False
                ChkITRU.Visible = False
                ChkITRU.Checked = False
            End If
        Else
            btnCopyData.Enabled = True
            btnCopyData.ForeColor = Color.Black
            frmIncomeHead.chkITRU.Checked = False
            ChkITRU.Visible = False
            ChkITRU.Checked = False
        End If
        ' The regime prompt is offered only when no income head is marked yet, so a year that
        ' already has data is not asked again.
        If blnIncomeInHead = False Then CheckPreviousYearNewTaxRegime()

        ' dtTaxDetails must hold at least one row here; pnl6 is highlighted for any non-zero
        ' agricultural income, including a negative value.
        If Val(dtTaxDetails.Rows(0)("AgriIncome").ToString) <> 0 Then IncomeHeadBackground(pnl6)
        pnl7.BackgroundImage = Nothing
        ' The balance-sheet table is chosen from the PAN status and counted for strFinancialYear:
        ' individuals and HUFs use FinBSIndOrHUF, companies use FinBSCompany, and every other
        ' status uses FinBSFirm.
        Select Case txtPANStatus.Text
            Case "Individual", "HUF"
                StrSql = "Select count(*) as Total From FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
            Case "Private Company", "Public Company", "Foreign Company"
                StrSql = "Select  count(*) as Total From FinBSCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
            Case Else
                StrSql = "Select  count(*) as Total From FinBSFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFinancialYear & "'"
        End Select
        If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then IncomeHeadBackground(pnl7)
    End Sub
    ''' <summary>
    ''' A panel is marked by borrowing pnlViolet's background image, and it is unmarked by setting
    ''' BackgroundImage back to Nothing.
    ''' </summary>
    Private Sub IncomeHeadBackground(pnl As Panel)
        pnl.BackgroundImage = pnlViolet.BackgroundImage
    End Sub
End Class
