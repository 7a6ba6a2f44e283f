' Lets the user set top and left margins, copy count, collation and an optional page range, then
' sends the shared Crystal report in DorraRex.ReportToPreview to a printer picked in the standard
' print dialog. On load, saved margins for the form type in DorraRex.strFormToPrint are read from
' the first table of DorraRex.dsApplicationSetting. The Leave and change handlers raise
' blnFormRegSettingChanged, so OK or Print writes the current margins back under keys built from
' that same form type. When frmFinalAccount.blnMergePreview is set, Print does not print: it hands
' a list of account sheets back to frmFinalAccount for a merged preview.
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Print settings dialog for the report held in DorraRex.ReportToPreview. The form type chosen
''' in DorraRex.strFormToPrint selects which margins are loaded, saved and applied.
''' </summary>
Public Class frmPrint

    Dim strPrinterName As String
    Dim intRepPages As Integer
    ''' <summary>
    ''' Raised by the Leave and font-change handlers and checked by cmdOk_Click and cmdPrint_Click
    ''' to decide whether UpdateRegSettings runs. Nothing resets it, so once raised, every later OK
    ''' or Print on this form instance saves.
    ''' </summary>
    Dim blnFormRegSettingChanged As Boolean
    ''' <summary>
    ''' Declared without a type, so it simply holds the String array that Split returns in
    ''' cmdPrint_Click.
    ''' </summary>
    Dim strPageParts
    ''' <summary>
    ''' Start and stop pages passed to PrintToPrinter. They are assigned only when the
    ''' selected-range option is checked; otherwise they keep their earlier values, which are zero
    ''' until a range has been parsed.
    ''' </summary>
    Dim intStartPage As Integer
    Dim intStopPage As Integer

    ''' <summary>
    ''' Takes one of two paths: the merge preview when frmFinalAccount asked for it, or the print
    ''' dialog followed by margin setup and printing of the shared report.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        ' The flag is cleared first so a later Print click takes the normal path. The sheet list
        ' from txtAccountSheet, which Load defaults to "1,2,3", is stored on frmFinalAccount
        ' before MultipleSheetMergePreview runs. The form stays open because Close is never
        ' reached.
        If frmFinalAccount.blnMergePreview Then
            frmFinalAccount.blnMergePreview = False
            frmFinalAccount.StrMergeSpread = txtAccountSheet.Text
            frmFinalAccount.MultipleSheetMergePreview()
            Exit Sub
        End If


        Dim MDI As New PrintDialog()
        Dim No_Of_Copies As Integer
        Dim Collate_Sheet As Boolean
        Dim m As PageMargins
        Dim new_topMargin, new_leftMargin As Long

        ' A fresh PrinterSettings is given to the dialog. Only the chosen printer name is used
        ' afterwards; copies and page range come from this form's own controls.
        MDI.PrinterSettings = New PrinterSettings

        ' Cancelling the dialog leaves this form open and saves nothing.
        If MDI.ShowDialog = Windows.Forms.DialogResult.OK Then

            strPrinterName = MDI.PrinterSettings.PrinterName

            ' The range text is split on the first hyphen only. "3-7" gives pages 3 to 7, and "5"
            ' gives 5 to 5 because UBound is 0. In "2-4-6" the second part is "4-6", which Val
            ' reads as 4, giving 2 to 4.
            If optSelectedSequence.Checked = True Then
                strPageParts = Split(txtPageRange.Text, "-", 2, CompareMethod.Text)
                intStartPage = Val(strPageParts(0))
                If UBound(strPageParts) >= 1 Then
                    intStopPage = Val(strPageParts(1))
                Else
                    intStopPage = intStartPage
                End If
            End If

            ' Settings are saved before the report is touched, so they are stored even when no
            ' Case below matches the form type.
            If blnFormRegSettingChanged = True Then Call UpdateRegSettings()

            ' The control value is scaled by 56.7 and stored in a Long. For example, 10 becomes
            ' 567, and 12.5 gives 708.75, which the implicit conversion rounds to 709.
            new_topMargin = Val(Me.ctlTopMargin.Value) * 56.7
            new_leftMargin = Val(Me.ctlLeftMargin.Value) * 56.7
            No_Of_Copies = Val(Me.ctlNoofCopies.Value)

            If chkCollate.Checked = True Then
                Collate_Sheet = True
            Else
                Collate_Sheet = False
            End If

            ' All branches do the same work. A form type not listed here prints nothing, yet the
            ' form still closes below.
            Select Case DorraRex.strFormToPrint
                Case "Form10B"
                    ' The report's current margins are read first, so bottom and right keep their
                    ' report values. Only top and left are replaced before ApplyPageMargins, the
                    ' printer name and PrintToPrinter are applied in that order.
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "Form10BB"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "Form29B"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "Form3CEB"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "Form6B"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "3CB"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "3CA"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

                Case "3CD"
                    m = CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PageMargins

                    m.topMargin = new_topMargin
                    m.leftMargin = new_leftMargin

                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.ApplyPageMargins(m)
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintOptions.PrinterName = strPrinterName
                    CType(DorraRex.ReportToPreview, ReportDocument).PrintToPrinter(No_Of_Copies, chkCollate.Checked, intStartPage, intStopPage)

            End Select

            ' The cursor is reset before closing whichever Case ran.
            Me.Cursor = Cursors.Default
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Writes the current margin controls under the key "&lt;form type&gt;Top" and "&lt;form
    ''' type&gt;Left". For 3CA, 3CB and 3CD the key gets a "Form" prefix, and only 3CD also stores a
    ''' bottom margin. An unlisted form type writes nothing.
    ''' </summary>
    Private Sub UpdateRegSettings()
        Select Case DorraRex.strFormToPrint
            Case "Form10B"
                Call AddUpdateApplicationSetting("Form10BTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form10BLeft", Me.ctlLeftMargin.Value)

            Case "Form10BB"
                Call AddUpdateApplicationSetting("Form10BBTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form10BBLeft", Me.ctlLeftMargin.Value)

            Case "Form29B"
                Call AddUpdateApplicationSetting("Form29BTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form29BLeft", Me.ctlLeftMargin.Value)

            Case "Form3CEB"
                Call AddUpdateApplicationSetting("Form3CEBTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form3CEBLeft", Me.ctlLeftMargin.Value)

            Case "Form6B"
                Call AddUpdateApplicationSetting("Form6BTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form6BLeft", Me.ctlLeftMargin.Value)

            Case "3CA"
                Call AddUpdateApplicationSetting("Form3CATop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form3CALeft", Me.ctlLeftMargin.Value)

            Case "3CB"
                Call AddUpdateApplicationSetting("Form3CBTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form3CBLeft", Me.ctlLeftMargin.Value)

            Case "3CD"
                Call AddUpdateApplicationSetting("Form3CDTop", Me.ctlTopMargin.Value)
                Call AddUpdateApplicationSetting("Form3CDLeft", Me.ctlLeftMargin.Value)
                Call AddUpdateApplicationSetting("Form3CDBottom", Me.ctlBottomMargin.Value)

        End Select
    End Sub

    Private Sub chkPrePrinted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        blnFormRegSettingChanged = True
    End Sub

    ''' <summary>
    ''' Leaving a margin or copies box only marks that a save is needed; the values themselves are
    ''' read from the controls when UpdateRegSettings runs.
    ''' </summary>
    Private Sub ctlLeftMargin_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlLeftMargin.Leave
        blnFormRegSettingChanged = True
    End Sub

    Private Sub ctlNoofCopies_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlNoofCopies.Leave
        blnFormRegSettingChanged = True
    End Sub

    Private Sub ctlTopMargin_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlTopMargin.Leave
        blnFormRegSettingChanged = True
    End Sub

    ''' <summary>
    ''' Both sequence options switch collation on. The user can still untick it before pressing
    ''' Print.
    ''' </summary>
    Private Sub optNormalSequences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNormalSequences.Click
        Me.chkCollate.Checked = True
    End Sub

    Private Sub optSelectedSequence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelectedSequence.Click
        Me.chkCollate.Checked = True
    End Sub

    ''' <summary>
    ''' Saves the flagged margins and closes without printing anything.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If blnFormRegSettingChanged = True Then Call UpdateRegSettings()

        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving, even when blnFormRegSettingChanged has been raised.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the saved margins for the current form type, fills the font list, and sets up
    ''' merge-mode defaults when frmFinalAccount requested a merged preview.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case DorraRex.strFormToPrint
            Case "3CD"
                ' Each lookup filters on KeyName and, when a row exists, copies the first match's
                ' KeyValue into the control. A missing key leaves the control at its designer
                ' default.
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CDTOP'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CDTOP'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CDLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CDLeft'")(0)("KeyValue")
                ' Only 3CD has a stored bottom margin, matching the extra key that
                ' UpdateRegSettings writes for it.
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CDBottom'").Length > 0 Then Me.ctlBottomMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CDBottom'")(0)("KeyValue")

            Case "3CB"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CBTop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CBTop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CBLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CBLeft'")(0)("KeyValue")

            Case "3CA"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CATop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CATop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CALeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CALeft'")(0)("KeyValue")

            Case "Form10B"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BTop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BTop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BLeft'")(0)("KeyValue")

            Case "Form10BB"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BBTop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BBTop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BBLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form10BBLeft'")(0)("KeyValue")

            Case "Form3CEB"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CEBTop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CEBTop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CEBLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form3CEBLeft'")(0)("KeyValue")

            Case "Form29B"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form29BTop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form29BTop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form29BLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form29BLeft'")(0)("KeyValue")


            Case "Form6B"
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form6BTop'").Length > 0 Then Me.ctlTopMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form6BTop'")(0)("KeyValue")
                If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form6BLeft'").Length > 0 Then Me.ctlLeftMargin.Value = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='Form6BLeft'")(0)("KeyValue")

        End Select

        ' Every installed font family name is listed so that a saved PrintFont value can be shown
        ' as the current choice.
        Dim fontFamilies As FontFamily() = FontFamily.Families

        For Each font As FontFamily In fontFamilies
            cboFont.Items.Add(font.Name)
        Next

        ' The saved font is set as combo text. When no PrintFont row exists, the combo is left
        ' with no text.
        If DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='PrintFont'").Length > 0 Then cboFont.Text = DorraRex.dsApplicationSetting.Tables(0).Select("KeyName ='PrintFont'")(0)("KeyValue")

        ' To show setting of Account Per page in print form
        If frmFinalAccount.blnMergePreview Then
            ' Merge mode shows the account-per-page group with defaults of sheets 1, 2 and 3 and
            ' three accounts per page. cmdPrint_Click later passes the sheet list to
            ' frmFinalAccount.
            GroupBox5.Visible = True
            txtAccountSheet.Text = "1,2,3"
            rdoNumberofAcc.Checked = True
            txtNoofAcc.Text = 3
        End If
    End Sub
    ''' <summary>
    ''' Changing the font raises the save flag. UpdateRegSettings writes only margin values, so the
    ''' effect is that the current margins get saved.
    ''' </summary>
    Private Sub cboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFont.SelectedIndexChanged
        blnFormRegSettingChanged = True
    End Sub
    ''' <summary>
    ''' Leaving the bottom margin box raises the save flag. Only the 3CD branch of UpdateRegSettings
    ''' actually stores the bottom margin.
    ''' </summary>
    Private Sub ctlBottomMargin_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlBottomMargin.Leave
        blnFormRegSettingChanged = True
    End Sub
End Class
