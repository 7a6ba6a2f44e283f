' Handles the deductions grid on the deduction form when a dropdown closes or a cell changes. When
' a section is chosen in a row, the code splits it into a section code and a description. It
' checks the choice against the assessee's status and the assessment year, then fits the row with
' a Details button, a checkbox or a number cell. It also rejects a section already used in another
' row and tabs focus onward. The row total is recalculated through CalTotalDeduction, both here
' and on every cell change.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form
#Region "  Combo Box Close Up Event Handler "
    ''' <summary>
    ''' Runs when any combo in the grid closes. A close in column 4 on a row whose section is not
    ''' 80P only recalculates the row through CalTotalDeduction with column 2, sends one Tab and
    ''' leaves. Every other close, including column 4 on an 80P row, goes through the full section
    ''' setup below.
    ''' </summary>
    Private Sub sprDeduction_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        ' Holds the trimmed section code taken from before the first hyphen, for example "80CCE"
        ' from "80CCE - Investments and Deposits". It stays unset when column 0 is empty, and the
        ' second Select Case then falls to Case Else.
        Dim i As Object
        ' Pieces of the column 0 text split on "-". Piece 0 becomes the code, and piece 1 is
        ' trimmed into column 1 as the description.
        Dim varText() As String
        ' Any runtime error jumps to Click_Err, which logs and reports it and then resumes at
        ' Click_Exit, so the handler never leaves an error unhandled.
        On Error GoTo Click_Err
100:    If e.Column = 4 And sprDeduction_Sheet1.Cells(e.Row, 0).Text <> "80P - Deduction in Respect of Income of Co-Operative Society" Then
102:        CalTotalDeduction(e.Row, 2)
104:        Call SendKeys.Send("{Tab}")
106:        Exit Sub
        End If
        ' These four cell types are built up front, but the second Select Case applies at most one
        ' of them to the row. The button and number types go in column 2, and the checkbox and
        ' text types go in column 4.
        Dim ButtonCell As FarPoint.Win.Spread.CellType.ButtonCellType = New ButtonCellType
        ' Only used in Case Else. There it limits column 2 to whole numbers within plus or minus
        ' 999999999999, shown with thousands separators.
        Dim objNumberCell As FarPoint.Win.Spread.CellType.NumberCellType = New NumberCellType
        ' Its caption is set per section before it is applied to column 4, so it labels what
        ' ticking the box means for that row.
        Dim chkCell As FarPoint.Win.Spread.CellType.CheckBoxCellType = New CheckBoxCellType
        ' Used only in Case Else, together with clearing column 4, so no checkbox or stale text
        ' left by an earlier section stays in the row.
        Dim txtCell As FarPoint.Win.Spread.CellType.TextCellType = New TextCellType
110:    With sprDeduction_Sheet1
112:        If Not .Cells(e.Row, 0).Text = "" Then
114:            varText = .Cells(e.Row, 0).Text.Split(New Char(0) {"-"c})
116:            i = Trim(varText(0))
118:            sprDeduction_Sheet1.Cells(e.Row, 1).Text = Trim(varText(1))
            End If
120:        Dim txtcls As New TextCellType
124:        sprDeduction_Sheet1.Cells(e.Row, 1).CellType = txtcls
        End With
126:    If strAY >= "2021-22" And blnNewTaxRegime = True Then
128:        With sprDeduction_Sheet1
130:            Dim objNrd As New clsNewRegimeInc
134:            If objNrd.ChapVIADeduction(sprDeduction_Sheet1) = True Then Exit Sub
            End With
        End If
200:    With sprDeduction_Sheet1
202:        Select Case .Cells(e.Row, 0).Text
                ' The first Select Case matches the full section text and enforces who may claim
                ' it. The status rule compares strAssesseeStatus, and the year rules compare strAY
                ' as text, which orders correctly for the fixed "YYYY-YY" form: "2024-25" >=
                ' "2021-22" because "2024" sorts after "2021". A rejected row is cleared with
                ' ClearRange over row e.Row, columns 0 to 2, data only, so the cell types stay.
                Case "80CCE - Investments and Deposits"
204:                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then

                    Else
206:                    ShowMessage("Deduction u/s 80CCE is allowed to Individual and HUF only")
208:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
210:            Case "80CCD(2) - Employer Contribution to New Pension Scheme"
212:                If strAssesseeStatus <> "Individual" Then
214:                    ShowMessage("Deduction u/s 80CCD(2) is allowed to Individual only")
216:                    .Cells(e.Row, 1).Text = ""
218:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
220:            Case "80CCD1B - Contribution to NPS by Individual"
222:                If strAY >= "2025-26" Then ShowMessage("Enter the PRAN of the TaxPayer in Other Info Column")
224:                If strAssesseeStatus <> "Individual" And strAY = "2015-16" Then
226:                    ShowMessage("Contribution to NPS by individual u/s 80CCD1B Applicable from A.Y. 2016-17.")
228:                    .Cells(e.Row, 1).Text = ""
230:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
232:            Case "80D - Mediclaim Insurance Premium"
234:            Case "80DD - Maintenance & Treatment of Handicapped Dependent"
                    ' Only a prompt. The matching Details button for 80DD from AY 2024-25 is set
                    ' in the second Select Case, which takes the "80DD" code branch.
                    If strAY >= "2024-25" Then ShowMessage("Dear User ,Please click on 80DD-details button to fill the Details of deduction in respect of maintenance including medical treatment of a dependent who is a person with disability (Applicable from AY 2024-25)")
