' This form computes derived rows in a spread grid, moves between tabs with Previous and Next
' buttons, and builds a Word document for the PAN entered on it. WordPrint copies a template from
' the Report folder to ITRWord\<PAN>.docx and opens that copy through Word interop. It sets up the
' selection's Find object, then runs a fixed sequence of Populate routines while the document is
' held in the ITRDoc field. FormatRoman turns an integer into an upper- or lower-case Roman
' numeral string.
Imports System
Imports System.IO
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Dim ITRDoc As Microsoft.Office.Interop.Word.Document

    ''' <summary>
    ''' Handles one column at a time, columns 2 to 7 only; any other index leaves the sheet
    ''' unchanged. Row 7 becomes row 3 times the column's rate, and row 8 becomes row 6 times half
    ''' that rate, each rounded with Math.Round's default round-half-to-even rule. Example for
    ''' column 6: row 3 = 50 gives 12.5, which rounds to 12, and row 6 = 20 gives 2.5, which rounds
    ''' to 2.
    ''' </summary>
    Private Sub DOACalculation(ByVal intCol As Integer)
        '5.00%	2.50%
        '10.00%	5.00%	
        '40.00%	20.00%	
        '10.00%	5.00%
        '25.00%	12.50%
        '20.00%	10.00%
        If intCol = 2 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.05)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.025)
        End If
        If intCol = 3 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 4 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.4)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.2)
        End If
        If intCol = 5 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 6 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.25)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.125)
        End If
        If intCol = 7 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.2)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.1)
        End If
    End Sub

    Private Sub txtTotalDedcuctionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDedcuctionAllowable.TextChanged
        ' Val reads only the leading numeric part of the text, so "12abc" gives 12 and empty or
        ' non-numeric text gives 0.
        txtDeductionChapVIA.Text = Val(txtTotalDedcuctionAllowable.Text)
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' Click is raised by a mouse click on the control, while the SelectTab calls in the
        ' buttons below change the tab without raising it.
        SetSpreadWidth(TabControl1.SelectedIndex)
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click

        ' Guards the bounds: on the first tab nothing happens, and the Next handler does the same
        ' on the last tab.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        End If

    End Sub


    Private Sub WordPrint()
        On Error GoTo L1
        ' The PAN is required because it names the output file.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim StrReportPath As Object
        Dim strNewFilePath As Object

        StrReportPath = Application.StartupPath & "\Report\ITR6-19"
        strNewFilePath = Application.StartupPath & "\ITRWord\" + txtPAN.Text + ".docx"
        ' File.Copy without overwrite throws when the target already exists, so any earlier output
        ' for this PAN is deleted first.
        If System.IO.File.Exists(strNewFilePath) = True Then
            System.IO.File.Delete(strNewFilePath)
        End If
        System.IO.File.Copy(StrReportPath, strNewFilePath)

        Dim oApp As Microsoft.Office.Interop.Word.Application = New Microsoft.Office.Interop.Word.ApplicationClass
        ' The twelfth argument is Visible, and ReadOnly is False so the filled copy can be saved
        ' back to the same path.
        ITRDoc = oApp.Documents.Open(strNewFilePath, , False, , , , , , , , , True)
        '----Find Replace Method Code------------------

        ITRDoc.Activate()
        With oApp.ActiveWindow.Selection.Find
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            ' wdFindContinue makes each search wrap past the end of the document, so a placeholder
            ' is found wherever the selection currently sits.
            .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
            Populate_OL()
            PopulateWordPI()
            PopulateWordBS()
            PopulateWordPL()

            PopulateWordOI()

            PopulateWordQDByProduct()
            PopulateWordQDRawMaterial()
            PopulateWordQDTrading()
            PopulateWordBankSchedule_TDS_TI()
            PopulateWordSchHP()
            PopulateWordBP()
            PopulateWordDPM_DEP()
            PopulateWordCG()
            PopulateIAS_BS_PL()
            PopulateWord80GA_GB_GC_GD()
            PopulateWordOS_Lossese()

            PopulateWord80IA_VIA()
            PopulateWordSI_ICDS_EI_GST_FD()
            PopulateWord_MAT()
            PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD()

            populateword_SH1_SH2()
            populateword_AL1_Al2()

        End With

        ' Writes the filled copy; the template in the Report folder is left as it was.
        ITRDoc.Save()
        Dim oRange As Object
        Dim oEndOfDoc As Object
        Dim otrType As Object
        With ITRDoc.ActiveWindow.Selection
            ' Going to the first section moves the cursor to the start of the document, with
            ' Missing standing in for the optional Name argument.
            oEndOfDoc = Microsoft.Office.Interop.Word.WdGoToItem.wdGoToSection
            otrType = Microsoft.Office.Interop.Word.WdGoToDirection.wdGoToFirst
            oRange = System.Reflection.Missing.Value
            .GoTo(oEndOfDoc, otrType, oRange)
        End With
        oApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        oApp.Activate()
' Resume target for errors that are not file-in-use errors: it shows Word and puts back the
' default cursor.
L0:
        oApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        oApp.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        ClsError.LogError("frmITR6 - PicPreview_Click")
        ClsError.ReportErrors()
        ' When the message reports that the file is used by another process, the existing PAN
        ' document is opened with its associated program instead.
        If Err.Description.Contains("because it is being used by another process.") Then
            Dim intProcessId As Integer = Process.Start(strNewFilePath).Id
        Else
            Resume L0
        End If
    End Sub

    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        '	Function: FormatRoman
        '	Purpose:  Converts numbers to Roman numerals.
        '	Inputs:   N - the number
        '			  Bytcase - Upper case or lower case

        If n = 0 Then
            '		If zero, skip all the rigmarole and return zero
            FormatRoman = "0"
            ' Zero has no Roman form, so the digit "0" is returned.
            Exit Function
        End If

        Dim strRciphers As String       '   cipher characters
        Dim i As Integer                '   current digit
        Dim intBase As Integer          '   parser's base counter
        Dim absN As Integer             '   intermediate calculation

        ' A case value of 1 selects upper case; every other value selects lower case.
        If bytCase = 1 Then
            strRciphers = "IVXLCDM"     '   define cipher sequence
        Else
            strRciphers = "ivxlcdm"     '   define cipher sequence
        End If

        '   Get the absolute value
        absN = Abs(n)

        '   parse the number value<->cipher
        '   from the rightmost digit
        intBase = 1
        FormatRoman = ""
        ' Three passes handle units, tens and hundreds. Each pass moves intBase two places along
        ' the cipher string, so the unit, five and ten letters for that place are at intBase,
        ' intBase+1 and intBase+2. Trace for 1994: 4 gives "IV", 9 at the tens place gives "XC",
        ' and 9 at the hundreds place gives "CM", producing "CMXCIV" with absN left at 1.
        Do
            i = absN Mod 10
            absN = absN \ 10
            Select Case i

                '   If the unit is 0-3, or 5-8, simply "print" a character
                Case 0 To 3
                    ' Padding to width i plus the current length puts exactly i copies of the unit
                    ' letter on the left.
                    FormatRoman = FormatRoman.PadLeft(i + Len(FormatRoman), CChar(Mid$(strRciphers, intBase, 1)))
                Case 5 To 8
                    ' Puts the five letter ahead of i-5 unit letters, so 8 at the units place
                    ' gives "VIII".
                    FormatRoman = Mid$(strRciphers, intBase + 1, 1) + _
                            FormatRoman.PadLeft(i - 5 + Len(FormatRoman), CChar(Mid$(strRciphers, intBase, 1)))

                    '   Four is a special case (for the bivalent I) -- put the cipher
                    '   sequence "IV" at the front of the string
                Case 4
                    FormatRoman = Mid$(strRciphers, intBase, 2) + FormatRoman

                    '   Nine is another special case (same for bivalent I) -- put
                    '   the cipher sequence "IX" in front of the string
                Case 9
                    FormatRoman = Mid$(strRciphers, intBase, 1) + _
                    Mid$(strRciphers, intBase + 2, 1) + FormatRoman

            End Select
            '   Go up a cipher level
            intBase = intBase + 2
        Loop While intBase <= 5

        '   if there are any thousands, they are all "M", because by
        '   convention, you can't have more than four of
        FormatRoman = FormatRoman.PadLeft(absN + Len(FormatRoman), "M"c)

        ' The sign is added after the digits are built from the absolute value; Abs of
        ' Integer.MinValue throws OverflowException.
        If n < 0 Then FormatRoman = "-" & FormatRoman
    End Function


End Class
