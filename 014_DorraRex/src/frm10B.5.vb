' Reads a saved JSON file for this form and copies its values into the form's text boxes, combo
' boxes and spreadsheet grids, all in one top-to-bottom pass. Single values come first. Then each
' detail list is written into its grid, and right after that the grid's change handler is called
' directly. Coded values in the file are turned into control contents: "T"/"I" become
' "Trust"/"Institution" text, and "Y"/"N" become combo indices. Country and state codes for
' investees go through DorraRex helpers. The file's own totals are copied as stored.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports ElvaTec
Imports System.IO
Imports WebDrive = OpenQA.Selenium
Imports HtmlAgilityPack
Imports BriteRex.API21
Imports Newtonsoft.Json

Partial Public Class frm10B
    Inherits Form

#Region "Import Json"

    ''' <summary>
    ''' Loads one JSON file into the form and overwrites only the controls whose conditions below
    ''' are met. The whole file is read into memory and parsed with Newtonsoft into Form10BMainJson.
    ''' There is no exception handling here, so a missing file, malformed JSON or a bad value in a
    ''' later step propagates to the caller. Controls filled before the failure keep their new
    ''' contents.
    ''' </summary>
    Private Sub ImportJson(FileName As String)
        Dim str = File.ReadAllText(FileName)
        ' Declared without a type, so myobj is Object and every property read below is late-bound.
        ' A member name that Form10BMainJson lacks fails only at run time, with a
        ' MissingMemberException, and not when compiling.
        Dim myobj
        Dim Is21 As Boolean
        ' A plain substring test on the raw text sets Is21 before parsing, so the key found
        ' anywhere in the file counts, even inside a string value. Both branches parse into the
        ' same type, so Is21 only chooses which loop copy runs in each grid section below.
        If str.Contains("form10bInvestmentDetails") Then
            myobj = JsonConvert.DeserializeObject(Of Form10BMainJson)(str)
            Is21 = True
        Else
            myobj = JsonConvert.DeserializeObject(Of Form10BMainJson)(str)
        End If
        ' DeserializeObject returns Nothing for an empty file or a bare null literal, and the
        ' method then leaves every control untouched. Malformed JSON does not reach this check,
        ' because it throws from the parse above.
        If myobj Is Nothing Then
            Exit Sub
        End If

        cboI.Text = myobj.verSalut1
        txtName.Text = myobj.trustName
        txtPAN.Text = myobj.trustPan
        Dim srt As String
        ' Val gives 0 for empty or non-numeric text, so a missing plaDt leaves the year combo as
        ' it was. The string needs at least four characters, or Substring(2, 2) throws. Example:
        ' plaDt 2021 gives srt "2021", Substring(2, 2) gives "21", plus one is 22, so the combo
        ' shows "2021-22".
        If Val(myobj.plaDt) > 0 Then
            srt = myobj.plaDt.ToString
            cboYearEndedAY.Text = srt.ToString & "-" & (Val(srt.Substring(2, 2)) + 1).ToString
        End If
        cboverSalut2.Text = myobj.verSalut2

        ' "T" maps to Trust and "I" to Institution. Any other value, Nothing included, leaves the
        ' combo's current text in place. The same mapping is used for every trustInst flag in this
        ' method.
        If myobj.trustInst9Flag = "T" Then
            cbotrustInst9Flag.Text = "Trust"
        ElseIf myobj.trustInst9Flag = "I" Then
            cbotrustInst9Flag.Text = "Institution"
        End If
        cboverSalut3.Text = myobj.verSalut3
        txtComments.Text = myobj.comments

        If myobj.trustInst9Flag = "T" Then
            cbotrustInst10Flag.Text = "Trust"
        ElseIf myobj.trustInst9Flag = "I" Then
            cbotrustInst10Flag.Text = "Institution"
        End If
        txtPlace.Text = myobj.accPlace
        txtFirmName.Text = myobj.FirmName
        txtCAaddr.Text = myobj.CAAddress
        ' IsDate guards CDate, so a missing or unparseable date leaves the text box as it was.
        ' CDate parses using the current culture, and the result is always shown day first.
        ' Example: "2021-09-30" is displayed as "30/09/2021".
        If IsDate(myobj.accDt) Then txtdate.Text = Format(CDate(myobj.accDt), "dd/MM/yyyy")
        If IsDate(myobj.auditDt) Then auditDt.Text = Format(CDate(myobj.auditDt), "dd/MM/yyyy")

        txtAnn1.Text = myobj.prevYrAmt
        If myobj.trustInst1Flag = "T" Then
            cbotrustInst1Flag.Text = "Trust"
        ElseIf myobj.trustInst1Flag = "I" Then
            cbotrustInst1Flag.Text = "Institution"
        End If

        ' "Y" selects index 1 and "N" selects index 2, and index 0 is never chosen here. For this
        ' combo and cboAnn4, any other value blanks the text. The later Y/N combos keep their
        ' previous selection instead.
        If myobj.expSecFlag = "Y" Then
            cboAnn2.SelectedIndex = 1
        ElseIf myobj.expSecFlag = "N" Then
            cboAnn2.SelectedIndex = 2
        Else
            cboAnn2.Text = ""
        End If
        txtAnn2b.Text = myobj.prevDeemRegAmt

        ' charityType and charitypartType go straight into SelectedIndex after a late-bound
        ' conversion to Integer. Each must be -1 or a valid item index. Otherwise the setter
        ' throws ArgumentOutOfRangeException and nothing after this line is imported.
        cboAnn3a.SelectedIndex = myobj.charityType
        cboAnn3c.SelectedIndex = myobj.charitypartType

        txtAnn3.Text = myobj.setRegAmt
        If myobj.eligExmptIncmFlag = "Y" Then
            cboAnn4.SelectedIndex = 1
        ElseIf myobj.eligExmptIncmFlag = "N" Then
            cboAnn4.SelectedIndex = 2
        Else
            cboAnn4.Text = ""
        End If

        ' When the list is absent, the grid is not touched, but the change handler after the block
        ' still runs.
        If Not IsNothing(myobj.form10bApplnIncmEligexmptincmDetails) Then
            ' The Int16 counter is the row index, starting at 0. Rows are written from the top
            ' over whatever they held. More than 32,767 entries would overflow the counter.
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmEligexmptincmDetailsJson In myobj.form10bApplnIncmEligexmptincmDetails
                    ' A row is added whenever i reaches the last row index, which keeps one empty
                    ' row below the last one filled. Example: RowCount 3 with four items. Rows 0
                    ' and 1 are written without growth, i = 2 raises RowCount to 4, and i = 3
                    ' raises it to 5, leaving row 4 empty.
                    If i >= sprPoint4_Sheet1.RowCount - 1 Then
                        sprPoint4_Sheet1.RowCount = sprPoint4_Sheet1.RowCount + 1
                    End If
                    sprPoint4_Sheet1.Cells(i, 0).Text = item.incomeDetails
                    sprPoint4_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmEligexmptincmDetailsJson In myobj.form10bApplnIncmEligexmptincmDetails
                    If i >= sprPoint4_Sheet1.RowCount - 1 Then
                        sprPoint4_Sheet1.RowCount = sprPoint4_Sheet1.RowCount + 1
                    End If
                    sprPoint4_Sheet1.Cells(i, 0).Text = item.incomeDetails
                    sprPoint4_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    i = i + 1
                Next item
            End If
        End If
        ' Called directly with Nothing for both sender and event arguments after the bulk write,
        ' so the handler must not dereference either. Every grid section below ends with the same
        ' kind of call.
        sprPoint4_Change(Nothing, Nothing)

        txtAnn5.Text = myobj.addnSetAmt
        If myobj.depSecFlag = "Y" Then
            cboAnn6.SelectedIndex = 1
        ElseIf myobj.depSecFlag = "N" Then
            cboAnn6.SelectedIndex = 2
        End If
        txtAnn6.Text = myobj.depSecTxt

        If myobj.deemIncmFlag = "Y" Then
            cboAnn7.SelectedIndex = 1
        ElseIf myobj.deemIncmFlag = "N" Then
            cboAnn7.SelectedIndex = 2
        End If
        ' Amount and explanation text are copied whether or not the flag above was "Y" or "N", so
        ' they can hold values while the combo keeps an older selection.
        deemIncmAmt.Text = myobj.deemIncmAmt
        txtAnn7.Text = myobj.deemIncmTxt

        If myobj.nonCharRegFlag = "Y" Then
            cboAnn8a.SelectedIndex = 1
        ElseIf myobj.nonCharRegFlag = "N" Then
            cboAnn8a.SelectedIndex = 2
        End If
        nonCharRegAmt.Text = myobj.nonCharRegAmt
        txtAnn8a.Text = myobj.nonCharRegTxt

        If myobj.invstDepFlag = "Y" Then
            cboAnn8b.SelectedIndex = 1
        ElseIf myobj.invstDepFlag = "N" Then
            cboAnn8b.SelectedIndex = 2
        End If
        invstDepAmt.Text = myobj.invstDepAmt
        txtAnn8b.Text = myobj.invstDepTxt
        If myobj.nonUtlFlag = "Y" Then
            cboAnn8c.SelectedIndex = 1
        ElseIf myobj.nonUtlFlag = "N" Then
            cboAnn8c.SelectedIndex = 2
        End If
        nonUtlAmt.Text = myobj.nonUtlAmt
        txtAnn8c.Text = myobj.nonUtlTxt

        If myobj.trustInst2Flag = "T" Then
            cbotrustInst2Flag.Text = "Trust"
        ElseIf myobj.trustInst2Flag = "I" Then
            cbotrustInst2Flag.Text = "Institution"
        End If
        ' Same Y/N rule as the other section combos. This one governs the sprPart21 grid filled
        ' next.
        If myobj.prevLentFlag = "Y" Then
            cboPart21.SelectedIndex = 1
        ElseIf myobj.prevLentFlag = "N" Then
            cboPart21.SelectedIndex = 2
        End If

        ' Four columns per entry: amount, interest rate, nature of security and remarks, in
        ' columns 0 to 3. Growth follows the spare-row rule described for the first grid.
        If Not IsNothing(myobj.form10bApplnIncmPrevlentDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmPrevlentDetailsJson In myobj.form10bApplnIncmPrevlentDetails
                    If i >= sprPart21_Sheet1.RowCount - 1 Then
                        sprPart21_Sheet1.RowCount = sprPart21_Sheet1.RowCount + 1
                    End If
                    sprPart21_Sheet1.Cells(i, 0).Text = item.incomeAmount
                    sprPart21_Sheet1.Cells(i, 1).Text = item.interestRate
                    sprPart21_Sheet1.Cells(i, 2).Text = item.natureOfSecurity
                    sprPart21_Sheet1.Cells(i, 3).Text = item.remarks
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmPrevlentDetailsJson In myobj.form10bApplnIncmPrevlentDetails
                    If i >= sprPart21_Sheet1.RowCount - 1 Then
                        sprPart21_Sheet1.RowCount = sprPart21_Sheet1.RowCount + 1
                    End If
                    sprPart21_Sheet1.Cells(i, 0).Text = item.incomeAmount
                    sprPart21_Sheet1.Cells(i, 1).Text = item.interestRate
                    sprPart21_Sheet1.Cells(i, 2).Text = item.natureOfSecurity
                    sprPart21_Sheet1.Cells(i, 3).Text = item.remarks
                    i = i + 1
                Next item
            End If
        End If
        sprPart21_Change(Nothing, Nothing)

        If myobj.trustInst3Flag = "T" Then
            cbotrustInst3Flag.Text = "Trust"
        ElseIf myobj.trustInst3Flag = "I" Then
            cbotrustInst3Flag.Text = "Institution"
        End If
        If myobj.compChgFlag = "Y" Then
            cboPart22.SelectedIndex = 1
        ElseIf myobj.compChgFlag = "N" Then
            cboPart22.SelectedIndex = 2
        End If

        ' Two columns per entry, details in column 0 and amount in column 1, the same layout as
        ' sprPoint4 and sprPart23.
        If Not IsNothing(myobj.form10bApplnIncmCompchgDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmCompchgDetailsJson In myobj.form10bApplnIncmCompchgDetails
                    If i >= sprPart22_Sheet1.RowCount - 1 Then
                        sprPart22_Sheet1.RowCount = sprPart22_Sheet1.RowCount + 1
                    End If
                    sprPart22_Sheet1.Cells(i, 0).Text = item.incomeDetails
                    sprPart22_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmCompchgDetailsJson In myobj.form10bApplnIncmCompchgDetails
                    If i >= sprPart22_Sheet1.RowCount - 1 Then
                        sprPart22_Sheet1.RowCount = sprPart22_Sheet1.RowCount + 1
                    End If
                    sprPart22_Sheet1.Cells(i, 0).Text = item.incomeDetails
                    sprPart22_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    i = i + 1
                Next item
            End If
        End If
        sprPart22_Change(Nothing, Nothing)

        If myobj.pymtFlag = "Y" Then
            cboPart23.SelectedIndex = 1
        ElseIf myobj.pymtFlag = "N" Then
            cboPart23.SelectedIndex = 2
        End If

        ' The payment list fills sprPart23 in the same two-column layout, and then its handler is
        ' called.
        If Not IsNothing(myobj.form10bApplnIncmPymtDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmPymtDetailsJson In myobj.form10bApplnIncmPymtDetails
                    If i >= sprPart23_Sheet1.RowCount - 1 Then
                        sprPart23_Sheet1.RowCount = sprPart23_Sheet1.RowCount + 1
                    End If
                    sprPart23_Sheet1.Cells(i, 0).Text = item.incomeDetails
                    sprPart23_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmPymtDetailsJson In myobj.form10bApplnIncmPymtDetails
                    If i >= sprPart23_Sheet1.RowCount - 1 Then
                        sprPart23_Sheet1.RowCount = sprPart23_Sheet1.RowCount + 1
                    End If
                    sprPart23_Sheet1.Cells(i, 0).Text = item.incomeDetails
                    sprPart23_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    i = i + 1
                Next item
            End If
        End If
        sprPart23_Change(Nothing, Nothing)

        If myobj.trustInst4Flag = "T" Then
            cbotrustInst4Flag.Text = "Trust"
        ElseIf myobj.trustInst4Flag = "I" Then
            cbotrustInst4Flag.Text = "Institution"
        End If
        If myobj.remCompFlag = "Y" Then
            cboPart24.SelectedIndex = 1
        ElseIf myobj.remCompFlag = "N" Then
            cboPart24.SelectedIndex = 2
        End If

        ' Sections 24 to 27 share one three-column layout: perName in column 0, amount in column 1
        ' and remarks in column 2. Each grid has its own flag combo and handler call.
        If Not IsNothing(myobj.form10bApplnIncmRemcompDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmRemcompDetailsJson In myobj.form10bApplnIncmRemcompDetails
                    If i >= sprPart24_Sheet1.RowCount - 1 Then
                        sprPart24_Sheet1.RowCount = sprPart24_Sheet1.RowCount + 1
                    End If
                    sprPart24_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart24_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart24_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmRemcompDetailsJson In myobj.form10bApplnIncmRemcompDetails
                    If i >= sprPart24_Sheet1.RowCount - 1 Then
                        sprPart24_Sheet1.RowCount = sprPart24_Sheet1.RowCount + 1
                    End If
                    sprPart24_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart24_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart24_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            End If
        End If
        sprPart24_Change(Nothing, Nothing)

        If myobj.trustInst5Flag = "T" Then
            cbotrustInst5Flag.Text = "Trust"
        ElseIf myobj.trustInst5Flag = "I" Then
            cbotrustInst5Flag.Text = "Institution"
        End If
        If myobj.conPaidFlag = "Y" Then
            cboPart25.SelectedIndex = 1
        ElseIf myobj.conPaidFlag = "N" Then
            cboPart25.SelectedIndex = 2
        End If

        If Not IsNothing(myobj.form10bApplnIncmConpaidDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmConpaidDetailsJson In myobj.form10bApplnIncmConpaidDetails
                    If i >= sprPart25_Sheet1.RowCount - 1 Then
                        sprPart25_Sheet1.RowCount = sprPart25_Sheet1.RowCount + 1
                    End If
                    sprPart25_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart25_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart25_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmConpaidDetailsJson In myobj.form10bApplnIncmConpaidDetails
                    If i >= sprPart25_Sheet1.RowCount - 1 Then
                        sprPart25_Sheet1.RowCount = sprPart25_Sheet1.RowCount + 1
                    End If
                    sprPart25_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart25_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart25_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            End If
        End If
        sprPart25_Change(Nothing, Nothing)

        If myobj.trustInst6Flag = "T" Then
            cbotrustInst6Flag.Text = "Trust"
        ElseIf myobj.trustInst6Flag = "I" Then
            cbotrustInst6Flag.Text = "Institution"
        End If
        If myobj.conRecvFlag = "Y" Then
            cboPart26.SelectedIndex = 1
        ElseIf myobj.conRecvFlag = "N" Then
            cboPart26.SelectedIndex = 2
        End If

        ' Received amounts use the same person, amount and remarks columns as the paid amounts
        ' above.
        If Not IsNothing(myobj.form10bApplnIncmConrecvDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmConrecvDetailsJson In myobj.form10bApplnIncmConrecvDetails
                    If i >= sprPart26_Sheet1.RowCount - 1 Then
                        sprPart26_Sheet1.RowCount = sprPart26_Sheet1.RowCount + 1
                    End If
                    sprPart26_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart26_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart26_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmConrecvDetailsJson In myobj.form10bApplnIncmConrecvDetails
                    If i >= sprPart26_Sheet1.RowCount - 1 Then
                        sprPart26_Sheet1.RowCount = sprPart26_Sheet1.RowCount + 1
                    End If
                    sprPart26_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart26_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart26_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            End If
        End If
        sprPart26_Change(Nothing, Nothing)

        If myobj.trustInst7Flag = "T" Then
            cbotrustInst7Flag.Text = "Trust"
        ElseIf myobj.trustInst7Flag = "I" Then
            cbotrustInst7Flag.Text = "Institution"
        End If
        If myobj.divFlag = "Y" Then
            cboPart27.SelectedIndex = 1
        ElseIf myobj.divFlag = "N" Then
            cboPart27.SelectedIndex = 2
        End If

        If Not IsNothing(myobj.form10bApplnIncmDivDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmDivDetailsJson In myobj.form10bApplnIncmDivDetails
                    If i >= sprPart27_Sheet1.RowCount - 1 Then
                        sprPart27_Sheet1.RowCount = sprPart27_Sheet1.RowCount + 1
                    End If
                    sprPart27_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart27_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart27_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmDivDetailsJson In myobj.form10bApplnIncmDivDetails
                    If i >= sprPart27_Sheet1.RowCount - 1 Then
                        sprPart27_Sheet1.RowCount = sprPart27_Sheet1.RowCount + 1
                    End If
                    sprPart27_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart27_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart27_Sheet1.Cells(i, 2).Text = item.remarks
                    i = i + 1
                Next item
            End If
        End If
        sprPart27_Change(Nothing, Nothing)

        If myobj.trustInst8Flag = "T" Then
            cbotrustInst8Flag.Text = "Trust"
        ElseIf myobj.trustInst8Flag = "I" Then
            cbotrustInst8Flag.Text = "Institution"
        End If
        If myobj.incmPropAppFlag = "Y" Then
            cboPart28.SelectedIndex = 1
        ElseIf myobj.incmPropAppFlag = "N" Then
            cboPart28.SelectedIndex = 2
        End If

        ' Same person and amount columns as sections 24 to 27. Column 2 here takes incomeDetails
        ' instead of remarks.
        If Not IsNothing(myobj.form10bApplnIncmIncmpropappDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bApplnIncmIncmpropappDetailsJson In myobj.form10bApplnIncmIncmpropappDetails
                    If i >= sprPart28_Sheet1.RowCount - 1 Then
                        sprPart28_Sheet1.RowCount = sprPart28_Sheet1.RowCount + 1
                    End If
                    sprPart28_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart28_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart28_Sheet1.Cells(i, 2).Text = item.incomeDetails
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bApplnIncmIncmpropappDetailsJson In myobj.form10bApplnIncmIncmpropappDetails
                    If i >= sprPart28_Sheet1.RowCount - 1 Then
                        sprPart28_Sheet1.RowCount = sprPart28_Sheet1.RowCount + 1
                    End If
                    sprPart28_Sheet1.Cells(i, 0).Text = item.perName
                    sprPart28_Sheet1.Cells(i, 1).Text = item.incomeAmount
                    sprPart28_Sheet1.Cells(i, 2).Text = item.incomeDetails
                    i = i + 1
                Next item
            End If
        End If
        sprPart28_Change(Nothing, Nothing)

        ' Each investment entry fills one row of 18 columns, 0 to 17. The source key for this list
        ' is the same text that set Is21 earlier.
        If Not IsNothing(myobj.form10bInvestmentDetails) Then
            Dim i As Int16 = 0
            If Is21 Then
                For Each item As Form10BMainJson.form10bInvestmentDetailsJson In myobj.form10bInvestmentDetails
                    If i >= sprPart3_Sheet1.RowCount - 1 Then
                        sprPart3_Sheet1.RowCount = sprPart3_Sheet1.RowCount + 1
                    End If
                    sprPart3_Sheet1.Cells(i, 0).Text = item.concernName
                    ' The flag fields, and sharesClass below, are assigned through Value rather
                    ' than Text. This leaves the cell's configured type to decide how the value is
                    ' shown.
                    sprPart3_Sheet1.Cells(i, 1).Value = item.concernCompFlag
                    ' The inner list must be present, since For Each over Nothing throws. An empty
                    ' list leaves columns 2 and 3 as they were.
                    For Each com In item.form10bInvestmentCompanyDetails
                        sprPart3_Sheet1.Cells(i, 2).Text = com.sharesNum
                        sprPart3_Sheet1.Cells(i, 3).Value = com.sharesClass
                    Next com
                    sprPart3_Sheet1.Cells(i, 4).Text = item.totalEquityShares
                    sprPart3_Sheet1.Cells(i, 5).Text = item.totalPreferentialShares
                    sprPart3_Sheet1.Cells(i, 6).Text = item.totalSweatEquityShares
                    sprPart3_Sheet1.Cells(i, 7).Text = item.invstAmount
                    sprPart3_Sheet1.Cells(i, 8).Text = item.incomeInvstAmount
                    sprPart3_Sheet1.Cells(i, 9).Value = item.prevExcFlag
                    ' The country code is converted by DorraRex.GetC_Code_N before it is stored.
                    ' The address branch below tests this converted text, not the raw code from
                    ' the file.
                    sprPart3_Sheet1.Cells(i, 10).Text = DorraRex.GetC_Code_N(item.form10bInvesteeAddressComponent.country)
                    ' The address component must be present. If it is Nothing, the late-bound read
                    ' throws and the rest of the import does not run.
                    sprPart3_Sheet1.Cells(i, 11).Text = item.form10bInvesteeAddressComponent.addrLine1
                    sprPart3_Sheet1.Cells(i, 12).Text = item.form10bInvesteeAddressComponent.addrLine2
                    ' A case-insensitive substring test: any converted country name containing
                    ' "INDIA" takes the domestic fields. Otherwise the same columns 13 to 17 get
                    ' the foreign ones, so those columns mean different things depending on the
                    ' country. Only the domestic state passes through DorraRex.DecodeState, while
                    ' the foreign state is written as stored.
                    If UCase(sprPart3_Sheet1.Cells(i, 10).Text).Contains("INDIA") Then
                        sprPart3_Sheet1.Cells(i, 13).Text = item.form10bInvesteeAddressComponent.pincode
                        sprPart3_Sheet1.Cells(i, 14).Text = item.form10bInvesteeAddressComponent.postOffice
                        sprPart3_Sheet1.Cells(i, 15).Text = item.form10bInvesteeAddressComponent.locality
                        sprPart3_Sheet1.Cells(i, 16).Text = item.form10bInvesteeAddressComponent.district
                        sprPart3_Sheet1.Cells(i, 17).Text = DorraRex.DecodeState(item.form10bInvesteeAddressComponent.state)
                    Else
                        sprPart3_Sheet1.Cells(i, 13).Text = item.form10bInvesteeAddressComponent.zipcode
                        sprPart3_Sheet1.Cells(i, 14).Text = item.form10bInvesteeAddressComponent.foreignPostOffice
                        sprPart3_Sheet1.Cells(i, 15).Text = item.form10bInvesteeAddressComponent.foreignLocality
                        sprPart3_Sheet1.Cells(i, 16).Text = item.form10bInvesteeAddressComponent.foreignDistrict
                        sprPart3_Sheet1.Cells(i, 17).Text = item.form10bInvesteeAddressComponent.foreignState
                    End If
                    i = i + 1
                Next item
            Else
                For Each item As Form10BMainJson.form10bInvestmentDetailsJson In myobj.form10bInvestmentDetails
                    If i >= sprPart3_Sheet1.RowCount - 1 Then
                        sprPart3_Sheet1.RowCount = sprPart3_Sheet1.RowCount + 1
                    End If
                    sprPart3_Sheet1.Cells(i, 0).Text = item.concernName
                    sprPart3_Sheet1.Cells(i, 1).Value = item.concernCompFlag
                    For Each com In item.form10bInvestmentCompanyDetails
                        sprPart3_Sheet1.Cells(i, 2).Text = com.sharesNum
                        sprPart3_Sheet1.Cells(i, 3).Value = com.sharesClass
                    Next com
                    sprPart3_Sheet1.Cells(i, 4).Text = item.totalEquityShares
                    sprPart3_Sheet1.Cells(i, 5).Text = item.totalPreferentialShares
                    sprPart3_Sheet1.Cells(i, 6).Text = item.totalSweatEquityShares
                    sprPart3_Sheet1.Cells(i, 7).Text = item.invstAmount
                    sprPart3_Sheet1.Cells(i, 8).Text = item.incomeInvstAmount
                    sprPart3_Sheet1.Cells(i, 9).Value = item.prevExcFlag
                    sprPart3_Sheet1.Cells(i, 10).Text = DorraRex.GetC_Code_N(item.form10bInvesteeAddressComponent.country)
                    sprPart3_Sheet1.Cells(i, 11).Text = item.form10bInvesteeAddressComponent.addrLine1
                    sprPart3_Sheet1.Cells(i, 12).Text = item.form10bInvesteeAddressComponent.addrLine2
                    ' Same country test and column layout as the other branch. The two loop copies
                    ' must be kept alike when columns change.
                    If UCase(sprPart3_Sheet1.Cells(i, 10).Text).Contains("INDIA") Then
                        sprPart3_Sheet1.Cells(i, 13).Text = item.form10bInvesteeAddressComponent.pincode
                        sprPart3_Sheet1.Cells(i, 14).Text = item.form10bInvesteeAddressComponent.postOffice
                        sprPart3_Sheet1.Cells(i, 15).Text = item.form10bInvesteeAddressComponent.locality
                        sprPart3_Sheet1.Cells(i, 16).Text = item.form10bInvesteeAddressComponent.district
                        sprPart3_Sheet1.Cells(i, 17).Text = DorraRex.DecodeState(item.form10bInvesteeAddressComponent.state)
                    Else
                        sprPart3_Sheet1.Cells(i, 13).Text = item.form10bInvesteeAddressComponent.zipcode
                        sprPart3_Sheet1.Cells(i, 14).Text = item.form10bInvesteeAddressComponent.foreignPostOffice
                        sprPart3_Sheet1.Cells(i, 15).Text = item.form10bInvesteeAddressComponent.foreignLocality
                        sprPart3_Sheet1.Cells(i, 16).Text = item.form10bInvesteeAddressComponent.foreignDistrict
                        sprPart3_Sheet1.Cells(i, 17).Text = item.form10bInvesteeAddressComponent.foreignState
                    End If
                    i = i + 1
                Next item
            End If
        End If
        ' The handler runs before the totals below are written, so anything it derives from the
        ' grid may then be replaced by the file's stored totals.
        sprPart3_Change(Nothing, Nothing)
        ' The totals come straight from the file and are not summed from the grid rows here.
        txtNominalInvest.Text = myobj.totInvstAmt
        txtIncomeInv.Text = myobj.totIncmInvstAmt

        ' Verification details: the name, registration numbers, place and date, read from the
        ' ver-prefixed properties.
        CboCAName.Text = myobj.verName
        txtmembership.Text = myobj.verRegNum
        txtmembership.Text = myobj.verRegNum
        txtFirmRegNo.Text = myobj.verFirmRegNum
        txtPlace.Text = myobj.verPlace
        ' The same IsDate guard and day-first format as the earlier dates. An unparseable verDt
        ' leaves txtdate with whatever it already shows.
        If IsDate(myobj.verDt) Then txtdate.Text = Format(CDate(myobj.verDt), "dd/MM/yyyy")

    End Sub

#End Region

End Class