236:            Case "80DDB - Medical Treatment of Specified Disease"
238:            Case "80E - Interest on Loan taken for Higher Education"
240:            Case "80EE - Deduction in respect of interest on loan taken for residential properties"
242:            Case "80EEA - Deduction in respect of interest on loan taken for affordable house property"
244:                If strAY >= "2020-21" And strAssesseeStatus <> "Individual" Then
246:                    ShowMessage("Deduction applicable from AY 2020-21 and Individuals only.")
248:                    .Cells(e.Row, 1).Text = ""
250:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
252:            Case "80EEB - Deduction in respect of interest on loan taken for purchase of electric vehicle"
254:                If strAY >= "2020-21" And strAssesseeStatus <> "Individual" Then
256:                    ShowMessage("Deduction applicable from AY 2020-21 and Individuals only.")
258:                    .Cells(e.Row, 1).Text = ""
260:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
262:            Case "80G - Donations to Certain Funds, Charitable Institutions"
264:            Case "80GG - Rent Paid for Residential Accomodtion"
266:                If blnIsHRAClaim Then
268:                    ShowWarningMessage("HRA exemption u/s 10(13A) & Deduction 80GG cannot be claimed for the same period.")
270:                    .Cells(e.Row, 1).Text = ""
272:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
                    ' From AY 2025-26, choosing 80GG unhides grid column 6. Nothing in this
                    ' handler hides it again, so it stays visible for later rows.
                    If strAY >= "2025-26" Then sprDeduction_Sheet1.Columns(6).Visible = True
274:            Case "80GGA - Donations for Scientific Research or Rural Development"
276:                If (Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) = 0 Or Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) = 0) = False Then
278:                    ShowMessage("This deduction is allowed to all assessees except those who have income (or loss) from business and profession.")
                    End If
280:            Case "80U - Permanent Physical Disability"
282:                If strAY >= "2024-25" Then ShowMessage("Dear User ,Please click on 80U-details button to fill the Details of deduction in case of a person with disability (Applicable from AY 2024-25)")
284:            Case "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"
286:            Case "80IAB- Deduction in respect of profit and gains by an undertaking or enterprise engaged in development of Special  Economic Zone"
288:            Case "80IAC - Special provision in respect of specified business"
290:            Case "80IB - Profits from industrial undertakings other than Infrastructure development"
292:            Case "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States"
294:            Case "80ID - Deduction in respect of profit and gains from business of hotels/convention centres in NCR area"
296:            Case "80QQB - Royalty income of aurthors of books other than text books"
298:                If strAssesseeStatus <> "Individual" Or strResStatus <> "Resident" Then
300:                    ShowMessage("80QQB - Deduction is available only to Individual who is Resident.")
302:                    .Cells(e.Row, 1).Text = ""
304:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
306:            Case "80RRB - Royalty on patents"
308:            Case "80R - Remuneration to professors, teachers, etc. from foreign sources"
310:            Case "80RR - Professional income from foreign sources"
312:            Case "80RRA - Remuneration from foreign employers"
314:            Case "80P - Deduction in Respect of Income of Co-Operative Society"
316:                If strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then

                    Else
318:                    ShowMessage("Deduction u/s 80P is allowed only for  Co-Operative Society")
320:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
322:            Case "80PA - Deduction in respect of certain income of producer companies"
324:            Case "80CCF - Infrastructure Bonds"
326:                If strAY.Substring(0, 4) > "2013" Then
328:                    MessageBox.Show("Deduction u/s 80CCF is not available from AY 2013-14")
330:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
332:            Case "80CCG - Investment made under any equity saving scheme"
334:                If strAY >= "2018-19" Then
336:                    ShowMessage("Deduction not applicable from AY 2018-19.")
338:                    .Cells(e.Row, 1).Text = ""
340:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
342:            Case "80TTA - Interest on deposites in Saving account."
344:            Case "80TTB - Interest on deposites in case of senior citizen"
346:            Case "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste"
348:            Case "80GGB - Deduction in respect of contributions given to political parties by companies."
350:                If frmAssesseeIndex.txtPANStatus.Text = String.Empty Or Not strAssesseeStatus.EndsWith("Company") Then
352:                    MessageBox.Show("Deduction u/s 80GGB is allowed to companies only.")
354:                    .ClearRange(e.Row, 0, 1, 3, True)
                    End If
356:            Case "80GGC - Deduction in respect of contributions given to political parties by any Person."
358:            Case "80JJAA - Deduction for additional wages"
360:            Case "80IBA -Deductions in respect of profits and gains from Housing projects"
            End Select

