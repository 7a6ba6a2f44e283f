' Sets print options for a Crystal report and sends it to a printer the user picks. cmdPrint_Click
' shows a PrintDialog and reads the page range, margins, copy count and collation from the form's
' controls. It then applies the margins, the printer name and, optionally, duplex to
' ReportToPreview, calls PrintToPrinter and closes the form. The Leave and click handlers only
' raise blnFormRegSettingChanged, which decides whether UpdateRegSettings runs when printing or
' pressing OK. The shared strFormToPrint value chooses the branch taken on print, on load and in
' the settings update.
Imports CrystalDecisions.Shared

Public Class frmPrint

#Region "Variable Declarations"
    ''' <summary>
    ''' Filled from the PrintDialog on each print and assigned to the report's
    ''' PrintOptions.PrinterName.
    ''' </summary>
    Dim strPrinterName As String
    Dim intRepPages As Integer
    ''' <summary>
    ''' Raised by the margin, copies and pre-printed handlers. Nothing in this form clears it once
    ''' it is set, so every later print or OK also runs UpdateRegSettings.
    ''' </summary>
    Dim blnFormRegSettingChanged As Boolean
    ''' <summary>
    ''' Untyped, so it is an Object that holds the String array Split returns from the page-range
    ''' text box.
    ''' </summary>
    Dim strPageParts
    ''' <summary>
    ''' The start and stop pages keep their last values between prints. They are 0 until a selected
    ''' range has been parsed once.
    ''' </summary>
    Dim intStartPage As Integer
    Dim intStopPage As Integer
#End Region


    ''' <summary>
    ''' Prints only when the PrintDialog returns OK. If the dialog is cancelled, nothing is printed
    ''' and the form stays open.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim lngMargin, lngMarginLeft As Long
        Dim intNoofcopies As Integer
        Dim blnCollate As Boolean
        Dim objMargins As PageMargins
        Dim objDialog As New PrintDialog
        ' Gives the dialog a fresh PrinterSettings, so the printer it starts with does not come
        ' from the report's current options.
        objDialog.PrinterSettings = New Printing.PrinterSettings
        If objDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strPrinterName = objDialog.PrinterSettings.PrinterName

            If optSelectedSequence.Checked = True Then
                ' With a limit of 2, "3-7" becomes {"3","7"}, and "5-10-2" becomes {"5","10-2"}.
                ' Val stops at the first non-numeric character, so the second case gives pages 5
                ' and 10, and a part like "abc" gives 0.
                strPageParts = Split(txtPageRange.Text, "-", 2, CompareMethod.Text)
                intStartPage = Val(strPageParts(0))
                intStopPage = Val(strPageParts(1))
            End If
            ' Settings are saved before the report is touched, so they are stored even if the form
            ' code matches no print branch.
            If blnFormRegSettingChanged = True Then
                UpdateRegSettings()
            End If
            ' Val then scaling by 56.7 with CLng rounding. For example, 10 becomes 567, and 2.5
            ' gives 141.75, which rounds to 142.
            lngMargin = CLng(Val(ctlTopMargin.Value) * 56.7)
            lngMarginLeft = CLng(Val(ctlLeftMargin.Value) * 56.7)
            ' Val returns a Double, which is narrowed to Integer when assigned to the copy count.
            intNoofcopies = Val(ctlNoofCopies.Value)

            If chkCollate.Checked Then
                blnCollate = True
            Else
                blnCollate = False
            End If

            ' Each of the eight form codes below runs the same steps: set margins, printer,
            ' optional duplex, then print. Any other code prints nothing, but the form still
            ' closes.
            Select Case strFormToPrint
                Case "ITR1"
                    ' Reads the report's current margins, changes only top and left, and writes
                    ' them back through ApplyPageMargins, so bottom and right keep the report's
                    ' own values.
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With

                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    ' Duplex is forced to Vertical only for this option. Otherwise the report's
                    ' existing duplex setting is left unchanged.
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ' Collation comes straight from the checkbox. The page bounds come from the
                    ' fields, which hold values from an earlier selected range if the
                    ' normal-sequence option is active.
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR4S"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR2"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR2A"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR3"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR4"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR5"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
                Case "ITR6"
                    objMargins = ReportToPreview.PrintOptions.PageMargins
                    With objMargins
                        .topMargin = lngMargin
                        .leftMargin = lngMarginLeft
                    End With
                    ReportToPreview.PrintOptions.ApplyPageMargins(objMargins)
                    ReportToPreview.PrintOptions.PrinterName = strPrinterName
                    If rdoWithoutVerification.Checked = True Then
                        ReportToPreview.PrintOptions.PrinterDuplex = PrinterDuplex.Vertical
                    End If
                    ReportToPreview.PrintToPrinter(intNoofcopies, chkCollate.Checked, intStartPage, intStopPage)
            End Select
            ' Closes the form after every successful dialog, whether or not a branch printed.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Branches on the same form code as printing and loading, and is reached only while
    ''' blnFormRegSettingChanged is set.
    ''' </summary>
    Private Sub UpdateRegSettings()
        Select Case strFormToPrint
            Case "ITR1"

            Case "ITR2"

        End Select
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it only runs if wired up elsewhere. It raises the same flag as the
    ''' Leave handlers.
    ''' </summary>
    Private Sub chkPrePrinted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        blnFormRegSettingChanged = True
    End Sub

    ''' <summary>
    ''' Leaving the control counts as a change even when its value is unchanged.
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
    ''' Both page-sequence options force collation on, so switching options resets any unchecked
    ''' collate box.
    ''' </summary>
    Private Sub optNormalSequences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNormalSequences.Click
        chkCollate.Checked = True
    End Sub

    Private Sub optSelectedSequence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelectedSequence.Click
        chkCollate.Checked = True
    End Sub

    ''' <summary>
    ''' Runs UpdateRegSettings first when the flag is set, then closes in both paths, without
    ''' printing.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If blnFormRegSettingChanged = True Then
            UpdateRegSettings()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without printing and without running UpdateRegSettings, whatever the flag holds.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Branches on strFormToPrint at load, matching the codes handled in UpdateRegSettings.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case strFormToPrint
            Case "ITR1"

            Case "ITR2"


        End Select
    End Sub
End Class