362:        Select Case i
                ' The second Select Case works on the short code i and decides the row's input
                ' style. For example, "80D" with strAY "2017-18" gets OtherInfoCombo. With
                ' "2016-17" it gets the senior citizen checkbox in column 4, and with "2019-20" it
                ' gets a Details button in column 2. Codes with year rules keep their existing
                ' cell types when the year test fails. Unlisted codes get the plain number cell in
                ' Case Else.
                Case "80IA", "80IB", "80IC", "80CCE", "80G", "80GGA", "80M"
364:                ButtonCell.Text = "Details"
366:                sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
368:            Case "80GGC"
370:                If strAY >= "2024-25" Then
372:                    ButtonCell.Text = "Details"
374:                    sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
                    End If
376:            Case "80GGB"
378:                If strAY >= "2026-27" Then
380:                    ButtonCell.Text = "Details"
382:                    sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
                    End If
384:            Case "80LA(1A)", "80LA(1)", "80IAC"
386:                If strAY >= "2024-25" Then
388:                    ButtonCell.Text = "Details"
390:                    sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
                    End If
392:            Case "80E", "80EE", "80EEA", "80EEB"
394:                If strAY >= "2025-26" Then
396:                    ButtonCell.Text = "Details"
398:                    sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
                    End If
400:            Case "80D"
402:                If strAY < "2018-19" Then
404:                    If strAY = "2017-18" Then
406:                        OtherInfoCombo("80D", e.Row)
                        Else
408:                        chkCell.Caption = "on health of Senior Citizen"
410:                        sprDeduction_Sheet1.Cells(e.Row, 4).CellType = chkCell
                        End If
                    Else
412:                    ButtonCell.Text = "Details"
414:                    sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
                    End If
416:            Case "80DDB"
418:                OtherInfoCombo("80DDB", e.Row)
420:            Case "80CCD(2)"
422:                If strAY >= "2020-21" Then
424:                    chkCell.Caption = "Employer is Central/State Govt."
426:                    sprDeduction_Sheet1.Cells(e.Row, 4).CellType = chkCell
                    End If
428:            Case "80DD", "80U"
430:                If strAY < "2024-25" Then
432:                    chkCell.Caption = "Person with severe disability"
434:                    sprDeduction_Sheet1.Cells(e.Row, 4).CellType = chkCell
                    Else
436:                    ButtonCell.Text = "Details"
438:                    sprDeduction_Sheet1.Cells(e.Row, 2).CellType = ButtonCell
                    End If
440:            Case "80P"
442:                OtherInfoCombo("80P", e.Row)
444:            Case Else
446:                objNumberCell.MaximumValue = "999999999999"
448:                objNumberCell.MinimumValue = "-999999999999"
450:                objNumberCell.DecimalPlaces = 0
452:                objNumberCell.ShowSeparator = True
454:                sprDeduction_Sheet1.Cells(e.Row, 2).CellType = objNumberCell
456:                sprDeduction_Sheet1.Cells(e.Row, 4).CellType = txtCell
458:                sprDeduction_Sheet1.Cells(e.Row, 4).Text = ""
            End Select
        End With
460:    For Row As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
462:        If Not Row = e.Row Then
464:            If sprDeduction_Sheet1.Cells(e.Row, e.Column).Text <> "80P - Deduction in Respect of Income of Co-Operative Society" Then
466:                If sprDeduction_Sheet1.Cells(Row, e.Column).Text = sprDeduction_Sheet1.Cells(e.Row, e.Column).Text And Not sprDeduction_Sheet1.Cells(Row, e.Column).Text = "" Then
468:                    MsgBox("Section already Selected")
470:                    sprDeduction_Sheet1.Cells(e.Row, e.Column).Text = ""
472:                    Exit Sub
                    End If
                End If
            End If
        Next
474:    Call SendKeys.Send("{Tab}")
476:    Call SendKeys.Send("{Tab}")
' The loop above compares this row's cell against every other non-empty row in the same column. If
' the section is a repeat and is not 80P, it shows "Section already Selected", blanks the cell and
' exits before tabbing. Otherwise two Tab keystrokes move focus past the code and description
' columns. Normal runs and error recovery both end at this label.
Click_Exit:
478:    Exit Sub
' Logs the failure under this form and handler name, shows the collected errors, then resumes at
' Click_Exit so the event ends quietly.
Click_Err:
480:    ClsError.LogError("frmDeduction - sprDeduction_ComboCloseUp")
482:    ClsError.ReportErrors()
484:    Resume Click_Exit
    End Sub
#End Region

#Region "  Cell / Sheet Change Event Handler  "
    ''' <summary>
    ''' Any edit in the grid recalculates the total for the edited row and column through
    ''' CalTotalDeduction. This is the same routine the combo close handler calls with column 2 for
    ''' column 4 choices.
    ''' </summary>
    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
552:    CalTotalDeduction(e.Row, e.Column)
    End Sub
#End Region

End Class
